using System;
using System.Linq;
using System.Data;
using System.Windows.Forms;
using MiviTia_Installer;

namespace GALNOTIA
{
    public partial class FormGiftCard : Form
    {
        DataSet dsCards = new System.Data.DataSet();
        DataTable dtCards = new System.Data.DataTable();
        DataSet dsPayment = new System.Data.DataSet();
        DataTable dtPayment = new System.Data.DataTable();
        DataSet dsTx = new System.Data.DataSet();
        DataTable dtTx = new System.Data.DataTable();

        string ACCOUNT;
        DataRow[] foundCards;
        DataRow[] foundPayment;
        DataRow[] foundTx;

        string myString;

        private ListViewItem[] items;
        private ListViewItem[] purchases;
        private ListViewItem[] transfers;

        public FormGiftCard()
        {
            InitializeComponent();
            CreateListViewAllCards();
            GetRate();
        }

        private static string SqlText(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        private void CreateListViewAllCards()
        {
            listViewCards.Items.Clear();
            listViewCards.View = View.Details;
            listViewCards.LabelEdit = false;
            listViewCards.AllowColumnReorder = false;
            listViewCards.FullRowSelect = true;
            listViewCards.GridLines = false;

            dsCards.Clear();
            dtCards.Clear();
            myString = "SELECT * FROM tblGIFT";
            dsCards = DBClass.GetDataSet(myString);
            dtCards = dsCards.Tables[0];
            foundCards = dtCards.Select();
            items = new ListViewItem[foundCards.Length];

            for (int i = 0; i < foundCards.Length; i++)
            {
                items[i] = new ListViewItem(foundCards[i][0].ToString());
                items[i].SubItems.Add(foundCards[i][1].ToString());
                items[i].SubItems.Add(foundCards[i][2].ToString());
                listViewCards.Items.Add(items[i]);
            }
        }

        private void CreateListViewCard()
        {
            listViewCard.Items.Clear();
            listViewCard.View = View.Details;
            listViewCard.LabelEdit = false;
            listViewCard.AllowColumnReorder = false;
            listViewCard.FullRowSelect = true;
            listViewCard.GridLines = false;

            dsPayment.Clear();
            dtPayment.Clear();
            myString = "SELECT GTXTIME, AMOUNT FROM tblPAYMENT WHERE REFERENCE = '" + SqlText(ACCOUNT) + "' AND PAYTYPE = 'STORE GIFT' ORDER BY GTXTIME";
            dsPayment = DBClass.GetDataSet(myString);
            dtPayment = dsPayment.Tables[0];
            foundPayment = dtPayment.Select();
            purchases = new ListViewItem[foundPayment.Length];

            for (int i = 0; i < foundPayment.Length; i++)
            {
                purchases[i] = new ListViewItem(foundPayment[i][0].ToString());
                purchases[i].SubItems.Add("Purchase");
                purchases[i].SubItems.Add(foundPayment[i][1].ToString());
                listViewCard.Items.Add(purchases[i]);
            }

            dsTx.Clear();
            dtTx.Clear();
            myString = "SELECT GTXTIME, ITEMNAME, PRICE FROM tblTX WHERE DPMTNUM = 102 AND BARCODE = '" + SqlText(ACCOUNT) + "' ORDER BY GTXTIME";
            dsTx = DBClass.GetDataSet(myString);
            dtTx = dsTx.Tables[0];
            foundTx = dtTx.Select();
            transfers = new ListViewItem[foundTx.Length];

            for (int i = 0; i < foundTx.Length; i++)
            {
                transfers[i] = new ListViewItem(foundTx[i][0].ToString());
                transfers[i].SubItems.Add(foundTx[i][1].ToString());
                transfers[i].SubItems.Add(foundTx[i][2].ToString());
                listViewCard.Items.Add(transfers[i]);
            }
        }

        private void listViewCards_Click(object sender, EventArgs e)
        {
            if (listViewCards.SelectedIndices.Count == 1)
            {
                ACCOUNT = listViewCards.Items[listViewCards.SelectedIndices[0]].Text;
                CreateListViewCard();
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnStoreNumber_Click(object sender, EventArgs e)
        {
            string storeId = null;
            storeId = ClassUtility.GetStoreId();
            MessageBox.Show("*** Gift Card Setup Information ***" + Environment.NewLine + Environment.NewLine + "Store Number: " + storeId + Environment.NewLine + "Gift Card Format: " + storeId + "NNNNNNNNNNNN" + Environment.NewLine + "N stands for any number. Your gift cards must start with store number, followed by 12 digits of number. Each gift card must be unique to be identified. Example of gift card: " + storeId + "123456879012" + Environment.NewLine + Environment.NewLine + "Either magnetic stripe or barcode may be used for gift card. Last four digits of the card (9012 in this example) will be used to search customer receipt.", "Gift Card", MessageBoxButtons.OK);
        }

        private void btnMailAddress_Click(object sender, EventArgs e)
        {
            DialogResult dialogResult;
            string input = null;
            if (listViewCards.SelectedIndices.Count == 1)
            {
                ACCOUNT = listViewCards.Items[listViewCards.SelectedIndices[0]].Text;
                FormKeyboard form4 = new FormKeyboard("Enter e-mail address.", 50);
                form4.ShowDialog();
                input = form4.GetValue();
                form4.Dispose();
                if (input == null)
                {
                    dialogResult = MessageBox.Show("Remove e-mail address?", "Gift Card", MessageBoxButtons.OKCancel);
                    if (dialogResult.Equals(DialogResult.OK))
                    {
                        myString = "UPDATE tblGIFT SET EMAIL = NULL WHERE ID = '" + SqlText(ACCOUNT) + "'";
                        if (DBClass.UpdateData(myString))
                        {
                            MessageBox.Show("Updated.", "Gift Card", MessageBoxButtons.OK);
                        }
                    }
                }
                else
                {
                    input = input.ToLower();
                    if (input.Contains('@') && input.Contains('.'))
                    {
                        dialogResult = MessageBox.Show("Update e-mail address to " + input + "?", "Gift Card", MessageBoxButtons.OKCancel);
                        if (dialogResult.Equals(DialogResult.OK))
                        {
                            myString = "UPDATE tblGIFT SET EMAIL = '" + SqlText(input) + "' WHERE ID = '" + SqlText(ACCOUNT) + "'";
                            if (DBClass.UpdateData(myString))
                            {
                                CreateListViewAllCards();
                            }
                        }
                    }
                    else
                    {
                        MessageBox.Show("Invalid e-mail address.", "Gift Card", MessageBoxButtons.OK);
                    }
                }
            }
            else
            {
                MessageBox.Show("Please select gift card.", "Gift Card", MessageBoxButtons.OK);
            }
        }

        private void btnBalance_Click(object sender, EventArgs e)
        {
            DialogResult dialogResult;
            decimal balance = 0M;

            if (listViewCards.SelectedIndices.Count == 1)
            {
                ACCOUNT = listViewCards.Items[listViewCards.SelectedIndices[0]].Text;
                FormNumberPad form4 = new FormNumberPad(5);
                form4.ShowDialog();
                balance = form4.GetAmount();
                form4.Dispose();

                dialogResult = MessageBox.Show("Change gift card's balance to $" + balance.ToString("F2") + "?", "Gift Card", MessageBoxButtons.OKCancel);
                if (dialogResult.Equals(DialogResult.OK))
                {
                    myString = "UPDATE tblGIFT SET BALANCE = " + balance.ToString("F2") + " WHERE ID = '" + SqlText(ACCOUNT) + "'";
                    if (DBClass.UpdateData(myString))
                    {
                        CreateListViewAllCards();
                    }
                }
            }
            else
            {
                MessageBox.Show("Please select gift card.", "Gift Card", MessageBoxButtons.OK);
            }
        }

        private void btnSendMail_Click(object sender, EventArgs e)
        {
            string email = null;
            if (listViewCards.SelectedIndices.Count == 1)
            {
                ACCOUNT = listViewCards.Items[listViewCards.SelectedIndices[0]].Text;

                myString = "SELECT EMAIL FROM tblGIFT WHERE ID = '" + SqlText(ACCOUNT) + "'";
                email = DBClass.GetDataValue(myString);
                if (email != null)
                {
                    FormMailBody form4 = new FormMailBody(email);
                    form4.ShowDialog();
                    form4.Dispose();
                }
                else
                {
                    MessageBox.Show("E-mail address not set.", "Gift Card", MessageBoxButtons.OK);
                }
            }
            else
            {
                MessageBox.Show("Please select gift card.", "Gift Card", MessageBoxButtons.OK);
            }
        }

        decimal RewardRate;
        private void GetRate()
        {
            try
            {
                RewardRate = Convert.ToDecimal(DBClass.getConfig("GIFT_REWARD"));
                lblReward.Text = "Reward Rate: " + RewardRate.ToString("F2") + "% of total purchase amount.";
            }
            catch
            {
                RewardRate = 0;
                MessageBox.Show("Reward rate is not set.", "Gift Card", MessageBoxButtons.OK);
            }
        }

        private void SetRate()
        {
            if (DBClass.setConfig("GIFT_REWARD", RewardRate.ToString("F2")))
            {
                lblReward.Text = "Reward Rate: " + RewardRate.ToString("F2") + "% of total purchase amount.";
            }
        }

        private void btnReward_Click(object sender, EventArgs e)
        {
            FormNumberPad form4 = new FormNumberPad(5);
            form4.ShowDialog();
            RewardRate = form4.GetAmount();
            SetRate();
        }
    }
}

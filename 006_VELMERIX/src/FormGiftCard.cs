/*
 * Manages gift cards on a borderless form: the constructor loads every tblGIFT row into the left
 * list and reads the reward rate from configuration. The selected-card actions (e-mail address,
 * balance, send mail) first require exactly one selected row, copy that row's first-column text
 * into ACCOUNT, and build SQL in myString with values escaped by SqlText before passing it to
 * DBClass. After a new e-mail address or balance is saved, the card list is reloaded from the
 * database. CreateListViewCard fills the right-hand list with one card's history: tblPAYMENT
 * purchases first, then tblTX rows. The reward rate lives in RewardRate and is written back
 * through DBClass.setConfig.
 */
using System;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormGiftCard : Form
    {
        #region Declaration Section...

        // Database...
        string myString = null;
        /// <summary>
        /// Result rows of the latest query for each list; every reload replaces them.
        /// </summary>
        DataRow[] foundCards;
        DataRow[] foundPayment;
        DataRow[] foundTx;

        // Datasets and Tables...
        DataSet dsCards = new DataSet();
        /// <summary>
        /// Each reload replaces these tables with the first table of a new DataSet from
        /// DBClass.GetDataSet, so the instances created here are only ever cleared.
        /// </summary>
        DataTable dtCards = new DataTable();
        DataSet dsPayment = new DataSet();
        DataTable dtPayment = new DataTable();
        DataSet dsTx = new DataSet();
        DataTable dtTx = new DataTable();

        // ListView...
        ListViewItem[] items;
        ListViewItem[] purchases;
        ListViewItem[] transfers;

        // Variables..
        string ACCOUNT = null;
        /// <summary>
        /// Percentage of the total purchase amount. It is 0 when the configured value could not be
        /// read.
        /// </summary>
        decimal RewardRate = 0;

        #endregion

        /// <summary>
        /// InitializeComponent must run first, because the list loader and GetRate write to
        /// controls it creates, such as lblReward.
        /// </summary>
        public FormGiftCard()
        {
            InitializeComponent();

            CreateListViewAllCards();
            GetRate();
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Brien
        /// becomes O''Brien. Null stays null.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Fills the left list from tblGIFT by column position: 0 is the item text (card ID), 1 and
        /// 2 are sub-items under BALANCE and EMAIL. The table's column order must therefore match
        /// those headers. An empty table gives an empty list.
        /// </summary>
        private void CreateListViewAllCards()
        {
            int i;

            // Add Items to ListView...
            this.listViewCards.Items.Clear();
            this.listViewCards.View = View.Details;
            this.listViewCards.LabelEdit = false;
            this.listViewCards.AllowColumnReorder = false;
            this.listViewCards.FullRowSelect = true;
            this.listViewCards.GridLines = false;

            this.dsCards.Clear();
            this.dtCards.Clear();

            this.myString = "SELECT * FROM tblGIFT";
            // Tables[0] is used, so the query result must hold at least one table.
            this.dsCards = DBClass.GetDataSet(myString);
            this.dtCards = this.dsCards.Tables[0];
            this.foundCards = this.dtCards.Select();
            this.items = new ListViewItem[this.foundCards.Length];

            for (i = 0; i < this.foundCards.Length; i++)
            {
                // This text is what the button handlers later read back as ACCOUNT, so the first
                // column must be the card ID used in the WHERE ID clauses.
                items[i] = new ListViewItem(this.foundCards[i][0].ToString());
                items[i].SubItems.Add(this.foundCards[i][1].ToString());
                items[i].SubItems.Add(this.foundCards[i][2].ToString());
                this.listViewCards.Items.Add(items[i]);
            }
        }

        /// <summary>
        /// Needs ACCOUNT set first. Payment rows are added, then tblTX rows. Each group is sorted
        /// by GTXTIME only within itself, so a 10:00 tblTX row still appears after an 11:00
        /// purchase.
        /// </summary>
        private void CreateListViewCard()
        {
            int i;

            // Add Items to ListView...
            this.listViewCard.Items.Clear();
            this.listViewCard.View = View.Details;
            this.listViewCard.LabelEdit = false;
            this.listViewCard.AllowColumnReorder = false;
            this.listViewCard.FullRowSelect = true;
            this.listViewCard.GridLines = false;

            this.dsPayment.Clear();
            this.dtPayment.Clear();

            // Only payments of type STORE GIFT whose REFERENCE equals the card ID count as
            // purchases. They get the fixed activity text "Purchase".
            this.myString = "SELECT GTXTIME, AMOUNT FROM tblPAYMENT " +
                            "WHERE REFERENCE = '" + SqlText(this.ACCOUNT) + "' " +
                            "AND PAYTYPE = 'STORE GIFT' " +
                            "ORDER BY GTXTIME";
            this.dsPayment = DBClass.GetDataSet(myString);
            this.dtPayment = this.dsPayment.Tables[0];
            this.foundPayment = this.dtPayment.Select();
            this.purchases = new ListViewItem[this.foundPayment.Length];

            for (i = 0; i < this.foundPayment.Length; i++)
            {
                purchases[i] = new ListViewItem(this.foundPayment[i][0].ToString());
                purchases[i].SubItems.Add("Purchase");
                purchases[i].SubItems.Add(this.foundPayment[i][1].ToString());
                this.listViewCard.Items.Add(purchases[i]);
            }

            this.dsTx.Clear();
            this.dtTx.Clear();

            // Rows with DPMTNUM = 102 and BARCODE equal to the card ID. ITEMNAME fills the
            // activity column and PRICE fills the amount column.
            this.myString = "SELECT GTXTIME, ITEMNAME, PRICE FROM tblTX " +
                            "WHERE DPMTNUM = 102 " +
                            "AND BARCODE = '" + SqlText(this.ACCOUNT) + "' " +
                            "ORDER BY GTXTIME";
            this.dsTx = DBClass.GetDataSet(myString);
            this.dtTx = this.dsTx.Tables[0];
            this.foundTx = this.dtTx.Select();
            this.transfers = new ListViewItem[this.foundTx.Length];

            for (i = 0; i < this.foundTx.Length; i++)
            {
                transfers[i] = new ListViewItem(this.foundTx[i][0].ToString());
                transfers[i].SubItems.Add(this.foundTx[i][1].ToString());
                transfers[i].SubItems.Add(this.foundTx[i][2].ToString());
                this.listViewCard.Items.Add(transfers[i]);
            }
        }

        /// <summary>
        /// Any exception from the lookup or the conversion falls into the catch, which resets the
        /// rate to 0 and warns the user. On success the label shows two decimals, e.g. 2.5 appears
        /// as 2.50.
        /// </summary>
        private void GetRate()
        {
            try
            {
                this.RewardRate = Convert.ToDecimal(DBClass.getConfig("GIFT_REWARD"));
                this.lblReward.Text = "Reward Rate: " + this.RewardRate.ToString("F2") + "% of total purchase amount.";
            }
            catch
            {
                this.RewardRate = 0;
                MessageBox.Show("Reward rate is not set.", "Gift Card", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Stores the rate formatted with two decimals in the current culture, e.g. 3.456 is saved
        /// as 3.46. The label changes only when setConfig reports success. RewardRate has already
        /// been changed by then either way.
        /// </summary>
        private void SetRate()
        {
            if (DBClass.setConfig("GIFT_REWARD", this.RewardRate.ToString("F2")))
            {
                lblReward.Text = "Reward Rate: " + this.RewardRate.ToString("F2") + "% of total purchase amount.";
            }
        }

        /// <summary>
        /// Shows the required card format built around the store ID. It writes nothing to the
        /// database.
        /// </summary>
        private void btnStoreNumber_Click(object sender, EventArgs e)
        {
            string storeId = null;
            
            storeId = ClassUtility.GetStoreId();

            MessageBox.Show("*** Gift Card Setup Information ***" +
                Environment.NewLine + Environment.NewLine +
                "Store Number: " + storeId + Environment.NewLine +
                "Gift Card Format: " + storeId + "NNNNNNNNNNNN" + Environment.NewLine +
                "N stands for any number. Your gift cards must start with store number, followed by 12 digits of number. Each gift card must be unique to be identified. Example of gift card: " +
                storeId + "123456879012" + Environment.NewLine + Environment.NewLine +
                "Either magnetic stripe or barcode may be used for gift card. Last four digits of the card (9012 in this example) will be used to search customer receipt."
                , "Gift Card", MessageBoxButtons.OK);
        }

        private void btnReward_Click(object sender, EventArgs e)
        {
            FormNumberPad nf = new FormNumberPad(5);
            nf.ShowDialog();
            // The value from the number pad is taken as the new rate without a range check, and
            // SetRate runs only after the user confirms the value.
            decimal rate = nf.GetAmount();

            // Cancel leaves RewardRate and the stored configuration unchanged.
            if (MessageBox.Show("Change reward rate to " + rate.ToString("F2") + "%?", "Gift Card", MessageBoxButtons.OKCancel).Equals(DialogResult.OK))
            {
                this.RewardRate = rate;
                SetRate();
            }
        }

        private void btnMailAddress_Click(object sender, EventArgs e)
        {
            if (this.listViewCards.SelectedIndices.Count == 1)
            {
                DialogResult dr;
                string emailAddress = null;

                // ACCOUNT is captured before the keyboard dialog opens, so the row selected at
                // click time is the one that gets updated.
                this.ACCOUNT = this.listViewCards.Items[this.listViewCards.SelectedIndices[0]].Text;

                FormKeyboard fk = new FormKeyboard("Enter e-mail address.", 50);
                fk.ShowDialog();
                emailAddress = fk.GetValue();
                fk.Dispose();

                // A null result from the keyboard is treated as a request to clear the address,
                // and only after a second confirmation.
                if (emailAddress == null)
                {
                    dr = MessageBox.Show("Remove e-mail address?", "Gift Card", MessageBoxButtons.OKCancel);

                    if (dr.Equals(DialogResult.OK))
                    {
                        this.myString = "UPDATE tblGIFT SET " +
                                        "EMAIL = NULL " +
                                        "WHERE ID = '" + SqlText(this.ACCOUNT) + "'";
                        
                        // This path reports success with a message instead of reloading the card
                        // list.
                        if (DBClass.UpdateData(myString)) MessageBox.Show("Updated.", "Gift Card", MessageBoxButtons.OK);
                    }
                }
                else
                {
                    emailAddress = emailAddress.ToLower();

                    if (emailAddress.Contains('@') && emailAddress.Contains('.'))
                    {
                        dr = MessageBox.Show("Update e-mail address to " + emailAddress + "?", "Gift Card", MessageBoxButtons.OKCancel);

                        if (dr.Equals(DialogResult.OK))
                        {
                            this.myString = "UPDATE tblGIFT SET " +
                                            "EMAIL = '" + SqlText(emailAddress) + "' " +
                                            "WHERE ID = '" + SqlText(this.ACCOUNT) + "'";
                            if (DBClass.UpdateData(myString)) CreateListViewAllCards();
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

        /// <summary>
        /// Sets the balance of the selected card to the number-pad value after confirmation. Cancel
        /// changes nothing.
        /// </summary>
        private void btnBalance_Click(object sender, EventArgs e)
        {
            DialogResult dr;
            decimal amount = 0;
            
            if (this.listViewCards.SelectedIndices.Count == 1)
            {
                this.ACCOUNT = this.listViewCards.Items[this.listViewCards.SelectedIndices[0]].Text;

                FormNumberPad fnp = new FormNumberPad(5);
                fnp.ShowDialog();
                amount = fnp.GetAmount();
                fnp.Dispose();

                dr = MessageBox.Show("Change gift card's balance to $" + amount.ToString("F2") + "?", "Gift Card", MessageBoxButtons.OKCancel);

                if (dr.Equals(DialogResult.OK))
                {
                    // The amount is written unquoted with InvariantCulture, so the decimal
                    // separator is always a period. For example, 25.5 becomes 25.50 even where the
                    // locale uses a comma.
                    this.myString = "UPDATE tblGIFT SET " +
                                    "BALANCE = " + amount.ToString("F2", CultureInfo.InvariantCulture) + " " +
                                    "WHERE ID = '" + SqlText(this.ACCOUNT) + "'";
                    if (DBClass.UpdateData(myString)) CreateListViewAllCards();
                }
            }
            else
            {
                MessageBox.Show("Please select gift card.", "Gift Card", MessageBoxButtons.OK);
            }
        }

        private void btnSendMail_Click(object sender, EventArgs e)
        {
            string emailAddress = null;
            
            if (this.listViewCards.SelectedIndices.Count == 1)
            {
                this.ACCOUNT = this.listViewCards.Items[this.listViewCards.SelectedIndices[0]].Text;

                this.myString = "SELECT EMAIL " +
                                "FROM tblGIFT " +
                                "WHERE ID = '" + SqlText(this.ACCOUNT) + "'";

                // A null result stops the mail form from opening and shows a message instead.
                emailAddress = DBClass.GetDataValue(myString);

                if (emailAddress != null)
                {
                    // The form is disposed after its modal dialog closes.
                    FormMailBody fmb = new FormMailBody(emailAddress);
                    fmb.ShowDialog();
                    fmb.Dispose();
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

        /// <summary>
        /// Closing the form ends all gift-card actions. No state is saved here, since every change
        /// was already written when confirmed.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

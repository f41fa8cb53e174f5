using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Fuel accounts (tblFUELACCOUNT): the customers whose fuel is paid on account. A FUELACCT
    /// tender carries the account name as CARDHOLDER in tblPAYMENT; the selected account's
    /// charges are listed with the amount charged per sale (DBClass.GetFuelAccountPaidAmount).
    /// </summary>
    public partial class FormFuelAccountSetup : Form
    {
        public FormFuelAccountSetup()
        {
            InitializeComponent();
        }

        private void FormFuelAccountSetup_Load(object sender, EventArgs e)
        {
            LoadAccounts();
        }

        private void LoadAccounts()
        {
            foundRows = DBClass.GetDataRows("SELECT NAME FROM tblFUELACCOUNT ORDER BY NAME");
            listBoxAccount.Items.Clear();
            listViewCharge.Items.Clear();
            labelTotal.Text = "";
            for (int i = 0; i < foundRows.Length; i++)
            {
                listBoxAccount.Items.Add(foundRows[i]["NAME"].ToString());
            }
        }

        private void listBoxAccount_SelectedIndexChanged(object sender, EventArgs e)
        {
            decimal total = 0;
            listViewCharge.Items.Clear();
            if (listBoxAccount.SelectedIndex < 0)
            {
                return;
            }
            DataRow[] charges = DBClass.GetDataRows("SELECT DISTINCT GID, GTXTIME FROM tblPAYMENT WHERE PAYTYPE = 'FUELACCT' AND CARDHOLDER = @name ORDER BY GTXTIME",
                new SqlParameter("@name", listBoxAccount.SelectedItem.ToString()));
            for (int i = 0; i < charges.Length; i++)
            {
                decimal amount = DBClass.GetFuelAccountPaidAmount(Convert.ToInt32(charges[i]["GID"]));
                ListViewItem item = new ListViewItem(Convert.ToDateTime(charges[i]["GTXTIME"]).ToString("G"));
                item.SubItems.Add(charges[i]["GID"].ToString());
                item.SubItems.Add(amount.ToString("N"));
                listViewCharge.Items.Add(item);
                total += amount;
            }
            labelTotal.Text = "Total: " + total.ToString("N");
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            string name = txtName.Text.Trim().ToUpper();
            if (name.Length == 0)
            {
                return;
            }
            if (listBoxAccount.Items.Contains(name))
            {
                MessageBox.Show("Account already exists.", "Fuel Account", MessageBoxButtons.OK);
                return;
            }
            if (DBClass.UpdateData("INSERT INTO tblFUELACCOUNT (NAME) VALUES (@name)", new SqlParameter("@name", name)))
            {
                txtName.Clear();
                LoadAccounts();
            }
            else
            {
                MessageBox.Show("Failed to add account.", "Fuel Account", MessageBoxButtons.OK);
            }
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (listBoxAccount.SelectedIndex < 0)
            {
                MessageBox.Show("Please select account.", "Fuel Account", MessageBoxButtons.OK);
                return;
            }
            if (DBClass.UpdateData("DELETE FROM tblFUELACCOUNT WHERE NAME = @name", new SqlParameter("@name", listBoxAccount.SelectedItem.ToString())))
            {
                LoadAccounts();
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

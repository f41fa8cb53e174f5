using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Departments (tblDEPARTMENT): name, receipt printer, tax rate (percent) and EBT flag. The
    /// number of a new department is given by the database. Names are unique.
    /// </summary>
    public partial class FormDpmt : Form
    {
        public FormDpmt()
        {
            InitializeComponent();
        }

        private void FormDpmt_Load(object sender, EventArgs e)
        {
            LoadDepartments();
        }

        private void LoadDepartments()
        {
            foundRows = DBClass.GetDataSet("SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM").Tables[0].Select();
            listViewDpmt.Items.Clear();
            for (int i = 0; i < foundRows.Length; i++)
            {
                byte dpmtNum = Convert.ToByte(foundRows[i]["DPMTNUM"]);
                ListViewItem item = new ListViewItem(dpmtNum.ToString());
                item.SubItems.Add(foundRows[i]["DPMTNAME"].ToString());
                item.SubItems.Add(DBClass.getDpmtPrinter(dpmtNum));
                item.SubItems.Add((DBClass.getTaxRate(dpmtNum) * 100).ToString("F3"));
                item.SubItems.Add(DBClass.IsEBT(dpmtNum) == 1 ? "YES" : "NO");
                listViewDpmt.Items.Add(item);
            }
        }

        private void listViewDpmt_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listViewDpmt.SelectedItems.Count == 1)
            {
                ListViewItem item = listViewDpmt.SelectedItems[0];
                txtNumber.Text = item.Text;
                txtName.Text = item.SubItems[1].Text;
                txtPrinter.Text = item.SubItems[2].Text;
                txtTaxRate.Text = item.SubItems[3].Text;
                checkBoxEbt.Checked = item.SubItems[4].Text == "YES";
            }
        }

        /// <summary>
        /// Checks the typed values; the name must not belong to another department than dpmtNum.
        /// </summary>
        private bool IsValidInput(int dpmtNum)
        {
            decimal taxRate;
            if (txtName.Text.Trim().Length == 0 || !decimal.TryParse(txtTaxRate.Text, out taxRate) || taxRate < 0)
            {
                MessageBox.Show("Please enter name and tax rate.", "Department", MessageBoxButtons.OK);
                return false;
            }
            if (DBClass.hasDpmtName(dpmtNum, txtName.Text.Trim().ToUpper()))
            {
                MessageBox.Show("Department name already exists.", "Department", MessageBoxButtons.OK);
                return false;
            }
            return true;
        }

        private SqlParameter[] Values(params SqlParameter[] more)
        {
            SqlParameter[] values = {
                new SqlParameter("@name", txtName.Text.Trim().ToUpper()),
                new SqlParameter("@printer", txtPrinter.Text.Trim().Length > 0 ? txtPrinter.Text.Trim() : "-1"),
                new SqlParameter("@taxRate", Convert.ToDecimal(txtTaxRate.Text).ToString("F3")),
                new SqlParameter("@ebt", checkBoxEbt.Checked ? "1" : "0") };
            return values.Concat(more).ToArray();
        }

        private int SelectedNumber()
        {
            int dpmtNum;
            if (!int.TryParse(txtNumber.Text, out dpmtNum) || !DBClass.hasDpmtNumber(dpmtNum))
            {
                MessageBox.Show("Please select department.", "Department", MessageBoxButtons.OK);
                return -1;
            }
            return dpmtNum;
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            if (!IsValidInput(-1))
            {
                return;
            }
            if (DBClass.UpdateData("INSERT INTO tblDEPARTMENT (DPMTNAME, PRINTERNAME, TAXRATE, EBT) VALUES (@name, @printer, @taxRate, @ebt)", Values()))
            {
                LoadDepartments();
                btnClear_Click(sender, e);
            }
            else
            {
                MessageBox.Show("Failed to add department.", "Department", MessageBoxButtons.OK);
            }
        }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            int dpmtNum = SelectedNumber();
            if (dpmtNum < 0 || !IsValidInput(dpmtNum))
            {
                return;
            }
            if (DBClass.UpdateData("UPDATE tblDEPARTMENT SET DPMTNAME = @name, PRINTERNAME = @printer, TAXRATE = @taxRate, EBT = @ebt WHERE DPMTNUM = @dpmtNum",
                Values(new SqlParameter("@dpmtNum", dpmtNum.ToString()))))
            {
                LoadDepartments();
            }
            else
            {
                MessageBox.Show("Failed to update department.", "Department", MessageBoxButtons.OK);
            }
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            int dpmtNum = SelectedNumber();
            if (dpmtNum < 0)
            {
                return;
            }
            if (DBClass.UpdateData("DELETE FROM tblDEPARTMENT WHERE DPMTNUM = @dpmtNum", new SqlParameter("@dpmtNum", dpmtNum.ToString())))
            {
                LoadDepartments();
                btnClear_Click(sender, e);
            }
        }

        private void btnClear_Click(object sender, EventArgs e)
        {
            txtNumber.Clear();
            txtName.Clear();
            txtPrinter.Clear();
            txtTaxRate.Text = "0.000";
            checkBoxEbt.Checked = false;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

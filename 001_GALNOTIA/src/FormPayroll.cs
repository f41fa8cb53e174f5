using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Payroll Manager: pays one employee for a period from the time cards. Hours come from the
    /// OUT time stamps (DBClass.GetHours), social security and medicare from the SOCIAL_RATE and
    /// MEDICARE_RATE settings (percent); income taxes and deductions are typed in. Saving writes
    /// the tblPAYROLL row and the matching 'PAYROLL EXPENSES' row of tblEXPENSE (same DATE, AMOUNT =
    /// NETPAY), which Expense Manager deletes together.
    /// </summary>
    public partial class FormPayroll : Form
    {
        private ClassPayroll payroll;

        public FormPayroll()
        {
            InitializeComponent();
        }

        private void FormPayroll_Load(object sender, EventArgs e)
        {
            foundEmp = DBClass.GetDataSet("SELECT USERID, FNAME, LNAME FROM tblEMPLOYEE WHERE EMPSTATE = 'WORKING' ORDER BY USERID").Tables[0].Select();
            for (int i = 0; i < foundEmp.Length; i++)
            {
                comboBoxEmployee.Items.Add(foundEmp[i]["USERID"] + " " + foundEmp[i]["FNAME"] + " " + foundEmp[i]["LNAME"]);
            }
            dateTimePickerFrom.Value = DateTime.Today.AddDays(-13);
            dateTimePickerTo.Value = DateTime.Today;
            if (foundEmp.Length > 0)
            {
                comboBoxEmployee.SelectedIndex = 0;
            }
        }

        private void comboBoxEmployee_SelectedIndexChanged(object sender, EventArgs e)
        {
            payroll = null;
            labelResult.Text = "";
            ShowHistory();
        }

        private void ShowHistory()
        {
            foundRows = DBClass.GetDataRows("SELECT DATE, WAGE, NETPAY FROM tblPAYROLL WHERE EMPID = @empId ORDER BY DATE DESC",
                new SqlParameter("@empId", foundEmp[comboBoxEmployee.SelectedIndex]["USERID"].ToString()));
            listViewPayroll.Items.Clear();
            for (int i = 0; i < foundRows.Length; i++)
            {
                ListViewItem item = new ListViewItem(Convert.ToDateTime(foundRows[i]["DATE"]).ToString("d"));
                item.SubItems.Add(Convert.ToDecimal(foundRows[i]["WAGE"]).ToString("N"));
                item.SubItems.Add(Convert.ToDecimal(foundRows[i]["NETPAY"]).ToString("N"));
                listViewPayroll.Items.Add(item);
            }
        }

        private static decimal ToAmount(string text)
        {
            decimal amount;
            decimal.TryParse(text, out amount);
            return amount;
        }

        private void btnCalculate_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            payroll = null;
            labelResult.Text = "";
            if (comboBoxEmployee.SelectedIndex < 0)
            {
                return;
            }
            string timeFrom = dateTimePickerFrom.Value.Date.ToString("G");
            string timeTo = dateTimePickerTo.Value.Date.AddDays(1).ToString("G");
            if (!DBClass.CheckTimeCards(timeFrom, timeTo))
            {
                MessageBox.Show("Time cards of this period are not complete. Correct them in Employee Manager first.", "Payroll Manager", MessageBoxButtons.OK);
                return;
            }
            DataRow emp = DBClass.GetEmpInfo(foundEmp[comboBoxEmployee.SelectedIndex]["USERID"].ToString()).Tables[0].Rows[0];
            ClassPayroll p = new ClassPayroll();
            p.userId = emp["USERID"].ToString();
            p.fName = emp["FNAME"].ToString();
            p.lName = emp["LNAME"].ToString();
            p.marital = emp["MARITAL"].ToString();
            p.allowance = Convert.ToInt32(emp["ALLOWANCE"]);
            p.hourlyPaid = emp["HOURLYPAID"].ToString();
            p.hourWage = Convert.ToDecimal(emp["HOURWAGE"]);
            p.hours = DBClass.GetHours(p.userId, timeFrom, timeTo);
            // An employee not paid by the hour gets HOURWAGE as the pay of the period.
            p.wage = Math.Round(p.hourlyPaid == "YES" ? p.hours * p.hourWage : p.hourWage, 2);
            p.socialTax = Math.Round(p.wage * ToAmount(DBClass.getConfig("SOCIAL_RATE")) / 100, 2);
            p.medTax = Math.Round(p.wage * ToAmount(DBClass.getConfig("MEDICARE_RATE")) / 100, 2);
            p.usIncomeTax = ToAmount(txtIncomeTax.Text);
            p.stateTax = ToAmount(txtStateTax.Text);
            p.deduct = ToAmount(txtDeduct.Text);
            p.netPay = p.wage - p.usIncomeTax - p.socialTax - p.medTax - p.stateTax - p.deduct;
            payroll = p;
            labelResult.Text = "Hours: " + p.hours.ToString("F2") + "   Wage: " + p.wage.ToString("N") +
                "\nSocial: " + p.socialTax.ToString("N") + "   Medicare: " + p.medTax.ToString("N") +
                "\nNet pay: " + p.netPay.ToString("N");
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (payroll == null || payroll.wage <= 0)
            {
                MessageBox.Show("Calculate the payroll first.", "Payroll Manager", MessageBoxButtons.OK);
                return;
            }
            int checkNumber;
            string payDate = DateTime.Today.ToString("d");
            if (DBClass.UpdateData("INSERT INTO tblPAYROLL (EMPID, DATE, WAGE, NETPAY) VALUES (@empId, @date, @wage, @netPay)",
                    new SqlParameter("@empId", payroll.userId), new SqlParameter("@date", payDate),
                    new SqlParameter("@wage", payroll.wage.ToString("F2")), new SqlParameter("@netPay", payroll.netPay.ToString("F2")))
                && DBClass.UpdateData("INSERT INTO tblEXPENSE (TYPE, CATEGORY, TITLE, DATE, AMOUNT, PAIDBY, STATION, ISPAYOUT, INVOICENUM, CHECKNUM, CARDNAME) " +
                    "VALUES ('EXPENSES', 'PAYROLL EXPENSES', @title, @date, @amount, 'CHECK', @station, 'No', NULL, @checkNum, NULL)",
                    new SqlParameter("@title", (payroll.fName + " " + payroll.lName).ToUpper()), new SqlParameter("@date", payDate),
                    new SqlParameter("@amount", payroll.netPay.ToString("F2")), new SqlParameter("@station", Environment.MachineName),
                    new SqlParameter("@checkNum", int.TryParse(txtCheckNumber.Text, out checkNumber) ? (object)checkNumber.ToString() : DBNull.Value)))
            {
                payroll = null;
                labelResult.Text = "";
                ShowHistory();
                MessageBox.Show("Payroll saved.", "Payroll Manager", MessageBoxButtons.OK);
            }
            else
            {
                MessageBox.Show("Failed to save payroll.", "Payroll Manager", MessageBoxButtons.OK);
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }
    }
}

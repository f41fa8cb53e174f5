using System;
using System.Globalization;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportCheck : Form
    {
        public FormReportCheck()
        {
            InitializeComponent();
        }

        private void FormReportCheck_Load(object sender, EventArgs e)
        {
            // Ten years, newest first; the report opens on this year.
            for (int i = 0; i < 10; i++)
                cBoxYear.Items.Add(DateTime.Now.Year - i);
            cBoxYear.SelectedIndex = 0;
        }

        private void report_Changed(object sender, EventArgs e)
        {
            ShowReport();
        }

        /* Checks taken at the register (pay type CHECK, less cash back) and expenses paid by check
           in each month of the year. */
        private void ShowReport()
        {
            decimal received, paid, totalReceived = 0, totalPaid = 0;
            DateTime first;

            listViewReport.Items.Clear();
            for (int month = 1; month <= 12; month++)
            {
                first = new DateTime(Convert.ToInt32(cBoxYear.Text), month, 1);
                received = DBClass.GetPeriodicTypePayment("CHECK", first.ToString(), first.AddMonths(1).ToString());
                paid = DBClass.GetMonthlyPaidbyExpense(cBoxYear.Text, month.ToString(), "CHECK");
                totalReceived += received;
                totalPaid += paid;
                listViewReport.Items.Add(new ListViewItem(new string[] { DateTimeFormatInfo.CurrentInfo.GetMonthName(month), received.ToString("N"), paid.ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", totalReceived.ToString("N"), totalPaid.ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

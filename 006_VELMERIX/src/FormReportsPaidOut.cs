using System;
using System.Globalization;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportsPaidOut : Form
    {
        public FormReportsPaidOut()
        {
            InitializeComponent();
        }

        private void FormReportsPaidOut_Load(object sender, EventArgs e)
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

        /* Expenses paid in each month of the year: those paid by cash, and all. */
        private void ShowReport()
        {
            decimal cash, paid, totalCash = 0, totalPaid = 0;

            listViewReport.Items.Clear();
            for (int month = 1; month <= 12; month++)
            {
                cash = DBClass.GetMonthlyPaidbyExpense(cBoxYear.Text, month.ToString(), "CASH");
                paid = DBClass.GetMonthlyPayoutTotal(cBoxYear.Text, month.ToString());
                totalCash += cash;
                totalPaid += paid;
                listViewReport.Items.Add(new ListViewItem(new string[] { DateTimeFormatInfo.CurrentInfo.GetMonthName(month), cash.ToString("N"), paid.ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", totalCash.ToString("N"), totalPaid.ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

using System;
using System.Globalization;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportsPaidIn : Form
    {
        public FormReportsPaidIn()
        {
            InitializeComponent();
        }

        private void FormReportsPaidIn_Load(object sender, EventArgs e)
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

        /* Cash added to the drawers (department 101, ADD CASH) in each month of the year. */
        private void ShowReport()
        {
            int year = Convert.ToInt32(cBoxYear.Text);

            listViewReport.Items.Clear();
            for (int month = 1; month <= 12; month++)
                listViewReport.Items.Add(new ListViewItem(new string[] { DateTimeFormatInfo.CurrentInfo.GetMonthName(month),
                    DBClass.GetMonthlyDpmtSales(year, month, 101).ToString("N") }));
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", DBClass.GetYearlyDpmtSales(year, 101).ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

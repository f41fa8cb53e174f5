using System;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportWeeklySales : Form
    {
        public FormReportWeeklySales()
        {
            InitializeComponent();
        }

        private void FormReportWeeklySales_Load(object sender, EventArgs e)
        {
            // The report opens on the last seven days, today included.
            dtpFrom.Value = DateTime.Today.AddDays(-6);
            ShowReport();
        }

        private void report_Changed(object sender, EventArgs e)
        {
            ShowReport();
        }

        /* Sales of each of the seven days from the chosen one. */
        private void ShowReport()
        {
            decimal sales, total = 0;
            DateTime day;

            listViewReport.Items.Clear();
            for (int i = 0; i < 7; i++)
            {
                day = dtpFrom.Value.Date.AddDays(i);
                sales = DBClass.GetPeriodicSales(day.ToString(), day.AddDays(1).ToString());
                total += sales;
                listViewReport.Items.Add(new ListViewItem(new string[] { day.ToString("ddd, MMM d, yyyy"), sales.ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", total.ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

using System;
using System.Data;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportsVoidReturn : Form
    {
        public FormReportsVoidReturn()
        {
            InitializeComponent();
        }

        private void FormReportsVoidReturn_Load(object sender, EventArgs e)
        {
            // Ten years, newest first; the report opens on this month of this year.
            for (int i = 0; i < 10; i++)
                cBoxYear.Items.Add(DateTime.Now.Year - i);
            cBoxMonth.SelectedIndex = DateTime.Now.Month - 1;
            cBoxYear.SelectedIndex = 0;
        }

        private void report_Changed(object sender, EventArgs e)
        {
            ShowReport();
        }

        /* Voided and refunded amounts of each employee in the month, both in the month and the year. */
        private void ShowReport()
        {
            if (cBoxYear.SelectedIndex < 0 || cBoxMonth.SelectedIndex < 0)
                return;

            int year = Convert.ToInt32(cBoxYear.Text), month = cBoxMonth.SelectedIndex + 1;
            string userId;

            listViewReport.Items.Clear();
            foreach (DataRow row in DBClass.GetEmpInfo().Tables[0].Rows)
            {
                userId = row["USERID"].ToString();
                listViewReport.Items.Add(new ListViewItem(new string[] { DBClass.GetEmpName(userId),
                    DBClass.GetMonthlySalesReturn("VOIDED", year, month, userId).ToString("N"),
                    DBClass.GetMonthlySalesReturn("REFUNDED", year, month, userId).ToString("N"),
                    DBClass.GetMonthlySalesReturn("BOTH", year, month, userId).ToString("N"),
                    DBClass.GetYearlySalesReturn("BOTH", year, userId).ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL",
                DBClass.GetMonthlySalesReturnTotal("VOIDED", year, month).ToString("N"),
                DBClass.GetMonthlySalesReturnTotal("REFUNDED", year, month).ToString("N"),
                DBClass.GetMonthlySalesReturnTotal("BOTH", year, month).ToString("N"),
                DBClass.GetYearlySalesReturn("BOTH", year).ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

using System;
using System.Data;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportPayment : Form
    {
        public FormReportPayment()
        {
            InitializeComponent();
        }

        private void FormReportPayment_Load(object sender, EventArgs e)
        {
            // The report opens on this month up to today.
            dtpFrom.Value = DateTime.Today.AddDays(1 - DateTime.Today.Day);
            dtpTo.Value = DateTime.Today;
            ShowReport();
        }

        private void report_Changed(object sender, EventArgs e)
        {
            ShowReport();
        }

        /* The amount taken by each pay type from the first day through the last; cash back is
           taken off every pay type but cash. */
        private void ShowReport()
        {
            decimal amount;
            string from = dtpFrom.Value.Date.ToString();
            string to = dtpTo.Value.Date.AddDays(1).ToString();

            listViewReport.Items.Clear();
            foreach (DataRow row in DBClass.GetDataSet("SELECT DISTINCT PAYTYPE FROM tblPAYMENT ORDER BY PAYTYPE").Tables[0].Rows)
            {
                amount = DBClass.GetPeriodicTypePayment(row["PAYTYPE"].ToString(), from, to);
                if (amount != 0)
                    listViewReport.Items.Add(new ListViewItem(new string[] { row["PAYTYPE"].ToString(), amount.ToString("N") }));
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

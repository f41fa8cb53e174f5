using System;
using System.Data;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormDpmtPeriodic : Form
    {
        public FormDpmtPeriodic()
        {
            InitializeComponent();
        }

        private void FormDpmtPeriodic_Load(object sender, EventArgs e)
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

        /* Sales of each sales department (number below 100) from the first day through the last. */
        private void ShowReport()
        {
            decimal sales, total = 0;
            string from = dtpFrom.Value.Date.ToString();
            string to = dtpTo.Value.Date.AddDays(1).ToString();

            listViewReport.Items.Clear();
            foreach (DataRow row in DBClass.GetDataSet("SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT WHERE DPMTNUM < 100 ORDER BY DPMTNUM").Tables[0].Rows)
            {
                sales = DBClass.GetPeriodicDpmtSales(row["DPMTNUM"].ToString(), from, to);
                total += sales;
                listViewReport.Items.Add(new ListViewItem(new string[] { row["DPMTNUM"] + " " + row["DPMTNAME"], sales.ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", total.ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

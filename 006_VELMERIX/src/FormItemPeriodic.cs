using System;
using System.Data;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormItemPeriodic : Form
    {
        public FormItemPeriodic()
        {
            InitializeComponent();
        }

        private void FormItemPeriodic_Load(object sender, EventArgs e)
        {
            // Ten years, newest first; the report opens on this month of this year.
            for (int i = 0; i < 10; i++)
                cBoxYear.Items.Add(DateTime.Now.Year - i);
            foreach (DataRow row in DBClass.GetDataSet("SELECT DPMTNAME FROM tblDEPARTMENT WHERE DPMTNUM < 100 ORDER BY DPMTNAME").Tables[0].Rows)
                cBoxDpmt.Items.Add(row["DPMTNAME"].ToString());
            cBoxMonth.SelectedIndex = DateTime.Now.Month - 1;
            cBoxYear.SelectedIndex = 0;
            if (cBoxDpmt.Items.Count > 0)
                cBoxDpmt.SelectedIndex = 0;
        }

        private void report_Changed(object sender, EventArgs e)
        {
            ShowReport();
        }

        /* Sales of each item of the chosen department in the chosen month. */
        private void ShowReport()
        {
            if (cBoxYear.SelectedIndex < 0 || cBoxMonth.SelectedIndex < 0 || cBoxDpmt.SelectedIndex < 0)
                return;

            int year = Convert.ToInt32(cBoxYear.Text), month = cBoxMonth.SelectedIndex + 1;
            byte dpmtNum = DBClass.getDPMTNUM(cBoxDpmt.Text);
            decimal sales, total = 0;

            listViewReport.Items.Clear();
            foreach (DataRow row in DBClass.getItems(dpmtNum).Tables[0].Rows)
            {
                sales = DBClass.GetMonthlyItemSales(year, month, dpmtNum, row["NAME"].ToString());
                total += sales;
                listViewReport.Items.Add(new ListViewItem(new string[] { row["NAME"].ToString(), sales.ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", total.ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

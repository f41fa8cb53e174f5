using System;
using System.Data;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportSaleByDepartment : Form
    {
        public FormReportSaleByDepartment()
        {
            InitializeComponent();
        }

        private void FormReportSaleByDepartment_Load(object sender, EventArgs e)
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

        /* Sales with tax of each sales department (number below 100) in the month and the year. */
        private void ShowReport()
        {
            if (cBoxYear.SelectedIndex < 0 || cBoxMonth.SelectedIndex < 0)
                return;

            int year = Convert.ToInt32(cBoxYear.Text), month = cBoxMonth.SelectedIndex + 1, dpmtNum;
            decimal monthly, yearly, totalMonth = 0, totalYear = 0;

            listViewReport.Items.Clear();
            foreach (DataRow row in DBClass.GetDataSet("SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT WHERE DPMTNUM < 100 ORDER BY DPMTNUM").Tables[0].Rows)
            {
                dpmtNum = Convert.ToInt32(row["DPMTNUM"]);
                monthly = DBClass.GetMonthlyDpmtSales(year, month, dpmtNum);
                yearly = DBClass.GetYearlyDpmtSales(year, dpmtNum);
                totalMonth += monthly;
                totalYear += yearly;
                listViewReport.Items.Add(new ListViewItem(new string[] { dpmtNum + " " + row["DPMTNAME"], monthly.ToString("N"), yearly.ToString("N") }));
            }
            listViewReport.Items.Add(new ListViewItem(new string[] { "TOTAL", totalMonth.ToString("N"), totalYear.ToString("N") }));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

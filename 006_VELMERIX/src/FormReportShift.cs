using System;
using System.Data;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormReportShift : Form
    {
        public FormReportShift()
        {
            InitializeComponent();
        }

        private void FormReportShift_Load(object sender, EventArgs e)
        {
            ShowReport();
        }

        private void report_Changed(object sender, EventArgs e)
        {
            ShowReport();
        }

        /* The shifts opened on the chosen day with the sales made while each was open; a shift of
           this station that is still open shows the cash its employee has in the drawer. */
        private void ShowReport()
        {
            string open, close;

            listViewReport.Items.Clear();
            foreach (DataRow row in DBClass.GetDataSet("SELECT * FROM tblSHIFT ORDER BY TIMEOPEN").Tables[0].Rows)
            {
                if (Convert.ToDateTime(row["TIMEOPEN"]).Date != dtpFrom.Value.Date)
                    continue;

                open = row["TIMEOPEN"].ToString();
                close = row["TIMECLOSE"].ToString();
                listViewReport.Items.Add(new ListViewItem(new string[] {
                    DBClass.GetEmpName(row["EMPID"].ToString()), open, close,
                    DBClass.GetPeriodicSales(open, close.Length > 0 ? close : DateTime.Now.ToString()).ToString("N"),
                    close.Length == 0 && row["STATION_NAME"].ToString() == Environment.MachineName ? DBClass.GetCashInDrawer(row["EMPID"].ToString()).ToString("N") : "" }));
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

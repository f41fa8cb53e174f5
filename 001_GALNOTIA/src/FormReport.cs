using System;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// The reports window of the manager menu: opens the income, payroll and sales charts and the
    /// tank monitor.
    /// </summary>
    public partial class FormReport : Form
    {
        public FormReport()
        {
            InitializeComponent();
        }

        private void ShowReport(Form report)
        {
            ClassSound.PlayDefault();
            report.ShowDialog();
            report.Dispose();
        }

        private void btnIncome_Click(object sender, EventArgs e)
        {
            ShowReport(new FormChartIncome());
        }

        private void btnQuarterlyIncome_Click(object sender, EventArgs e)
        {
            ShowReport(new FormChartQuarterlyIncome());
        }

        private void btnPayroll_Click(object sender, EventArgs e)
        {
            ShowReport(new FormChartPayroll());
        }

        private void btnSalesByDay_Click(object sender, EventArgs e)
        {
            ShowReport(new FormChartSalesByDay());
        }

        private void btnSalesByHour_Click(object sender, EventArgs e)
        {
            ShowReport(new FormChartSalesByHour());
        }

        private void btnTankMonitor_Click(object sender, EventArgs e)
        {
            ShowReport(new FormTankMonitor());
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }
    }
}

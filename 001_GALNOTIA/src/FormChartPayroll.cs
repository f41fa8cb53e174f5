/*
 * Draws payroll charts for a selected year from database queries. On load it fills the year list,
 * selects the first type and year, and draws a chart; the Create button redraws with the current
 * selections. CreateChart always refreshes the employee list and the yearly payroll total in
 * shared fields, then picks one of four builders by the type combo's text. Each builder clears the
 * chart, rebuilds its area, legend and title, and adds one column point per month, or per year,
 * from its own SQL sums. The year field is set only by the year combo's selection handler, and
 * every query depends on it.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;

namespace GALNOTIA {
    public partial class FormChartPayroll : Form {
        /// <summary>
        /// Current calendar year. It anchors the 30 entries in the year list and the 30-year span
        /// of the yearly chart.
        /// </summary>
        int thisYear;
        /// <summary>
        /// Year used by every query. It is set only when the year combo's selected index changes,
        /// so a year typed into the combo without picking from the list does not reach it.
        /// </summary>
        int targetYear;
        decimal amountYearTotalPayroll;
        String myString;
        /// <summary>
        /// Distinct EMPID rows for the target year, filled by SetPayrollData. The per-employee
        /// charts draw one series for each row.
        /// </summary>
        DataRow[] foundRows;

        public FormChartPayroll() {
            InitializeComponent();
        }

        /// <summary>
        /// Selecting year index 0 fires comboBoxYear_SelectedIndexChanged, which sets targetYear.
        /// That must happen before CreateChart, or the queries would run with year 0.
        /// </summary>
        private void FormChartPayroll_Load(object sender, EventArgs e) {
            thisYear = DateTime.Now.Year;
            PopulateComboBoxYear();
            comboBoxType.SelectedIndex = 0;
            comboBoxYear.SelectedIndex = 0;
            CreateChart();
        }

        /// <summary>
        /// Adds years newest first, from thisYear down to thisYear - 29, so index 0 is the current
        /// year.
        /// </summary>
        private void PopulateComboBoxYear() {
            for (int r = 0; r < 30; r++) {
                comboBoxYear.Items.Add(thisYear - r);
            }
        }

        /// <summary>
        /// Loads the employee list and yearly total before drawing, so that the per-employee charts
        /// see the current target year. If the type text matches none of the four entries, nothing
        /// is redrawn and the previous chart stays.
        /// </summary>
        private void CreateChart() {
            SetPayrollData();
            SetYearAmount();
            String type = comboBoxType.Text;
            if (type.Equals("Monthly Wage")) {
                createChartMonthlyWage();
            } else if (type.Equals("Monthly Net Payroll")) {
                createChartMonthlyNetPayroll();
            } else if (type.Equals("Monthly Wage vs. Net Sale")) {
                createChartMonthlyWageVsSale();
            } else if (type.Equals("Yearly Wage vs. Net Sale")) {
                createChartYearlyWageVsSales();
            }
        }

        private void SetYearAmount() {
            amountYearTotalPayroll = DBClass.GetYearlyCategoryExpense(targetYear, "PAYROLL EXPENSES");
        }

        private void SetPayrollData() {
            // An empty result gives a zero-length foundRows, and the per-employee charts then show
            // axes and a title but no series.
            myString = "SELECT DISTINCT EMPID FROM tblPAYROLL WHERE DATEPART(YEAR, DATE) = " + targetYear;
            foundRows = DBClass.GetDataRows(myString);
        }

        private void comboBoxYear_SelectedIndexChanged(object sender, EventArgs e) {
            targetYear = Convert.ToInt32(comboBoxYear.Text);
        }

        /// <summary>
        /// Builds one stacked cylinder column per employee for each month, so the height of each
        /// month's stack is the total wage for that month. This runs 12 sum queries per employee.
        /// </summary>
        private void createChartMonthlyWage() {

            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();

            ChartArea area1 = new ChartArea();
            Legend legend1 = new Legend();

            area1.AxisX.LabelStyle.Interval = 1.0;
            area1.AxisX.LabelStyle.IntervalType = DateTimeIntervalType.Auto;
            area1.AxisX.LabelStyle.IsEndLabelVisible = false;
            area1.AxisX.MajorGrid.Interval = 1.0;
            area1.Name = "ChartArea1";
            area1.AxisX.Title = "Month";
            area1.AxisY.Title = "Dollar Amount";
            chart1.ChartAreas.Add(area1);

            legend1.Name = "Sales";
            chart1.Legends.Add(legend1);
            chart1.TabIndex = 0;

            Series[] series;
            // The title year comes from the combo text, while the queries use targetYear. The two
            // agree when the year was chosen from the list.
            int year = Convert.ToInt32(comboBoxYear.Text);
            Title title = new Title();
            title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Monthly Wage";
            chart1.Titles.Add(title);

            series = new Series[foundRows.Length];
            DataPoint[][] myPoints = new DataPoint[foundRows.Length][];
            decimal amount = 0;

            for (int e = 0; e < foundRows.Length; e++) {
                series[e] = new Series();
                // The series name is the employee's short name from DBClass. Each series adds a
                // legend entry under that name.
                series[e].Name = DBClass.GetEmpShortName(foundRows[e]["EMPID"].ToString());
                series[e].ChartType = SeriesChartType.StackedColumn;
                series[e].CustomProperties = "DrawingStyle=Cylinder"; 

                myPoints[e] = new DataPoint[12];

                for (int i = 0; i < 12; i++) {
                    // Apostrophes in the ID are doubled because it is placed inside a quoted SQL
                    // literal. Months run 1 to 12 as i + 1.
                    myString = "SELECT SUM(WAGE) AS TOTAL FROM tblPAYROLL WHERE EMPID = '" + foundRows[e]["EMPID"].ToString().Replace("'", "''") + "' AND DATEPART (MONTH, DATE) = " + (i + 1) + " AND DATEPART (YEAR, DATE) = " + targetYear;
                    amount = DBClass.GetAmountD(myString);

                    // The X value is the month number, 1 to 12. A month with no rows gets whatever
                    // amount GetAmountD returns for that query.
                    myPoints[e][i] = new DataPoint(i + 1, Convert.ToDouble(amount));
                    series[e].Points.Add(myPoints[e][i]);
                }

                chart1.Series.Add(series[e]);
                series[e].MarkerStyle = MarkerStyle.Circle;
            }

        }

        /// <summary>
        /// Same layout as the monthly wage chart, but it sums NETPAY. Each nonzero point is
        /// labelled with its share of that month's payroll category expense.
        /// </summary>
        private void createChartMonthlyNetPayroll() {

            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();

            ChartArea area1 = new ChartArea();
            Legend legend1 = new Legend();

            area1.AxisX.LabelStyle.Interval = 1.0;
            area1.AxisX.LabelStyle.IntervalType = DateTimeIntervalType.Auto;
            area1.AxisX.LabelStyle.IsEndLabelVisible = false;
            area1.AxisX.MajorGrid.Interval = 1.0;
            area1.Name = "ChartArea1";
            area1.AxisX.Title = "Month";
            area1.AxisY.Title = "Dollar Amount";
            chart1.ChartAreas.Add(area1);

            legend1.Name = "Sales";
            chart1.Legends.Add(legend1);
            chart1.TabIndex = 0;

            Series[] series;
            int year = Convert.ToInt32(comboBoxYear.Text);
            Title title = new Title();
            title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Monthly Net Payroll";
            chart1.Titles.Add(title);

            series = new Series[foundRows.Length];
            DataPoint[][] myPoints = new DataPoint[foundRows.Length][];
            decimal amount = 0;
            double percentage = 0;

            for (int e = 0; e < foundRows.Length; e++) {
                series[e] = new Series();
                series[e].Name = DBClass.GetEmpShortName(foundRows[e]["EMPID"].ToString());
                series[e].ChartType = SeriesChartType.StackedColumn;
                series[e].CustomProperties = "DrawingStyle=Cylinder";

                myPoints[e] = new DataPoint[12];

                for (int i = 0; i < 12; i++) {
                    myString = "SELECT SUM(NETPAY) AS TOTAL FROM tblPAYROLL WHERE EMPID = '" + foundRows[e]["EMPID"].ToString().Replace("'", "''") + "' AND DATEPART (MONTH, DATE) = " + (i + 1) + " AND DATEPART (YEAR, DATE) = " + targetYear;
                    amount = DBClass.GetAmountD(myString);

                    myPoints[e][i] = new DataPoint(i + 1, Convert.ToDouble(amount));
                    // Share of that month's payroll expense. For example, a net pay of 1500
                    // against 6000 in expense gives 0.25, which the "P" format shows as a
                    // percentage such as 25.00 %.
                    percentage = (double)amount / (double)DBClass.GetMonthlyCategoryExpense(year, i + 1, "PAYROLL EXPENSES");
                    // Only points with a positive amount get a label, so months with no pay stay
                    // unlabelled.
                    if (amount > 0) { myPoints[e][i].Label = percentage.ToString("P"); }
                    series[e].Points.Add(myPoints[e][i]);
                }
                chart1.Series.Add(series[e]);
            }
        }

        /// <summary>
        /// Compares total wage across all employees with monthly net sales. It uses two plain
        /// column series drawn side by side instead of stacked.
        /// </summary>
        private void createChartMonthlyWageVsSale() {

            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();

            ChartArea area1 = new ChartArea();
            Legend legend1 = new Legend();

            area1.AxisX.LabelStyle.Interval = 1.0;
            area1.AxisX.LabelStyle.IntervalType = DateTimeIntervalType.Auto;
            area1.AxisX.LabelStyle.IsEndLabelVisible = false;
            area1.AxisX.MajorGrid.Interval = 1.0;
            area1.Name = "ChartArea1";
            area1.AxisX.Title = "Month";
            area1.AxisY.Title = "Dollar Amount";
            chart1.ChartAreas.Add(area1);

            legend1.Name = "Sales";
            chart1.Legends.Add(legend1);
            chart1.TabIndex = 0;

            Series[] series;
            Title title = new Title();
            title.Text = DBClass.getConfig("COMPANY_NAME") + " " + targetYear + " Monthly Payroll vs. Sales";
            chart1.Titles.Add(title);

            series = new Series[2];
            DataPoint[][] myPoints = new DataPoint[2][];
            decimal amountPayroll = 0;
            decimal amountSale = 0;
            double percentage = 0;

            series[0] = new Series();
            series[0].Name = "Wage";
            series[0].ChartType = SeriesChartType.Column;
            series[0].CustomProperties = "DrawingStyle=Cylinder";

            series[1] = new Series();
            series[1].Name = "Net Sale";
            series[1].ChartType = SeriesChartType.Column;
            series[1].CustomProperties = "DrawingStyle=Cylinder";

            myPoints[0] = new DataPoint[12];
            myPoints[1] = new DataPoint[12];

            for (int i = 0; i < 12; i++) {

                // This query has no EMPID filter, so it sums the wages of every employee for the
                // month.
                myString = "SELECT SUM(WAGE) AS TOTAL FROM tblPAYROLL WHERE DATEPART (MONTH, DATE) = " + (i + 1) + " AND DATEPART (YEAR, DATE) = " + targetYear;
                amountPayroll = DBClass.GetAmountD(myString);
                amountSale = DBClass.GetMonthlySales(targetYear, (i + 1));

                myPoints[0][i] = new DataPoint(i + 1, Convert.ToDouble(amountPayroll));
                myPoints[1][i] = new DataPoint(i + 1, Convert.ToDouble(amountSale));
                // Wage as a fraction of sales. For example, 4000 in wage against 20000 in sales
                // gives 0.2, shown as 20.00 %. Only the wage column is labelled.
                percentage = (double)amountPayroll / (double)amountSale;
                if (amountPayroll > 0) { myPoints[0][i].Label = percentage.ToString("P"); }

                series[0].Points.Add(myPoints[0][i]);
                series[1].Points.Add(myPoints[1][i]);
            }

            chart1.Series.Add(series[0]);
            chart1.Series.Add(series[1]);

        }

        /// <summary>
        /// Plots 30 consecutive years from thisYear - 29 to thisYear, whichever year is selected.
        /// Each year has a payroll column and a sales column.
        /// </summary>
        private void createChartYearlyWageVsSales() {

            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();

            ChartArea area1 = new ChartArea();
            Legend legend1 = new Legend();

            area1.AxisX.LabelStyle.Interval = 1.0;
            area1.AxisX.LabelStyle.IntervalType = DateTimeIntervalType.Auto;
            area1.AxisX.LabelStyle.IsEndLabelVisible = false;
            area1.AxisX.MajorGrid.Interval = 1.0;
            area1.Name = "ChartArea1";
            area1.AxisX.Title = "Year";
            area1.AxisY.Title = "Dollar Amount";
            chart1.ChartAreas.Add(area1);

            legend1.Name = "Sales";
            chart1.Legends.Add(legend1);
            chart1.TabIndex = 0;

            Series[] series;
            // This local targetYear hides the field, so the overwrite below leaves the field
            // unchanged for the other charts.
            int targetYear = Convert.ToInt32(comboBoxYear.Text);
            Title title = new Title();
            title.Text = DBClass.getConfig("COMPANY_NAME") + " Yearly Wage vs. Sales";
            chart1.Titles.Add(title);

            series = new Series[2];
            DataPoint[][] myPoints = new DataPoint[2][];
            decimal amountPayroll = 0;
            decimal amountSale = 0;
            double percentage = 0;

            series[0] = new Series();
            series[0].Name = "Wage";
            series[0].ChartType = SeriesChartType.Column;
            series[0].CustomProperties = "DrawingStyle=Cylinder";

            series[1] = new Series();
            series[1].Name = "Net Sale";
            series[1].ChartType = SeriesChartType.Column;
            series[1].CustomProperties = "DrawingStyle=Cylinder";

            myPoints[0] = new DataPoint[30];
            myPoints[1] = new DataPoint[30];
            // Starts the span 29 years back, so that i from 0 to 29 ends at thisYear.
            targetYear = thisYear - 29;
            for (int i = 0; i < 30; i++) {

                // This query sums NETPAY over the whole year, not WAGE, even though the series is
                // named "Wage".
                myString = "SELECT SUM(NETPAY) AS TOTAL FROM tblPAYROLL WHERE DATEPART (YEAR, DATE) = " + (targetYear + i);
                amountPayroll = DBClass.GetAmountD(myString);
                amountSale = DBClass.GetYearlySales((targetYear + i));

                // The X value is the calendar year itself, so the axis labels show years.
                myPoints[0][i] = new DataPoint(targetYear + i, Convert.ToDouble(amountPayroll));
                myPoints[1][i] = new DataPoint(targetYear + i, Convert.ToDouble(amountSale));
                percentage = (double)amountPayroll / (double)amountSale;
                if (amountPayroll > 0) { myPoints[0][i].Label = percentage.ToString("P"); }

                series[0].Points.Add(myPoints[0][i]);
                series[1].Points.Add(myPoints[1][i]);
            }

            chart1.Series.Add(series[0]);
            chart1.Series.Add(series[1]);

        }

        /// <summary>
        /// Rebuilds the chart from the current type and targetYear. It also re-queries the employee
        /// list and the yearly total.
        /// </summary>
        private void btnCreate_Click(object sender, EventArgs e) {
            CreateChart();
        }

        private void btnPrint_Click(object sender, EventArgs e) {
            // Initialize must be called with the chart before PrintChart, which prints whatever
            // chart1 currently shows.
            ClassChartPrinter.Initialize(this.chart1);
            ClassChartPrinter.PrintChart();
        }

        private void btnClose_Click(object sender, EventArgs e) {
            this.Close();
        }


    }
}

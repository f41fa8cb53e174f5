/*
 * A borderless form that charts one year's figures, chosen by a year list and a chart-type list.
 * On load and on Create, CreateChart draws either a stacked column chart with one column per
 * quarter or a pie chart for one selected quarter. Each quarter sums three monthly values fetched
 * from DBClass, and income is derived as sales minus cost of goods, expenses and taxes. Print
 * passes the chart to ClassChartPrinter.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;


namespace GALNOTIA
{
    public class FormChartQuarterlyIncome : Form
    {
        private IContainer components;
        private Panel panelMain;
        private Label labelQuater;
        private ComboBox comboBoxQuater;
        private Button btnCreate;
        private Label labelType;
        private ComboBox comboBoxType;
        private Label labelYear;
        private ComboBox comboBoxYear;
        private Button btnPrint;
        private Button btnClose;
        private System.Windows.Forms.DataVisualization.Charting.Chart chart1;

        private decimal amountYearSales;
        private decimal amountYearCGS;
        private decimal amountYearExpenses;
        private decimal amountYearTaxes;
        private decimal amountYearIncome;
        /// <summary>
        /// Current calendar year, captured on load; the year list counts down from it.
        /// </summary>
        int thisYear;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.panelMain = new System.Windows.Forms.Panel();
            this.labelQuater = new System.Windows.Forms.Label();
            this.comboBoxQuater = new System.Windows.Forms.ComboBox();
            this.btnCreate = new System.Windows.Forms.Button();
            this.labelType = new System.Windows.Forms.Label();
            this.comboBoxType = new System.Windows.Forms.ComboBox();
            this.labelYear = new System.Windows.Forms.Label();
            this.comboBoxYear = new System.Windows.Forms.ComboBox();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.chart1 = new System.Windows.Forms.DataVisualization.Charting.Chart();
            this.panelMain.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chart1)).BeginInit();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.labelQuater);
            this.panelMain.Controls.Add(this.comboBoxQuater);
            this.panelMain.Controls.Add(this.btnCreate);
            this.panelMain.Controls.Add(this.labelType);
            this.panelMain.Controls.Add(this.comboBoxType);
            this.panelMain.Controls.Add(this.labelYear);
            this.panelMain.Controls.Add(this.comboBoxYear);
            this.panelMain.Controls.Add(this.btnPrint);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.chart1);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(719, 506);
            this.panelMain.TabIndex = 1;
            // 
            // labelQuater
            // 
            this.labelQuater.AutoSize = true;
            this.labelQuater.Location = new System.Drawing.Point(368, 442);
            this.labelQuater.Name = "labelQuater";
            this.labelQuater.Size = new System.Drawing.Size(45, 13);
            this.labelQuater.TabIndex = 17;
            this.labelQuater.Text = "Quarter:";
            // 
            // comboBoxQuater
            // 
            this.comboBoxQuater.FormattingEnabled = true;
            this.comboBoxQuater.Items.AddRange(new object[] {
            "1st",
            "2nd",
            "3rd",
            "4th"});
            this.comboBoxQuater.Location = new System.Drawing.Point(419, 434);
            this.comboBoxQuater.Name = "comboBoxQuater";
            this.comboBoxQuater.Size = new System.Drawing.Size(54, 21);
            this.comboBoxQuater.TabIndex = 16;
            // 
            // btnCreate
            // 
            this.btnCreate.Location = new System.Drawing.Point(479, 431);
            this.btnCreate.Name = "btnCreate";
            this.btnCreate.Size = new System.Drawing.Size(75, 23);
            this.btnCreate.TabIndex = 15;
            this.btnCreate.Text = "Create";
            this.btnCreate.UseVisualStyleBackColor = true;
            this.btnCreate.Click += new System.EventHandler(this.btnCreate_Click);
            // 
            // labelType
            // 
            this.labelType.AutoSize = true;
            this.labelType.Location = new System.Drawing.Point(4, 439);
            this.labelType.Name = "labelType";
            this.labelType.Size = new System.Drawing.Size(34, 13);
            this.labelType.TabIndex = 14;
            this.labelType.Text = "Type:";
            // 
            // comboBoxType
            // 
            this.comboBoxType.FormattingEnabled = true;
            this.comboBoxType.Items.AddRange(new object[] {
            "Quarterly Income Analisys (STA)",
            "Each Quater Income Analisys (PIE)"});
            this.comboBoxType.Location = new System.Drawing.Point(44, 434);
            this.comboBoxType.Name = "comboBoxType";
            this.comboBoxType.Size = new System.Drawing.Size(171, 21);
            this.comboBoxType.TabIndex = 13;
            // 
            // labelYear
            // 
            this.labelYear.AutoSize = true;
            this.labelYear.Location = new System.Drawing.Point(232, 439);
            this.labelYear.Name = "labelYear";
            this.labelYear.Size = new System.Drawing.Size(32, 13);
            this.labelYear.TabIndex = 12;
            this.labelYear.Text = "Year:";
            // 
            // comboBoxYear
            // 
            this.comboBoxYear.FormattingEnabled = true;
            this.comboBoxYear.Location = new System.Drawing.Point(270, 434);
            this.comboBoxYear.Name = "comboBoxYear";
            this.comboBoxYear.Size = new System.Drawing.Size(79, 21);
            this.comboBoxYear.TabIndex = 11;
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(560, 431);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(75, 23);
            this.btnPrint.TabIndex = 10;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(641, 431);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 9;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // chart1
            // 
            this.chart1.Location = new System.Drawing.Point(3, 3);
            this.chart1.Name = "chart1";
            this.chart1.Size = new System.Drawing.Size(713, 422);
            this.chart1.TabIndex = 6;
            // 
            // FormChartQuarterlyIncome
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(743, 530);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormChartQuarterlyIncome";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Chart - Quarterly Income";
            this.Load += new System.EventHandler(this.FormChartQuaterlyIncome_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chart1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        public FormChartQuarterlyIncome()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The selections must be set before CreateChart, which reads the combo boxes' Text. Index
        /// 0 means the current year, the stacked chart type and the first quarter.
        /// </summary>
        private void FormChartQuaterlyIncome_Load(object sender, EventArgs e)
        {
            this.thisYear = System.DateTime.Now.Year;

            PopulateComboBoxYear();

            comboBoxType.SelectedIndex = 0;
            comboBoxYear.SelectedIndex = 0;
            comboBoxQuater.SelectedIndex = 0;

            CreateChart();
        }

        private void PopulateComboBoxYear()
        {
            // Adds 30 years in descending order: if thisYear is Y, the items are Y, Y-1, … Y-29.
            for (int i = 0; i < 30; i ++)
            {
                comboBoxYear.Items.Add(thisYear - i);
            }
        }

        private void CreateChart()
        {
            setYearAmount();

            // Dispatch is an exact text match. Any other text, including empty or typed text,
            // falls through to the pie chart.
            string typeText = comboBoxType.Text;
            if (typeText.Equals("Quarterly Income Analisys (STA)"))
            {
                createChartIncomeAnalisysSTA();
            }
            else
            {
                createChartIncomeAnalisysPIE();
            }
        }

        private void createChartIncomeAnalisysSTA()
        {
            // Every chart collection is cleared so that repeated Create clicks replace the chart
            // rather than adding areas, legends, series and titles on top.
            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();

            System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
            System.Windows.Forms.DataVisualization.Charting.Legend legend2 = new System.Windows.Forms.DataVisualization.Charting.Legend();
            chartArea1.AxisX.LabelStyle.Interval = 1;
            chartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto;
            chartArea1.AxisX.LabelStyle.IsEndLabelVisible = false;
            chartArea1.AxisX.MajorGrid.Interval = 1;
            chartArea1.Name = "ChartArea1";
            chartArea1.AxisX.Title = "Quater";
            chartArea1.AxisY.Title = "Dollar Amount";

            chart1.ChartAreas.Add(chartArea1);

            legend2.Name = "Sales";
            chart1.Legends.Add(legend2);
            chart1.TabIndex = 0;

            // There are four stacked series: CGS, Expenses, Tax and Income. Because income equals
            // sales minus the other three, each quarter's stacked height equals its sales.
            System.Windows.Forms.DataVisualization.Charting.Series[] seriesArray = new System.Windows.Forms.DataVisualization.Charting.Series[4];

            // The year comes from the combo text; Convert.ToInt32 throws if that text is not a
            // number.
            int axisYear = Convert.ToInt32(comboBoxYear.Text);
            chart1.Titles.Add(new System.Windows.Forms.DataVisualization.Charting.Title
                (
                    DBClass.getConfig("COMPANY_NAME") + " " + axisYear + " Quarterly Income Analisys (Stacked Column Chart)" 
                )
            );

            for (int i = 0; i < 4; i ++)
            {
                seriesArray[i] = new System.Windows.Forms.DataVisualization.Charting.Series();
                seriesArray[i].ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn;
                seriesArray[i].CustomProperties = "DrawingStyle=Cylinder";
            }
            seriesArray[0].Name = "CGS";
            seriesArray[1].Name = "Expenses";
            seriesArray[2].Name = "Tax";
            seriesArray[3].Name = "Income";

            int pointsNumber = 4;
            // Indexed as points[series][quarter]: 4 series × 4 quarters.
            System.Windows.Forms.DataVisualization.Charting.DataPoint [][] points = new System.Windows.Forms.DataVisualization.Charting.DataPoint[4][];
            for (int i = 0; i < 4; i++)
            {
                points[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint[pointsNumber];
            }

            decimal sales, cgs, expense, tax, income;
            sales = new decimal(0.00);
            cgs = new decimal(0.00);
            expense = new decimal(0.00);
            tax = new decimal(0.00);
            income = new decimal(0.00);

            for (int i = 0; i < 4; i ++)
            {
                sales = new decimal(0.00);
                cgs = new decimal(0.00);
                expense = new decimal(0.00);
                tax = new decimal(0.00);
                income = new decimal(0.00);

                // For zero-based quarter i, the months are (i+1)*3 - m for m = 2, 1, 0. Quarter 0
                // gives months 1, 2, 3, and quarter 3 gives 10, 11, 12.
                for (int m = 2; m > -1; m--)
                {
                    sales += DBClass.GetMonthlySales(axisYear, (i + 1) * 3 - m);

                    cgs += DBClass.GetMonthlyTypeExpense(axisYear, (i + 1) * 3 - m, "COST OF GOODS SOLD");
                    expense += DBClass.GetMonthlyTypeExpense(axisYear, (i + 1) * 3 - m, "EXPENSES");
                    tax += DBClass.GetMonthlyTypeExpense(axisYear, (i + 1) * 3 - m, "TAXES");

                    // income is recomputed from the running totals on every month, so after the
                    // third month it holds the whole quarter's income.
                    income = sales - cgs - expense - tax;
                }

                points[0][i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(cgs));
                seriesArray[0].Points.Add(points[0][i]);

                points[1][i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(expense));
                seriesArray[1].Points.Add(points[1][i]);

                points[2][i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(tax));
                seriesArray[2].Points.Add(points[2][i]);

                points[3][i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(income));
                seriesArray[3].Points.Add(points[3][i]);
            }

            for (int i = 0; i < 4; i ++)
            {
                chart1.Series.Add(seriesArray[i]);
            }
        }

        private void createChartIncomeAnalisysPIE()
        {
            // SelectedIndex is -1 when nothing is selected, which gives 0, so the clamp falls back
            // to the first quarter.
            int quarterly = comboBoxQuater.SelectedIndex + 1;
            if (quarterly < 1)
            {
                quarterly = 1;
            }
            string quarterlyText = comboBoxQuater.Text;

            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();

            System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
            System.Windows.Forms.DataVisualization.Charting.Legend legend2 = new System.Windows.Forms.DataVisualization.Charting.Legend();
            System.Windows.Forms.DataVisualization.Charting.Series series2 = new System.Windows.Forms.DataVisualization.Charting.Series();
            chartArea1.Name = "ChartArea1";
            chart1.ChartAreas.Add(chartArea1);
            legend2.Name = "Sales";
            chart1.Legends.Add(legend2);
            chart1.TabIndex = 0;

            int axisYear = Convert.ToInt32(comboBoxYear.Text);
            chart1.Titles.Add(new System.Windows.Forms.DataVisualization.Charting.Title(DBClass.getConfig("COMPANY_NAME") + " " + axisYear + " " + quarterlyText + " Quater Income Analisys (Pie Chart)"));

            series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie;
            series2.CustomProperties = "PieDrawingStyle=SoftEdge";
            series2.IsValueShownAsLabel = false;

            System.Windows.Forms.DataVisualization.Charting.DataPoint[] dp = new System.Windows.Forms.DataVisualization.Charting.DataPoint[4];

            decimal sales, cgs, expense, tax, income;
            sales = new decimal(0.00);
            cgs = new decimal(0.00);
            expense = new decimal(0.00);
            tax = new decimal(0.00);
            income = new decimal(0.00);

            sales = new decimal(0.00);
            cgs = new decimal(0.00);
            expense = new decimal(0.00);
            tax = new decimal(0.00);
            income = new decimal(0.00);

            // Months quarterly*3-2 through quarterly*3. Example: the 3rd quarter gives months 7, 8
            // and 9.
            for (int m = 2; m > -1; m--)
            {
                sales += DBClass.GetMonthlySales(axisYear, quarterly * 3 - m);

                cgs += DBClass.GetMonthlyTypeExpense(axisYear, quarterly * 3 - m, "COST OF GOODS SOLD");
                expense += DBClass.GetMonthlyTypeExpense(axisYear, quarterly * 3 - m, "EXPENSES");
                tax += DBClass.GetMonthlyTypeExpense(axisYear, quarterly * 3 - m, "TAXES");

                income = sales - cgs - expense - tax;
            }

            dp[0] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(cgs));
            dp[0].LegendText = "CGS";
            if (cgs > 0)
            {
                // The label shows the amount as currency plus its share of sales. Example: CGS of
                // 300 against sales of 1200 shows about 25%. If sales is 0, the double division
                // yields infinity or NaN rather than throwing.
                dp[0].Label = cgs.ToString("C2") + " [" + ((double)(cgs) / (double)sales).ToString("P") + "]";
            }
            series2.Points.Add(dp[0]);

            dp[1] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(expense));
            dp[1].LegendText = "Expense";
            if (expense > 0)
            {
                dp[1].Label = expense.ToString("C2") + " [" + ((double)(expense) / (double)sales).ToString("P") + "]";
            }
            series2.Points.Add(dp[1]);

            dp[2] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(tax));
            dp[2].LegendText = "Tax";
            if (tax > 0)
            {
                dp[2].Label = tax.ToString("C2") + " [" + ((double)(tax) / (double)sales).ToString("P") + "]";
            }
            series2.Points.Add(dp[2]);

            dp[3] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(income));
            dp[3].LegendText = "Income";
            // Unlike the cost slices, income is labelled whenever it is nonzero, so a loss gets a
            // label with a negative percentage.
            if (income != 0)
            {
                dp[3].Label = income.ToString("C2") + " [" + ((double)(income) / (double)sales).ToString("P") + "]";
            }
            series2.Points.Add(dp[3]);

            chart1.Series.Add(series2);
        }

        private void setYearAmount()
        {
            // The yearly fields are zeroed first because taxes and income are added with += below.
            amountYearSales = 0;
            amountYearCGS = 0;
            amountYearExpenses = 0;
            amountYearTaxes = 0;
            amountYearIncome = 0;

            int axisYear = Convert.ToInt32(comboBoxYear.Text);
            amountYearSales = DBClass.GetYearlySales(axisYear);

            amountYearCGS = DBClass.GetYearlyTypeExpense(axisYear, "COST OF GOODS SOLD");
            amountYearExpenses = DBClass.GetYearlyTypeExpense(axisYear, "EXPENSES");
            amountYearTaxes += DBClass.GetYearlyTypeExpense(axisYear, "TAXES");


            amountYearIncome += amountYearSales - amountYearCGS - amountYearExpenses - amountYearTaxes;
        }

        private void btnCreate_Click(object sender, EventArgs e)
        {
            CreateChart();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // Initialize must receive the chart before PrintChart is called.
            ClassChartPrinter.Initialize(chart1);
            ClassChartPrinter.PrintChart();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}

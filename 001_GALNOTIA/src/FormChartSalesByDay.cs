/*
 * Draws a chart of one month's sales per day and lets the user redraw, print or close it. On load
 * the year box is filled with the current year and the 29 before it, the current year, month and
 * first chart type are chosen, and a chart is drawn at once. The Create button redraws from
 * whatever is chosen at that moment. createChart maps the type text to a column or spline style,
 * and CreateChartDailySales rebuilds the chart from empty, asking DBClass for each day's sales.
 * Printing hands the chart as it stands to ClassChartPrinter.
 */
using Microsoft.PointOfService;
using System;
using System.Data.OleDb;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using GALNOTIA;

namespace GALNOTIA
{
    public class FormChartSalesByDay : Form
    {
        private IContainer components;
        private Panel panelMain;
        private Label labelMonth;
        private ComboBox comboBoxMonth;
        private Button btnCreate;
        private Label labelType;
        private ComboBox comboBoxType;
        private Label labelYear;
        private ComboBox comboBoxYear;
        private Button btnPrint;
        private Button btnClose;
        private Chart chart1;

        /// <summary>
        /// Read once when the form object is created; they seed the year list and the month picked
        /// on load.
        /// </summary>
        int thisYear = DateTime.Now.Year;
        int thisMonth = DateTime.Now.Month;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            panelMain = new Panel();
            labelMonth = new Label();
            comboBoxMonth = new ComboBox();
            btnCreate = new Button();
            labelType = new Label();
            comboBoxType = new ComboBox();
            labelYear = new Label();
            comboBoxYear = new ComboBox();
            btnPrint = new Button();
            btnClose = new Button();
            chart1 = new Chart();
            panelMain.SuspendLayout();
            ((ISupportInitialize)chart1).BeginInit();
            this.SuspendLayout();
            // panelMain
            panelMain.BackColor = SystemColors.ControlDark;
            panelMain.Controls.Add(labelMonth);
            panelMain.Controls.Add(comboBoxMonth);
            panelMain.Controls.Add(btnCreate);
            panelMain.Controls.Add(labelType);
            panelMain.Controls.Add(comboBoxType);
            panelMain.Controls.Add(labelYear);
            panelMain.Controls.Add(comboBoxYear);
            panelMain.Controls.Add(btnPrint);
            panelMain.Controls.Add(btnClose);
            panelMain.Controls.Add(chart1);
            panelMain.Location = new Point(12, 12);
            panelMain.Name = "panelMain";
            panelMain.Size = new Size(933, 515);
            panelMain.TabIndex = 2;
            // labelMonth
            labelMonth.AutoSize = true;
            labelMonth.Location = new Point(439, 450);
            labelMonth.Name = "labelMonth";
            labelMonth.Size = new Size(40, 13);
            labelMonth.TabIndex = 40;
            labelMonth.Text = "Month:";
            // comboBoxMonth
            comboBoxMonth.FormattingEnabled = true;
            comboBoxMonth.Items.AddRange(new object[] {
                "January",
                "February",
                "March",
                "April",
                "May",
                "June",
                "July",
                "August",
                "September",
                "October",
                "November",
                "December"});
            comboBoxMonth.Location = new Point(485, 447);
            comboBoxMonth.Name = "comboBoxMonth";
            comboBoxMonth.Size = new Size(79, 21);
            comboBoxMonth.TabIndex = 39;
            // btnCreate
            btnCreate.Location = new Point(693, 447);
            btnCreate.Name = "btnCreate";
            btnCreate.Size = new Size(75, 23);
            btnCreate.TabIndex = 38;
            btnCreate.Text = "Create";
            btnCreate.UseVisualStyleBackColor = true;
            btnCreate.Click += new EventHandler(btnCreate_Click);
            // labelType
            labelType.AutoSize = true;
            labelType.Location = new Point(196, 450);
            labelType.Name = "labelType";
            labelType.Size = new Size(34, 13);
            labelType.TabIndex = 37;
            labelType.Text = "Type:";
            // comboBoxType
            comboBoxType.FormattingEnabled = true;
            comboBoxType.Items.AddRange(new object[] {
                "Daily Sales Analisys (Column)",
                "Daily Sales Analisys (Line)"});
            comboBoxType.Location = new Point(236, 447);
            comboBoxType.Name = "comboBoxType";
            comboBoxType.Size = new Size(197, 21);
            comboBoxType.TabIndex = 36;
            // labelYear
            labelYear.AutoSize = true;
            labelYear.Location = new Point(570, 450);
            labelYear.Name = "labelYear";
            labelYear.Size = new Size(32, 13);
            labelYear.TabIndex = 35;
            labelYear.Text = "Year:";
            // comboBoxYear
            comboBoxYear.FormattingEnabled = true;
            comboBoxYear.Location = new Point(608, 447);
            comboBoxYear.Name = "comboBoxYear";
            comboBoxYear.Size = new Size(79, 21);
            comboBoxYear.TabIndex = 34;
            // btnPrint
            btnPrint.Location = new Point(774, 447);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new Size(75, 23);
            btnPrint.TabIndex = 33;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            btnPrint.Click += new EventHandler(btnPrint_Click);
            // btnClose
            btnClose.Location = new Point(855, 447);
            btnClose.Name = "btnClose";
            btnClose.Size = new Size(75, 23);
            btnClose.TabIndex = 32;
            btnClose.Text = "Close";
            btnClose.UseVisualStyleBackColor = true;
            btnClose.Click += new EventHandler(btnClose_Click);
            // chart1
            chart1.Location = new Point(3, 3);
            chart1.Name = "chart1";
            chart1.Size = new Size(927, 438);
            chart1.TabIndex = 25;
            // FormChartSalesByDay
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = SystemColors.ControlDarkDark;
            this.ClientSize = new Size(957, 539);
            this.Controls.Add(panelMain);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormChartSalesByDay";
            this.Text = "Chart - Sales By Day";
            this.Load += new EventHandler(FormChartSalesByDay_Load);
            panelMain.ResumeLayout(false);
            panelMain.PerformLayout();
            ((ISupportInitialize)chart1).EndInit();
            this.ResumeLayout(false);
        }

        public FormChartSalesByDay()
        {
            InitializeComponent();
        }

        private void FormChartSalesByDay_Load(object sender, EventArgs e)
        {
            populateComboBoxYear();
            comboBoxType.SelectedIndex = 0;
            comboBoxYear.SelectedIndex = 0;
            // The month list is zero-based, so current month 3 selects item 2, "March".
            comboBoxMonth.SelectedIndex = thisMonth - 1;
            createChart();
        }

        private void populateComboBoxYear()
        {
            for (int n = 0; n < 30; n++)
            {
                comboBoxYear.Items.Add(thisYear - n);
            }
        }

        private void createChart()
        {
            // The wait cursor covers the database queries and is reset after. Text that matches
            // neither chart type draws nothing but still resets the cursor.
            this.Cursor = Cursors.WaitCursor;
            string type = comboBoxType.Text;

            if (type.Equals("Daily Sales Analisys (Column)"))
            {
                CreateChartDailySales("Column");
            }
            else if (type.Equals("Daily Sales Analisys (Line)"))
            {
                CreateChartDailySales("Line");
            }

            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// Working values of CreateChartDailySales, kept as fields and overwritten on every call
        /// and for every day.
        /// </summary>
        int year;
        int month;
        string targetDay;
        string nextDay;
        decimal amount;
        void CreateChartDailySales(string type)
        {
            // Clearing every collection first makes each call replace the chart rather than add a
            // second area, legend or series.
            chart1.ChartAreas.Clear();
            chart1.Legends.Clear();
            chart1.Series.Clear();
            chart1.Titles.Clear();
            ChartArea area = new ChartArea();
            Legend legend = new Legend();

            area.AxisX.LabelStyle.Interval = 1;
            area.AxisX.LabelStyle.IntervalType = DateTimeIntervalType.Auto;
            area.AxisX.LabelStyle.IsEndLabelVisible = false;
            area.AxisX.MajorGrid.Interval = 1;

            area.Name = "ChartArea1";
            area.AxisX.Title = "Day";
            area.AxisY.Title = "Dollar Amount";
            chart1.ChartAreas.Add(area);

            legend.Name = "Sales";
            chart1.Legends.Add(legend);
            chart1.TabIndex = 0;
            // The year comes from the combo box text, so that text must convert to a whole number.
            year = Convert.ToInt32(comboBoxYear.Text);
            month = comboBoxMonth.SelectedIndex + 1; //Array begins from 0

            Series s1;
            Title title1 = new Title();
            title1.Text = DBClass.getConfig("COMPANY_NAME") + " " + comboBoxMonth.Text + ", " + year + " Daily Sales Analisys";
            chart1.Titles.Add(title1);

            s1 = new Series();
            s1.Name = "Net Sale";

            if (type.Equals("Column"))
            {
                s1.ChartType = SeriesChartType.Column;
                s1.CustomProperties = "DrawingStyle=Cylinder";
            }
            else
            {
                s1.ChartType = SeriesChartType.Spline;
            }
            // Every month gets 31 points so the X axis always runs 1 to 31. Days the month lacks
            // are plotted as 0, such as February's 29th to 31st in a non-leap year, or April's
            // 31st.
            DataPoint[] X = new DataPoint[31];

            amount = 0;
            for (int n = 0; n < 31; n++)
            {
                amount = 0;
                // Built in month/day/year order and parsed by Convert.ToDateTime under the current
                // culture. amount is reset first so a day that fails to parse gets 0 rather than
                // the previous day's total.
                targetDay = month.ToString() + "/" + (n + 1).ToString() + "/" + year.ToString();
                
                if (ValidateDate(targetDay) == true)
                {
                    // A day's sales are asked for as the span from that day to the next one, with
                    // the next day formatted by DateTime.ToString.
                    nextDay = Convert.ToDateTime(targetDay).AddDays(1).ToString();
                    amount = DBClass.GetPeriodicSales(targetDay, nextDay);
                }
                X[n] = new DataPoint(n + 1, Convert.ToDouble(amount));
                s1.Points.Add(X[n]);
            }
            chart1.Series.Add(s1);
        }

        /// <summary>
        /// Returns false when Convert.ToDateTime throws on the text, as for a thirtieth of
        /// February, and true otherwise.
        /// </summary>
        private bool ValidateDate(string day)
        {
            bool isOk = true;
            try
            {
                Convert.ToDateTime(day);
            }
            catch
            {
                isOk = false;
            }
            return isOk;
        }

        private void btnCreate_Click(object sender, EventArgs e)
        {
            createChart();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // The printer class is pointed at this chart before each print, so it prints what is
            // currently drawn.
            ClassChartPrinter.Initialize(chart1);
            ClassChartPrinter.PrintChart();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}

namespace GALNOTIA
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using System.Windows.Forms.DataVisualization.Charting;
    using System.Data.SqlClient;

    public class FormChartSalesByHour : Form
    {
        private DateTime targetDay;
        private decimal amount;
        private string myString;
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.DataVisualization.Charting.Chart chart1;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.DateTimePicker dateTimePicker1;
        private System.Windows.Forms.Label labelType;
        private System.Windows.Forms.ComboBox cBoxType;

        public FormChartSalesByHour()
        {
            InitializeComponent();
        }

        private void FormChartSalesByHour_Load(object sender, EventArgs e)
        {
            cBoxType.SelectedIndex = 0;
            targetDay = dateTimePicker1.Value.Date;

            this.Cursor = Cursors.WaitCursor;
            CreateChart();             
            this.Cursor = Cursors.Default;
        }

        private void CreateChart()
        {
            chart1.ChartAreas.Clear();            
            chart1.Legends.Clear();
            chart1.Series.Clear();            
            chart1.Titles.Clear(); 

            ChartArea chartArea1 = new ChartArea();
            chartArea1.AxisX.LabelStyle.Interval = 1;
            chartArea1.AxisX.LabelStyle.IntervalType = DateTimeIntervalType.Auto;
            chartArea1.AxisX.LabelStyle.IsEndLabelVisible = false;
            chartArea1.AxisX.MajorGrid.Interval = 1;
            chartArea1.Name = "ChartArea1";
            chartArea1.AxisX.Title = "Hour";

            if (cBoxType.Text == "Hourly Sales Amount")
            {
                chartArea1.AxisY.Title = "Dollar Amount";
            }
            else
            {
                chartArea1.AxisY.Title = "Tx. Count";
            }

            chart1.ChartAreas.Add(chartArea1); 
            chart1.TabIndex = 0;

            Series Series1;

            Title Title1 = new System.Windows.Forms.DataVisualization.Charting.Title();
            Title1.Text = DBClass.getConfig("COMPANY_NAME") + " " + targetDay.ToString("D") + " Hourly Sales";
            chart1.Titles.Add(Title1);   
            
            Series1 = new System.Windows.Forms.DataVisualization.Charting.Series();
            Series1.Name = "Net Sale";
            Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
            Series1.CustomProperties = "DrawingStyle=Cylinder";

            DataPoint[] pt = new DataPoint[24];

            for(int hour = 0; hour < 24; hour++)
            {
                if (cBoxType.Text == "Hourly Sales Amount")
                {
                    myString = "SELECT SUM(ABS(PRICE) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + targetDay.AddHours(hour).ToString("G") +
                            "' AND GTXTIME < '" + targetDay.AddHours(hour + 1).ToString("G") + "' AND DPMTNUM < 100 AND ITEMNAME <> " + "'" + "WINNING" + "'";
                }
                else
                {
                    myString = "SELECT SUM(COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + targetDay.AddHours(hour).ToString("G") +
                            "' AND GTXTIME < '" + targetDay.AddHours(hour + 1).ToString("G") + "' AND DPMTNUM < 100 AND ITEMNAME <> " + "'" + "WINNING" + "'";
                }

                amount = DBClass.GetAmountD(myString);

                pt[hour] = new DataPoint(Convert.ToDouble (hour + 1), Convert.ToDouble(amount ));

                Series1.Points.Add(pt[hour]);        
            }
            
            chart1.Series.Add(Series1);    
        }

        private void dateTimePicker1_ValueChanged(object sender, EventArgs e)
        {
            targetDay = dateTimePicker1.Value.Date;
            
            this.Cursor = Cursors.WaitCursor;
            CreateChart(); 
            this.Cursor = Cursors.Default;
        }

        private void cBoxType_SelectedIndexChanged(object sender, EventArgs e)
        {
            targetDay = dateTimePicker1.Value.Date;

            this.Cursor = Cursors.WaitCursor;
            CreateChart();
            this.Cursor = Cursors.Default;
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            ClassChartPrinter.Initialize(chart1);
            ClassChartPrinter.PrintChart();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.panel1 = new System.Windows.Forms.Panel();
            this.dateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            this.labelType = new System.Windows.Forms.Label();
            this.cBoxType = new System.Windows.Forms.ComboBox();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.chart1 = new System.Windows.Forms.DataVisualization.Charting.Chart();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chart1)).BeginInit();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panel1.Controls.Add(this.dateTimePicker1);
            this.panel1.Controls.Add(this.labelType);
            this.panel1.Controls.Add(this.cBoxType);
            this.panel1.Controls.Add(this.btnPrint);
            this.panel1.Controls.Add(this.btnClose);
            this.panel1.Controls.Add(this.chart1);
            this.panel1.Location = new System.Drawing.Point(12, 12);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(833, 499);
            this.panel1.TabIndex = 0;
            // 
            // dateTimePicker1
            // 
            this.dateTimePicker1.Location = new System.Drawing.Point(419, 433);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new System.Drawing.Size(200, 20);
            this.dateTimePicker1.TabIndex = 19;
            this.dateTimePicker1.ValueChanged += new System.EventHandler(this.dateTimePicker1_ValueChanged);
            // 
            // labelType
            // 
            this.labelType.AutoSize = true;
            this.labelType.Location = new System.Drawing.Point(162, 435);
            this.labelType.Name = "labelType";
            this.labelType.Size = new System.Drawing.Size(34, 13);
            this.labelType.TabIndex = 18;
            this.labelType.Text = "Type:";
            // 
            // cBoxType
            // 
            this.cBoxType.FormattingEnabled = true;
            this.cBoxType.Items.AddRange(new object[] {
            "Hourly Sales Amount",
            "Hourly Transaction Count"});
            this.cBoxType.Location = new System.Drawing.Point(202, 432);
            this.cBoxType.Name = "cBoxType";
            this.cBoxType.Size = new System.Drawing.Size(197, 21);
            this.cBoxType.TabIndex = 17;
            this.cBoxType.SelectedIndexChanged += new System.EventHandler(this.cBoxType_SelectedIndexChanged);
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(674, 430);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(75, 23);
            this.btnPrint.TabIndex = 16;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(755, 430);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 15;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // chart1
            // 
            this.chart1.Location = new System.Drawing.Point(3, 3);
            this.chart1.Name = "chart1";
            this.chart1.Size = new System.Drawing.Size(827, 418);
            this.chart1.TabIndex = 7;
            // 
            // FormChartSalesByHour
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(857, 523);
            this.Controls.Add(this.panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormChartSalesByHour";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Chart - Sales By Hour";
            this.Load += new System.EventHandler(this.FormChartSalesByHour_Load);
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chart1)).EndInit();
            this.ResumeLayout(false);

        }
    }
}

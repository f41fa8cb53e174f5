namespace GALNOTIA
{
    partial class FormReport
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Button btnIncome;
        private System.Windows.Forms.Button btnQuarterlyIncome;
        private System.Windows.Forms.Button btnPayroll;
        private System.Windows.Forms.Button btnSalesByDay;
        private System.Windows.Forms.Button btnSalesByHour;
        private System.Windows.Forms.Button btnTankMonitor;
        private System.Windows.Forms.Button btnClose;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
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
            this.btnIncome = new System.Windows.Forms.Button();
            this.btnQuarterlyIncome = new System.Windows.Forms.Button();
            this.btnPayroll = new System.Windows.Forms.Button();
            this.btnSalesByDay = new System.Windows.Forms.Button();
            this.btnSalesByHour = new System.Windows.Forms.Button();
            this.btnTankMonitor = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.btnIncome);
            this.panelMain.Controls.Add(this.btnQuarterlyIncome);
            this.panelMain.Controls.Add(this.btnPayroll);
            this.panelMain.Controls.Add(this.btnSalesByDay);
            this.panelMain.Controls.Add(this.btnSalesByHour);
            this.panelMain.Controls.Add(this.btnTankMonitor);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(586, 307);
            this.panelMain.TabIndex = 0;
            // 
            // btnIncome
            // 
            this.btnIncome.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnIncome.Location = new System.Drawing.Point(30, 30);
            this.btnIncome.Name = "btnIncome";
            this.btnIncome.Size = new System.Drawing.Size(170, 70);
            this.btnIncome.TabIndex = 1;
            this.btnIncome.Text = "Income";
            this.btnIncome.UseVisualStyleBackColor = true;
            this.btnIncome.Click += new System.EventHandler(this.btnIncome_Click);
            // 
            // btnQuarterlyIncome
            // 
            this.btnQuarterlyIncome.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnQuarterlyIncome.Location = new System.Drawing.Point(208, 30);
            this.btnQuarterlyIncome.Name = "btnQuarterlyIncome";
            this.btnQuarterlyIncome.Size = new System.Drawing.Size(170, 70);
            this.btnQuarterlyIncome.TabIndex = 2;
            this.btnQuarterlyIncome.Text = "Quarterly Income";
            this.btnQuarterlyIncome.UseVisualStyleBackColor = true;
            this.btnQuarterlyIncome.Click += new System.EventHandler(this.btnQuarterlyIncome_Click);
            // 
            // btnPayroll
            // 
            this.btnPayroll.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPayroll.Location = new System.Drawing.Point(386, 30);
            this.btnPayroll.Name = "btnPayroll";
            this.btnPayroll.Size = new System.Drawing.Size(170, 70);
            this.btnPayroll.TabIndex = 3;
            this.btnPayroll.Text = "Payroll";
            this.btnPayroll.UseVisualStyleBackColor = true;
            this.btnPayroll.Click += new System.EventHandler(this.btnPayroll_Click);
            // 
            // btnSalesByDay
            // 
            this.btnSalesByDay.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSalesByDay.Location = new System.Drawing.Point(30, 115);
            this.btnSalesByDay.Name = "btnSalesByDay";
            this.btnSalesByDay.Size = new System.Drawing.Size(170, 70);
            this.btnSalesByDay.TabIndex = 4;
            this.btnSalesByDay.Text = "Sales by Day";
            this.btnSalesByDay.UseVisualStyleBackColor = true;
            this.btnSalesByDay.Click += new System.EventHandler(this.btnSalesByDay_Click);
            // 
            // btnSalesByHour
            // 
            this.btnSalesByHour.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSalesByHour.Location = new System.Drawing.Point(208, 115);
            this.btnSalesByHour.Name = "btnSalesByHour";
            this.btnSalesByHour.Size = new System.Drawing.Size(170, 70);
            this.btnSalesByHour.TabIndex = 5;
            this.btnSalesByHour.Text = "Sales by Hour";
            this.btnSalesByHour.UseVisualStyleBackColor = true;
            this.btnSalesByHour.Click += new System.EventHandler(this.btnSalesByHour_Click);
            // 
            // btnTankMonitor
            // 
            this.btnTankMonitor.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnTankMonitor.Location = new System.Drawing.Point(386, 115);
            this.btnTankMonitor.Name = "btnTankMonitor";
            this.btnTankMonitor.Size = new System.Drawing.Size(170, 70);
            this.btnTankMonitor.TabIndex = 6;
            this.btnTankMonitor.Text = "Tank Monitor";
            this.btnTankMonitor.UseVisualStyleBackColor = true;
            this.btnTankMonitor.Click += new System.EventHandler(this.btnTankMonitor_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(386, 210);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(170, 70);
            this.btnClose.TabIndex = 7;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FormReport
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(610, 331);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormReport";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Reports";
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

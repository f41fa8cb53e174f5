namespace GALNOTIA
{
    partial class FormPayroll
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Label labelEmployee;
        private System.Windows.Forms.ComboBox comboBoxEmployee;
        private System.Windows.Forms.Label labelFrom;
        private System.Windows.Forms.DateTimePicker dateTimePickerFrom;
        private System.Windows.Forms.Label labelTo;
        private System.Windows.Forms.DateTimePicker dateTimePickerTo;
        private System.Windows.Forms.Label labelIncomeTax;
        private System.Windows.Forms.TextBox txtIncomeTax;
        private System.Windows.Forms.Label labelStateTax;
        private System.Windows.Forms.TextBox txtStateTax;
        private System.Windows.Forms.Label labelDeduct;
        private System.Windows.Forms.TextBox txtDeduct;
        private System.Windows.Forms.Label labelCheckNumber;
        private System.Windows.Forms.TextBox txtCheckNumber;
        private System.Windows.Forms.Label labelResult;
        private System.Windows.Forms.ListView listViewPayroll;
        private System.Windows.Forms.ColumnHeader columnHeaderDate;
        private System.Windows.Forms.ColumnHeader columnHeaderWage;
        private System.Windows.Forms.ColumnHeader columnHeaderNetPay;
        private System.Windows.Forms.Button btnCalculate;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnClose;
        private System.Data.DataRow[] foundRows;
        private System.Data.DataRow[] foundEmp;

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
            this.labelEmployee = new System.Windows.Forms.Label();
            this.comboBoxEmployee = new System.Windows.Forms.ComboBox();
            this.labelFrom = new System.Windows.Forms.Label();
            this.dateTimePickerFrom = new System.Windows.Forms.DateTimePicker();
            this.labelTo = new System.Windows.Forms.Label();
            this.dateTimePickerTo = new System.Windows.Forms.DateTimePicker();
            this.labelIncomeTax = new System.Windows.Forms.Label();
            this.txtIncomeTax = new System.Windows.Forms.TextBox();
            this.labelStateTax = new System.Windows.Forms.Label();
            this.txtStateTax = new System.Windows.Forms.TextBox();
            this.labelDeduct = new System.Windows.Forms.Label();
            this.txtDeduct = new System.Windows.Forms.TextBox();
            this.labelCheckNumber = new System.Windows.Forms.Label();
            this.txtCheckNumber = new System.Windows.Forms.TextBox();
            this.labelResult = new System.Windows.Forms.Label();
            this.listViewPayroll = new System.Windows.Forms.ListView();
            this.columnHeaderDate = new System.Windows.Forms.ColumnHeader();
            this.columnHeaderWage = new System.Windows.Forms.ColumnHeader();
            this.columnHeaderNetPay = new System.Windows.Forms.ColumnHeader();
            this.btnCalculate = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.labelEmployee);
            this.panelMain.Controls.Add(this.comboBoxEmployee);
            this.panelMain.Controls.Add(this.labelFrom);
            this.panelMain.Controls.Add(this.dateTimePickerFrom);
            this.panelMain.Controls.Add(this.labelTo);
            this.panelMain.Controls.Add(this.dateTimePickerTo);
            this.panelMain.Controls.Add(this.labelIncomeTax);
            this.panelMain.Controls.Add(this.txtIncomeTax);
            this.panelMain.Controls.Add(this.labelStateTax);
            this.panelMain.Controls.Add(this.txtStateTax);
            this.panelMain.Controls.Add(this.labelDeduct);
            this.panelMain.Controls.Add(this.txtDeduct);
            this.panelMain.Controls.Add(this.labelCheckNumber);
            this.panelMain.Controls.Add(this.txtCheckNumber);
            this.panelMain.Controls.Add(this.labelResult);
            this.panelMain.Controls.Add(this.listViewPayroll);
            this.panelMain.Controls.Add(this.btnCalculate);
            this.panelMain.Controls.Add(this.btnSave);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(640, 470);
            this.panelMain.TabIndex = 0;
            // 
            // labelEmployee
            // 
            this.labelEmployee.AutoSize = true;
            this.labelEmployee.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelEmployee.Location = new System.Drawing.Point(16, 18);
            this.labelEmployee.Name = "labelEmployee";
            this.labelEmployee.TabIndex = 1;
            this.labelEmployee.Text = "Employee";
            // 
            // comboBoxEmployee
            // 
            this.comboBoxEmployee.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.comboBoxEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxEmployee.FormattingEnabled = true;
            this.comboBoxEmployee.Location = new System.Drawing.Point(130, 15);
            this.comboBoxEmployee.Name = "comboBoxEmployee";
            this.comboBoxEmployee.Size = new System.Drawing.Size(240, 24);
            this.comboBoxEmployee.TabIndex = 2;
            this.comboBoxEmployee.SelectedIndexChanged += new System.EventHandler(this.comboBoxEmployee_SelectedIndexChanged);
            // 
            // labelFrom
            // 
            this.labelFrom.AutoSize = true;
            this.labelFrom.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFrom.Location = new System.Drawing.Point(16, 54);
            this.labelFrom.Name = "labelFrom";
            this.labelFrom.TabIndex = 3;
            this.labelFrom.Text = "From";
            // 
            // dateTimePickerFrom
            // 
            this.dateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePickerFrom.Location = new System.Drawing.Point(130, 51);
            this.dateTimePickerFrom.Name = "dateTimePickerFrom";
            this.dateTimePickerFrom.Size = new System.Drawing.Size(130, 23);
            this.dateTimePickerFrom.TabIndex = 4;
            // 
            // labelTo
            // 
            this.labelTo.AutoSize = true;
            this.labelTo.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelTo.Location = new System.Drawing.Point(16, 88);
            this.labelTo.Name = "labelTo";
            this.labelTo.TabIndex = 5;
            this.labelTo.Text = "To";
            // 
            // dateTimePickerTo
            // 
            this.dateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePickerTo.Location = new System.Drawing.Point(130, 85);
            this.dateTimePickerTo.Name = "dateTimePickerTo";
            this.dateTimePickerTo.Size = new System.Drawing.Size(130, 23);
            this.dateTimePickerTo.TabIndex = 6;
            // 
            // labelIncomeTax
            // 
            this.labelIncomeTax.AutoSize = true;
            this.labelIncomeTax.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelIncomeTax.Location = new System.Drawing.Point(16, 122);
            this.labelIncomeTax.Name = "labelIncomeTax";
            this.labelIncomeTax.TabIndex = 7;
            this.labelIncomeTax.Text = "Income tax";
            // 
            // txtIncomeTax
            // 
            this.txtIncomeTax.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtIncomeTax.Location = new System.Drawing.Point(130, 119);
            this.txtIncomeTax.Name = "txtIncomeTax";
            this.txtIncomeTax.Size = new System.Drawing.Size(100, 23);
            this.txtIncomeTax.TabIndex = 8;
            // 
            // labelStateTax
            // 
            this.labelStateTax.AutoSize = true;
            this.labelStateTax.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelStateTax.Location = new System.Drawing.Point(16, 156);
            this.labelStateTax.Name = "labelStateTax";
            this.labelStateTax.TabIndex = 9;
            this.labelStateTax.Text = "State tax";
            // 
            // txtStateTax
            // 
            this.txtStateTax.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtStateTax.Location = new System.Drawing.Point(130, 153);
            this.txtStateTax.Name = "txtStateTax";
            this.txtStateTax.Size = new System.Drawing.Size(100, 23);
            this.txtStateTax.TabIndex = 10;
            // 
            // labelDeduct
            // 
            this.labelDeduct.AutoSize = true;
            this.labelDeduct.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelDeduct.Location = new System.Drawing.Point(16, 190);
            this.labelDeduct.Name = "labelDeduct";
            this.labelDeduct.TabIndex = 11;
            this.labelDeduct.Text = "Deduction";
            // 
            // txtDeduct
            // 
            this.txtDeduct.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDeduct.Location = new System.Drawing.Point(130, 187);
            this.txtDeduct.Name = "txtDeduct";
            this.txtDeduct.Size = new System.Drawing.Size(100, 23);
            this.txtDeduct.TabIndex = 12;
            // 
            // labelCheckNumber
            // 
            this.labelCheckNumber.AutoSize = true;
            this.labelCheckNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelCheckNumber.Location = new System.Drawing.Point(16, 224);
            this.labelCheckNumber.Name = "labelCheckNumber";
            this.labelCheckNumber.TabIndex = 13;
            this.labelCheckNumber.Text = "Check #";
            // 
            // txtCheckNumber
            // 
            this.txtCheckNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCheckNumber.Location = new System.Drawing.Point(130, 221);
            this.txtCheckNumber.Name = "txtCheckNumber";
            this.txtCheckNumber.Size = new System.Drawing.Size(100, 23);
            this.txtCheckNumber.TabIndex = 14;
            // 
            // labelResult
            // 
            this.labelResult.AutoSize = true;
            this.labelResult.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelResult.Location = new System.Drawing.Point(16, 262);
            this.labelResult.Name = "labelResult";
            this.labelResult.TabIndex = 15;
            this.labelResult.Text = "";
            // 
            // listViewPayroll
            // 
            this.listViewPayroll.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeaderDate,
            this.columnHeaderWage,
            this.columnHeaderNetPay});
            this.listViewPayroll.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.listViewPayroll.FullRowSelect = true;
            this.listViewPayroll.GridLines = true;
            this.listViewPayroll.HideSelection = false;
            this.listViewPayroll.MultiSelect = false;
            this.listViewPayroll.View = System.Windows.Forms.View.Details;
            this.listViewPayroll.Location = new System.Drawing.Point(390, 15);
            this.listViewPayroll.Name = "listViewPayroll";
            this.listViewPayroll.Size = new System.Drawing.Size(234, 355);
            this.listViewPayroll.TabIndex = 16;
            // 
            // columnHeaderDate
            // 
            this.columnHeaderDate.Text = "Date";
            this.columnHeaderDate.Width = 80;
            // 
            // columnHeaderWage
            // 
            this.columnHeaderWage.Text = "Wage";
            this.columnHeaderWage.Width = 70;
            this.columnHeaderWage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeaderNetPay
            // 
            this.columnHeaderNetPay.Text = "Net Pay";
            this.columnHeaderNetPay.Width = 70;
            this.columnHeaderNetPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // btnCalculate
            // 
            this.btnCalculate.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCalculate.Location = new System.Drawing.Point(396, 384);
            this.btnCalculate.Name = "btnCalculate";
            this.btnCalculate.Size = new System.Drawing.Size(70, 70);
            this.btnCalculate.TabIndex = 17;
            this.btnCalculate.Text = "Calculate";
            this.btnCalculate.UseVisualStyleBackColor = true;
            this.btnCalculate.Click += new System.EventHandler(this.btnCalculate_Click);
            // 
            // btnSave
            // 
            this.btnSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(472, 384);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(70, 70);
            this.btnSave.TabIndex = 18;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(548, 384);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(70, 70);
            this.btnClose.TabIndex = 19;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FormPayroll
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(664, 494);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormPayroll";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Payroll Manager";
            this.Load += new System.EventHandler(this.FormPayroll_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

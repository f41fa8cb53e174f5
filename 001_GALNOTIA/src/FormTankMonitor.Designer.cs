namespace GALNOTIA
{
    partial class FormTankMonitor
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
            this.txtMemo = new System.Windows.Forms.TextBox();
            this.labelMemo = new System.Windows.Forms.Label();
            this.btnAdd = new System.Windows.Forms.Button();
            this.txtAmps = new System.Windows.Forms.TextBox();
            this.txtVoltage = new System.Windows.Forms.TextBox();
            this.txtDepth = new System.Windows.Forms.TextBox();
            this.cBoxPass = new System.Windows.Forms.ComboBox();
            this.txtWater = new System.Windows.Forms.TextBox();
            this.txtReading = new System.Windows.Forms.TextBox();
            this.labelAmp = new System.Windows.Forms.Label();
            this.labelVoltage = new System.Windows.Forms.Label();
            this.labelDepth = new System.Windows.Forms.Label();
            this.labelPass = new System.Windows.Forms.Label();
            this.labelWaterInTank = new System.Windows.Forms.Label();
            this.labelStick = new System.Windows.Forms.Label();
            this.cBoxType = new System.Windows.Forms.ComboBox();
            this.labelType = new System.Windows.Forms.Label();
            this.labelSelect = new System.Windows.Forms.Label();
            this.cBoxYear = new System.Windows.Forms.ComboBox();
            this.lblAdd = new System.Windows.Forms.Label();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.rtxBox = new System.Windows.Forms.RichTextBox();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.txtMemo);
            this.panelMain.Controls.Add(this.labelMemo);
            this.panelMain.Controls.Add(this.btnAdd);
            this.panelMain.Controls.Add(this.txtAmps);
            this.panelMain.Controls.Add(this.txtVoltage);
            this.panelMain.Controls.Add(this.txtDepth);
            this.panelMain.Controls.Add(this.cBoxPass);
            this.panelMain.Controls.Add(this.txtWater);
            this.panelMain.Controls.Add(this.txtReading);
            this.panelMain.Controls.Add(this.labelAmp);
            this.panelMain.Controls.Add(this.labelVoltage);
            this.panelMain.Controls.Add(this.labelDepth);
            this.panelMain.Controls.Add(this.labelPass);
            this.panelMain.Controls.Add(this.labelWaterInTank);
            this.panelMain.Controls.Add(this.labelStick);
            this.panelMain.Controls.Add(this.cBoxType);
            this.panelMain.Controls.Add(this.labelType);
            this.panelMain.Controls.Add(this.labelSelect);
            this.panelMain.Controls.Add(this.cBoxYear);
            this.panelMain.Controls.Add(this.lblAdd);
            this.panelMain.Controls.Add(this.btnPrint);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.rtxBox);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(935, 513);
            this.panelMain.TabIndex = 1;
            // 
            // txtMemo
            // 
            this.txtMemo.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtMemo.Location = new System.Drawing.Point(724, 374);
            this.txtMemo.MaxLength = 30;
            this.txtMemo.Multiline = true;
            this.txtMemo.Name = "txtMemo";
            this.txtMemo.Size = new System.Drawing.Size(198, 20);
            this.txtMemo.TabIndex = 8;
            this.txtMemo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtMemo.Click += new System.EventHandler(this.txtMemo_Click);
            // 
            // labelMemo
            // 
            this.labelMemo.AutoSize = true;
            this.labelMemo.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelMemo.Location = new System.Drawing.Point(679, 384);
            this.labelMemo.Name = "labelMemo";
            this.labelMemo.Size = new System.Drawing.Size(39, 13);
            this.labelMemo.TabIndex = 24;
            this.labelMemo.Text = "Memo:";
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnAdd.Location = new System.Drawing.Point(710, 440);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(70, 70);
            this.btnAdd.TabIndex = 9;
            this.btnAdd.Text = "Add";
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // txtAmps
            // 
            this.txtAmps.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAmps.Location = new System.Drawing.Point(822, 341);
            this.txtAmps.MaxLength = 4;
            this.txtAmps.Name = "txtAmps";
            this.txtAmps.Size = new System.Drawing.Size(100, 23);
            this.txtAmps.TabIndex = 7;
            this.txtAmps.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtAmps.Click += new System.EventHandler(this.txtAmps_Click);
            // 
            // txtVoltage
            // 
            this.txtVoltage.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtVoltage.Location = new System.Drawing.Point(822, 305);
            this.txtVoltage.MaxLength = 4;
            this.txtVoltage.Name = "txtVoltage";
            this.txtVoltage.Size = new System.Drawing.Size(100, 23);
            this.txtVoltage.TabIndex = 6;
            this.txtVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtVoltage.Click += new System.EventHandler(this.txtVoltage_Click);
            // 
            // txtDepth
            // 
            this.txtDepth.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDepth.Location = new System.Drawing.Point(822, 269);
            this.txtDepth.MaxLength = 3;
            this.txtDepth.Name = "txtDepth";
            this.txtDepth.Size = new System.Drawing.Size(100, 23);
            this.txtDepth.TabIndex = 5;
            this.txtDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtDepth.Click += new System.EventHandler(this.txtDepth_Click);
            // 
            // cBoxPass
            // 
            this.cBoxPass.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxPass.FormattingEnabled = true;
            this.cBoxPass.Items.AddRange(new object[] {
            "PASS",
            "FAIL"});
            this.cBoxPass.Location = new System.Drawing.Point(822, 232);
            this.cBoxPass.Name = "cBoxPass";
            this.cBoxPass.Size = new System.Drawing.Size(100, 24);
            this.cBoxPass.TabIndex = 4;
            // 
            // txtWater
            // 
            this.txtWater.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtWater.Location = new System.Drawing.Point(822, 197);
            this.txtWater.MaxLength = 3;
            this.txtWater.Name = "txtWater";
            this.txtWater.Size = new System.Drawing.Size(100, 23);
            this.txtWater.TabIndex = 3;
            this.txtWater.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtWater.Click += new System.EventHandler(this.txtWater_Click);
            // 
            // txtReading
            // 
            this.txtReading.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtReading.Location = new System.Drawing.Point(822, 162);
            this.txtReading.MaxLength = 3;
            this.txtReading.Name = "txtReading";
            this.txtReading.Size = new System.Drawing.Size(100, 23);
            this.txtReading.TabIndex = 2;
            this.txtReading.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtReading.Click += new System.EventHandler(this.txtReading_Click);
            // 
            // labelAmp
            // 
            this.labelAmp.AutoSize = true;
            this.labelAmp.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelAmp.Location = new System.Drawing.Point(679, 351);
            this.labelAmp.Name = "labelAmp";
            this.labelAmp.Size = new System.Drawing.Size(52, 13);
            this.labelAmp.TabIndex = 15;
            this.labelAmp.Text = "Amps: (A)";
            // 
            // labelVoltage
            // 
            this.labelVoltage.AutoSize = true;
            this.labelVoltage.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelVoltage.Location = new System.Drawing.Point(679, 315);
            this.labelVoltage.Name = "labelVoltage";
            this.labelVoltage.Size = new System.Drawing.Size(62, 13);
            this.labelVoltage.TabIndex = 14;
            this.labelVoltage.Text = "Voltage: (V)";
            // 
            // labelDepth
            // 
            this.labelDepth.AutoSize = true;
            this.labelDepth.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelDepth.Location = new System.Drawing.Point(679, 279);
            this.labelDepth.Name = "labelDepth";
            this.labelDepth.Size = new System.Drawing.Size(98, 13);
            this.labelDepth.TabIndex = 13;
            this.labelDepth.Text = "Water Depth: (feet)";
            // 
            // labelPass
            // 
            this.labelPass.AutoSize = true;
            this.labelPass.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelPass.Location = new System.Drawing.Point(679, 243);
            this.labelPass.Name = "labelPass";
            this.labelPass.Size = new System.Drawing.Size(64, 13);
            this.labelPass.TabIndex = 12;
            this.labelPass.Text = "Pass or Fail:";
            // 
            // labelWaterInTank
            // 
            this.labelWaterInTank.AutoSize = true;
            this.labelWaterInTank.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelWaterInTank.Location = new System.Drawing.Point(679, 207);
            this.labelWaterInTank.Name = "labelWaterInTank";
            this.labelWaterInTank.Size = new System.Drawing.Size(108, 13);
            this.labelWaterInTank.TabIndex = 11;
            this.labelWaterInTank.Text = "Water In Tank: (inch)";
            // 
            // labelStick
            // 
            this.labelStick.AutoSize = true;
            this.labelStick.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelStick.Location = new System.Drawing.Point(679, 172);
            this.labelStick.Name = "labelStick";
            this.labelStick.Size = new System.Drawing.Size(106, 13);
            this.labelStick.TabIndex = 9;
            this.labelStick.Text = "Stick Reading: (inch)";
            // 
            // cBoxType
            // 
            this.cBoxType.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxType.FormattingEnabled = true;
            this.cBoxType.Items.AddRange(new object[] {
            "STICK_U",
            "STICK_M",
            "STICK_P",
            "STICK_D",
            "WELL_1",
            "WELL_2",
            "WELL_3",
            "WELL_4",
            "WELL_5",
            "WELL_6",
            "RECTIFIER"});
            this.cBoxType.Location = new System.Drawing.Point(752, 99);
            this.cBoxType.Name = "cBoxType";
            this.cBoxType.Size = new System.Drawing.Size(170, 39);
            this.cBoxType.TabIndex = 1;
            this.cBoxType.SelectedIndexChanged += new System.EventHandler(this.cBoxType_SelectedIndexChanged);
            // 
            // labelType
            // 
            this.labelType.AutoSize = true;
            this.labelType.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelType.Location = new System.Drawing.Point(679, 125);
            this.labelType.Name = "labelType";
            this.labelType.Size = new System.Drawing.Size(67, 13);
            this.labelType.TabIndex = 7;
            this.labelType.Text = "Select Type:";
            // 
            // labelSelect
            // 
            this.labelSelect.AutoSize = true;
            this.labelSelect.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelSelect.Location = new System.Drawing.Point(416, 41);
            this.labelSelect.Name = "labelSelect";
            this.labelSelect.Size = new System.Drawing.Size(96, 20);
            this.labelSelect.TabIndex = 6;
            this.labelSelect.Text = "Select Year:";
            // 
            // cBoxYear
            // 
            this.cBoxYear.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxYear.FormattingEnabled = true;
            this.cBoxYear.Location = new System.Drawing.Point(518, 22);
            this.cBoxYear.Name = "cBoxYear";
            this.cBoxYear.Size = new System.Drawing.Size(136, 39);
            this.cBoxYear.TabIndex = 0;
            this.cBoxYear.SelectedIndexChanged += new System.EventHandler(this.cBoxYear_SelectedIndexChanged);
            // 
            // lblAdd
            // 
            this.lblAdd.AutoSize = true;
            this.lblAdd.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdd.Location = new System.Drawing.Point(660, 67);
            this.lblAdd.Name = "lblAdd";
            this.lblAdd.Size = new System.Drawing.Size(126, 20);
            this.lblAdd.TabIndex = 4;
            this.lblAdd.Text = "Add New Report";
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(786, 440);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(70, 70);
            this.btnPrint.TabIndex = 10;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(862, 440);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(70, 70);
            this.btnClose.TabIndex = 11;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // rtxBox
            // 
            this.rtxBox.BackColor = System.Drawing.SystemColors.Window;
            this.rtxBox.Font = new System.Drawing.Font("Lucida Console", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rtxBox.Location = new System.Drawing.Point(3, 67);
            this.rtxBox.Name = "rtxBox";
            this.rtxBox.ReadOnly = true;
            this.rtxBox.Size = new System.Drawing.Size(651, 443);
            this.rtxBox.TabIndex = 1;
            this.rtxBox.TabStop = false;
            this.rtxBox.Text = "";
            // 
            // FormTankMonitor
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(959, 537);
            this.ControlBox = false;
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FormTankMonitor";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FormTankMonitor";
            this.Load += new System.EventHandler(this.FormTankMonitor_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);
        }

        #endregion

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Button btnAdd;
        private System.Windows.Forms.TextBox txtAmps;
        private System.Windows.Forms.TextBox txtVoltage;
        private System.Windows.Forms.TextBox txtDepth;
        private System.Windows.Forms.ComboBox cBoxPass;
        private System.Windows.Forms.TextBox txtWater;
        private System.Windows.Forms.TextBox txtReading;
        private System.Windows.Forms.Label labelAmp;
        private System.Windows.Forms.Label labelVoltage;
        private System.Windows.Forms.Label labelDepth;
        private System.Windows.Forms.Label labelPass;
        private System.Windows.Forms.Label labelWaterInTank;
        private System.Windows.Forms.Label labelStick;
        private System.Windows.Forms.ComboBox cBoxType;
        private System.Windows.Forms.Label labelType;
        private System.Windows.Forms.Label labelSelect;
        private System.Windows.Forms.ComboBox cBoxYear;
        private System.Windows.Forms.Label lblAdd;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.RichTextBox rtxBox;
        private System.Windows.Forms.TextBox txtMemo;
        private System.Windows.Forms.Label labelMemo;
    }
}

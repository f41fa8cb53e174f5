namespace VELMERIX
{
    partial class FormNavigator
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormNavigator));
            this.panelMain = new System.Windows.Forms.Panel();
            this.btnChangeGrade = new System.Windows.Forms.Button();
            this.txtGid = new System.Windows.Forms.TextBox();
            this.cBoxGid = new System.Windows.Forms.CheckBox();
            this.txtCard = new System.Windows.Forms.TextBox();
            this.cBoxCard = new System.Windows.Forms.CheckBox();
            this.lblState = new System.Windows.Forms.Label();
            this.lblReason = new System.Windows.Forms.Label();
            this.lblCashier = new System.Windows.Forms.Label();
            this.lblTime = new System.Windows.Forms.Label();
            this.lblGid = new System.Windows.Forms.Label();
            this.lblSerial = new System.Windows.Forms.Label();
            this.listViewCheck = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.dateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            this.txtTotal = new System.Windows.Forms.TextBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnPrev10 = new System.Windows.Forms.Button();
            this.btnNext10 = new System.Windows.Forms.Button();
            this.btnPrev = new System.Windows.Forms.Button();
            this.btnNext = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.Controls.Add(this.btnChangeGrade);
            this.panelMain.Controls.Add(this.txtGid);
            this.panelMain.Controls.Add(this.cBoxGid);
            this.panelMain.Controls.Add(this.txtCard);
            this.panelMain.Controls.Add(this.cBoxCard);
            this.panelMain.Controls.Add(this.lblState);
            this.panelMain.Controls.Add(this.lblReason);
            this.panelMain.Controls.Add(this.lblCashier);
            this.panelMain.Controls.Add(this.lblTime);
            this.panelMain.Controls.Add(this.lblGid);
            this.panelMain.Controls.Add(this.lblSerial);
            this.panelMain.Controls.Add(this.listViewCheck);
            this.panelMain.Controls.Add(this.dateTimePicker1);
            this.panelMain.Controls.Add(this.txtTotal);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.btnPrev10);
            this.panelMain.Controls.Add(this.btnNext10);
            this.panelMain.Controls.Add(this.btnPrev);
            this.panelMain.Controls.Add(this.btnNext);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(641, 495);
            this.panelMain.TabIndex = 0;
            // 
            // btnChangeGrade
            // 
            this.btnChangeGrade.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnChangeGrade.Location = new System.Drawing.Point(358, 204);
            this.btnChangeGrade.Name = "btnChangeGrade";
            this.btnChangeGrade.Size = new System.Drawing.Size(278, 38);
            this.btnChangeGrade.TabIndex = 37;
            this.btnChangeGrade.Text = "Change Fuel Grade";
            this.btnChangeGrade.UseVisualStyleBackColor = true;
            this.btnChangeGrade.Click += new System.EventHandler(this.btnChangeGrade_Click);
            // 
            // txtGid
            // 
            this.txtGid.BackColor = System.Drawing.SystemColors.Window;
            this.txtGid.Enabled = false;
            this.txtGid.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtGid.Location = new System.Drawing.Point(489, 292);
            this.txtGid.MaxLength = 10;
            this.txtGid.Name = "txtGid";
            this.txtGid.Size = new System.Drawing.Size(147, 38);
            this.txtGid.TabIndex = 35;
            this.txtGid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtGid.TextChanged += new System.EventHandler(this.txtGid_TextChanged);
            // 
            // cBoxGid
            // 
            this.cBoxGid.AutoSize = true;
            this.cBoxGid.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxGid.Location = new System.Drawing.Point(358, 309);
            this.cBoxGid.Name = "cBoxGid";
            this.cBoxGid.Size = new System.Drawing.Size(132, 21);
            this.cBoxGid.TabIndex = 34;
            this.cBoxGid.TabStop = false;
            this.cBoxGid.Text = "Receipt Barcode";
            this.cBoxGid.UseVisualStyleBackColor = true;
            this.cBoxGid.Click += new System.EventHandler(this.cBoxGid_Click);
            // 
            // txtCard
            // 
            this.txtCard.BackColor = System.Drawing.SystemColors.Window;
            this.txtCard.Enabled = false;
            this.txtCard.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCard.Location = new System.Drawing.Point(489, 248);
            this.txtCard.MaxLength = 4;
            this.txtCard.Name = "txtCard";
            this.txtCard.ReadOnly = true;
            this.txtCard.Size = new System.Drawing.Size(147, 38);
            this.txtCard.TabIndex = 33;
            this.txtCard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCard.Click += new System.EventHandler(this.txtCard_Click);
            // 
            // cBoxCard
            // 
            this.cBoxCard.AutoSize = true;
            this.cBoxCard.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxCard.Location = new System.Drawing.Point(358, 265);
            this.cBoxCard.Name = "cBoxCard";
            this.cBoxCard.Size = new System.Drawing.Size(111, 21);
            this.cBoxCard.TabIndex = 31;
            this.cBoxCard.TabStop = false;
            this.cBoxCard.Text = "Card Number";
            this.cBoxCard.UseVisualStyleBackColor = true;
            this.cBoxCard.Click += new System.EventHandler(this.cBoxCard_Click);
            // 
            // lblState
            // 
            this.lblState.AutoSize = true;
            this.lblState.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblState.Location = new System.Drawing.Point(355, 184);
            this.lblState.Name = "lblState";
            this.lblState.Size = new System.Drawing.Size(41, 17);
            this.lblState.TabIndex = 30;
            this.lblState.Text = "State";
            // 
            // lblReason
            // 
            this.lblReason.AutoSize = true;
            this.lblReason.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReason.Location = new System.Drawing.Point(355, 158);
            this.lblReason.Name = "lblReason";
            this.lblReason.Size = new System.Drawing.Size(57, 17);
            this.lblReason.TabIndex = 29;
            this.lblReason.Text = "Reason";
            // 
            // lblCashier
            // 
            this.lblCashier.AutoSize = true;
            this.lblCashier.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashier.Location = new System.Drawing.Point(355, 132);
            this.lblCashier.Name = "lblCashier";
            this.lblCashier.Size = new System.Drawing.Size(56, 17);
            this.lblCashier.TabIndex = 28;
            this.lblCashier.Text = "Cashier";
            // 
            // lblTime
            // 
            this.lblTime.AutoSize = true;
            this.lblTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTime.Location = new System.Drawing.Point(355, 107);
            this.lblTime.Name = "lblTime";
            this.lblTime.Size = new System.Drawing.Size(39, 17);
            this.lblTime.TabIndex = 27;
            this.lblTime.Text = "Time";
            // 
            // lblGid
            // 
            this.lblGid.AutoSize = true;
            this.lblGid.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblGid.Location = new System.Drawing.Point(355, 83);
            this.lblGid.Name = "lblGid";
            this.lblGid.Size = new System.Drawing.Size(30, 17);
            this.lblGid.TabIndex = 26;
            this.lblGid.Text = "Gid";
            // 
            // lblSerial
            // 
            this.lblSerial.AutoSize = true;
            this.lblSerial.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSerial.Location = new System.Drawing.Point(355, 59);
            this.lblSerial.Name = "lblSerial";
            this.lblSerial.Size = new System.Drawing.Size(44, 17);
            this.lblSerial.TabIndex = 25;
            this.lblSerial.Text = "Serial";
            // 
            // listViewCheck
            // 
            this.listViewCheck.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3,
            this.columnHeader4});
            this.listViewCheck.Font = new System.Drawing.Font("Lucida Console", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.listViewCheck.Location = new System.Drawing.Point(3, 3);
            this.listViewCheck.MultiSelect = false;
            this.listViewCheck.Name = "listViewCheck";
            this.listViewCheck.Size = new System.Drawing.Size(330, 342);
            this.listViewCheck.TabIndex = 24;
            this.listViewCheck.TabStop = false;
            this.listViewCheck.UseCompatibleStateImageBehavior = false;
            this.listViewCheck.View = System.Windows.Forms.View.Details;
            this.listViewCheck.Click += new System.EventHandler(this.listViewCheck_Click);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "ITEM";
            this.columnHeader1.Width = 140;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "CT";
            this.columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader2.Width = 30;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "PRICE";
            this.columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "STOTAL";
            this.columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader4.Width = 70;
            // 
            // dateTimePicker1
            // 
            this.dateTimePicker1.Font = new System.Drawing.Font("Microsoft Sans Serif", 30F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker1.Location = new System.Drawing.Point(339, 3);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new System.Drawing.Size(297, 53);
            this.dateTimePicker1.TabIndex = 4;
            this.dateTimePicker1.TextChanged += new System.EventHandler(this.dateTimePicker1_TextChanged);
            // 
            // txtTotal
            // 
            this.txtTotal.BackColor = System.Drawing.SystemColors.Window;
            this.txtTotal.Font = new System.Drawing.Font("Lucida Console", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotal.Location = new System.Drawing.Point(3, 351);
            this.txtTotal.Multiline = true;
            this.txtTotal.Name = "txtTotal";
            this.txtTotal.ReadOnly = true;
            this.txtTotal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtTotal.Size = new System.Drawing.Size(330, 141);
            this.txtTotal.TabIndex = 23;
            this.txtTotal.TabStop = false;
            this.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotal.WordWrap = false;
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(490, 422);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(146, 70);
            this.btnClose.TabIndex = 21;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnPrev10
            // 
            this.btnPrev10.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrev10.Location = new System.Drawing.Point(339, 346);
            this.btnPrev10.Name = "btnPrev10";
            this.btnPrev10.Size = new System.Drawing.Size(70, 70);
            this.btnPrev10.TabIndex = 19;
            this.btnPrev10.Text = "<<10X";
            this.btnPrev10.UseVisualStyleBackColor = true;
            this.btnPrev10.Click += new System.EventHandler(this.btnPrev10_Click);
            // 
            // btnNext10
            // 
            this.btnNext10.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnNext10.Location = new System.Drawing.Point(566, 346);
            this.btnNext10.Name = "btnNext10";
            this.btnNext10.Size = new System.Drawing.Size(70, 70);
            this.btnNext10.TabIndex = 18;
            this.btnNext10.Text = "10X>>";
            this.btnNext10.UseVisualStyleBackColor = true;
            this.btnNext10.Click += new System.EventHandler(this.btnNext10_Click);
            // 
            // btnPrev
            // 
            this.btnPrev.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrev.Location = new System.Drawing.Point(415, 346);
            this.btnPrev.Name = "btnPrev";
            this.btnPrev.Size = new System.Drawing.Size(70, 70);
            this.btnPrev.TabIndex = 17;
            this.btnPrev.Text = "Prev.";
            this.btnPrev.UseVisualStyleBackColor = true;
            this.btnPrev.Click += new System.EventHandler(this.btnPrev_Click);
            // 
            // btnNext
            // 
            this.btnNext.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnNext.Location = new System.Drawing.Point(491, 346);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new System.Drawing.Size(70, 70);
            this.btnNext.TabIndex = 16;
            this.btnNext.Text = "Next";
            this.btnNext.UseVisualStyleBackColor = true;
            this.btnNext.Click += new System.EventHandler(this.btnNext_Click);
            // 
            // FormNavigator
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(666, 519);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormNavigator";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Navigator";
            this.Load += new System.EventHandler(this.FormNavigator_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.DateTimePicker dateTimePicker1;
        private System.Windows.Forms.Button btnPrev10;
        private System.Windows.Forms.Button btnNext10;
        private System.Windows.Forms.Button btnPrev;
        private System.Windows.Forms.Button btnNext;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.TextBox txtTotal;
        private System.Windows.Forms.ListView listViewCheck;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        private System.Windows.Forms.ColumnHeader columnHeader4;
        private System.Windows.Forms.Label lblReason;
        private System.Windows.Forms.Label lblCashier;
        private System.Windows.Forms.Label lblTime;
        private System.Windows.Forms.Label lblGid;
        private System.Windows.Forms.Label lblSerial;
        private System.Windows.Forms.Label lblState;
        private System.Windows.Forms.CheckBox cBoxCard;
        private System.Windows.Forms.TextBox txtCard;
        private System.Windows.Forms.TextBox txtGid;
        private System.Windows.Forms.CheckBox cBoxGid;
        private System.Windows.Forms.Button btnChangeGrade;
    }
}

namespace GALNOTIA
{
    partial class FormGiftCard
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

        private void InitializeComponent()
        {
            this.panelMain = new System.Windows.Forms.Panel();
            this.lblReward = new System.Windows.Forms.Label();
            this.btnReward = new System.Windows.Forms.Button();
            this.btnStoreNumber = new System.Windows.Forms.Button();
            this.btnMailAddress = new System.Windows.Forms.Button();
            this.btnBalance = new System.Windows.Forms.Button();
            this.btnSendMail = new System.Windows.Forms.Button();
            this.listViewCard = new System.Windows.Forms.ListView();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader5 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader6 = new System.Windows.Forms.ColumnHeader();
            this.labelSelected = new System.Windows.Forms.Label();
            this.labelAllCards = new System.Windows.Forms.Label();
            this.listViewCards = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.btnClose = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.lblReward);
            this.panelMain.Controls.Add(this.btnReward);
            this.panelMain.Controls.Add(this.btnStoreNumber);
            this.panelMain.Controls.Add(this.btnMailAddress);
            this.panelMain.Controls.Add(this.btnBalance);
            this.panelMain.Controls.Add(this.btnSendMail);
            this.panelMain.Controls.Add(this.listViewCard);
            this.panelMain.Controls.Add(this.labelSelected);
            this.panelMain.Controls.Add(this.labelAllCards);
            this.panelMain.Controls.Add(this.listViewCards);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(779, 454);
            this.panelMain.TabIndex = 0;
            // 
            // lblReward
            // 
            this.lblReward.AutoSize = true;
            this.lblReward.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReward.Location = new System.Drawing.Point(15, 375);
            this.lblReward.Name = "lblReward";
            this.lblReward.Size = new System.Drawing.Size(73, 13);
            this.lblReward.TabIndex = 21;
            this.lblReward.Text = "Reward Rate:";
            // 
            // btnReward
            // 
            this.btnReward.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnReward.Location = new System.Drawing.Point(395, 375);
            this.btnReward.Name = "btnReward";
            this.btnReward.Size = new System.Drawing.Size(70, 70);
            this.btnReward.TabIndex = 20;
            this.btnReward.Text = "Reward (%)";
            this.btnReward.UseVisualStyleBackColor = true;
            this.btnReward.Click += new System.EventHandler(this.btnReward_Click);
            // 
            // btnStoreNumber
            // 
            this.btnStoreNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnStoreNumber.Location = new System.Drawing.Point(319, 375);
            this.btnStoreNumber.Name = "btnStoreNumber";
            this.btnStoreNumber.Size = new System.Drawing.Size(70, 70);
            this.btnStoreNumber.TabIndex = 19;
            this.btnStoreNumber.Text = "Store Number";
            this.btnStoreNumber.UseVisualStyleBackColor = true;
            this.btnStoreNumber.Click += new System.EventHandler(this.btnStoreNumber_Click);
            // 
            // btnMailAddress
            // 
            this.btnMailAddress.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnMailAddress.Location = new System.Drawing.Point(471, 375);
            this.btnMailAddress.Name = "btnMailAddress";
            this.btnMailAddress.Size = new System.Drawing.Size(70, 70);
            this.btnMailAddress.TabIndex = 18;
            this.btnMailAddress.Text = "Mail Address";
            this.btnMailAddress.UseVisualStyleBackColor = true;
            this.btnMailAddress.Click += new System.EventHandler(this.btnMailAddress_Click);
            // 
            // btnBalance
            // 
            this.btnBalance.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnBalance.Location = new System.Drawing.Point(547, 375);
            this.btnBalance.Name = "btnBalance";
            this.btnBalance.Size = new System.Drawing.Size(70, 70);
            this.btnBalance.TabIndex = 17;
            this.btnBalance.Text = "Reset Balance";
            this.btnBalance.UseVisualStyleBackColor = true;
            this.btnBalance.Click += new System.EventHandler(this.btnBalance_Click);
            // 
            // btnSendMail
            // 
            this.btnSendMail.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSendMail.Location = new System.Drawing.Point(623, 375);
            this.btnSendMail.Name = "btnSendMail";
            this.btnSendMail.Size = new System.Drawing.Size(70, 70);
            this.btnSendMail.TabIndex = 16;
            this.btnSendMail.Text = "Send Mail";
            this.btnSendMail.UseVisualStyleBackColor = true;
            this.btnSendMail.Click += new System.EventHandler(this.btnSendMail_Click);
            // 
            // listViewCard
            // 
            this.listViewCard.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader4,
            this.columnHeader5,
            this.columnHeader6});
            this.listViewCard.Location = new System.Drawing.Point(408, 32);
            this.listViewCard.Name = "listViewCard";
            this.listViewCard.Size = new System.Drawing.Size(361, 337);
            this.listViewCard.TabIndex = 15;
            this.listViewCard.UseCompatibleStateImageBehavior = false;
            this.listViewCard.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "DATE";
            this.columnHeader4.Width = 140;
            // 
            // columnHeader5
            // 
            this.columnHeader5.Text = "ACTIVITY";
            this.columnHeader5.Width = 120;
            // 
            // columnHeader6
            // 
            this.columnHeader6.Text = "AMOUNT";
            this.columnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader6.Width = 80;
            // 
            // labelSelected
            // 
            this.labelSelected.AutoSize = true;
            this.labelSelected.Location = new System.Drawing.Point(405, 16);
            this.labelSelected.Name = "labelSelected";
            this.labelSelected.Size = new System.Drawing.Size(93, 13);
            this.labelSelected.TabIndex = 14;
            this.labelSelected.Text = "Selected Gift Card";
            // 
            // labelAllCards
            // 
            this.labelAllCards.AutoSize = true;
            this.labelAllCards.Location = new System.Drawing.Point(12, 16);
            this.labelAllCards.Name = "labelAllCards";
            this.labelAllCards.Size = new System.Drawing.Size(115, 13);
            this.labelAllCards.TabIndex = 13;
            this.labelAllCards.Text = "All Activated Gift Cards";
            // 
            // listViewCards
            // 
            this.listViewCards.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3});
            this.listViewCards.Location = new System.Drawing.Point(15, 32);
            this.listViewCards.Name = "listViewCards";
            this.listViewCards.Size = new System.Drawing.Size(383, 337);
            this.listViewCards.TabIndex = 12;
            this.listViewCards.UseCompatibleStateImageBehavior = false;
            this.listViewCards.View = System.Windows.Forms.View.Details;
            this.listViewCards.Click += new System.EventHandler(this.listViewCards_Click);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "ID";
            this.columnHeader1.Width = 120;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "BALANCE";
            this.columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader2.Width = 70;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "EMAIL";
            this.columnHeader3.Width = 170;
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(699, 375);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(70, 70);
            this.btnClose.TabIndex = 0;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FormGiftCard
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(803, 479);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FormGiftCard";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FormGiftCard";
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.Button btnMailAddress;
        private System.Windows.Forms.Button btnBalance;
        private System.Windows.Forms.Button btnSendMail;
        private System.Windows.Forms.ListView listViewCard;
        private System.Windows.Forms.ColumnHeader columnHeader4;
        private System.Windows.Forms.ColumnHeader columnHeader5;
        private System.Windows.Forms.ColumnHeader columnHeader6;
        private System.Windows.Forms.Label labelSelected;
        private System.Windows.Forms.Label labelAllCards;
        private System.Windows.Forms.ListView listViewCards;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        private System.Windows.Forms.Button btnStoreNumber;
        private System.Windows.Forms.Button btnReward;
        private System.Windows.Forms.Label lblReward;
    }
}

namespace GALNOTIA
{
    partial class FormPriceManager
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
            this.txtByPrice = new System.Windows.Forms.TextBox();
            this.rBtnByName = new System.Windows.Forms.RadioButton();
            this.rBtnByPrice = new System.Windows.Forms.RadioButton();
            this.listViewItem = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader6 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader5 = new System.Windows.Forms.ColumnHeader();
            this.gBoxPorC = new System.Windows.Forms.GroupBox();
            this.rbtnForPrice = new System.Windows.Forms.RadioButton();
            this.txtAmount = new System.Windows.Forms.TextBox();
            this.rbtnCost = new System.Windows.Forms.RadioButton();
            this.rbtnPrice = new System.Windows.Forms.RadioButton();
            this.btnUpdate = new System.Windows.Forms.Button();
            this.btnCollect = new System.Windows.Forms.Button();
            this.lblDpmt = new System.Windows.Forms.Label();
            this.cBoxDpmt = new System.Windows.Forms.ComboBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.gBoxTarget = new System.Windows.Forms.GroupBox();
            this.txtContains = new System.Windows.Forms.TextBox();
            this.lblContains = new System.Windows.Forms.Label();
            this.txtEnds = new System.Windows.Forms.TextBox();
            this.lblEnds = new System.Windows.Forms.Label();
            this.txtStarts = new System.Windows.Forms.TextBox();
            this.lblStarts = new System.Windows.Forms.Label();
            this.panelMain.SuspendLayout();
            this.gBoxPorC.SuspendLayout();
            this.gBoxTarget.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.txtByPrice);
            this.panelMain.Controls.Add(this.rBtnByName);
            this.panelMain.Controls.Add(this.rBtnByPrice);
            this.panelMain.Controls.Add(this.listViewItem);
            this.panelMain.Controls.Add(this.gBoxPorC);
            this.panelMain.Controls.Add(this.btnUpdate);
            this.panelMain.Controls.Add(this.btnCollect);
            this.panelMain.Controls.Add(this.lblDpmt);
            this.panelMain.Controls.Add(this.cBoxDpmt);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.gBoxTarget);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(861, 471);
            this.panelMain.TabIndex = 0;
            // 
            // txtByPrice
            // 
            this.txtByPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtByPrice.Location = new System.Drawing.Point(617, 50);
            this.txtByPrice.MaxLength = 25;
            this.txtByPrice.Name = "txtByPrice";
            this.txtByPrice.Size = new System.Drawing.Size(185, 23);
            this.txtByPrice.TabIndex = 0;
            this.txtByPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtByPrice.TextChanged += new System.EventHandler(this.txtByPrice_TextChanged);
            // 
            // rBtnByName
            // 
            this.rBtnByName.AutoSize = true;
            this.rBtnByName.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rBtnByName.Location = new System.Drawing.Point(498, 89);
            this.rBtnByName.Name = "rBtnByName";
            this.rBtnByName.Size = new System.Drawing.Size(83, 21);
            this.rBtnByName.TabIndex = 36;
            this.rBtnByName.Text = "By Name";
            this.rBtnByName.UseVisualStyleBackColor = true;
            // 
            // rBtnByPrice
            // 
            this.rBtnByPrice.AutoSize = true;
            this.rBtnByPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rBtnByPrice.Location = new System.Drawing.Point(498, 52);
            this.rBtnByPrice.Name = "rBtnByPrice";
            this.rBtnByPrice.Size = new System.Drawing.Size(78, 21);
            this.rBtnByPrice.TabIndex = 35;
            this.rBtnByPrice.Text = "By Price";
            this.rBtnByPrice.UseVisualStyleBackColor = true;
            this.rBtnByPrice.CheckedChanged += new System.EventHandler(this.rBtnByPrice_CheckedChanged);
            // 
            // listViewItem
            // 
            this.listViewItem.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader6,
            this.columnHeader3,
            this.columnHeader4,
            this.columnHeader5});
            this.listViewItem.Location = new System.Drawing.Point(3, 3);
            this.listViewItem.Name = "listViewItem";
            this.listViewItem.Size = new System.Drawing.Size(480, 465);
            this.listViewItem.TabIndex = 34;
            this.listViewItem.TabStop = false;
            this.listViewItem.UseCompatibleStateImageBehavior = false;
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "NAME";
            this.columnHeader1.Width = 160;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "PRICE";
            this.columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeader6
            // 
            this.columnHeader6.Text = "2 FOR";
            this.columnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "COST";
            this.columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "MARGIN";
            this.columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader4.Width = 80;
            // 
            // columnHeader5
            // 
            this.columnHeader5.Text = "MARGIN(%)";
            this.columnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader5.Width = 80;
            // 
            // gBoxPorC
            // 
            this.gBoxPorC.Controls.Add(this.rbtnForPrice);
            this.gBoxPorC.Controls.Add(this.txtAmount);
            this.gBoxPorC.Controls.Add(this.rbtnCost);
            this.gBoxPorC.Controls.Add(this.rbtnPrice);
            this.gBoxPorC.Location = new System.Drawing.Point(489, 266);
            this.gBoxPorC.Name = "gBoxPorC";
            this.gBoxPorC.Size = new System.Drawing.Size(363, 116);
            this.gBoxPorC.TabIndex = 10;
            this.gBoxPorC.TabStop = false;
            this.gBoxPorC.Text = "Choose Target Field";
            // 
            // rbtnForPrice
            // 
            this.rbtnForPrice.AutoSize = true;
            this.rbtnForPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rbtnForPrice.Location = new System.Drawing.Point(9, 89);
            this.rbtnForPrice.Name = "rbtnForPrice";
            this.rbtnForPrice.Size = new System.Drawing.Size(95, 21);
            this.rbtnForPrice.TabIndex = 6;
            this.rbtnForPrice.Text = "2 For Price";
            this.rbtnForPrice.UseVisualStyleBackColor = true;
            // 
            // txtAmount
            // 
            this.txtAmount.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAmount.Location = new System.Drawing.Point(128, 32);
            this.txtAmount.MaxLength = 25;
            this.txtAmount.Name = "txtAmount";
            this.txtAmount.Size = new System.Drawing.Size(185, 23);
            this.txtAmount.TabIndex = 7;
            this.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtAmount.TextChanged += new System.EventHandler(this.txtAmount_TextChanged);
            // 
            // rbtnCost
            // 
            this.rbtnCost.AutoSize = true;
            this.rbtnCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rbtnCost.Location = new System.Drawing.Point(9, 59);
            this.rbtnCost.Name = "rbtnCost";
            this.rbtnCost.Size = new System.Drawing.Size(54, 21);
            this.rbtnCost.TabIndex = 5;
            this.rbtnCost.Text = "Cost";
            this.rbtnCost.UseVisualStyleBackColor = true;
            // 
            // rbtnPrice
            // 
            this.rbtnPrice.AutoSize = true;
            this.rbtnPrice.Checked = true;
            this.rbtnPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rbtnPrice.Location = new System.Drawing.Point(9, 32);
            this.rbtnPrice.Name = "rbtnPrice";
            this.rbtnPrice.Size = new System.Drawing.Size(58, 21);
            this.rbtnPrice.TabIndex = 4;
            this.rbtnPrice.TabStop = true;
            this.rbtnPrice.Text = "Price";
            this.rbtnPrice.UseVisualStyleBackColor = true;
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnUpdate.Location = new System.Drawing.Point(575, 388);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(80, 80);
            this.btnUpdate.TabIndex = 9;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnCollect
            // 
            this.btnCollect.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCollect.Location = new System.Drawing.Point(489, 388);
            this.btnCollect.Name = "btnCollect";
            this.btnCollect.Size = new System.Drawing.Size(80, 80);
            this.btnCollect.TabIndex = 8;
            this.btnCollect.Text = "Collect";
            this.btnCollect.UseVisualStyleBackColor = true;
            this.btnCollect.Click += new System.EventHandler(this.btnCollect_Click);
            // 
            // lblDpmt
            // 
            this.lblDpmt.AutoSize = true;
            this.lblDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDpmt.Location = new System.Drawing.Point(485, 10);
            this.lblDpmt.Name = "lblDpmt";
            this.lblDpmt.Size = new System.Drawing.Size(107, 24);
            this.lblDpmt.TabIndex = 6;
            this.lblDpmt.Text = "Department";
            // 
            // cBoxDpmt
            // 
            this.cBoxDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxDpmt.FormattingEnabled = true;
            this.cBoxDpmt.Location = new System.Drawing.Point(617, 3);
            this.cBoxDpmt.Name = "cBoxDpmt";
            this.cBoxDpmt.Size = new System.Drawing.Size(241, 32);
            this.cBoxDpmt.TabIndex = 11;
            this.cBoxDpmt.SelectedIndexChanged += new System.EventHandler(this.cBoxDpmt_SelectedIndexChanged);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(778, 391);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(80, 80);
            this.btnClose.TabIndex = 10;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // gBoxTarget
            // 
            this.gBoxTarget.Controls.Add(this.txtContains);
            this.gBoxTarget.Controls.Add(this.lblContains);
            this.gBoxTarget.Controls.Add(this.txtEnds);
            this.gBoxTarget.Controls.Add(this.lblEnds);
            this.gBoxTarget.Controls.Add(this.txtStarts);
            this.gBoxTarget.Controls.Add(this.lblStarts);
            this.gBoxTarget.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.gBoxTarget.Location = new System.Drawing.Point(489, 132);
            this.gBoxTarget.Name = "gBoxTarget";
            this.gBoxTarget.Size = new System.Drawing.Size(369, 128);
            this.gBoxTarget.TabIndex = 1;
            this.gBoxTarget.TabStop = false;
            this.gBoxTarget.Text = "By Name (1 Field Only)";
            // 
            // txtContains
            // 
            this.txtContains.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContains.Location = new System.Drawing.Point(128, 95);
            this.txtContains.MaxLength = 25;
            this.txtContains.Name = "txtContains";
            this.txtContains.Size = new System.Drawing.Size(185, 23);
            this.txtContains.TabIndex = 3;
            // 
            // lblContains
            // 
            this.lblContains.AutoSize = true;
            this.lblContains.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblContains.Location = new System.Drawing.Point(6, 101);
            this.lblContains.Name = "lblContains";
            this.lblContains.Size = new System.Drawing.Size(106, 17);
            this.lblContains.TabIndex = 9;
            this.lblContains.Text = "Name contains:";
            // 
            // txtEnds
            // 
            this.txtEnds.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtEnds.Location = new System.Drawing.Point(128, 61);
            this.txtEnds.MaxLength = 25;
            this.txtEnds.Name = "txtEnds";
            this.txtEnds.Size = new System.Drawing.Size(185, 23);
            this.txtEnds.TabIndex = 2;
            // 
            // lblEnds
            // 
            this.lblEnds.AutoSize = true;
            this.lblEnds.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnds.Location = new System.Drawing.Point(6, 67);
            this.lblEnds.Name = "lblEnds";
            this.lblEnds.Size = new System.Drawing.Size(112, 17);
            this.lblEnds.TabIndex = 6;
            this.lblEnds.Text = "Name ends with:";
            // 
            // txtStarts
            // 
            this.txtStarts.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtStarts.Location = new System.Drawing.Point(128, 26);
            this.txtStarts.MaxLength = 25;
            this.txtStarts.Name = "txtStarts";
            this.txtStarts.Size = new System.Drawing.Size(185, 23);
            this.txtStarts.TabIndex = 1;
            // 
            // lblStarts
            // 
            this.lblStarts.AutoSize = true;
            this.lblStarts.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStarts.Location = new System.Drawing.Point(6, 32);
            this.lblStarts.Name = "lblStarts";
            this.lblStarts.Size = new System.Drawing.Size(116, 17);
            this.lblStarts.TabIndex = 0;
            this.lblStarts.Text = "Name starts with:";
            // 
            // FormPriceManager
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(885, 495);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormPriceManager";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Price Manager";
            this.Load += new System.EventHandler(this.FormPriceManager_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.gBoxPorC.ResumeLayout(false);
            this.gBoxPorC.PerformLayout();
            this.gBoxTarget.ResumeLayout(false);
            this.gBoxTarget.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.GroupBox gBoxTarget;
        private System.Windows.Forms.Label lblDpmt;
        private System.Windows.Forms.ComboBox cBoxDpmt;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.TextBox txtStarts;
        private System.Windows.Forms.Label lblStarts;
        private System.Windows.Forms.TextBox txtContains;
        private System.Windows.Forms.Label lblContains;
        private System.Windows.Forms.TextBox txtEnds;
        private System.Windows.Forms.Label lblEnds;
        private System.Windows.Forms.GroupBox gBoxPorC;
        private System.Windows.Forms.TextBox txtAmount;
        private System.Windows.Forms.RadioButton rbtnCost;
        private System.Windows.Forms.RadioButton rbtnPrice;
        private System.Windows.Forms.Button btnUpdate;
        private System.Windows.Forms.Button btnCollect;
        private System.Windows.Forms.ListView listViewItem;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        private System.Windows.Forms.ColumnHeader columnHeader4;
        private System.Windows.Forms.ColumnHeader columnHeader5;
        private System.Windows.Forms.RadioButton rbtnForPrice;
        private System.Windows.Forms.ColumnHeader columnHeader6;
        private System.Windows.Forms.TextBox txtByPrice;
        private System.Windows.Forms.RadioButton rBtnByName;
        private System.Windows.Forms.RadioButton rBtnByPrice;
    }
}

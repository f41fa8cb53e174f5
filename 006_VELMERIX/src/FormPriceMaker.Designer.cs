namespace VELMERIX
{
    partial class FormPriceMaker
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
            this.checkBoxMinus = new System.Windows.Forms.CheckBox();
            this.btnItem = new System.Windows.Forms.Button();
            this.btnEdit = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.lblBarcode = new System.Windows.Forms.Label();
            this.txtBarcode = new System.Windows.Forms.TextBox();
            this.txt2for = new System.Windows.Forms.TextBox();
            this.lbl2for = new System.Windows.Forms.Label();
            this.rtxBoxInstruction = new System.Windows.Forms.RichTextBox();
            this.txtCasecode = new System.Windows.Forms.TextBox();
            this.lblCaseCode = new System.Windows.Forms.Label();
            this.txtNewPrice = new System.Windows.Forms.TextBox();
            this.lblPrice = new System.Windows.Forms.Label();
            this.lblMargin = new System.Windows.Forms.Label();
            this.lblRate = new System.Windows.Forms.Label();
            this.txtRate = new System.Windows.Forms.TextBox();
            this.txtCaseCount = new System.Windows.Forms.TextBox();
            this.lblCaseCount = new System.Windows.Forms.Label();
            this.txtCaseCost = new System.Windows.Forms.TextBox();
            this.lblCaseCost = new System.Windows.Forms.Label();
            this.lblItem = new System.Windows.Forms.Label();
            this.txtItem = new System.Windows.Forms.TextBox();
            this.lblDepartment = new System.Windows.Forms.Label();
            this.cboxDpmt = new System.Windows.Forms.ComboBox();
            this.rtxBox = new System.Windows.Forms.RichTextBox();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.checkBoxMinus);
            this.panelMain.Controls.Add(this.btnItem);
            this.panelMain.Controls.Add(this.btnEdit);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.lblBarcode);
            this.panelMain.Controls.Add(this.txtBarcode);
            this.panelMain.Controls.Add(this.txt2for);
            this.panelMain.Controls.Add(this.lbl2for);
            this.panelMain.Controls.Add(this.rtxBoxInstruction);
            this.panelMain.Controls.Add(this.txtCasecode);
            this.panelMain.Controls.Add(this.lblCaseCode);
            this.panelMain.Controls.Add(this.txtNewPrice);
            this.panelMain.Controls.Add(this.lblPrice);
            this.panelMain.Controls.Add(this.lblMargin);
            this.panelMain.Controls.Add(this.lblRate);
            this.panelMain.Controls.Add(this.txtRate);
            this.panelMain.Controls.Add(this.txtCaseCount);
            this.panelMain.Controls.Add(this.lblCaseCount);
            this.panelMain.Controls.Add(this.txtCaseCost);
            this.panelMain.Controls.Add(this.lblCaseCost);
            this.panelMain.Controls.Add(this.lblItem);
            this.panelMain.Controls.Add(this.txtItem);
            this.panelMain.Controls.Add(this.lblDepartment);
            this.panelMain.Controls.Add(this.cboxDpmt);
            this.panelMain.Controls.Add(this.rtxBox);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(719, 523);
            this.panelMain.TabIndex = 0;
            // 
            // checkBoxMinus
            // 
            this.checkBoxMinus.AutoSize = true;
            this.checkBoxMinus.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.checkBoxMinus.Location = new System.Drawing.Point(655, 159);
            this.checkBoxMinus.Name = "checkBoxMinus";
            this.checkBoxMinus.Size = new System.Drawing.Size(52, 30);
            this.checkBoxMinus.TabIndex = 24;
            this.checkBoxMinus.Text = "(-)";
            this.checkBoxMinus.UseVisualStyleBackColor = true;
            this.checkBoxMinus.CheckStateChanged += new System.EventHandler(this.checkBoxMinus_CheckStateChanged);
            // 
            // btnItem
            // 
            this.btnItem.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnItem.Location = new System.Drawing.Point(248, 446);
            this.btnItem.Name = "btnItem";
            this.btnItem.Size = new System.Drawing.Size(70, 70);
            this.btnItem.TabIndex = 23;
            this.btnItem.Text = "Item Check";
            this.btnItem.UseVisualStyleBackColor = true;
            this.btnItem.Click += new System.EventHandler(this.btnItem_Click);
            // 
            // btnEdit
            // 
            this.btnEdit.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnEdit.Location = new System.Drawing.Point(324, 446);
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.Size = new System.Drawing.Size(70, 70);
            this.btnEdit.TabIndex = 22;
            this.btnEdit.Text = "Edit";
            this.btnEdit.UseVisualStyleBackColor = true;
            this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(401, 446);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(70, 70);
            this.btnClose.TabIndex = 21;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // lblBarcode
            // 
            this.lblBarcode.AutoSize = true;
            this.lblBarcode.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBarcode.Location = new System.Drawing.Point(331, 315);
            this.lblBarcode.Name = "lblBarcode";
            this.lblBarcode.Size = new System.Drawing.Size(99, 26);
            this.lblBarcode.TabIndex = 20;
            this.lblBarcode.Text = "Barcode:";
            // 
            // txtBarcode
            // 
            this.txtBarcode.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBarcode.Location = new System.Drawing.Point(480, 309);
            this.txtBarcode.MaxLength = 20;
            this.txtBarcode.Multiline = true;
            this.txtBarcode.Name = "txtBarcode";
            this.txtBarcode.ReadOnly = true;
            this.txtBarcode.Size = new System.Drawing.Size(236, 32);
            this.txtBarcode.TabIndex = 19;
            this.txtBarcode.TextChanged += new System.EventHandler(this.txtBarcode_TextChanged);
            // 
            // txt2for
            // 
            this.txt2for.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txt2for.Location = new System.Drawing.Point(480, 195);
            this.txt2for.Name = "txt2for";
            this.txt2for.Size = new System.Drawing.Size(107, 32);
            this.txt2for.TabIndex = 18;
            this.txt2for.Click += new System.EventHandler(this.txt2for_Click);
            // 
            // lbl2for
            // 
            this.lbl2for.AutoSize = true;
            this.lbl2for.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbl2for.Location = new System.Drawing.Point(331, 201);
            this.lbl2for.Name = "lbl2for";
            this.lbl2for.Size = new System.Drawing.Size(68, 26);
            this.lbl2for.TabIndex = 17;
            this.lbl2for.Text = "2 For:";
            // 
            // rtxBoxInstruction
            // 
            this.rtxBoxInstruction.BackColor = System.Drawing.SystemColors.Control;
            this.rtxBoxInstruction.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rtxBoxInstruction.Location = new System.Drawing.Point(3, 3);
            this.rtxBoxInstruction.Name = "rtxBoxInstruction";
            this.rtxBoxInstruction.Size = new System.Drawing.Size(305, 338);
            this.rtxBoxInstruction.TabIndex = 16;
            this.rtxBoxInstruction.Text = "";
            // 
            // txtCasecode
            // 
            this.txtCasecode.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCasecode.Location = new System.Drawing.Point(480, 271);
            this.txtCasecode.Name = "txtCasecode";
            this.txtCasecode.Size = new System.Drawing.Size(236, 32);
            this.txtCasecode.TabIndex = 15;
            // 
            // lblCaseCode
            // 
            this.lblCaseCode.AutoSize = true;
            this.lblCaseCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCaseCode.Location = new System.Drawing.Point(331, 277);
            this.lblCaseCode.Name = "lblCaseCode";
            this.lblCaseCode.Size = new System.Drawing.Size(127, 26);
            this.lblCaseCode.TabIndex = 14;
            this.lblCaseCode.Text = "Case Code:";
            // 
            // txtNewPrice
            // 
            this.txtNewPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtNewPrice.Location = new System.Drawing.Point(480, 233);
            this.txtNewPrice.Name = "txtNewPrice";
            this.txtNewPrice.ReadOnly = true;
            this.txtNewPrice.Size = new System.Drawing.Size(107, 32);
            this.txtNewPrice.TabIndex = 13;
            // 
            // lblPrice
            // 
            this.lblPrice.AutoSize = true;
            this.lblPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPrice.Location = new System.Drawing.Point(331, 239);
            this.lblPrice.Name = "lblPrice";
            this.lblPrice.Size = new System.Drawing.Size(118, 26);
            this.lblPrice.TabIndex = 12;
            this.lblPrice.Text = "New Price:";
            // 
            // lblMargin
            // 
            this.lblMargin.AutoSize = true;
            this.lblMargin.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMargin.Location = new System.Drawing.Point(593, 163);
            this.lblMargin.Name = "lblMargin";
            this.lblMargin.Size = new System.Drawing.Size(46, 26);
            this.lblMargin.TabIndex = 11;
            this.lblMargin.Text = "(%)";
            // 
            // lblRate
            // 
            this.lblRate.AutoSize = true;
            this.lblRate.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblRate.Location = new System.Drawing.Point(331, 163);
            this.lblRate.Name = "lblRate";
            this.lblRate.Size = new System.Drawing.Size(136, 26);
            this.lblRate.TabIndex = 10;
            this.lblRate.Text = "Margin Rate:";
            // 
            // txtRate
            // 
            this.txtRate.Enabled = false;
            this.txtRate.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtRate.Location = new System.Drawing.Point(480, 157);
            this.txtRate.Name = "txtRate";
            this.txtRate.Size = new System.Drawing.Size(107, 32);
            this.txtRate.TabIndex = 9;
            this.txtRate.Click += new System.EventHandler(this.txtRate_Click);
            this.txtRate.TextChanged += new System.EventHandler(this.txtRate_TextChanged);
            // 
            // txtCaseCount
            // 
            this.txtCaseCount.Enabled = false;
            this.txtCaseCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCaseCount.Location = new System.Drawing.Point(480, 119);
            this.txtCaseCount.Name = "txtCaseCount";
            this.txtCaseCount.Size = new System.Drawing.Size(107, 32);
            this.txtCaseCount.TabIndex = 8;
            this.txtCaseCount.Click += new System.EventHandler(this.txtCaseCount_Click);
            this.txtCaseCount.TextChanged += new System.EventHandler(this.txtCaseCount_TextChanged);
            // 
            // lblCaseCount
            // 
            this.lblCaseCount.AutoSize = true;
            this.lblCaseCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCaseCount.Location = new System.Drawing.Point(331, 125);
            this.lblCaseCount.Name = "lblCaseCount";
            this.lblCaseCount.Size = new System.Drawing.Size(133, 26);
            this.lblCaseCount.TabIndex = 7;
            this.lblCaseCount.Text = "Case Count:";
            // 
            // txtCaseCost
            // 
            this.txtCaseCost.Enabled = false;
            this.txtCaseCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCaseCost.Location = new System.Drawing.Point(480, 81);
            this.txtCaseCost.Name = "txtCaseCost";
            this.txtCaseCost.Size = new System.Drawing.Size(107, 32);
            this.txtCaseCost.TabIndex = 6;
            this.txtCaseCost.Click += new System.EventHandler(this.txtCaseCost_Click);
            this.txtCaseCost.TextChanged += new System.EventHandler(this.txtCaseCost_TextChanged);
            // 
            // lblCaseCost
            // 
            this.lblCaseCost.AutoSize = true;
            this.lblCaseCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCaseCost.Location = new System.Drawing.Point(331, 87);
            this.lblCaseCost.Name = "lblCaseCost";
            this.lblCaseCost.Size = new System.Drawing.Size(120, 26);
            this.lblCaseCost.TabIndex = 5;
            this.lblCaseCost.Text = "Case Cost:";
            // 
            // lblItem
            // 
            this.lblItem.AutoSize = true;
            this.lblItem.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblItem.Location = new System.Drawing.Point(331, 49);
            this.lblItem.Name = "lblItem";
            this.lblItem.Size = new System.Drawing.Size(126, 26);
            this.lblItem.TabIndex = 4;
            this.lblItem.Text = "Item Name:";
            // 
            // txtItem
            // 
            this.txtItem.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtItem.Location = new System.Drawing.Point(480, 43);
            this.txtItem.Name = "txtItem";
            this.txtItem.ReadOnly = true;
            this.txtItem.Size = new System.Drawing.Size(236, 32);
            this.txtItem.TabIndex = 3;
            // 
            // lblDepartment
            // 
            this.lblDepartment.AutoSize = true;
            this.lblDepartment.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(331, 11);
            this.lblDepartment.Name = "lblDepartment";
            this.lblDepartment.Size = new System.Drawing.Size(132, 26);
            this.lblDepartment.TabIndex = 2;
            this.lblDepartment.Text = "Department:";
            // 
            // cboxDpmt
            // 
            this.cboxDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxDpmt.FormattingEnabled = true;
            this.cboxDpmt.Location = new System.Drawing.Point(480, 3);
            this.cboxDpmt.Name = "cboxDpmt";
            this.cboxDpmt.Size = new System.Drawing.Size(236, 33);
            this.cboxDpmt.TabIndex = 1;
            this.cboxDpmt.SelectedIndexChanged += new System.EventHandler(this.cboxDpmt_SelectedIndexChanged);
            // 
            // rtxBox
            // 
            this.rtxBox.BackColor = System.Drawing.SystemColors.Window;
            this.rtxBox.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rtxBox.Location = new System.Drawing.Point(3, 347);
            this.rtxBox.Name = "rtxBox";
            this.rtxBox.ReadOnly = true;
            this.rtxBox.Size = new System.Drawing.Size(713, 93);
            this.rtxBox.TabIndex = 0;
            this.rtxBox.Text = "";
            // 
            // FormPriceMaker
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(743, 547);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FormPriceMaker";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FormPriceMaker";
            this.Load += new System.EventHandler(this.FormPriceMaker_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.RichTextBox rtxBoxInstruction;
        private System.Windows.Forms.TextBox txtCasecode;
        private System.Windows.Forms.Label lblCaseCode;
        private System.Windows.Forms.TextBox txtNewPrice;
        private System.Windows.Forms.Label lblPrice;
        private System.Windows.Forms.Label lblMargin;
        private System.Windows.Forms.Label lblRate;
        private System.Windows.Forms.TextBox txtRate;
        private System.Windows.Forms.TextBox txtCaseCount;
        private System.Windows.Forms.Label lblCaseCount;
        private System.Windows.Forms.TextBox txtCaseCost;
        private System.Windows.Forms.Label lblCaseCost;
        private System.Windows.Forms.Label lblItem;
        private System.Windows.Forms.TextBox txtItem;
        private System.Windows.Forms.Label lblDepartment;
        private System.Windows.Forms.ComboBox cboxDpmt;
        private System.Windows.Forms.TextBox txt2for;
        private System.Windows.Forms.Label lbl2for;
        private System.Windows.Forms.RichTextBox rtxBox;
        private System.Windows.Forms.Label lblBarcode;
        private System.Windows.Forms.TextBox txtBarcode;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.Button btnEdit;
        private System.Windows.Forms.Button btnItem;
        private System.Windows.Forms.CheckBox checkBoxMinus;
    }
}

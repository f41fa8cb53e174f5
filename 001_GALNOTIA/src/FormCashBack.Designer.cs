namespace GALNOTIA
{
    partial class FormCashBack
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Label labelTitle;
        private System.Windows.Forms.Button btn10;
        private System.Windows.Forms.Button btn20;
        private System.Windows.Forms.Button btn40;
        private System.Windows.Forms.Button btn60;
        private System.Windows.Forms.Button btn80;
        private System.Windows.Forms.Button btn100;
        private System.Windows.Forms.Button btnOther;
        private System.Windows.Forms.Button btnNone;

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
            this.labelTitle = new System.Windows.Forms.Label();
            this.btn10 = new System.Windows.Forms.Button();
            this.btn20 = new System.Windows.Forms.Button();
            this.btn40 = new System.Windows.Forms.Button();
            this.btn60 = new System.Windows.Forms.Button();
            this.btn80 = new System.Windows.Forms.Button();
            this.btn100 = new System.Windows.Forms.Button();
            this.btnOther = new System.Windows.Forms.Button();
            this.btnNone = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.labelTitle);
            this.panelMain.Controls.Add(this.btn10);
            this.panelMain.Controls.Add(this.btn20);
            this.panelMain.Controls.Add(this.btn40);
            this.panelMain.Controls.Add(this.btn60);
            this.panelMain.Controls.Add(this.btn80);
            this.panelMain.Controls.Add(this.btn100);
            this.panelMain.Controls.Add(this.btnOther);
            this.panelMain.Controls.Add(this.btnNone);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(252, 285);
            this.panelMain.TabIndex = 0;
            // 
            // labelTitle
            // 
            this.labelTitle.AutoSize = true;
            this.labelTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelTitle.Location = new System.Drawing.Point(14, 12);
            this.labelTitle.Name = "labelTitle";
            this.labelTitle.Size = new System.Drawing.Size(92, 20);
            this.labelTitle.TabIndex = 0;
            this.labelTitle.Text = "Cash Back";
            // 
            // btn10
            // 
            this.btn10.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btn10.Location = new System.Drawing.Point(15, 48);
            this.btn10.Name = "btn10";
            this.btn10.Size = new System.Drawing.Size(70, 70);
            this.btn10.TabIndex = 1;
            this.btn10.Tag = "10";
            this.btn10.Text = "$10";
            this.btn10.UseVisualStyleBackColor = true;
            this.btn10.Click += new System.EventHandler(this.btnAmount_Click);
            // 
            // btn20
            // 
            this.btn20.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btn20.Location = new System.Drawing.Point(91, 48);
            this.btn20.Name = "btn20";
            this.btn20.Size = new System.Drawing.Size(70, 70);
            this.btn20.TabIndex = 2;
            this.btn20.Tag = "20";
            this.btn20.Text = "$20";
            this.btn20.UseVisualStyleBackColor = true;
            this.btn20.Click += new System.EventHandler(this.btnAmount_Click);
            // 
            // btn40
            // 
            this.btn40.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btn40.Location = new System.Drawing.Point(167, 48);
            this.btn40.Name = "btn40";
            this.btn40.Size = new System.Drawing.Size(70, 70);
            this.btn40.TabIndex = 3;
            this.btn40.Tag = "40";
            this.btn40.Text = "$40";
            this.btn40.UseVisualStyleBackColor = true;
            this.btn40.Click += new System.EventHandler(this.btnAmount_Click);
            // 
            // btn60
            // 
            this.btn60.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btn60.Location = new System.Drawing.Point(15, 124);
            this.btn60.Name = "btn60";
            this.btn60.Size = new System.Drawing.Size(70, 70);
            this.btn60.TabIndex = 4;
            this.btn60.Tag = "60";
            this.btn60.Text = "$60";
            this.btn60.UseVisualStyleBackColor = true;
            this.btn60.Click += new System.EventHandler(this.btnAmount_Click);
            // 
            // btn80
            // 
            this.btn80.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btn80.Location = new System.Drawing.Point(91, 124);
            this.btn80.Name = "btn80";
            this.btn80.Size = new System.Drawing.Size(70, 70);
            this.btn80.TabIndex = 5;
            this.btn80.Tag = "80";
            this.btn80.Text = "$80";
            this.btn80.UseVisualStyleBackColor = true;
            this.btn80.Click += new System.EventHandler(this.btnAmount_Click);
            // 
            // btn100
            // 
            this.btn100.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btn100.Location = new System.Drawing.Point(167, 124);
            this.btn100.Name = "btn100";
            this.btn100.Size = new System.Drawing.Size(70, 70);
            this.btn100.TabIndex = 6;
            this.btn100.Tag = "100";
            this.btn100.Text = "$100";
            this.btn100.UseVisualStyleBackColor = true;
            this.btn100.Click += new System.EventHandler(this.btnAmount_Click);
            // 
            // btnOther
            // 
            this.btnOther.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOther.Location = new System.Drawing.Point(15, 200);
            this.btnOther.Name = "btnOther";
            this.btnOther.Size = new System.Drawing.Size(146, 70);
            this.btnOther.TabIndex = 7;
            this.btnOther.Text = "Other";
            this.btnOther.UseVisualStyleBackColor = true;
            this.btnOther.Click += new System.EventHandler(this.btnOther_Click);
            // 
            // btnNone
            // 
            this.btnNone.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnNone.Location = new System.Drawing.Point(167, 200);
            this.btnNone.Name = "btnNone";
            this.btnNone.Size = new System.Drawing.Size(70, 70);
            this.btnNone.TabIndex = 8;
            this.btnNone.Text = "None";
            this.btnNone.UseVisualStyleBackColor = true;
            this.btnNone.Click += new System.EventHandler(this.btnNone_Click);
            // 
            // FormCashBack
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(276, 309);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormCashBack";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FormCashBack";
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

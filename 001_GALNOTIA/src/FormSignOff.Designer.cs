namespace GALNOTIA
{
    partial class FormSignOff
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Button btnTimeCard;
        private System.Windows.Forms.Button btnSignOn;
        private System.Windows.Forms.Button btnManager;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.Button btnShiftOpen;
        private System.Windows.Forms.Button btnMinimize;
        private System.Windows.Forms.Button btnReload;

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormSignOff));
            this.panelMain = new System.Windows.Forms.Panel();
            this.btnReload = new System.Windows.Forms.Button();
            this.btnMinimize = new System.Windows.Forms.Button();
            this.btnShiftOpen = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnManager = new System.Windows.Forms.Button();
            this.btnTimeCard = new System.Windows.Forms.Button();
            this.btnSignOn = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.Controls.Add(this.btnReload);
            this.panelMain.Controls.Add(this.btnMinimize);
            this.panelMain.Controls.Add(this.btnShiftOpen);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.btnManager);
            this.panelMain.Controls.Add(this.btnTimeCard);
            this.panelMain.Controls.Add(this.btnSignOn);
            this.panelMain.Location = new System.Drawing.Point(131, 81);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(441, 230);
            this.panelMain.TabIndex = 0;
            // 
            // btnReload
            // 
            this.btnReload.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnReload.Enabled = false;
            this.btnReload.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnReload.ForeColor = System.Drawing.Color.White;
            this.btnReload.Location = new System.Drawing.Point(295, 79);
            this.btnReload.Name = "btnReload";
            this.btnReload.Size = new System.Drawing.Size(140, 70);
            this.btnReload.TabIndex = 58;
            this.btnReload.TabStop = false;
            this.btnReload.Text = "Reload";
            this.btnReload.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnReload.UseVisualStyleBackColor = false;
            this.btnReload.Click += new System.EventHandler(this.btnReload_Click);
            // 
            // btnMinimize
            // 
            this.btnMinimize.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnMinimize.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnMinimize.ForeColor = System.Drawing.Color.White;
            this.btnMinimize.Location = new System.Drawing.Point(149, 4);
            this.btnMinimize.Name = "btnMinimize";
            this.btnMinimize.Size = new System.Drawing.Size(140, 70);
            this.btnMinimize.TabIndex = 56;
            this.btnMinimize.TabStop = false;
            this.btnMinimize.Text = "Minimize";
            this.btnMinimize.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnMinimize.UseVisualStyleBackColor = false;
            this.btnMinimize.Click += new System.EventHandler(this.btnMinimize_Click);
            // 
            // btnShiftOpen
            // 
            this.btnShiftOpen.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnShiftOpen.Enabled = false;
            this.btnShiftOpen.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnShiftOpen.ForeColor = System.Drawing.Color.White;
            this.btnShiftOpen.Location = new System.Drawing.Point(3, 79);
            this.btnShiftOpen.Name = "btnShiftOpen";
            this.btnShiftOpen.Size = new System.Drawing.Size(140, 70);
            this.btnShiftOpen.TabIndex = 55;
            this.btnShiftOpen.TabStop = false;
            this.btnShiftOpen.Text = "Open Shift";
            this.btnShiftOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnShiftOpen.UseVisualStyleBackColor = false;
            this.btnShiftOpen.Click += new System.EventHandler(this.btnShiftOpen_Click);
            // 
            // btnClose
            // 
            this.btnClose.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.ForeColor = System.Drawing.Color.White;
            this.btnClose.Location = new System.Drawing.Point(295, 155);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(140, 70);
            this.btnClose.TabIndex = 54;
            this.btnClose.TabStop = false;
            this.btnClose.Text = "Close";
            this.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnClose.UseVisualStyleBackColor = false;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnManager
            // 
            this.btnManager.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnManager.Enabled = false;
            this.btnManager.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnManager.ForeColor = System.Drawing.Color.White;
            this.btnManager.Location = new System.Drawing.Point(295, 4);
            this.btnManager.Name = "btnManager";
            this.btnManager.Size = new System.Drawing.Size(140, 70);
            this.btnManager.TabIndex = 53;
            this.btnManager.TabStop = false;
            this.btnManager.Text = "Manager";
            this.btnManager.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnManager.UseVisualStyleBackColor = false;
            this.btnManager.Click += new System.EventHandler(this.btnManager_Click);
            // 
            // btnTimeCard
            // 
            this.btnTimeCard.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnTimeCard.Enabled = false;
            this.btnTimeCard.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnTimeCard.ForeColor = System.Drawing.Color.White;
            this.btnTimeCard.Location = new System.Drawing.Point(3, 3);
            this.btnTimeCard.Name = "btnTimeCard";
            this.btnTimeCard.Size = new System.Drawing.Size(140, 70);
            this.btnTimeCard.TabIndex = 52;
            this.btnTimeCard.TabStop = false;
            this.btnTimeCard.Text = "Time Card";
            this.btnTimeCard.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnTimeCard.UseVisualStyleBackColor = false;
            this.btnTimeCard.Click += new System.EventHandler(this.btnTimeCard_Click);
            // 
            // btnSignOn
            // 
            this.btnSignOn.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnSignOn.Enabled = false;
            this.btnSignOn.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSignOn.ForeColor = System.Drawing.Color.White;
            this.btnSignOn.Location = new System.Drawing.Point(3, 155);
            this.btnSignOn.Name = "btnSignOn";
            this.btnSignOn.Size = new System.Drawing.Size(140, 70);
            this.btnSignOn.TabIndex = 51;
            this.btnSignOn.TabStop = false;
            this.btnSignOn.Text = "Sign On";
            this.btnSignOn.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnSignOn.UseVisualStyleBackColor = false;
            this.btnSignOn.Click += new System.EventHandler(this.btnSignOn_Click);
            // 
            // FormSignOff
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDark;
            this.ClientSize = new System.Drawing.Size(703, 393);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "FormSignOff";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "MiviTia";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Load += new System.EventHandler(this.FormSignOff_Load);
            this.panelMain.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion
    }
}

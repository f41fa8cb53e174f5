namespace GALNOTIA
{
    partial class FormManager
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
            this.btnUpc = new System.Windows.Forms.Button();
            this.btnPriceManager = new System.Windows.Forms.Button();
            this.btnScratch = new System.Windows.Forms.Button();
            this.btnOpenDrawer = new System.Windows.Forms.Button();
            this.btnExport = new System.Windows.Forms.Button();
            this.btnImport = new System.Windows.Forms.Button();
            this.btnPayroll = new System.Windows.Forms.Button();
            this.btnInventory = new System.Windows.Forms.Button();
            this.btnExpense = new System.Windows.Forms.Button();
            this.btnNavigator = new System.Windows.Forms.Button();
            this.btnReport = new System.Windows.Forms.Button();
            this.btnRestore = new System.Windows.Forms.Button();
            this.btnBackup = new System.Windows.Forms.Button();
            this.btnStation = new System.Windows.Forms.Button();
            this.btnEnvironment = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.Controls.Add(this.btnUpc);
            this.panelMain.Controls.Add(this.btnPriceManager);
            this.panelMain.Controls.Add(this.btnScratch);
            this.panelMain.Controls.Add(this.btnOpenDrawer);
            this.panelMain.Controls.Add(this.btnExport);
            this.panelMain.Controls.Add(this.btnImport);
            this.panelMain.Controls.Add(this.btnPayroll);
            this.panelMain.Controls.Add(this.btnInventory);
            this.panelMain.Controls.Add(this.btnExpense);
            this.panelMain.Controls.Add(this.btnNavigator);
            this.panelMain.Controls.Add(this.btnReport);
            this.panelMain.Controls.Add(this.btnRestore);
            this.panelMain.Controls.Add(this.btnBackup);
            this.panelMain.Controls.Add(this.btnStation);
            this.panelMain.Controls.Add(this.btnEnvironment);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Location = new System.Drawing.Point(83, 63);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(586, 307);
            this.panelMain.TabIndex = 0;
            // 
            // btnUpc
            // 
            this.btnUpc.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnUpc.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnUpc.ForeColor = System.Drawing.Color.White;
            this.btnUpc.Location = new System.Drawing.Point(296, 231);
            this.btnUpc.Name = "btnUpc";
            this.btnUpc.Size = new System.Drawing.Size(140, 70);
            this.btnUpc.TabIndex = 67;
            this.btnUpc.TabStop = false;
            this.btnUpc.Text = "Print UPC";
            this.btnUpc.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnUpc.UseVisualStyleBackColor = false;
            this.btnUpc.Click += new System.EventHandler(this.btnUpc_Click);
            // 
            // btnPriceManager
            // 
            this.btnPriceManager.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnPriceManager.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPriceManager.ForeColor = System.Drawing.Color.White;
            this.btnPriceManager.Location = new System.Drawing.Point(150, 231);
            this.btnPriceManager.Name = "btnPriceManager";
            this.btnPriceManager.Size = new System.Drawing.Size(140, 70);
            this.btnPriceManager.TabIndex = 66;
            this.btnPriceManager.TabStop = false;
            this.btnPriceManager.Text = "Price Manager";
            this.btnPriceManager.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnPriceManager.UseVisualStyleBackColor = false;
            this.btnPriceManager.Click += new System.EventHandler(this.btnPriceManager_Click);
            // 
            // btnScratch
            // 
            this.btnScratch.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnScratch.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnScratch.ForeColor = System.Drawing.Color.White;
            this.btnScratch.Location = new System.Drawing.Point(4, 231);
            this.btnScratch.Name = "btnScratch";
            this.btnScratch.Size = new System.Drawing.Size(140, 70);
            this.btnScratch.TabIndex = 65;
            this.btnScratch.TabStop = false;
            this.btnScratch.Text = "Scratch";
            this.btnScratch.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnScratch.UseVisualStyleBackColor = false;
            this.btnScratch.Click += new System.EventHandler(this.btnScratch_Click);
            // 
            // btnOpenDrawer
            // 
            this.btnOpenDrawer.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnOpenDrawer.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOpenDrawer.ForeColor = System.Drawing.Color.White;
            this.btnOpenDrawer.Location = new System.Drawing.Point(442, 155);
            this.btnOpenDrawer.Name = "btnOpenDrawer";
            this.btnOpenDrawer.Size = new System.Drawing.Size(140, 70);
            this.btnOpenDrawer.TabIndex = 64;
            this.btnOpenDrawer.TabStop = false;
            this.btnOpenDrawer.Text = "Open Drawer";
            this.btnOpenDrawer.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnOpenDrawer.UseVisualStyleBackColor = false;
            this.btnOpenDrawer.Click += new System.EventHandler(this.btnOpenDrawer_Click);
            // 
            // btnExport
            // 
            this.btnExport.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnExport.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnExport.ForeColor = System.Drawing.Color.White;
            this.btnExport.Location = new System.Drawing.Point(296, 155);
            this.btnExport.Name = "btnExport";
            this.btnExport.Size = new System.Drawing.Size(140, 70);
            this.btnExport.TabIndex = 63;
            this.btnExport.TabStop = false;
            this.btnExport.Text = "Export";
            this.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnExport.UseVisualStyleBackColor = false;
            this.btnExport.Click += new System.EventHandler(this.btnExport_Click);
            // 
            // btnImport
            // 
            this.btnImport.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnImport.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnImport.ForeColor = System.Drawing.Color.White;
            this.btnImport.Location = new System.Drawing.Point(150, 155);
            this.btnImport.Name = "btnImport";
            this.btnImport.Size = new System.Drawing.Size(140, 70);
            this.btnImport.TabIndex = 62;
            this.btnImport.TabStop = false;
            this.btnImport.Text = "Import";
            this.btnImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnImport.UseVisualStyleBackColor = false;
            this.btnImport.Click += new System.EventHandler(this.btnImport_Click);
            // 
            // btnPayroll
            // 
            this.btnPayroll.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnPayroll.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPayroll.ForeColor = System.Drawing.Color.White;
            this.btnPayroll.Location = new System.Drawing.Point(150, 79);
            this.btnPayroll.Name = "btnPayroll";
            this.btnPayroll.Size = new System.Drawing.Size(140, 70);
            this.btnPayroll.TabIndex = 61;
            this.btnPayroll.TabStop = false;
            this.btnPayroll.Text = "Payroll";
            this.btnPayroll.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnPayroll.UseVisualStyleBackColor = false;
            this.btnPayroll.Click += new System.EventHandler(this.btnPayroll_Click);
            // 
            // btnInventory
            // 
            this.btnInventory.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnInventory.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnInventory.ForeColor = System.Drawing.Color.White;
            this.btnInventory.Location = new System.Drawing.Point(442, 3);
            this.btnInventory.Name = "btnInventory";
            this.btnInventory.Size = new System.Drawing.Size(140, 70);
            this.btnInventory.TabIndex = 60;
            this.btnInventory.TabStop = false;
            this.btnInventory.Text = "Inventory";
            this.btnInventory.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnInventory.UseVisualStyleBackColor = false;
            this.btnInventory.Click += new System.EventHandler(this.btnInventory_Click);
            // 
            // btnExpense
            // 
            this.btnExpense.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnExpense.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnExpense.ForeColor = System.Drawing.Color.White;
            this.btnExpense.Location = new System.Drawing.Point(296, 79);
            this.btnExpense.Name = "btnExpense";
            this.btnExpense.Size = new System.Drawing.Size(140, 70);
            this.btnExpense.TabIndex = 59;
            this.btnExpense.TabStop = false;
            this.btnExpense.Text = "Expense";
            this.btnExpense.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnExpense.UseVisualStyleBackColor = false;
            this.btnExpense.Click += new System.EventHandler(this.btnExpense_Click);
            // 
            // btnNavigator
            // 
            this.btnNavigator.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnNavigator.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnNavigator.ForeColor = System.Drawing.Color.White;
            this.btnNavigator.Location = new System.Drawing.Point(296, 3);
            this.btnNavigator.Name = "btnNavigator";
            this.btnNavigator.Size = new System.Drawing.Size(140, 70);
            this.btnNavigator.TabIndex = 57;
            this.btnNavigator.TabStop = false;
            this.btnNavigator.Text = "Navigator";
            this.btnNavigator.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnNavigator.UseVisualStyleBackColor = false;
            this.btnNavigator.Click += new System.EventHandler(this.btnNavigator_Click);
            // 
            // btnReport
            // 
            this.btnReport.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnReport.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnReport.ForeColor = System.Drawing.Color.White;
            this.btnReport.Location = new System.Drawing.Point(4, 79);
            this.btnReport.Name = "btnReport";
            this.btnReport.Size = new System.Drawing.Size(140, 70);
            this.btnReport.TabIndex = 54;
            this.btnReport.TabStop = false;
            this.btnReport.Text = "Report";
            this.btnReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnReport.UseVisualStyleBackColor = false;
            this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
            // 
            // btnRestore
            // 
            this.btnRestore.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnRestore.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnRestore.ForeColor = System.Drawing.Color.White;
            this.btnRestore.Location = new System.Drawing.Point(442, 79);
            this.btnRestore.Name = "btnRestore";
            this.btnRestore.Size = new System.Drawing.Size(140, 70);
            this.btnRestore.TabIndex = 53;
            this.btnRestore.TabStop = false;
            this.btnRestore.Text = "Restore";
            this.btnRestore.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnRestore.UseVisualStyleBackColor = false;
            this.btnRestore.Click += new System.EventHandler(this.btnRestore_Click);
            // 
            // btnBackup
            // 
            this.btnBackup.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnBackup.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnBackup.ForeColor = System.Drawing.Color.White;
            this.btnBackup.Location = new System.Drawing.Point(4, 155);
            this.btnBackup.Name = "btnBackup";
            this.btnBackup.Size = new System.Drawing.Size(140, 70);
            this.btnBackup.TabIndex = 52;
            this.btnBackup.TabStop = false;
            this.btnBackup.Text = "Back Up";
            this.btnBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnBackup.UseVisualStyleBackColor = false;
            this.btnBackup.Click += new System.EventHandler(this.btnBackup_Click);
            // 
            // btnStation
            // 
            this.btnStation.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnStation.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnStation.ForeColor = System.Drawing.Color.White;
            this.btnStation.Location = new System.Drawing.Point(150, 3);
            this.btnStation.Name = "btnStation";
            this.btnStation.Size = new System.Drawing.Size(140, 70);
            this.btnStation.TabIndex = 51;
            this.btnStation.TabStop = false;
            this.btnStation.Text = "Station";
            this.btnStation.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnStation.UseVisualStyleBackColor = false;
            this.btnStation.Click += new System.EventHandler(this.btnStation_Click);
            // 
            // btnEnvironment
            // 
            this.btnEnvironment.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnEnvironment.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnEnvironment.ForeColor = System.Drawing.Color.White;
            this.btnEnvironment.Location = new System.Drawing.Point(4, 3);
            this.btnEnvironment.Name = "btnEnvironment";
            this.btnEnvironment.Size = new System.Drawing.Size(140, 70);
            this.btnEnvironment.TabIndex = 48;
            this.btnEnvironment.TabStop = false;
            this.btnEnvironment.Text = "Environment";
            this.btnEnvironment.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnEnvironment.UseVisualStyleBackColor = false;
            this.btnEnvironment.Click += new System.EventHandler(this.btnEnvironment_Click);
            // 
            // btnClose
            // 
            this.btnClose.BackColor = System.Drawing.SystemColors.HotTrack;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.ForeColor = System.Drawing.Color.White;
            this.btnClose.Location = new System.Drawing.Point(442, 231);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(140, 70);
            this.btnClose.TabIndex = 47;
            this.btnClose.TabStop = false;
            this.btnClose.Text = "Close";
            this.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btnClose.UseVisualStyleBackColor = false;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FormManager
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDark;
            this.ClientSize = new System.Drawing.Size(753, 432);
            this.ControlBox = false;
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormManager";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Manager";
            this.Resize += new System.EventHandler(this.FormManager_Resize);
            this.panelMain.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.Button btnEnvironment;
        private System.Windows.Forms.Button btnStation;
        private System.Windows.Forms.Button btnReport;
        private System.Windows.Forms.Button btnRestore;
        private System.Windows.Forms.Button btnBackup;
        private System.Windows.Forms.Button btnNavigator;
        private System.Windows.Forms.Button btnExpense;
        private System.Windows.Forms.Button btnInventory;
        private System.Windows.Forms.Button btnPayroll;
        private System.Windows.Forms.Button btnExport;
        private System.Windows.Forms.Button btnImport;
        private System.Windows.Forms.Button btnOpenDrawer;
        private System.Windows.Forms.Button btnScratch;
        private System.Windows.Forms.Button btnPriceManager;
        private System.Windows.Forms.Button btnUpc;
    }
}

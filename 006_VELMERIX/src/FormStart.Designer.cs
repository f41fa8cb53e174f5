namespace VELMERIX
{
    partial class FormStart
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormStart));
            this.panelMain = new System.Windows.Forms.Panel();
            this.lblBy = new System.Windows.Forms.Label();
            this.lblLogo = new System.Windows.Forms.Label();
            this.menuStripRALNEDOR = new System.Windows.Forms.MenuStrip();
            this.departmentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.modifyToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.salesToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.periodicToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.itemToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.modifyToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.inventoryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.scratchToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.itemCheckToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.priceMakerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.priceManagerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.salesToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.periodicToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.financialReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.salesToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
            this.monthToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.weekToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.hourToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.departmentToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.paytypeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.shiftToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.voidToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.expenseToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.payrollToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.expenseToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
            this.statementToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.monthlyToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.quarterlyToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.paidInToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.paidOutToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.fuelReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.systemToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.environmentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.closeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ckeckReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.panelMain.SuspendLayout();
            this.menuStripRALNEDOR.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.lblBy);
            this.panelMain.Controls.Add(this.lblLogo);
            this.panelMain.Controls.Add(this.menuStripRALNEDOR);
            this.panelMain.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelMain.Location = new System.Drawing.Point(0, 0);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(770, 449);
            this.panelMain.TabIndex = 0;
            // 
            // lblBy
            // 
            this.lblBy.AutoSize = true;
            this.lblBy.Location = new System.Drawing.Point(113, 255);
            this.lblBy.Name = "lblBy";
            this.lblBy.Size = new System.Drawing.Size(118, 13);
            this.lblBy.TabIndex = 72;
            this.lblBy.Text = "Sample Vendor Corp";
            // 
            // lblLogo
            // 
            this.lblLogo.AutoSize = true;
            this.lblLogo.Font = new System.Drawing.Font("Times New Roman", 39.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLogo.ForeColor = System.Drawing.Color.FromArgb(128, 255, 128);
            this.lblLogo.Location = new System.Drawing.Point(105, 194);
            this.lblLogo.Name = "lblLogo";
            this.lblLogo.Size = new System.Drawing.Size(560, 61);
            this.lblLogo.TabIndex = 71;
            this.lblLogo.Text = "MiviTia Back Office";
            // 
            // menuStripRALNEDOR
            // 
            this.menuStripRALNEDOR.Font = new System.Drawing.Font("Segoe UI", 20F);
            this.menuStripRALNEDOR.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.departmentToolStripMenuItem,
            this.itemToolStripMenuItem,
            this.toolStripMenuItem1,
            this.systemToolStripMenuItem,
            this.closeToolStripMenuItem});
            this.menuStripRALNEDOR.Location = new System.Drawing.Point(0, 0);
            this.menuStripRALNEDOR.Name = "menuStripRALNEDOR";
            this.menuStripRALNEDOR.Size = new System.Drawing.Size(770, 45);
            this.menuStripRALNEDOR.TabIndex = 70;
            this.menuStripRALNEDOR.Text = "menuStrip1";
            // 
            // departmentToolStripMenuItem
            // 
            this.departmentToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.modifyToolStripMenuItem,
            this.salesToolStripMenuItem});
            this.departmentToolStripMenuItem.Name = "departmentToolStripMenuItem";
            this.departmentToolStripMenuItem.Size = new System.Drawing.Size(171, 41);
            this.departmentToolStripMenuItem.Text = "Department";
            // 
            // modifyToolStripMenuItem
            // 
            this.modifyToolStripMenuItem.Name = "modifyToolStripMenuItem";
            this.modifyToolStripMenuItem.Size = new System.Drawing.Size(178, 42);
            this.modifyToolStripMenuItem.Text = "Modify";
            this.modifyToolStripMenuItem.Click += new System.EventHandler(this.modifyToolStripMenuItem_Click);
            // 
            // salesToolStripMenuItem
            // 
            this.salesToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.periodicToolStripMenuItem});
            this.salesToolStripMenuItem.Name = "salesToolStripMenuItem";
            this.salesToolStripMenuItem.Size = new System.Drawing.Size(178, 42);
            this.salesToolStripMenuItem.Text = "Sales";
            // 
            // periodicToolStripMenuItem
            // 
            this.periodicToolStripMenuItem.Name = "periodicToolStripMenuItem";
            this.periodicToolStripMenuItem.Size = new System.Drawing.Size(190, 42);
            this.periodicToolStripMenuItem.Text = "Periodic";
            this.periodicToolStripMenuItem.Click += new System.EventHandler(this.periodicToolStripMenuItem_Click);
            // 
            // itemToolStripMenuItem
            // 
            this.itemToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.modifyToolStripMenuItem1,
            this.inventoryToolStripMenuItem,
            this.scratchToolStripMenuItem,
            this.itemCheckToolStripMenuItem,
            this.priceMakerToolStripMenuItem,
            this.priceManagerToolStripMenuItem,
            this.salesToolStripMenuItem1});
            this.itemToolStripMenuItem.Name = "itemToolStripMenuItem";
            this.itemToolStripMenuItem.Size = new System.Drawing.Size(82, 41);
            this.itemToolStripMenuItem.Text = "Item";
            // 
            // modifyToolStripMenuItem1
            // 
            this.modifyToolStripMenuItem1.Name = "modifyToolStripMenuItem1";
            this.modifyToolStripMenuItem1.Size = new System.Drawing.Size(264, 42);
            this.modifyToolStripMenuItem1.Text = "Modify";
            this.modifyToolStripMenuItem1.Click += new System.EventHandler(this.modifyToolStripMenuItem1_Click);
            // 
            // inventoryToolStripMenuItem
            // 
            this.inventoryToolStripMenuItem.Name = "inventoryToolStripMenuItem";
            this.inventoryToolStripMenuItem.Size = new System.Drawing.Size(264, 42);
            this.inventoryToolStripMenuItem.Text = "Inventory";
            this.inventoryToolStripMenuItem.Click += new System.EventHandler(this.inventoryToolStripMenuItem_Click);
            // 
            // scratchToolStripMenuItem
            // 
            this.scratchToolStripMenuItem.Name = "scratchToolStripMenuItem";
            this.scratchToolStripMenuItem.Size = new System.Drawing.Size(264, 42);
            this.scratchToolStripMenuItem.Text = "Scratch";
            this.scratchToolStripMenuItem.Click += new System.EventHandler(this.scratchToolStripMenuItem_Click);
            // 
            // itemCheckToolStripMenuItem
            // 
            this.itemCheckToolStripMenuItem.Name = "itemCheckToolStripMenuItem";
            this.itemCheckToolStripMenuItem.Size = new System.Drawing.Size(264, 42);
            this.itemCheckToolStripMenuItem.Text = "Item Check";
            this.itemCheckToolStripMenuItem.Click += new System.EventHandler(this.itemCheckToolStripMenuItem_Click);
            // 
            // priceMakerToolStripMenuItem
            // 
            this.priceMakerToolStripMenuItem.Name = "priceMakerToolStripMenuItem";
            this.priceMakerToolStripMenuItem.Size = new System.Drawing.Size(264, 42);
            this.priceMakerToolStripMenuItem.Text = "Price Maker";
            this.priceMakerToolStripMenuItem.Click += new System.EventHandler(this.priceMakerToolStripMenuItem_Click);
            // 
            // priceManagerToolStripMenuItem
            // 
            this.priceManagerToolStripMenuItem.Name = "priceManagerToolStripMenuItem";
            this.priceManagerToolStripMenuItem.Size = new System.Drawing.Size(264, 42);
            this.priceManagerToolStripMenuItem.Text = "Price Manager";
            this.priceManagerToolStripMenuItem.Click += new System.EventHandler(this.priceManagerToolStripMenuItem_Click);
            // 
            // salesToolStripMenuItem1
            // 
            this.salesToolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.periodicToolStripMenuItem1});
            this.salesToolStripMenuItem1.Name = "salesToolStripMenuItem1";
            this.salesToolStripMenuItem1.Size = new System.Drawing.Size(264, 42);
            this.salesToolStripMenuItem1.Text = "Sales";
            // 
            // periodicToolStripMenuItem1
            // 
            this.periodicToolStripMenuItem1.Name = "periodicToolStripMenuItem1";
            this.periodicToolStripMenuItem1.Size = new System.Drawing.Size(190, 42);
            this.periodicToolStripMenuItem1.Text = "Periodic";
            this.periodicToolStripMenuItem1.Click += new System.EventHandler(this.periodicToolStripMenuItem1_Click);
            // 
            // toolStripMenuItem1
            // 
            this.toolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.financialReportToolStripMenuItem,
            this.fuelReportToolStripMenuItem,
            this.ckeckReportToolStripMenuItem});
            this.toolStripMenuItem1.Name = "toolStripMenuItem1";
            this.toolStripMenuItem1.Size = new System.Drawing.Size(120, 41);
            this.toolStripMenuItem1.Text = "Reports";
            // 
            // financialReportToolStripMenuItem
            // 
            this.financialReportToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.salesToolStripMenuItem2,
            this.expenseToolStripMenuItem1,
            this.statementToolStripMenuItem,
            this.paidInToolStripMenuItem1,
            this.paidOutToolStripMenuItem1});
            this.financialReportToolStripMenuItem.Name = "financialReportToolStripMenuItem";
            this.financialReportToolStripMenuItem.Size = new System.Drawing.Size(285, 42);
            this.financialReportToolStripMenuItem.Text = "Financial Report";
            // 
            // salesToolStripMenuItem2
            // 
            this.salesToolStripMenuItem2.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.monthToolStripMenuItem,
            this.weekToolStripMenuItem,
            this.hourToolStripMenuItem,
            this.departmentToolStripMenuItem1,
            this.paytypeToolStripMenuItem,
            this.shiftToolStripMenuItem,
            this.voidToolStripMenuItem});
            this.salesToolStripMenuItem2.Name = "salesToolStripMenuItem2";
            this.salesToolStripMenuItem2.Size = new System.Drawing.Size(215, 42);
            this.salesToolStripMenuItem2.Text = "Sales";
            // 
            // monthToolStripMenuItem
            // 
            this.monthToolStripMenuItem.Name = "monthToolStripMenuItem";
            this.monthToolStripMenuItem.Size = new System.Drawing.Size(236, 42);
            this.monthToolStripMenuItem.Text = "Month";
            this.monthToolStripMenuItem.Click += new System.EventHandler(this.monthToolStripMenuItem_Click);
            // 
            // weekToolStripMenuItem
            // 
            this.weekToolStripMenuItem.Name = "weekToolStripMenuItem";
            this.weekToolStripMenuItem.Size = new System.Drawing.Size(236, 42);
            this.weekToolStripMenuItem.Text = "Week";
            this.weekToolStripMenuItem.Click += new System.EventHandler(this.weekToolStripMenuItem_Click);
            // 
            // hourToolStripMenuItem
            // 
            this.hourToolStripMenuItem.Name = "hourToolStripMenuItem";
            this.hourToolStripMenuItem.Size = new System.Drawing.Size(236, 42);
            this.hourToolStripMenuItem.Text = "Hour";
            this.hourToolStripMenuItem.Click += new System.EventHandler(this.hourToolStripMenuItem_Click);
            // 
            // departmentToolStripMenuItem1
            // 
            this.departmentToolStripMenuItem1.Name = "departmentToolStripMenuItem1";
            this.departmentToolStripMenuItem1.Size = new System.Drawing.Size(236, 42);
            this.departmentToolStripMenuItem1.Text = "Department";
            this.departmentToolStripMenuItem1.Click += new System.EventHandler(this.departmentToolStripMenuItem1_Click);
            // 
            // paytypeToolStripMenuItem
            // 
            this.paytypeToolStripMenuItem.Name = "paytypeToolStripMenuItem";
            this.paytypeToolStripMenuItem.Size = new System.Drawing.Size(236, 42);
            this.paytypeToolStripMenuItem.Text = "Pay Type";
            this.paytypeToolStripMenuItem.Click += new System.EventHandler(this.paytypeToolStripMenuItem_Click);
            // 
            // shiftToolStripMenuItem
            // 
            this.shiftToolStripMenuItem.Name = "shiftToolStripMenuItem";
            this.shiftToolStripMenuItem.Size = new System.Drawing.Size(236, 42);
            this.shiftToolStripMenuItem.Text = "Shift";
            this.shiftToolStripMenuItem.Click += new System.EventHandler(this.shiftToolStripMenuItem_Click);
            // 
            // voidToolStripMenuItem
            // 
            this.voidToolStripMenuItem.Name = "voidToolStripMenuItem";
            this.voidToolStripMenuItem.Size = new System.Drawing.Size(236, 42);
            this.voidToolStripMenuItem.Text = "Void";
            this.voidToolStripMenuItem.Click += new System.EventHandler(this.voidToolStripMenuItem_Click);
            // 
            // expenseToolStripMenuItem1
            // 
            this.expenseToolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.payrollToolStripMenuItem1,
            this.expenseToolStripMenuItem2});
            this.expenseToolStripMenuItem1.Name = "expenseToolStripMenuItem1";
            this.expenseToolStripMenuItem1.Size = new System.Drawing.Size(215, 42);
            this.expenseToolStripMenuItem1.Text = "Expense";
            // 
            // payrollToolStripMenuItem1
            // 
            this.payrollToolStripMenuItem1.Name = "payrollToolStripMenuItem1";
            this.payrollToolStripMenuItem1.Size = new System.Drawing.Size(190, 42);
            this.payrollToolStripMenuItem1.Text = "Payroll";
            this.payrollToolStripMenuItem1.Click += new System.EventHandler(this.payrollToolStripMenuItem1_Click);
            // 
            // expenseToolStripMenuItem2
            // 
            this.expenseToolStripMenuItem2.Name = "expenseToolStripMenuItem2";
            this.expenseToolStripMenuItem2.Size = new System.Drawing.Size(190, 42);
            this.expenseToolStripMenuItem2.Text = "Expense";
            this.expenseToolStripMenuItem2.Click += new System.EventHandler(this.expenseToolStripMenuItem2_Click);
            // 
            // statementToolStripMenuItem
            // 
            this.statementToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.monthlyToolStripMenuItem,
            this.quarterlyToolStripMenuItem});
            this.statementToolStripMenuItem.Name = "statementToolStripMenuItem";
            this.statementToolStripMenuItem.Size = new System.Drawing.Size(215, 42);
            this.statementToolStripMenuItem.Text = "Statement";
            // 
            // monthlyToolStripMenuItem
            // 
            this.monthlyToolStripMenuItem.Name = "monthlyToolStripMenuItem";
            this.monthlyToolStripMenuItem.Size = new System.Drawing.Size(204, 42);
            this.monthlyToolStripMenuItem.Text = "Monthly";
            this.monthlyToolStripMenuItem.Click += new System.EventHandler(this.monthlyToolStripMenuItem_Click);
            // 
            // quarterlyToolStripMenuItem
            // 
            this.quarterlyToolStripMenuItem.Name = "quarterlyToolStripMenuItem";
            this.quarterlyToolStripMenuItem.Size = new System.Drawing.Size(204, 42);
            this.quarterlyToolStripMenuItem.Text = "Quarterly";
            this.quarterlyToolStripMenuItem.Click += new System.EventHandler(this.quarterlyToolStripMenuItem_Click);
            // 
            // paidInToolStripMenuItem1
            // 
            this.paidInToolStripMenuItem1.Name = "paidInToolStripMenuItem1";
            this.paidInToolStripMenuItem1.Size = new System.Drawing.Size(215, 42);
            this.paidInToolStripMenuItem1.Text = "Paid In";
            this.paidInToolStripMenuItem1.Click += new System.EventHandler(this.paidInToolStripMenuItem1_Click);
            // 
            // paidOutToolStripMenuItem1
            // 
            this.paidOutToolStripMenuItem1.Name = "paidOutToolStripMenuItem1";
            this.paidOutToolStripMenuItem1.Size = new System.Drawing.Size(215, 42);
            this.paidOutToolStripMenuItem1.Text = "Paid Out";
            this.paidOutToolStripMenuItem1.Click += new System.EventHandler(this.paidOutToolStripMenuItem1_Click);
            // 
            // fuelReportToolStripMenuItem
            // 
            this.fuelReportToolStripMenuItem.Name = "fuelReportToolStripMenuItem";
            this.fuelReportToolStripMenuItem.Size = new System.Drawing.Size(285, 42);
            this.fuelReportToolStripMenuItem.Text = "Fuel Report";
            this.fuelReportToolStripMenuItem.Click += new System.EventHandler(this.fuelReportToolStripMenuItem_Click);
            // 
            // systemToolStripMenuItem
            // 
            this.systemToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.environmentToolStripMenuItem});
            this.systemToolStripMenuItem.Name = "systemToolStripMenuItem";
            this.systemToolStripMenuItem.Size = new System.Drawing.Size(113, 41);
            this.systemToolStripMenuItem.Text = "System";
            // 
            // environmentToolStripMenuItem
            // 
            this.environmentToolStripMenuItem.Name = "environmentToolStripMenuItem";
            this.environmentToolStripMenuItem.Size = new System.Drawing.Size(244, 42);
            this.environmentToolStripMenuItem.Text = "Environment";
            this.environmentToolStripMenuItem.Click += new System.EventHandler(this.environmentToolStripMenuItem_Click);
            // 
            // closeToolStripMenuItem
            // 
            this.closeToolStripMenuItem.Name = "closeToolStripMenuItem";
            this.closeToolStripMenuItem.Size = new System.Drawing.Size(94, 41);
            this.closeToolStripMenuItem.Text = "Close";
            this.closeToolStripMenuItem.Click += new System.EventHandler(this.closeToolStripMenuItem_Click);
            // 
            // ckeckReportToolStripMenuItem
            // 
            this.ckeckReportToolStripMenuItem.Name = "ckeckReportToolStripMenuItem";
            this.ckeckReportToolStripMenuItem.Size = new System.Drawing.Size(285, 42);
            this.ckeckReportToolStripMenuItem.Text = "Ckeck Report";
            this.ckeckReportToolStripMenuItem.Click += new System.EventHandler(this.ckeckReportToolStripMenuItem_Click);
            // 
            // FormStart
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.Control;
            this.ClientSize = new System.Drawing.Size(770, 449);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MainMenuStrip = this.menuStripRALNEDOR;
            this.MaximizeBox = false;
            this.Name = "FormStart";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "MiviTia Back Office";
            this.Load += new System.EventHandler(this.FormStart_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.menuStripRALNEDOR.ResumeLayout(false);
            this.menuStripRALNEDOR.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.MenuStrip menuStripRALNEDOR;
        private System.Windows.Forms.ToolStripMenuItem departmentToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem modifyToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem salesToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem periodicToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem itemToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem modifyToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem inventoryToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem itemCheckToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem priceManagerToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem closeToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem salesToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem periodicToolStripMenuItem1;
        private System.Windows.Forms.Label lblLogo;
        private System.Windows.Forms.Label lblBy;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem systemToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem environmentToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem fuelReportToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem scratchToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem priceMakerToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem financialReportToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem salesToolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem monthToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem weekToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem hourToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem departmentToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem paytypeToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem shiftToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem voidToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem expenseToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem payrollToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem expenseToolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem paidInToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem paidOutToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem statementToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem monthlyToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem quarterlyToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem ckeckReportToolStripMenuItem;
    }
}

namespace GALNOTIA
{
    partial class FormEnvironment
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
            this.tabControl = new System.Windows.Forms.TabControl();
            this.tabPageGeneral = new System.Windows.Forms.TabPage();
            this.btnGiftCard = new System.Windows.Forms.Button();
            this.btnTransfer = new System.Windows.Forms.Button();
            this.btnGeneralFuelPrice = new System.Windows.Forms.Button();
            this.btnGeneralMessage = new System.Windows.Forms.Button();
            this.btnFuelAccount = new System.Windows.Forms.Button();
            this.btnGeneralReason = new System.Windows.Forms.Button();
            this.groupBoxGeneralSetup = new System.Windows.Forms.GroupBox();
            this.comboBoxUnit = new System.Windows.Forms.ComboBox();
            this.labelGeneralWeight = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.txtGeneralCkCashRate = new System.Windows.Forms.TextBox();
            this.txtGeneralCkCashFee = new System.Windows.Forms.TextBox();
            this.labelCkCashRate = new System.Windows.Forms.Label();
            this.labelCkCashAmount = new System.Windows.Forms.Label();
            this.txtGeneralAtmFee2 = new System.Windows.Forms.TextBox();
            this.txtGeneralAtmFee1 = new System.Windows.Forms.TextBox();
            this.labelAtmFee2 = new System.Windows.Forms.Label();
            this.labelAtm1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.txtGeneralTxRateDebit = new System.Windows.Forms.TextBox();
            this.txtGeneralTxFeeDebit = new System.Windows.Forms.TextBox();
            this.txtGeneralTxRateCredit = new System.Windows.Forms.TextBox();
            this.labelTxRateDebit = new System.Windows.Forms.Label();
            this.labelTxRateCredit = new System.Windows.Forms.Label();
            this.labelTxFeeDebit = new System.Windows.Forms.Label();
            this.txtDbStationLocation = new System.Windows.Forms.TextBox();
            this.btnDBTest = new System.Windows.Forms.Button();
            this.lblDbStation = new System.Windows.Forms.Label();
            this.txtGeneralTxFeeCredit = new System.Windows.Forms.TextBox();
            this.labelTxFeeCredit = new System.Windows.Forms.Label();
            this.txtGeneralCashDc = new System.Windows.Forms.TextBox();
            this.labelCashDc = new System.Windows.Forms.Label();
            this.txtGeneralMinCallon = new System.Windows.Forms.TextBox();
            this.labelMinGallon = new System.Windows.Forms.Label();
            this.txtGeneralPassword = new System.Windows.Forms.TextBox();
            this.lblpassword = new System.Windows.Forms.Label();
            this.btnGeneralMailTest = new System.Windows.Forms.Button();
            this.txtGeneralEmail = new System.Windows.Forms.TextBox();
            this.lblemail = new System.Windows.Forms.Label();
            this.txtCountCut = new System.Windows.Forms.TextBox();
            this.lblCountCut = new System.Windows.Forms.Label();
            this.checkBoxReceiptOn = new System.Windows.Forms.CheckBox();
            this.cBoxEbtCB = new System.Windows.Forms.CheckBox();
            this.cBoxEbt = new System.Windows.Forms.CheckBox();
            this.cBoxPPC = new System.Windows.Forms.CheckBox();
            this.checkBoxPriceInput = new System.Windows.Forms.CheckBox();
            this.txtGeneralZip = new System.Windows.Forms.TextBox();
            this.labelGeneralZip = new System.Windows.Forms.Label();
            this.checkBoxAcceptCheck = new System.Windows.Forms.CheckBox();
            this.txtGeneralWebsite = new System.Windows.Forms.TextBox();
            this.txtGeneralFax = new System.Windows.Forms.TextBox();
            this.txtGeneralPhone = new System.Windows.Forms.TextBox();
            this.txtGeneralState = new System.Windows.Forms.TextBox();
            this.txtGeneralCity = new System.Windows.Forms.TextBox();
            this.txtGeneralAddress = new System.Windows.Forms.TextBox();
            this.txtGeneralCompanyName = new System.Windows.Forms.TextBox();
            this.btnGeneralClear = new System.Windows.Forms.Button();
            this.labelGeneralWebsite = new System.Windows.Forms.Label();
            this.labelGeneralFax = new System.Windows.Forms.Label();
            this.labelGeneralPhone = new System.Windows.Forms.Label();
            this.labelGeneralState = new System.Windows.Forms.Label();
            this.labelGeneralCity = new System.Windows.Forms.Label();
            this.labelGeneralAddress = new System.Windows.Forms.Label();
            this.labelGeneralCompanyName = new System.Windows.Forms.Label();
            this.labelPercent1 = new System.Windows.Forms.Label();
            this.labelPercent = new System.Windows.Forms.Label();
            this.txtGeneralMedicare = new System.Windows.Forms.TextBox();
            this.txtGeneralSocial = new System.Windows.Forms.TextBox();
            this.btnGeneralApply = new System.Windows.Forms.Button();
            this.labelSocialRate = new System.Windows.Forms.Label();
            this.labelMedicareRate = new System.Windows.Forms.Label();
            this.btnGeneralEmployee = new System.Windows.Forms.Button();
            this.btnGeneralExit = new System.Windows.Forms.Button();
            this.btnGeneralItem = new System.Windows.Forms.Button();
            this.btnGeneralDepartment = new System.Windows.Forms.Button();
            this.tabPageStation = new System.Windows.Forms.TabPage();
            this.btnStationClose = new System.Windows.Forms.Button();
            this.listViewStation = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.tabPageHeader = new System.Windows.Forms.TabPage();
            this.btnHeaderExit = new System.Windows.Forms.Button();
            this.groupBoxHeaderInstruction = new System.Windows.Forms.GroupBox();
            this.txtHeaderInstruction = new System.Windows.Forms.TextBox();
            this.labelFooter = new System.Windows.Forms.Label();
            this.labelHeader = new System.Windows.Forms.Label();
            this.btnHeaderCurrent = new System.Windows.Forms.Button();
            this.btnHeaderClear = new System.Windows.Forms.Button();
            this.txtFooterLine_6 = new System.Windows.Forms.TextBox();
            this.labelFooterLine_6 = new System.Windows.Forms.Label();
            this.txtFooterLine_5 = new System.Windows.Forms.TextBox();
            this.labelFooterLine_5 = new System.Windows.Forms.Label();
            this.txtFooterLine_4 = new System.Windows.Forms.TextBox();
            this.labelFooterLine_4 = new System.Windows.Forms.Label();
            this.txtFooterLine_3 = new System.Windows.Forms.TextBox();
            this.labelFooterLine_3 = new System.Windows.Forms.Label();
            this.txtFooterLine_2 = new System.Windows.Forms.TextBox();
            this.labelFooterLine_2 = new System.Windows.Forms.Label();
            this.txtFooterLine_1 = new System.Windows.Forms.TextBox();
            this.labelFoolterLine_1 = new System.Windows.Forms.Label();
            this.txtHeaderLine_6 = new System.Windows.Forms.TextBox();
            this.labelHeaderLine_6 = new System.Windows.Forms.Label();
            this.btnHeaderLogo = new System.Windows.Forms.Button();
            this.txtHeaderLogo = new System.Windows.Forms.TextBox();
            this.labelHeaderLogo = new System.Windows.Forms.Label();
            this.btnHeaderApply = new System.Windows.Forms.Button();
            this.txtHeaderLine_5 = new System.Windows.Forms.TextBox();
            this.labelHeaderLine_5 = new System.Windows.Forms.Label();
            this.txtHeaderLine_4 = new System.Windows.Forms.TextBox();
            this.labelHeaderLine_4 = new System.Windows.Forms.Label();
            this.txtHeaderLine_3 = new System.Windows.Forms.TextBox();
            this.labelHeaderLine_3 = new System.Windows.Forms.Label();
            this.btnHeaderPreview = new System.Windows.Forms.Button();
            this.txtHeaderLine_2 = new System.Windows.Forms.TextBox();
            this.labelHeaderLine_2 = new System.Windows.Forms.Label();
            this.txtHeaderLine_1 = new System.Windows.Forms.TextBox();
            this.labelHeaderLine_1 = new System.Windows.Forms.Label();
            this.tabPagePAYware = new System.Windows.Forms.TabPage();
            this.btnForceSettle = new System.Windows.Forms.Button();
            this.btnDisablePPC = new System.Windows.Forms.Button();
            this.btnEnablePPC = new System.Windows.Forms.Button();
            this.btnShowPassword = new System.Windows.Forms.Button();
            this.btnChangePass = new System.Windows.Forms.Button();
            this.btnPPCDefault = new System.Windows.Forms.Button();
            this.txtPPCPort = new System.Windows.Forms.TextBox();
            this.labelPPCPort = new System.Windows.Forms.Label();
            this.txtPPCPassword = new System.Windows.Forms.TextBox();
            this.labelPPCPassWord = new System.Windows.Forms.Label();
            this.txtPPCEndPoint = new System.Windows.Forms.TextBox();
            this.labelPPCEndPoint = new System.Windows.Forms.Label();
            this.btnPPCClose = new System.Windows.Forms.Button();
            this.btnPPCApply = new System.Windows.Forms.Button();
            this.tabPageAbout = new System.Windows.Forms.TabPage();
            this.btnAboutHelp = new System.Windows.Forms.Button();
            this.btnAboutUpdate = new System.Windows.Forms.Button();
            this.btnAboutSysInfo = new System.Windows.Forms.Button();
            this.labelAboutCopyRight = new System.Windows.Forms.Label();
            this.labelAboutApplication = new System.Windows.Forms.Label();
            this.btnAboutClose = new System.Windows.Forms.Button();
            this.listViewAbout = new System.Windows.Forms.ListView();
            this.TYPE = new System.Windows.Forms.ColumnHeader();
            this.VALUE = new System.Windows.Forms.ColumnHeader();
            this.tabControl.SuspendLayout();
            this.tabPageGeneral.SuspendLayout();
            this.groupBoxGeneralSetup.SuspendLayout();
            this.tabPageStation.SuspendLayout();
            this.tabPageHeader.SuspendLayout();
            this.groupBoxHeaderInstruction.SuspendLayout();
            this.tabPagePAYware.SuspendLayout();
            this.tabPageAbout.SuspendLayout();
            this.SuspendLayout();
            // 
            // tabControl
            // 
            this.tabControl.Controls.Add(this.tabPageGeneral);
            this.tabControl.Controls.Add(this.tabPageStation);
            this.tabControl.Controls.Add(this.tabPageHeader);
            this.tabControl.Controls.Add(this.tabPagePAYware);
            this.tabControl.Controls.Add(this.tabPageAbout);
            this.tabControl.Location = new System.Drawing.Point(12, 12);
            this.tabControl.Name = "tabControl";
            this.tabControl.SelectedIndex = 0;
            this.tabControl.Size = new System.Drawing.Size(761, 521);
            this.tabControl.TabIndex = 1;
            this.tabControl.TabStop = false;
            this.tabControl.SelectedIndexChanged += new System.EventHandler(this.tabControl_SelectedIndexChanged);
            // 
            // tabPageGeneral
            // 
            this.tabPageGeneral.BackColor = System.Drawing.SystemColors.Control;
            this.tabPageGeneral.Controls.Add(this.btnGiftCard);
            this.tabPageGeneral.Controls.Add(this.btnTransfer);
            this.tabPageGeneral.Controls.Add(this.btnGeneralFuelPrice);
            this.tabPageGeneral.Controls.Add(this.btnGeneralMessage);
            this.tabPageGeneral.Controls.Add(this.btnFuelAccount);
            this.tabPageGeneral.Controls.Add(this.btnGeneralReason);
            this.tabPageGeneral.Controls.Add(this.groupBoxGeneralSetup);
            this.tabPageGeneral.Controls.Add(this.btnGeneralEmployee);
            this.tabPageGeneral.Controls.Add(this.btnGeneralExit);
            this.tabPageGeneral.Controls.Add(this.btnGeneralItem);
            this.tabPageGeneral.Controls.Add(this.btnGeneralDepartment);
            this.tabPageGeneral.Location = new System.Drawing.Point(4, 22);
            this.tabPageGeneral.Name = "tabPageGeneral";
            this.tabPageGeneral.Size = new System.Drawing.Size(753, 495);
            this.tabPageGeneral.TabIndex = 2;
            this.tabPageGeneral.Text = "General";
            // 
            // btnGiftCard
            // 
            this.btnGiftCard.Location = new System.Drawing.Point(16, 391);
            this.btnGiftCard.Name = "btnGiftCard";
            this.btnGiftCard.Size = new System.Drawing.Size(154, 23);
            this.btnGiftCard.TabIndex = 46;
            this.btnGiftCard.TabStop = false;
            this.btnGiftCard.Text = "Gift Card";
            this.btnGiftCard.UseVisualStyleBackColor = true;
            this.btnGiftCard.Click += new System.EventHandler(this.btnGiftCard_Click);
            // 
            // btnTransfer
            // 
            this.btnTransfer.Location = new System.Drawing.Point(16, 344);
            this.btnTransfer.Name = "btnTransfer";
            this.btnTransfer.Size = new System.Drawing.Size(154, 23);
            this.btnTransfer.TabIndex = 45;
            this.btnTransfer.TabStop = false;
            this.btnTransfer.Text = "Data Transfer";
            this.btnTransfer.UseVisualStyleBackColor = true;
            this.btnTransfer.Click += new System.EventHandler(this.btnTransfer_Click);
            // 
            // btnGeneralFuelPrice
            // 
            this.btnGeneralFuelPrice.Location = new System.Drawing.Point(16, 109);
            this.btnGeneralFuelPrice.Name = "btnGeneralFuelPrice";
            this.btnGeneralFuelPrice.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralFuelPrice.TabIndex = 44;
            this.btnGeneralFuelPrice.TabStop = false;
            this.btnGeneralFuelPrice.Text = "Fuel Price";
            this.btnGeneralFuelPrice.UseVisualStyleBackColor = true;
            this.btnGeneralFuelPrice.Click += new System.EventHandler(this.btnGeneralFuelPrice_Click);
            // 
            // btnGeneralMessage
            // 
            this.btnGeneralMessage.Location = new System.Drawing.Point(16, 250);
            this.btnGeneralMessage.Name = "btnGeneralMessage";
            this.btnGeneralMessage.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralMessage.TabIndex = 43;
            this.btnGeneralMessage.TabStop = false;
            this.btnGeneralMessage.Text = "Message";
            this.btnGeneralMessage.UseVisualStyleBackColor = true;
            this.btnGeneralMessage.Click += new System.EventHandler(this.btnGeneralMessage_Click);
            // 
            // btnFuelAccount
            // 
            this.btnFuelAccount.Location = new System.Drawing.Point(16, 203);
            this.btnFuelAccount.Name = "btnFuelAccount";
            this.btnFuelAccount.Size = new System.Drawing.Size(154, 23);
            this.btnFuelAccount.TabIndex = 42;
            this.btnFuelAccount.TabStop = false;
            this.btnFuelAccount.Text = "Fuel Account";
            this.btnFuelAccount.UseVisualStyleBackColor = true;
            this.btnFuelAccount.Click += new System.EventHandler(this.btnFuelAccount_Click);
            // 
            // btnGeneralReason
            // 
            this.btnGeneralReason.Location = new System.Drawing.Point(16, 297);
            this.btnGeneralReason.Name = "btnGeneralReason";
            this.btnGeneralReason.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralReason.TabIndex = 9;
            this.btnGeneralReason.TabStop = false;
            this.btnGeneralReason.Text = "Reason";
            this.btnGeneralReason.UseVisualStyleBackColor = true;
            this.btnGeneralReason.Click += new System.EventHandler(this.btnGeneralReason_Click);
            // 
            // groupBoxGeneralSetup
            // 
            this.groupBoxGeneralSetup.Controls.Add(this.comboBoxUnit);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralWeight);
            this.groupBoxGeneralSetup.Controls.Add(this.label3);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralCkCashRate);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralCkCashFee);
            this.groupBoxGeneralSetup.Controls.Add(this.labelCkCashRate);
            this.groupBoxGeneralSetup.Controls.Add(this.labelCkCashAmount);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralAtmFee2);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralAtmFee1);
            this.groupBoxGeneralSetup.Controls.Add(this.labelAtmFee2);
            this.groupBoxGeneralSetup.Controls.Add(this.labelAtm1);
            this.groupBoxGeneralSetup.Controls.Add(this.label2);
            this.groupBoxGeneralSetup.Controls.Add(this.label1);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralTxRateDebit);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralTxFeeDebit);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralTxRateCredit);
            this.groupBoxGeneralSetup.Controls.Add(this.labelTxRateDebit);
            this.groupBoxGeneralSetup.Controls.Add(this.labelTxRateCredit);
            this.groupBoxGeneralSetup.Controls.Add(this.labelTxFeeDebit);
            this.groupBoxGeneralSetup.Controls.Add(this.txtDbStationLocation);
            this.groupBoxGeneralSetup.Controls.Add(this.btnDBTest);
            this.groupBoxGeneralSetup.Controls.Add(this.lblDbStation);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralTxFeeCredit);
            this.groupBoxGeneralSetup.Controls.Add(this.labelTxFeeCredit);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralCashDc);
            this.groupBoxGeneralSetup.Controls.Add(this.labelCashDc);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralMinCallon);
            this.groupBoxGeneralSetup.Controls.Add(this.labelMinGallon);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralPassword);
            this.groupBoxGeneralSetup.Controls.Add(this.lblpassword);
            this.groupBoxGeneralSetup.Controls.Add(this.btnGeneralMailTest);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralEmail);
            this.groupBoxGeneralSetup.Controls.Add(this.lblemail);
            this.groupBoxGeneralSetup.Controls.Add(this.txtCountCut);
            this.groupBoxGeneralSetup.Controls.Add(this.lblCountCut);
            this.groupBoxGeneralSetup.Controls.Add(this.checkBoxReceiptOn);
            this.groupBoxGeneralSetup.Controls.Add(this.cBoxEbtCB);
            this.groupBoxGeneralSetup.Controls.Add(this.cBoxEbt);
            this.groupBoxGeneralSetup.Controls.Add(this.cBoxPPC);
            this.groupBoxGeneralSetup.Controls.Add(this.checkBoxPriceInput);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralZip);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralZip);
            this.groupBoxGeneralSetup.Controls.Add(this.checkBoxAcceptCheck);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralWebsite);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralFax);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralPhone);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralState);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralCity);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralAddress);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralCompanyName);
            this.groupBoxGeneralSetup.Controls.Add(this.btnGeneralClear);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralWebsite);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralFax);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralPhone);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralState);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralCity);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralAddress);
            this.groupBoxGeneralSetup.Controls.Add(this.labelGeneralCompanyName);
            this.groupBoxGeneralSetup.Controls.Add(this.labelPercent1);
            this.groupBoxGeneralSetup.Controls.Add(this.labelPercent);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralMedicare);
            this.groupBoxGeneralSetup.Controls.Add(this.txtGeneralSocial);
            this.groupBoxGeneralSetup.Controls.Add(this.btnGeneralApply);
            this.groupBoxGeneralSetup.Controls.Add(this.labelSocialRate);
            this.groupBoxGeneralSetup.Controls.Add(this.labelMedicareRate);
            this.groupBoxGeneralSetup.Location = new System.Drawing.Point(189, 15);
            this.groupBoxGeneralSetup.Name = "groupBoxGeneralSetup";
            this.groupBoxGeneralSetup.Size = new System.Drawing.Size(549, 477);
            this.groupBoxGeneralSetup.TabIndex = 8;
            this.groupBoxGeneralSetup.TabStop = false;
            this.groupBoxGeneralSetup.Text = "General Setup";
            // 
            // comboBoxUnit
            // 
            this.comboBoxUnit.FormattingEnabled = true;
            this.comboBoxUnit.Items.AddRange(new object[] {
            "POUND",
            "OUNCE"});
            this.comboBoxUnit.Location = new System.Drawing.Point(204, 224);
            this.comboBoxUnit.Name = "comboBoxUnit";
            this.comboBoxUnit.Size = new System.Drawing.Size(121, 21);
            this.comboBoxUnit.TabIndex = 102;
            // 
            // labelGeneralWeight
            // 
            this.labelGeneralWeight.AutoSize = true;
            this.labelGeneralWeight.Location = new System.Drawing.Point(120, 232);
            this.labelGeneralWeight.Name = "labelGeneralWeight";
            this.labelGeneralWeight.Size = new System.Drawing.Size(78, 13);
            this.labelGeneralWeight.TabIndex = 101;
            this.labelGeneralWeight.Text = "Unit of Weight:";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(523, 254);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(18, 15);
            this.label3.TabIndex = 100;
            this.label3.Text = "%";
            // 
            // txtGeneralCkCashRate
            // 
            this.txtGeneralCkCashRate.Location = new System.Drawing.Point(456, 249);
            this.txtGeneralCkCashRate.MaxLength = 6;
            this.txtGeneralCkCashRate.Name = "txtGeneralCkCashRate";
            this.txtGeneralCkCashRate.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralCkCashRate.TabIndex = 99;
            this.txtGeneralCkCashRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtGeneralCkCashFee
            // 
            this.txtGeneralCkCashFee.Location = new System.Drawing.Point(456, 224);
            this.txtGeneralCkCashFee.MaxLength = 6;
            this.txtGeneralCkCashFee.Name = "txtGeneralCkCashFee";
            this.txtGeneralCkCashFee.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralCkCashFee.TabIndex = 98;
            this.txtGeneralCkCashFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // labelCkCashRate
            // 
            this.labelCkCashRate.AutoSize = true;
            this.labelCkCashRate.Location = new System.Drawing.Point(353, 256);
            this.labelCkCashRate.Name = "labelCkCashRate";
            this.labelCkCashRate.Size = new System.Drawing.Size(77, 13);
            this.labelCkCashRate.TabIndex = 97;
            this.labelCkCashRate.Text = "CK Cash Rate:";
            // 
            // labelCkCashAmount
            // 
            this.labelCkCashAmount.AutoSize = true;
            this.labelCkCashAmount.Location = new System.Drawing.Point(353, 231);
            this.labelCkCashAmount.Name = "labelCkCashAmount";
            this.labelCkCashAmount.Size = new System.Drawing.Size(72, 13);
            this.labelCkCashAmount.TabIndex = 96;
            this.labelCkCashAmount.Text = "CK Cash Fee:";
            // 
            // txtGeneralAtmFee2
            // 
            this.txtGeneralAtmFee2.Location = new System.Drawing.Point(263, 199);
            this.txtGeneralAtmFee2.MaxLength = 6;
            this.txtGeneralAtmFee2.Name = "txtGeneralAtmFee2";
            this.txtGeneralAtmFee2.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralAtmFee2.TabIndex = 95;
            this.txtGeneralAtmFee2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtGeneralAtmFee1
            // 
            this.txtGeneralAtmFee1.Location = new System.Drawing.Point(263, 173);
            this.txtGeneralAtmFee1.MaxLength = 6;
            this.txtGeneralAtmFee1.Name = "txtGeneralAtmFee1";
            this.txtGeneralAtmFee1.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralAtmFee1.TabIndex = 94;
            this.txtGeneralAtmFee1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // labelAtmFee2
            // 
            this.labelAtmFee2.AutoSize = true;
            this.labelAtmFee2.Location = new System.Drawing.Point(160, 206);
            this.labelAtmFee2.Name = "labelAtmFee2";
            this.labelAtmFee2.Size = new System.Drawing.Size(100, 13);
            this.labelAtmFee2.TabIndex = 93;
            this.labelAtmFee2.Text = "ATM Fee(To $200):";
            // 
            // labelAtm1
            // 
            this.labelAtm1.AutoSize = true;
            this.labelAtm1.Location = new System.Drawing.Point(160, 180);
            this.labelAtm1.Name = "labelAtm1";
            this.labelAtm1.Size = new System.Drawing.Size(100, 13);
            this.labelAtm1.TabIndex = 92;
            this.labelAtm1.Text = "ATM Fee(To $100):";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(523, 203);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(18, 15);
            this.label2.TabIndex = 91;
            this.label2.Text = "%";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(523, 151);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(18, 15);
            this.label1.TabIndex = 90;
            this.label1.Text = "%";
            // 
            // txtGeneralTxRateDebit
            // 
            this.txtGeneralTxRateDebit.Location = new System.Drawing.Point(456, 198);
            this.txtGeneralTxRateDebit.MaxLength = 6;
            this.txtGeneralTxRateDebit.Name = "txtGeneralTxRateDebit";
            this.txtGeneralTxRateDebit.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralTxRateDebit.TabIndex = 89;
            this.txtGeneralTxRateDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtGeneralTxFeeDebit
            // 
            this.txtGeneralTxFeeDebit.Location = new System.Drawing.Point(456, 173);
            this.txtGeneralTxFeeDebit.MaxLength = 6;
            this.txtGeneralTxFeeDebit.Name = "txtGeneralTxFeeDebit";
            this.txtGeneralTxFeeDebit.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralTxFeeDebit.TabIndex = 88;
            this.txtGeneralTxFeeDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtGeneralTxRateCredit
            // 
            this.txtGeneralTxRateCredit.Location = new System.Drawing.Point(456, 148);
            this.txtGeneralTxRateCredit.MaxLength = 6;
            this.txtGeneralTxRateCredit.Name = "txtGeneralTxRateCredit";
            this.txtGeneralTxRateCredit.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralTxRateCredit.TabIndex = 87;
            this.txtGeneralTxRateCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // labelTxRateDebit
            // 
            this.labelTxRateDebit.AutoSize = true;
            this.labelTxRateDebit.Location = new System.Drawing.Point(353, 206);
            this.labelTxRateDebit.Name = "labelTxRateDebit";
            this.labelTxRateDebit.Size = new System.Drawing.Size(79, 13);
            this.labelTxRateDebit.TabIndex = 86;
            this.labelTxRateDebit.Text = "Tx. Rate Debit:";
            // 
            // labelTxRateCredit
            // 
            this.labelTxRateCredit.AutoSize = true;
            this.labelTxRateCredit.Location = new System.Drawing.Point(353, 156);
            this.labelTxRateCredit.Name = "labelTxRateCredit";
            this.labelTxRateCredit.Size = new System.Drawing.Size(81, 13);
            this.labelTxRateCredit.TabIndex = 85;
            this.labelTxRateCredit.Text = "Tx. Rate Credit:";
            // 
            // labelTxFeeDebit
            // 
            this.labelTxFeeDebit.AutoSize = true;
            this.labelTxFeeDebit.Location = new System.Drawing.Point(353, 181);
            this.labelTxFeeDebit.Name = "labelTxFeeDebit";
            this.labelTxFeeDebit.Size = new System.Drawing.Size(74, 13);
            this.labelTxFeeDebit.TabIndex = 84;
            this.labelTxFeeDebit.Text = "Tx. Fee Debit:";
            // 
            // txtDbStationLocation
            // 
            this.txtDbStationLocation.Location = new System.Drawing.Point(96, 409);
            this.txtDbStationLocation.MaxLength = 50;
            this.txtDbStationLocation.Name = "txtDbStationLocation";
            this.txtDbStationLocation.Size = new System.Drawing.Size(175, 20);
            this.txtDbStationLocation.TabIndex = 83;
            // 
            // btnDBTest
            // 
            this.btnDBTest.Location = new System.Drawing.Point(277, 383);
            this.btnDBTest.Name = "btnDBTest";
            this.btnDBTest.Size = new System.Drawing.Size(47, 46);
            this.btnDBTest.TabIndex = 82;
            this.btnDBTest.TabStop = false;
            this.btnDBTest.Text = "Test";
            this.btnDBTest.UseVisualStyleBackColor = true;
            this.btnDBTest.Click += new System.EventHandler(this.btnDBTest_Click);
            // 
            // lblDbStation
            // 
            this.lblDbStation.AutoSize = true;
            this.lblDbStation.Location = new System.Drawing.Point(6, 383);
            this.lblDbStation.Name = "lblDbStation";
            this.lblDbStation.Size = new System.Drawing.Size(136, 13);
            this.lblDbStation.TabIndex = 81;
            this.lblDbStation.Text = "Database Station Location:";
            // 
            // txtGeneralTxFeeCredit
            // 
            this.txtGeneralTxFeeCredit.Location = new System.Drawing.Point(456, 123);
            this.txtGeneralTxFeeCredit.MaxLength = 6;
            this.txtGeneralTxFeeCredit.Name = "txtGeneralTxFeeCredit";
            this.txtGeneralTxFeeCredit.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralTxFeeCredit.TabIndex = 80;
            this.txtGeneralTxFeeCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // labelTxFeeCredit
            // 
            this.labelTxFeeCredit.AutoSize = true;
            this.labelTxFeeCredit.Location = new System.Drawing.Point(353, 131);
            this.labelTxFeeCredit.Name = "labelTxFeeCredit";
            this.labelTxFeeCredit.Size = new System.Drawing.Size(76, 13);
            this.labelTxFeeCredit.TabIndex = 79;
            this.labelTxFeeCredit.Text = "Tx. Fee Credit:";
            // 
            // txtGeneralCashDc
            // 
            this.txtGeneralCashDc.Location = new System.Drawing.Point(456, 89);
            this.txtGeneralCashDc.MaxLength = 6;
            this.txtGeneralCashDc.Name = "txtGeneralCashDc";
            this.txtGeneralCashDc.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralCashDc.TabIndex = 76;
            this.txtGeneralCashDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // labelCashDc
            // 
            this.labelCashDc.AutoSize = true;
            this.labelCashDc.Location = new System.Drawing.Point(353, 97);
            this.labelCashDc.Name = "labelCashDc";
            this.labelCashDc.Size = new System.Drawing.Size(96, 13);
            this.labelCashDc.TabIndex = 75;
            this.labelCashDc.Text = "Cashback on Fuel:";
            // 
            // txtGeneralMinCallon
            // 
            this.txtGeneralMinCallon.Location = new System.Drawing.Point(456, 64);
            this.txtGeneralMinCallon.MaxLength = 6;
            this.txtGeneralMinCallon.Name = "txtGeneralMinCallon";
            this.txtGeneralMinCallon.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralMinCallon.TabIndex = 74;
            this.txtGeneralMinCallon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // labelMinGallon
            // 
            this.labelMinGallon.AutoSize = true;
            this.labelMinGallon.Location = new System.Drawing.Point(353, 72);
            this.labelMinGallon.Name = "labelMinGallon";
            this.labelMinGallon.Size = new System.Drawing.Size(63, 13);
            this.labelMinGallon.TabIndex = 73;
            this.labelMinGallon.Text = "Min. Gallon:";
            // 
            // txtGeneralPassword
            // 
            this.txtGeneralPassword.Location = new System.Drawing.Point(96, 349);
            this.txtGeneralPassword.MaxLength = 20;
            this.txtGeneralPassword.Name = "txtGeneralPassword";
            this.txtGeneralPassword.PasswordChar = '*';
            this.txtGeneralPassword.Size = new System.Drawing.Size(175, 20);
            this.txtGeneralPassword.TabIndex = 72;
            // 
            // lblpassword
            // 
            this.lblpassword.AutoSize = true;
            this.lblpassword.Location = new System.Drawing.Point(5, 356);
            this.lblpassword.Name = "lblpassword";
            this.lblpassword.Size = new System.Drawing.Size(78, 13);
            this.lblpassword.TabIndex = 71;
            this.lblpassword.Text = "Mail Password:";
            // 
            // btnGeneralMailTest
            // 
            this.btnGeneralMailTest.Location = new System.Drawing.Point(277, 323);
            this.btnGeneralMailTest.Name = "btnGeneralMailTest";
            this.btnGeneralMailTest.Size = new System.Drawing.Size(47, 46);
            this.btnGeneralMailTest.TabIndex = 70;
            this.btnGeneralMailTest.TabStop = false;
            this.btnGeneralMailTest.Text = "Test";
            this.btnGeneralMailTest.UseVisualStyleBackColor = true;
            this.btnGeneralMailTest.Click += new System.EventHandler(this.btnGeneralMailTest_Click);
            // 
            // txtGeneralEmail
            // 
            this.txtGeneralEmail.Location = new System.Drawing.Point(96, 323);
            this.txtGeneralEmail.MaxLength = 40;
            this.txtGeneralEmail.Name = "txtGeneralEmail";
            this.txtGeneralEmail.Size = new System.Drawing.Size(175, 20);
            this.txtGeneralEmail.TabIndex = 67;
            // 
            // lblemail
            // 
            this.lblemail.AutoSize = true;
            this.lblemail.Location = new System.Drawing.Point(6, 330);
            this.lblemail.Name = "lblemail";
            this.lblemail.Size = new System.Drawing.Size(72, 13);
            this.lblemail.TabIndex = 66;
            this.lblemail.Text = "Report e-mail:";
            // 
            // txtCountCut
            // 
            this.txtCountCut.Location = new System.Drawing.Point(121, 297);
            this.txtCountCut.MaxLength = 2;
            this.txtCountCut.Name = "txtCountCut";
            this.txtCountCut.Size = new System.Drawing.Size(40, 20);
            this.txtCountCut.TabIndex = 65;
            this.txtCountCut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCountCut.TextChanged += new System.EventHandler(this.txtCountCut_TextChanged);
            // 
            // lblCountCut
            // 
            this.lblCountCut.AutoSize = true;
            this.lblCountCut.Location = new System.Drawing.Point(6, 304);
            this.lblCountCut.Name = "lblCountCut";
            this.lblCountCut.Size = new System.Drawing.Size(104, 13);
            this.lblCountCut.TabIndex = 64;
            this.lblCountCut.Text = "Inventory Count Cut:";
            // 
            // checkBoxReceiptOn
            // 
            this.checkBoxReceiptOn.AutoSize = true;
            this.checkBoxReceiptOn.Location = new System.Drawing.Point(356, 412);
            this.checkBoxReceiptOn.Name = "checkBoxReceiptOn";
            this.checkBoxReceiptOn.Size = new System.Drawing.Size(80, 17);
            this.checkBoxReceiptOn.TabIndex = 63;
            this.checkBoxReceiptOn.Text = "Receipt On";
            this.checkBoxReceiptOn.UseVisualStyleBackColor = true;
            // 
            // cBoxEbtCB
            // 
            this.cBoxEbtCB.AutoSize = true;
            this.cBoxEbtCB.Location = new System.Drawing.Point(356, 343);
            this.cBoxEbtCB.Name = "cBoxEbtCB";
            this.cBoxEbtCB.Size = new System.Drawing.Size(145, 17);
            this.cBoxEbtCB.TabIndex = 62;
            this.cBoxEbtCB.Text = "Accept EBT cash benefit";
            this.cBoxEbtCB.UseVisualStyleBackColor = true;
            // 
            // cBoxEbt
            // 
            this.cBoxEbt.AutoSize = true;
            this.cBoxEbt.Location = new System.Drawing.Point(356, 320);
            this.cBoxEbt.Name = "cBoxEbt";
            this.cBoxEbt.Size = new System.Drawing.Size(139, 17);
            this.cBoxEbt.TabIndex = 61;
            this.cBoxEbt.Text = "Accept EBT food stamp";
            this.cBoxEbt.UseVisualStyleBackColor = true;
            // 
            // cBoxPPC
            // 
            this.cBoxPPC.AutoSize = true;
            this.cBoxPPC.Location = new System.Drawing.Point(356, 297);
            this.cBoxPPC.Name = "cBoxPPC";
            this.cBoxPPC.Size = new System.Drawing.Size(120, 17);
            this.cBoxPPC.TabIndex = 60;
            this.cBoxPPC.Text = "Enable Payware PC";
            this.cBoxPPC.UseVisualStyleBackColor = true;
            // 
            // checkBoxPriceInput
            // 
            this.checkBoxPriceInput.AutoSize = true;
            this.checkBoxPriceInput.Location = new System.Drawing.Point(356, 389);
            this.checkBoxPriceInput.Name = "checkBoxPriceInput";
            this.checkBoxPriceInput.Size = new System.Drawing.Size(113, 17);
            this.checkBoxPriceInput.TabIndex = 59;
            this.checkBoxPriceInput.Text = "Enable Price Input";
            this.checkBoxPriceInput.UseVisualStyleBackColor = true;
            // 
            // txtGeneralZip
            // 
            this.txtGeneralZip.Location = new System.Drawing.Point(236, 97);
            this.txtGeneralZip.MaxLength = 5;
            this.txtGeneralZip.Name = "txtGeneralZip";
            this.txtGeneralZip.Size = new System.Drawing.Size(89, 20);
            this.txtGeneralZip.TabIndex = 56;
            // 
            // labelGeneralZip
            // 
            this.labelGeneralZip.AutoSize = true;
            this.labelGeneralZip.Location = new System.Drawing.Point(205, 104);
            this.labelGeneralZip.Name = "labelGeneralZip";
            this.labelGeneralZip.Size = new System.Drawing.Size(25, 13);
            this.labelGeneralZip.TabIndex = 55;
            this.labelGeneralZip.Text = "Zip:";
            // 
            // checkBoxAcceptCheck
            // 
            this.checkBoxAcceptCheck.AutoSize = true;
            this.checkBoxAcceptCheck.Location = new System.Drawing.Point(356, 366);
            this.checkBoxAcceptCheck.Name = "checkBoxAcceptCheck";
            this.checkBoxAcceptCheck.Size = new System.Drawing.Size(94, 17);
            this.checkBoxAcceptCheck.TabIndex = 46;
            this.checkBoxAcceptCheck.Text = "Accept Check";
            this.checkBoxAcceptCheck.UseVisualStyleBackColor = true;
            // 
            // txtGeneralWebsite
            // 
            this.txtGeneralWebsite.Location = new System.Drawing.Point(97, 148);
            this.txtGeneralWebsite.MaxLength = 50;
            this.txtGeneralWebsite.Name = "txtGeneralWebsite";
            this.txtGeneralWebsite.Size = new System.Drawing.Size(228, 20);
            this.txtGeneralWebsite.TabIndex = 6;
            // 
            // txtGeneralFax
            // 
            this.txtGeneralFax.Location = new System.Drawing.Point(236, 123);
            this.txtGeneralFax.MaxLength = 20;
            this.txtGeneralFax.Name = "txtGeneralFax";
            this.txtGeneralFax.Size = new System.Drawing.Size(89, 20);
            this.txtGeneralFax.TabIndex = 5;
            // 
            // txtGeneralPhone
            // 
            this.txtGeneralPhone.Location = new System.Drawing.Point(97, 123);
            this.txtGeneralPhone.MaxLength = 20;
            this.txtGeneralPhone.Name = "txtGeneralPhone";
            this.txtGeneralPhone.Size = new System.Drawing.Size(88, 20);
            this.txtGeneralPhone.TabIndex = 4;
            // 
            // txtGeneralState
            // 
            this.txtGeneralState.Location = new System.Drawing.Point(97, 97);
            this.txtGeneralState.MaxLength = 2;
            this.txtGeneralState.Name = "txtGeneralState";
            this.txtGeneralState.Size = new System.Drawing.Size(38, 20);
            this.txtGeneralState.TabIndex = 3;
            // 
            // txtGeneralCity
            // 
            this.txtGeneralCity.Location = new System.Drawing.Point(97, 71);
            this.txtGeneralCity.MaxLength = 40;
            this.txtGeneralCity.Name = "txtGeneralCity";
            this.txtGeneralCity.Size = new System.Drawing.Size(228, 20);
            this.txtGeneralCity.TabIndex = 2;
            // 
            // txtGeneralAddress
            // 
            this.txtGeneralAddress.Location = new System.Drawing.Point(97, 45);
            this.txtGeneralAddress.MaxLength = 40;
            this.txtGeneralAddress.Name = "txtGeneralAddress";
            this.txtGeneralAddress.Size = new System.Drawing.Size(228, 20);
            this.txtGeneralAddress.TabIndex = 1;
            // 
            // txtGeneralCompanyName
            // 
            this.txtGeneralCompanyName.Location = new System.Drawing.Point(97, 19);
            this.txtGeneralCompanyName.MaxLength = 40;
            this.txtGeneralCompanyName.Name = "txtGeneralCompanyName";
            this.txtGeneralCompanyName.Size = new System.Drawing.Size(228, 20);
            this.txtGeneralCompanyName.TabIndex = 0;
            // 
            // btnGeneralClear
            // 
            this.btnGeneralClear.Location = new System.Drawing.Point(383, 448);
            this.btnGeneralClear.Name = "btnGeneralClear";
            this.btnGeneralClear.Size = new System.Drawing.Size(75, 23);
            this.btnGeneralClear.TabIndex = 30;
            this.btnGeneralClear.TabStop = false;
            this.btnGeneralClear.Text = "Clear";
            this.btnGeneralClear.UseVisualStyleBackColor = true;
            this.btnGeneralClear.Click += new System.EventHandler(this.btnGeneralClear_Click);
            // 
            // labelGeneralWebsite
            // 
            this.labelGeneralWebsite.AutoSize = true;
            this.labelGeneralWebsite.Location = new System.Drawing.Point(6, 155);
            this.labelGeneralWebsite.Name = "labelGeneralWebsite";
            this.labelGeneralWebsite.Size = new System.Drawing.Size(49, 13);
            this.labelGeneralWebsite.TabIndex = 29;
            this.labelGeneralWebsite.Text = "Website:";
            // 
            // labelGeneralFax
            // 
            this.labelGeneralFax.AutoSize = true;
            this.labelGeneralFax.Location = new System.Drawing.Point(203, 131);
            this.labelGeneralFax.Name = "labelGeneralFax";
            this.labelGeneralFax.Size = new System.Drawing.Size(27, 13);
            this.labelGeneralFax.TabIndex = 28;
            this.labelGeneralFax.Text = "Fax:";
            // 
            // labelGeneralPhone
            // 
            this.labelGeneralPhone.AutoSize = true;
            this.labelGeneralPhone.Location = new System.Drawing.Point(6, 130);
            this.labelGeneralPhone.Name = "labelGeneralPhone";
            this.labelGeneralPhone.Size = new System.Drawing.Size(41, 13);
            this.labelGeneralPhone.TabIndex = 27;
            this.labelGeneralPhone.Text = "Phone:";
            // 
            // labelGeneralState
            // 
            this.labelGeneralState.AutoSize = true;
            this.labelGeneralState.Location = new System.Drawing.Point(6, 104);
            this.labelGeneralState.Name = "labelGeneralState";
            this.labelGeneralState.Size = new System.Drawing.Size(35, 13);
            this.labelGeneralState.TabIndex = 26;
            this.labelGeneralState.Text = "State:";
            // 
            // labelGeneralCity
            // 
            this.labelGeneralCity.AutoSize = true;
            this.labelGeneralCity.Location = new System.Drawing.Point(6, 78);
            this.labelGeneralCity.Name = "labelGeneralCity";
            this.labelGeneralCity.Size = new System.Drawing.Size(27, 13);
            this.labelGeneralCity.TabIndex = 25;
            this.labelGeneralCity.Text = "City:";
            // 
            // labelGeneralAddress
            // 
            this.labelGeneralAddress.AutoSize = true;
            this.labelGeneralAddress.Location = new System.Drawing.Point(6, 49);
            this.labelGeneralAddress.Name = "labelGeneralAddress";
            this.labelGeneralAddress.Size = new System.Drawing.Size(48, 13);
            this.labelGeneralAddress.TabIndex = 24;
            this.labelGeneralAddress.Text = "Address:";
            // 
            // labelGeneralCompanyName
            // 
            this.labelGeneralCompanyName.AutoSize = true;
            this.labelGeneralCompanyName.Location = new System.Drawing.Point(6, 26);
            this.labelGeneralCompanyName.Name = "labelGeneralCompanyName";
            this.labelGeneralCompanyName.Size = new System.Drawing.Size(85, 13);
            this.labelGeneralCompanyName.TabIndex = 23;
            this.labelGeneralCompanyName.Text = "Company Name:";
            // 
            // labelPercent1
            // 
            this.labelPercent1.AutoSize = true;
            this.labelPercent1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelPercent1.Location = new System.Drawing.Point(523, 45);
            this.labelPercent1.Name = "labelPercent1";
            this.labelPercent1.Size = new System.Drawing.Size(18, 15);
            this.labelPercent1.TabIndex = 20;
            this.labelPercent1.Text = "%";
            // 
            // labelPercent
            // 
            this.labelPercent.AutoSize = true;
            this.labelPercent.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelPercent.Location = new System.Drawing.Point(523, 19);
            this.labelPercent.Name = "labelPercent";
            this.labelPercent.Size = new System.Drawing.Size(18, 15);
            this.labelPercent.TabIndex = 19;
            this.labelPercent.Text = "%";
            // 
            // txtGeneralMedicare
            // 
            this.txtGeneralMedicare.Location = new System.Drawing.Point(456, 39);
            this.txtGeneralMedicare.MaxLength = 6;
            this.txtGeneralMedicare.Name = "txtGeneralMedicare";
            this.txtGeneralMedicare.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralMedicare.TabIndex = 9;
            this.txtGeneralMedicare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtGeneralSocial
            // 
            this.txtGeneralSocial.Location = new System.Drawing.Point(456, 14);
            this.txtGeneralSocial.MaxLength = 6;
            this.txtGeneralSocial.Name = "txtGeneralSocial";
            this.txtGeneralSocial.Size = new System.Drawing.Size(62, 20);
            this.txtGeneralSocial.TabIndex = 8;
            this.txtGeneralSocial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // btnGeneralApply
            // 
            this.btnGeneralApply.Location = new System.Drawing.Point(466, 448);
            this.btnGeneralApply.Name = "btnGeneralApply";
            this.btnGeneralApply.Size = new System.Drawing.Size(75, 23);
            this.btnGeneralApply.TabIndex = 11;
            this.btnGeneralApply.TabStop = false;
            this.btnGeneralApply.Text = "Apply";
            this.btnGeneralApply.UseVisualStyleBackColor = true;
            this.btnGeneralApply.Click += new System.EventHandler(this.btnGeneralApply_Click);
            // 
            // labelSocialRate
            // 
            this.labelSocialRate.AutoSize = true;
            this.labelSocialRate.Location = new System.Drawing.Point(353, 22);
            this.labelSocialRate.Name = "labelSocialRate";
            this.labelSocialRate.Size = new System.Drawing.Size(80, 13);
            this.labelSocialRate.TabIndex = 8;
            this.labelSocialRate.Text = "Social Security:";
            // 
            // labelMedicareRate
            // 
            this.labelMedicareRate.AutoSize = true;
            this.labelMedicareRate.Location = new System.Drawing.Point(353, 47);
            this.labelMedicareRate.Name = "labelMedicareRate";
            this.labelMedicareRate.Size = new System.Drawing.Size(54, 13);
            this.labelMedicareRate.TabIndex = 7;
            this.labelMedicareRate.Text = "Medicare:";
            // 
            // btnGeneralEmployee
            // 
            this.btnGeneralEmployee.Location = new System.Drawing.Point(16, 156);
            this.btnGeneralEmployee.Name = "btnGeneralEmployee";
            this.btnGeneralEmployee.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralEmployee.TabIndex = 5;
            this.btnGeneralEmployee.TabStop = false;
            this.btnGeneralEmployee.Text = "Employee";
            this.btnGeneralEmployee.UseVisualStyleBackColor = true;
            this.btnGeneralEmployee.Click += new System.EventHandler(this.btnGeneralEmployee_Click);
            // 
            // btnGeneralExit
            // 
            this.btnGeneralExit.Location = new System.Drawing.Point(16, 469);
            this.btnGeneralExit.Name = "btnGeneralExit";
            this.btnGeneralExit.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralExit.TabIndex = 4;
            this.btnGeneralExit.TabStop = false;
            this.btnGeneralExit.Text = "Close";
            this.btnGeneralExit.UseVisualStyleBackColor = true;
            this.btnGeneralExit.Click += new System.EventHandler(this.btnGeneralExit_Click);
            // 
            // btnGeneralItem
            // 
            this.btnGeneralItem.Location = new System.Drawing.Point(16, 62);
            this.btnGeneralItem.Name = "btnGeneralItem";
            this.btnGeneralItem.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralItem.TabIndex = 1;
            this.btnGeneralItem.TabStop = false;
            this.btnGeneralItem.Text = "Item";
            this.btnGeneralItem.UseVisualStyleBackColor = true;
            this.btnGeneralItem.Click += new System.EventHandler(this.btnGeneralItem_Click);
            // 
            // btnGeneralDepartment
            // 
            this.btnGeneralDepartment.Location = new System.Drawing.Point(16, 15);
            this.btnGeneralDepartment.Name = "btnGeneralDepartment";
            this.btnGeneralDepartment.Size = new System.Drawing.Size(154, 23);
            this.btnGeneralDepartment.TabIndex = 0;
            this.btnGeneralDepartment.TabStop = false;
            this.btnGeneralDepartment.Text = "Department";
            this.btnGeneralDepartment.UseVisualStyleBackColor = true;
            this.btnGeneralDepartment.Click += new System.EventHandler(this.btnGeneralDepartment_Click);
            // 
            // tabPageStation
            // 
            this.tabPageStation.BackColor = System.Drawing.SystemColors.Control;
            this.tabPageStation.Controls.Add(this.btnStationClose);
            this.tabPageStation.Controls.Add(this.listViewStation);
            this.tabPageStation.Location = new System.Drawing.Point(4, 22);
            this.tabPageStation.Name = "tabPageStation";
            this.tabPageStation.Padding = new System.Windows.Forms.Padding(3);
            this.tabPageStation.Size = new System.Drawing.Size(753, 495);
            this.tabPageStation.TabIndex = 0;
            this.tabPageStation.Text = "Station";
            // 
            // btnStationClose
            // 
            this.btnStationClose.Location = new System.Drawing.Point(672, 466);
            this.btnStationClose.Name = "btnStationClose";
            this.btnStationClose.Size = new System.Drawing.Size(75, 23);
            this.btnStationClose.TabIndex = 1;
            this.btnStationClose.Text = "Close";
            this.btnStationClose.UseVisualStyleBackColor = true;
            this.btnStationClose.Click += new System.EventHandler(this.btnStationClose_Click);
            // 
            // listViewStation
            // 
            this.listViewStation.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2});
            this.listViewStation.Location = new System.Drawing.Point(3, 3);
            this.listViewStation.Name = "listViewStation";
            this.listViewStation.Size = new System.Drawing.Size(747, 283);
            this.listViewStation.TabIndex = 0;
            this.listViewStation.UseCompatibleStateImageBehavior = false;
            this.listViewStation.Click += new System.EventHandler(this.listViewStation_Click);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "STATION";
            this.columnHeader1.Width = 120;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "PPC_ID";
            this.columnHeader2.Width = 120;
            // 
            // tabPageHeader
            // 
            this.tabPageHeader.BackColor = System.Drawing.SystemColors.Control;
            this.tabPageHeader.Controls.Add(this.btnHeaderExit);
            this.tabPageHeader.Controls.Add(this.groupBoxHeaderInstruction);
            this.tabPageHeader.Controls.Add(this.labelFooter);
            this.tabPageHeader.Controls.Add(this.labelHeader);
            this.tabPageHeader.Controls.Add(this.btnHeaderCurrent);
            this.tabPageHeader.Controls.Add(this.btnHeaderClear);
            this.tabPageHeader.Controls.Add(this.txtFooterLine_6);
            this.tabPageHeader.Controls.Add(this.labelFooterLine_6);
            this.tabPageHeader.Controls.Add(this.txtFooterLine_5);
            this.tabPageHeader.Controls.Add(this.labelFooterLine_5);
            this.tabPageHeader.Controls.Add(this.txtFooterLine_4);
            this.tabPageHeader.Controls.Add(this.labelFooterLine_4);
            this.tabPageHeader.Controls.Add(this.txtFooterLine_3);
            this.tabPageHeader.Controls.Add(this.labelFooterLine_3);
            this.tabPageHeader.Controls.Add(this.txtFooterLine_2);
            this.tabPageHeader.Controls.Add(this.labelFooterLine_2);
            this.tabPageHeader.Controls.Add(this.txtFooterLine_1);
            this.tabPageHeader.Controls.Add(this.labelFoolterLine_1);
            this.tabPageHeader.Controls.Add(this.txtHeaderLine_6);
            this.tabPageHeader.Controls.Add(this.labelHeaderLine_6);
            this.tabPageHeader.Controls.Add(this.btnHeaderLogo);
            this.tabPageHeader.Controls.Add(this.txtHeaderLogo);
            this.tabPageHeader.Controls.Add(this.labelHeaderLogo);
            this.tabPageHeader.Controls.Add(this.btnHeaderApply);
            this.tabPageHeader.Controls.Add(this.txtHeaderLine_5);
            this.tabPageHeader.Controls.Add(this.labelHeaderLine_5);
            this.tabPageHeader.Controls.Add(this.txtHeaderLine_4);
            this.tabPageHeader.Controls.Add(this.labelHeaderLine_4);
            this.tabPageHeader.Controls.Add(this.txtHeaderLine_3);
            this.tabPageHeader.Controls.Add(this.labelHeaderLine_3);
            this.tabPageHeader.Controls.Add(this.btnHeaderPreview);
            this.tabPageHeader.Controls.Add(this.txtHeaderLine_2);
            this.tabPageHeader.Controls.Add(this.labelHeaderLine_2);
            this.tabPageHeader.Controls.Add(this.txtHeaderLine_1);
            this.tabPageHeader.Controls.Add(this.labelHeaderLine_1);
            this.tabPageHeader.Location = new System.Drawing.Point(4, 22);
            this.tabPageHeader.Name = "tabPageHeader";
            this.tabPageHeader.Padding = new System.Windows.Forms.Padding(3);
            this.tabPageHeader.Size = new System.Drawing.Size(753, 495);
            this.tabPageHeader.TabIndex = 1;
            this.tabPageHeader.Text = "Header & Footer";
            // 
            // btnHeaderExit
            // 
            this.btnHeaderExit.Location = new System.Drawing.Point(604, 458);
            this.btnHeaderExit.Name = "btnHeaderExit";
            this.btnHeaderExit.Size = new System.Drawing.Size(75, 23);
            this.btnHeaderExit.TabIndex = 41;
            this.btnHeaderExit.Text = "Close";
            this.btnHeaderExit.UseVisualStyleBackColor = true;
            this.btnHeaderExit.Click += new System.EventHandler(this.btnHeaderExit_Click);
            // 
            // groupBoxHeaderInstruction
            // 
            this.groupBoxHeaderInstruction.Controls.Add(this.txtHeaderInstruction);
            this.groupBoxHeaderInstruction.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.groupBoxHeaderInstruction.Location = new System.Drawing.Point(357, 14);
            this.groupBoxHeaderInstruction.Name = "groupBoxHeaderInstruction";
            this.groupBoxHeaderInstruction.Size = new System.Drawing.Size(322, 407);
            this.groupBoxHeaderInstruction.TabIndex = 40;
            this.groupBoxHeaderInstruction.TabStop = false;
            this.groupBoxHeaderInstruction.Text = "Instruction";
            // 
            // txtHeaderInstruction
            // 
            this.txtHeaderInstruction.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtHeaderInstruction.Location = new System.Drawing.Point(6, 22);
            this.txtHeaderInstruction.Multiline = true;
            this.txtHeaderInstruction.Name = "txtHeaderInstruction";
            this.txtHeaderInstruction.ReadOnly = true;
            this.txtHeaderInstruction.Size = new System.Drawing.Size(310, 362);
            this.txtHeaderInstruction.TabIndex = 0;
            // 
            // labelFooter
            // 
            this.labelFooter.AutoSize = true;
            this.labelFooter.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFooter.Location = new System.Drawing.Point(80, 269);
            this.labelFooter.Name = "labelFooter";
            this.labelFooter.Size = new System.Drawing.Size(101, 17);
            this.labelFooter.TabIndex = 38;
            this.labelFooter.Text = "Receipt Footer";
            // 
            // labelHeader
            // 
            this.labelHeader.AutoSize = true;
            this.labelHeader.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeader.Location = new System.Drawing.Point(80, 14);
            this.labelHeader.Name = "labelHeader";
            this.labelHeader.Size = new System.Drawing.Size(107, 17);
            this.labelHeader.TabIndex = 37;
            this.labelHeader.Text = "Receipt Header";
            // 
            // btnHeaderCurrent
            // 
            this.btnHeaderCurrent.Location = new System.Drawing.Point(519, 429);
            this.btnHeaderCurrent.Name = "btnHeaderCurrent";
            this.btnHeaderCurrent.Size = new System.Drawing.Size(75, 23);
            this.btnHeaderCurrent.TabIndex = 36;
            this.btnHeaderCurrent.Text = "Current";
            this.btnHeaderCurrent.UseVisualStyleBackColor = true;
            this.btnHeaderCurrent.Click += new System.EventHandler(this.btnHeaderCurrent_Click);
            // 
            // btnHeaderClear
            // 
            this.btnHeaderClear.Location = new System.Drawing.Point(357, 429);
            this.btnHeaderClear.Name = "btnHeaderClear";
            this.btnHeaderClear.Size = new System.Drawing.Size(75, 23);
            this.btnHeaderClear.TabIndex = 35;
            this.btnHeaderClear.Text = "Clear";
            this.btnHeaderClear.UseVisualStyleBackColor = true;
            this.btnHeaderClear.Click += new System.EventHandler(this.btnHeaderClear_Click);
            // 
            // txtFooterLine_6
            // 
            this.txtFooterLine_6.Location = new System.Drawing.Point(83, 458);
            this.txtFooterLine_6.MaxLength = 400;
            this.txtFooterLine_6.Name = "txtFooterLine_6";
            this.txtFooterLine_6.Size = new System.Drawing.Size(188, 20);
            this.txtFooterLine_6.TabIndex = 34;
            // 
            // labelFooterLine_6
            // 
            this.labelFooterLine_6.AutoSize = true;
            this.labelFooterLine_6.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFooterLine_6.Location = new System.Drawing.Point(22, 461);
            this.labelFooterLine_6.Name = "labelFooterLine_6";
            this.labelFooterLine_6.Size = new System.Drawing.Size(55, 17);
            this.labelFooterLine_6.TabIndex = 33;
            this.labelFooterLine_6.Text = "Line_6:";
            // 
            // txtFooterLine_5
            // 
            this.txtFooterLine_5.Location = new System.Drawing.Point(83, 426);
            this.txtFooterLine_5.MaxLength = 400;
            this.txtFooterLine_5.Name = "txtFooterLine_5";
            this.txtFooterLine_5.Size = new System.Drawing.Size(188, 20);
            this.txtFooterLine_5.TabIndex = 30;
            // 
            // labelFooterLine_5
            // 
            this.labelFooterLine_5.AutoSize = true;
            this.labelFooterLine_5.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFooterLine_5.Location = new System.Drawing.Point(22, 429);
            this.labelFooterLine_5.Name = "labelFooterLine_5";
            this.labelFooterLine_5.Size = new System.Drawing.Size(55, 17);
            this.labelFooterLine_5.TabIndex = 29;
            this.labelFooterLine_5.Text = "Line_5:";
            // 
            // txtFooterLine_4
            // 
            this.txtFooterLine_4.Location = new System.Drawing.Point(83, 395);
            this.txtFooterLine_4.MaxLength = 400;
            this.txtFooterLine_4.Name = "txtFooterLine_4";
            this.txtFooterLine_4.Size = new System.Drawing.Size(188, 20);
            this.txtFooterLine_4.TabIndex = 28;
            // 
            // labelFooterLine_4
            // 
            this.labelFooterLine_4.AutoSize = true;
            this.labelFooterLine_4.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFooterLine_4.Location = new System.Drawing.Point(22, 398);
            this.labelFooterLine_4.Name = "labelFooterLine_4";
            this.labelFooterLine_4.Size = new System.Drawing.Size(55, 17);
            this.labelFooterLine_4.TabIndex = 27;
            this.labelFooterLine_4.Text = "Line_4:";
            // 
            // txtFooterLine_3
            // 
            this.txtFooterLine_3.Location = new System.Drawing.Point(83, 365);
            this.txtFooterLine_3.MaxLength = 400;
            this.txtFooterLine_3.Name = "txtFooterLine_3";
            this.txtFooterLine_3.Size = new System.Drawing.Size(188, 20);
            this.txtFooterLine_3.TabIndex = 26;
            // 
            // labelFooterLine_3
            // 
            this.labelFooterLine_3.AutoSize = true;
            this.labelFooterLine_3.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFooterLine_3.Location = new System.Drawing.Point(22, 368);
            this.labelFooterLine_3.Name = "labelFooterLine_3";
            this.labelFooterLine_3.Size = new System.Drawing.Size(55, 17);
            this.labelFooterLine_3.TabIndex = 25;
            this.labelFooterLine_3.Text = "Line_3:";
            // 
            // txtFooterLine_2
            // 
            this.txtFooterLine_2.Location = new System.Drawing.Point(83, 333);
            this.txtFooterLine_2.MaxLength = 400;
            this.txtFooterLine_2.Name = "txtFooterLine_2";
            this.txtFooterLine_2.Size = new System.Drawing.Size(188, 20);
            this.txtFooterLine_2.TabIndex = 24;
            // 
            // labelFooterLine_2
            // 
            this.labelFooterLine_2.AutoSize = true;
            this.labelFooterLine_2.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFooterLine_2.Location = new System.Drawing.Point(22, 336);
            this.labelFooterLine_2.Name = "labelFooterLine_2";
            this.labelFooterLine_2.Size = new System.Drawing.Size(55, 17);
            this.labelFooterLine_2.TabIndex = 23;
            this.labelFooterLine_2.Text = "Line_2:";
            // 
            // txtFooterLine_1
            // 
            this.txtFooterLine_1.Location = new System.Drawing.Point(83, 302);
            this.txtFooterLine_1.MaxLength = 400;
            this.txtFooterLine_1.Name = "txtFooterLine_1";
            this.txtFooterLine_1.Size = new System.Drawing.Size(188, 20);
            this.txtFooterLine_1.TabIndex = 22;
            // 
            // labelFoolterLine_1
            // 
            this.labelFoolterLine_1.AutoSize = true;
            this.labelFoolterLine_1.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelFoolterLine_1.Location = new System.Drawing.Point(22, 305);
            this.labelFoolterLine_1.Name = "labelFoolterLine_1";
            this.labelFoolterLine_1.Size = new System.Drawing.Size(55, 17);
            this.labelFoolterLine_1.TabIndex = 21;
            this.labelFoolterLine_1.Text = "Line_1:";
            // 
            // txtHeaderLine_6
            // 
            this.txtHeaderLine_6.Location = new System.Drawing.Point(83, 233);
            this.txtHeaderLine_6.MaxLength = 400;
            this.txtHeaderLine_6.Name = "txtHeaderLine_6";
            this.txtHeaderLine_6.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLine_6.TabIndex = 20;
            // 
            // labelHeaderLine_6
            // 
            this.labelHeaderLine_6.AutoSize = true;
            this.labelHeaderLine_6.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLine_6.Location = new System.Drawing.Point(22, 236);
            this.labelHeaderLine_6.Name = "labelHeaderLine_6";
            this.labelHeaderLine_6.Size = new System.Drawing.Size(55, 17);
            this.labelHeaderLine_6.TabIndex = 19;
            this.labelHeaderLine_6.Text = "Line_6:";
            // 
            // btnHeaderLogo
            // 
            this.btnHeaderLogo.Location = new System.Drawing.Point(277, 41);
            this.btnHeaderLogo.Name = "btnHeaderLogo";
            this.btnHeaderLogo.Size = new System.Drawing.Size(28, 23);
            this.btnHeaderLogo.TabIndex = 18;
            this.btnHeaderLogo.Text = "..";
            this.btnHeaderLogo.UseVisualStyleBackColor = true;
            this.btnHeaderLogo.Click += new System.EventHandler(this.btnHeaderLogo_Click);
            // 
            // txtHeaderLogo
            // 
            this.txtHeaderLogo.BackColor = System.Drawing.SystemColors.Window;
            this.txtHeaderLogo.Location = new System.Drawing.Point(83, 44);
            this.txtHeaderLogo.MaxLength = 30;
            this.txtHeaderLogo.Name = "txtHeaderLogo";
            this.txtHeaderLogo.ReadOnly = true;
            this.txtHeaderLogo.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLogo.TabIndex = 17;
            // 
            // labelHeaderLogo
            // 
            this.labelHeaderLogo.AutoSize = true;
            this.labelHeaderLogo.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLogo.Location = new System.Drawing.Point(22, 47);
            this.labelHeaderLogo.Name = "labelHeaderLogo";
            this.labelHeaderLogo.Size = new System.Drawing.Size(44, 17);
            this.labelHeaderLogo.TabIndex = 16;
            this.labelHeaderLogo.Text = "Logo:";
            // 
            // btnHeaderApply
            // 
            this.btnHeaderApply.Location = new System.Drawing.Point(604, 429);
            this.btnHeaderApply.Name = "btnHeaderApply";
            this.btnHeaderApply.Size = new System.Drawing.Size(75, 23);
            this.btnHeaderApply.TabIndex = 15;
            this.btnHeaderApply.Text = "Apply";
            this.btnHeaderApply.UseVisualStyleBackColor = true;
            this.btnHeaderApply.Click += new System.EventHandler(this.btnHeaderApply_Click);
            // 
            // txtHeaderLine_5
            // 
            this.txtHeaderLine_5.Location = new System.Drawing.Point(83, 201);
            this.txtHeaderLine_5.MaxLength = 400;
            this.txtHeaderLine_5.Name = "txtHeaderLine_5";
            this.txtHeaderLine_5.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLine_5.TabIndex = 14;
            // 
            // labelHeaderLine_5
            // 
            this.labelHeaderLine_5.AutoSize = true;
            this.labelHeaderLine_5.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLine_5.Location = new System.Drawing.Point(22, 204);
            this.labelHeaderLine_5.Name = "labelHeaderLine_5";
            this.labelHeaderLine_5.Size = new System.Drawing.Size(55, 17);
            this.labelHeaderLine_5.TabIndex = 13;
            this.labelHeaderLine_5.Text = "Line_5:";
            // 
            // txtHeaderLine_4
            // 
            this.txtHeaderLine_4.Location = new System.Drawing.Point(83, 170);
            this.txtHeaderLine_4.MaxLength = 400;
            this.txtHeaderLine_4.Name = "txtHeaderLine_4";
            this.txtHeaderLine_4.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLine_4.TabIndex = 11;
            // 
            // labelHeaderLine_4
            // 
            this.labelHeaderLine_4.AutoSize = true;
            this.labelHeaderLine_4.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLine_4.Location = new System.Drawing.Point(22, 173);
            this.labelHeaderLine_4.Name = "labelHeaderLine_4";
            this.labelHeaderLine_4.Size = new System.Drawing.Size(55, 17);
            this.labelHeaderLine_4.TabIndex = 10;
            this.labelHeaderLine_4.Text = "Line_4:";
            // 
            // txtHeaderLine_3
            // 
            this.txtHeaderLine_3.Location = new System.Drawing.Point(83, 140);
            this.txtHeaderLine_3.MaxLength = 400;
            this.txtHeaderLine_3.Name = "txtHeaderLine_3";
            this.txtHeaderLine_3.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLine_3.TabIndex = 8;
            // 
            // labelHeaderLine_3
            // 
            this.labelHeaderLine_3.AutoSize = true;
            this.labelHeaderLine_3.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLine_3.Location = new System.Drawing.Point(22, 143);
            this.labelHeaderLine_3.Name = "labelHeaderLine_3";
            this.labelHeaderLine_3.Size = new System.Drawing.Size(55, 17);
            this.labelHeaderLine_3.TabIndex = 7;
            this.labelHeaderLine_3.Text = "Line_3:";
            // 
            // btnHeaderPreview
            // 
            this.btnHeaderPreview.Location = new System.Drawing.Point(438, 429);
            this.btnHeaderPreview.Name = "btnHeaderPreview";
            this.btnHeaderPreview.Size = new System.Drawing.Size(75, 23);
            this.btnHeaderPreview.TabIndex = 6;
            this.btnHeaderPreview.Text = "Preview";
            this.btnHeaderPreview.UseVisualStyleBackColor = true;
            this.btnHeaderPreview.Click += new System.EventHandler(this.btnHeaderPreview_Click);
            // 
            // txtHeaderLine_2
            // 
            this.txtHeaderLine_2.Location = new System.Drawing.Point(83, 108);
            this.txtHeaderLine_2.MaxLength = 400;
            this.txtHeaderLine_2.Name = "txtHeaderLine_2";
            this.txtHeaderLine_2.ReadOnly = true;
            this.txtHeaderLine_2.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLine_2.TabIndex = 4;
            // 
            // labelHeaderLine_2
            // 
            this.labelHeaderLine_2.AutoSize = true;
            this.labelHeaderLine_2.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLine_2.Location = new System.Drawing.Point(22, 111);
            this.labelHeaderLine_2.Name = "labelHeaderLine_2";
            this.labelHeaderLine_2.Size = new System.Drawing.Size(55, 17);
            this.labelHeaderLine_2.TabIndex = 3;
            this.labelHeaderLine_2.Text = "Line_2:";
            // 
            // txtHeaderLine_1
            // 
            this.txtHeaderLine_1.Location = new System.Drawing.Point(83, 77);
            this.txtHeaderLine_1.MaxLength = 400;
            this.txtHeaderLine_1.Name = "txtHeaderLine_1";
            this.txtHeaderLine_1.ReadOnly = true;
            this.txtHeaderLine_1.Size = new System.Drawing.Size(188, 20);
            this.txtHeaderLine_1.TabIndex = 1;
            // 
            // labelHeaderLine_1
            // 
            this.labelHeaderLine_1.AutoSize = true;
            this.labelHeaderLine_1.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelHeaderLine_1.Location = new System.Drawing.Point(22, 80);
            this.labelHeaderLine_1.Name = "labelHeaderLine_1";
            this.labelHeaderLine_1.Size = new System.Drawing.Size(55, 17);
            this.labelHeaderLine_1.TabIndex = 0;
            this.labelHeaderLine_1.Text = "Line_1:";
            // 
            // tabPagePAYware
            // 
            this.tabPagePAYware.BackColor = System.Drawing.SystemColors.Control;
            this.tabPagePAYware.Controls.Add(this.btnForceSettle);
            this.tabPagePAYware.Controls.Add(this.btnDisablePPC);
            this.tabPagePAYware.Controls.Add(this.btnEnablePPC);
            this.tabPagePAYware.Controls.Add(this.btnShowPassword);
            this.tabPagePAYware.Controls.Add(this.btnChangePass);
            this.tabPagePAYware.Controls.Add(this.btnPPCDefault);
            this.tabPagePAYware.Controls.Add(this.txtPPCPort);
            this.tabPagePAYware.Controls.Add(this.labelPPCPort);
            this.tabPagePAYware.Controls.Add(this.txtPPCPassword);
            this.tabPagePAYware.Controls.Add(this.labelPPCPassWord);
            this.tabPagePAYware.Controls.Add(this.txtPPCEndPoint);
            this.tabPagePAYware.Controls.Add(this.labelPPCEndPoint);
            this.tabPagePAYware.Controls.Add(this.btnPPCClose);
            this.tabPagePAYware.Controls.Add(this.btnPPCApply);
            this.tabPagePAYware.Location = new System.Drawing.Point(4, 22);
            this.tabPagePAYware.Name = "tabPagePAYware";
            this.tabPagePAYware.Padding = new System.Windows.Forms.Padding(3);
            this.tabPagePAYware.Size = new System.Drawing.Size(753, 495);
            this.tabPagePAYware.TabIndex = 3;
            this.tabPagePAYware.Text = "PAYwarePC";
            // 
            // btnForceSettle
            // 
            this.btnForceSettle.Location = new System.Drawing.Point(54, 338);
            this.btnForceSettle.Name = "btnForceSettle";
            this.btnForceSettle.Size = new System.Drawing.Size(302, 29);
            this.btnForceSettle.TabIndex = 42;
            this.btnForceSettle.TabStop = false;
            this.btnForceSettle.Text = "Force Settle Last One Month";
            this.btnForceSettle.UseVisualStyleBackColor = true;
            this.btnForceSettle.Click += new System.EventHandler(this.btnForceSettle_Click);
            // 
            // btnDisablePPC
            // 
            this.btnDisablePPC.Location = new System.Drawing.Point(397, 233);
            this.btnDisablePPC.Name = "btnDisablePPC";
            this.btnDisablePPC.Size = new System.Drawing.Size(302, 29);
            this.btnDisablePPC.TabIndex = 41;
            this.btnDisablePPC.TabStop = false;
            this.btnDisablePPC.Text = "Disable PAYwarePC";
            this.btnDisablePPC.UseVisualStyleBackColor = true;
            this.btnDisablePPC.Click += new System.EventHandler(this.btnDisablePPC_Click);
            // 
            // btnEnablePPC
            // 
            this.btnEnablePPC.Location = new System.Drawing.Point(54, 233);
            this.btnEnablePPC.Name = "btnEnablePPC";
            this.btnEnablePPC.Size = new System.Drawing.Size(302, 29);
            this.btnEnablePPC.TabIndex = 40;
            this.btnEnablePPC.TabStop = false;
            this.btnEnablePPC.Text = "Enable PAYwarePC";
            this.btnEnablePPC.UseVisualStyleBackColor = true;
            this.btnEnablePPC.Click += new System.EventHandler(this.btnEnablePPC_Click);
            // 
            // btnShowPassword
            // 
            this.btnShowPassword.Location = new System.Drawing.Point(424, 66);
            this.btnShowPassword.Name = "btnShowPassword";
            this.btnShowPassword.Size = new System.Drawing.Size(124, 23);
            this.btnShowPassword.TabIndex = 39;
            this.btnShowPassword.Text = "Show Password";
            this.btnShowPassword.UseVisualStyleBackColor = true;
            this.btnShowPassword.Click += new System.EventHandler(this.btnShowPassword_Click);
            // 
            // btnChangePass
            // 
            this.btnChangePass.Location = new System.Drawing.Point(554, 66);
            this.btnChangePass.Name = "btnChangePass";
            this.btnChangePass.Size = new System.Drawing.Size(145, 23);
            this.btnChangePass.TabIndex = 15;
            this.btnChangePass.Text = "Change Password";
            this.btnChangePass.UseVisualStyleBackColor = true;
            this.btnChangePass.Click += new System.EventHandler(this.btnChangePass_Click);
            // 
            // btnPPCDefault
            // 
            this.btnPPCDefault.Location = new System.Drawing.Point(473, 444);
            this.btnPPCDefault.Name = "btnPPCDefault";
            this.btnPPCDefault.Size = new System.Drawing.Size(75, 23);
            this.btnPPCDefault.TabIndex = 13;
            this.btnPPCDefault.Text = "Default";
            this.btnPPCDefault.UseVisualStyleBackColor = true;
            this.btnPPCDefault.Click += new System.EventHandler(this.btnPPCDefault_Click);
            // 
            // txtPPCPort
            // 
            this.txtPPCPort.Location = new System.Drawing.Point(207, 149);
            this.txtPPCPort.MaxLength = 12;
            this.txtPPCPort.Name = "txtPPCPort";
            this.txtPPCPort.Size = new System.Drawing.Size(492, 20);
            this.txtPPCPort.TabIndex = 12;
            // 
            // labelPPCPort
            // 
            this.labelPPCPort.AutoSize = true;
            this.labelPPCPort.Location = new System.Drawing.Point(51, 152);
            this.labelPPCPort.Name = "labelPPCPort";
            this.labelPPCPort.Size = new System.Drawing.Size(69, 13);
            this.labelPPCPort.TabIndex = 11;
            this.labelPPCPort.Text = "Port Number:";
            // 
            // txtPPCPassword
            // 
            this.txtPPCPassword.Location = new System.Drawing.Point(207, 69);
            this.txtPPCPassword.Name = "txtPPCPassword";
            this.txtPPCPassword.PasswordChar = '*';
            this.txtPPCPassword.ReadOnly = true;
            this.txtPPCPassword.Size = new System.Drawing.Size(211, 20);
            this.txtPPCPassword.TabIndex = 10;
            // 
            // labelPPCPassWord
            // 
            this.labelPPCPassWord.AutoSize = true;
            this.labelPPCPassWord.Location = new System.Drawing.Point(51, 72);
            this.labelPPCPassWord.Name = "labelPPCPassWord";
            this.labelPPCPassWord.Size = new System.Drawing.Size(152, 13);
            this.labelPPCPassWord.TabIndex = 8;
            this.labelPPCPassWord.Text = "PAYware PC Admin Password:";
            // 
            // txtPPCEndPoint
            // 
            this.txtPPCEndPoint.Location = new System.Drawing.Point(207, 109);
            this.txtPPCEndPoint.MaxLength = 24;
            this.txtPPCEndPoint.Name = "txtPPCEndPoint";
            this.txtPPCEndPoint.Size = new System.Drawing.Size(492, 20);
            this.txtPPCEndPoint.TabIndex = 6;
            // 
            // labelPPCEndPoint
            // 
            this.labelPPCEndPoint.AutoSize = true;
            this.labelPPCEndPoint.Location = new System.Drawing.Point(51, 112);
            this.labelPPCEndPoint.Name = "labelPPCEndPoint";
            this.labelPPCEndPoint.Size = new System.Drawing.Size(135, 13);
            this.labelPPCEndPoint.TabIndex = 5;
            this.labelPPCEndPoint.Text = "PAYwarePC Server Staion:";
            // 
            // btnPPCClose
            // 
            this.btnPPCClose.Location = new System.Drawing.Point(635, 444);
            this.btnPPCClose.Name = "btnPPCClose";
            this.btnPPCClose.Size = new System.Drawing.Size(75, 23);
            this.btnPPCClose.TabIndex = 4;
            this.btnPPCClose.Text = "Close";
            this.btnPPCClose.UseVisualStyleBackColor = true;
            this.btnPPCClose.Click += new System.EventHandler(this.btnPPCClose_Click);
            // 
            // btnPPCApply
            // 
            this.btnPPCApply.Location = new System.Drawing.Point(554, 444);
            this.btnPPCApply.Name = "btnPPCApply";
            this.btnPPCApply.Size = new System.Drawing.Size(75, 23);
            this.btnPPCApply.TabIndex = 3;
            this.btnPPCApply.Text = "Apply";
            this.btnPPCApply.UseVisualStyleBackColor = true;
            this.btnPPCApply.Click += new System.EventHandler(this.btnPPCApply_Click);
            // 
            // tabPageAbout
            // 
            this.tabPageAbout.BackColor = System.Drawing.SystemColors.Control;
            this.tabPageAbout.Controls.Add(this.btnAboutHelp);
            this.tabPageAbout.Controls.Add(this.btnAboutUpdate);
            this.tabPageAbout.Controls.Add(this.btnAboutSysInfo);
            this.tabPageAbout.Controls.Add(this.labelAboutCopyRight);
            this.tabPageAbout.Controls.Add(this.labelAboutApplication);
            this.tabPageAbout.Controls.Add(this.btnAboutClose);
            this.tabPageAbout.Controls.Add(this.listViewAbout);
            this.tabPageAbout.Location = new System.Drawing.Point(4, 22);
            this.tabPageAbout.Name = "tabPageAbout";
            this.tabPageAbout.Padding = new System.Windows.Forms.Padding(3);
            this.tabPageAbout.Size = new System.Drawing.Size(753, 495);
            this.tabPageAbout.TabIndex = 4;
            this.tabPageAbout.Text = "About MiviTia";
            // 
            // btnAboutHelp
            // 
            this.btnAboutHelp.Location = new System.Drawing.Point(612, 93);
            this.btnAboutHelp.Name = "btnAboutHelp";
            this.btnAboutHelp.Size = new System.Drawing.Size(135, 33);
            this.btnAboutHelp.TabIndex = 9;
            this.btnAboutHelp.Text = "Help";
            this.btnAboutHelp.UseVisualStyleBackColor = true;
            this.btnAboutHelp.Click += new System.EventHandler(this.btnAboutHelp_Click);
            // 
            // btnAboutUpdate
            // 
            this.btnAboutUpdate.Location = new System.Drawing.Point(612, 132);
            this.btnAboutUpdate.Name = "btnAboutUpdate";
            this.btnAboutUpdate.Size = new System.Drawing.Size(135, 33);
            this.btnAboutUpdate.TabIndex = 8;
            this.btnAboutUpdate.Text = "Check Update";
            this.btnAboutUpdate.UseVisualStyleBackColor = true;
            this.btnAboutUpdate.Click += new System.EventHandler(this.btnAboutUpdate_Click);
            // 
            // btnAboutSysInfo
            // 
            this.btnAboutSysInfo.Location = new System.Drawing.Point(612, 171);
            this.btnAboutSysInfo.Name = "btnAboutSysInfo";
            this.btnAboutSysInfo.Size = new System.Drawing.Size(135, 33);
            this.btnAboutSysInfo.TabIndex = 7;
            this.btnAboutSysInfo.Text = "System Info";
            this.btnAboutSysInfo.UseVisualStyleBackColor = true;
            this.btnAboutSysInfo.Click += new System.EventHandler(this.btnAboutSysInfo_Click);
            // 
            // labelAboutCopyRight
            // 
            this.labelAboutCopyRight.AutoSize = true;
            this.labelAboutCopyRight.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelAboutCopyRight.Location = new System.Drawing.Point(3, 329);
            this.labelAboutCopyRight.Name = "labelAboutCopyRight";
            this.labelAboutCopyRight.Size = new System.Drawing.Size(66, 15);
            this.labelAboutCopyRight.TabIndex = 5;
            this.labelAboutCopyRight.Text = "Copy Right";
            // 
            // labelAboutApplication
            // 
            this.labelAboutApplication.AutoSize = true;
            this.labelAboutApplication.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelAboutApplication.Location = new System.Drawing.Point(6, 18);
            this.labelAboutApplication.Name = "labelAboutApplication";
            this.labelAboutApplication.Size = new System.Drawing.Size(90, 15);
            this.labelAboutApplication.TabIndex = 4;
            this.labelAboutApplication.Text = "Application Info";
            // 
            // btnAboutClose
            // 
            this.btnAboutClose.Location = new System.Drawing.Point(612, 274);
            this.btnAboutClose.Name = "btnAboutClose";
            this.btnAboutClose.Size = new System.Drawing.Size(135, 33);
            this.btnAboutClose.TabIndex = 3;
            this.btnAboutClose.Text = "Close";
            this.btnAboutClose.UseVisualStyleBackColor = true;
            this.btnAboutClose.Click += new System.EventHandler(this.btnAboutClose_Click);
            // 
            // listViewAbout
            // 
            this.listViewAbout.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.TYPE,
            this.VALUE});
            this.listViewAbout.Location = new System.Drawing.Point(6, 93);
            this.listViewAbout.Name = "listViewAbout";
            this.listViewAbout.Size = new System.Drawing.Size(600, 214);
            this.listViewAbout.TabIndex = 2;
            this.listViewAbout.UseCompatibleStateImageBehavior = false;
            // 
            // TYPE
            // 
            this.TYPE.Text = "TYPE";
            this.TYPE.Width = 200;
            // 
            // VALUE
            // 
            this.VALUE.Text = "VALUE";
            this.VALUE.Width = 350;
            // 
            // FormEnvironment
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(787, 547);
            this.Controls.Add(this.tabControl);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FormEnvironment";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Environment Manager";
            this.Load += new System.EventHandler(this.FormEnvironment_Load);
            this.tabControl.ResumeLayout(false);
            this.tabPageGeneral.ResumeLayout(false);
            this.groupBoxGeneralSetup.ResumeLayout(false);
            this.groupBoxGeneralSetup.PerformLayout();
            this.tabPageStation.ResumeLayout(false);
            this.tabPageHeader.ResumeLayout(false);
            this.tabPageHeader.PerformLayout();
            this.groupBoxHeaderInstruction.ResumeLayout(false);
            this.groupBoxHeaderInstruction.PerformLayout();
            this.tabPagePAYware.ResumeLayout(false);
            this.tabPagePAYware.PerformLayout();
            this.tabPageAbout.ResumeLayout(false);
            this.tabPageAbout.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.TabControl tabControl;
        private System.Windows.Forms.TabPage tabPageStation;
        private System.Windows.Forms.Button btnStationClose;
        private System.Windows.Forms.ListView listViewStation;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.TabPage tabPageHeader;
        private System.Windows.Forms.Button btnHeaderExit;
        private System.Windows.Forms.GroupBox groupBoxHeaderInstruction;
        private System.Windows.Forms.TextBox txtHeaderInstruction;
        private System.Windows.Forms.Label labelFooter;
        private System.Windows.Forms.Label labelHeader;
        private System.Windows.Forms.Button btnHeaderCurrent;
        private System.Windows.Forms.Button btnHeaderClear;
        private System.Windows.Forms.TextBox txtFooterLine_6;
        private System.Windows.Forms.Label labelFooterLine_6;
        private System.Windows.Forms.TextBox txtFooterLine_5;
        private System.Windows.Forms.Label labelFooterLine_5;
        private System.Windows.Forms.TextBox txtFooterLine_4;
        private System.Windows.Forms.Label labelFooterLine_4;
        private System.Windows.Forms.TextBox txtFooterLine_3;
        private System.Windows.Forms.Label labelFooterLine_3;
        private System.Windows.Forms.TextBox txtFooterLine_2;
        private System.Windows.Forms.Label labelFooterLine_2;
        private System.Windows.Forms.TextBox txtFooterLine_1;
        private System.Windows.Forms.Label labelFoolterLine_1;
        private System.Windows.Forms.TextBox txtHeaderLine_6;
        private System.Windows.Forms.Label labelHeaderLine_6;
        private System.Windows.Forms.Button btnHeaderLogo;
        private System.Windows.Forms.TextBox txtHeaderLogo;
        private System.Windows.Forms.Label labelHeaderLogo;
        private System.Windows.Forms.Button btnHeaderApply;
        private System.Windows.Forms.TextBox txtHeaderLine_5;
        private System.Windows.Forms.Label labelHeaderLine_5;
        private System.Windows.Forms.TextBox txtHeaderLine_4;
        private System.Windows.Forms.Label labelHeaderLine_4;
        private System.Windows.Forms.TextBox txtHeaderLine_3;
        private System.Windows.Forms.Label labelHeaderLine_3;
        private System.Windows.Forms.Button btnHeaderPreview;
        private System.Windows.Forms.TextBox txtHeaderLine_2;
        private System.Windows.Forms.Label labelHeaderLine_2;
        private System.Windows.Forms.TextBox txtHeaderLine_1;
        private System.Windows.Forms.Label labelHeaderLine_1;
        private System.Windows.Forms.TabPage tabPageGeneral;
        private System.Windows.Forms.Button btnGeneralReason;
        private System.Windows.Forms.GroupBox groupBoxGeneralSetup;
        private System.Windows.Forms.TextBox txtGeneralZip;
        private System.Windows.Forms.Label labelGeneralZip;
        private System.Windows.Forms.CheckBox checkBoxAcceptCheck;
        private System.Windows.Forms.TextBox txtGeneralWebsite;
        private System.Windows.Forms.TextBox txtGeneralFax;
        private System.Windows.Forms.TextBox txtGeneralPhone;
        private System.Windows.Forms.TextBox txtGeneralState;
        private System.Windows.Forms.TextBox txtGeneralCity;
        private System.Windows.Forms.TextBox txtGeneralAddress;
        private System.Windows.Forms.TextBox txtGeneralCompanyName;
        private System.Windows.Forms.Button btnGeneralClear;
        private System.Windows.Forms.Label labelGeneralWebsite;
        private System.Windows.Forms.Label labelGeneralFax;
        private System.Windows.Forms.Label labelGeneralPhone;
        private System.Windows.Forms.Label labelGeneralState;
        private System.Windows.Forms.Label labelGeneralCity;
        private System.Windows.Forms.Label labelGeneralAddress;
        private System.Windows.Forms.Label labelGeneralCompanyName;
        private System.Windows.Forms.Label labelPercent1;
        private System.Windows.Forms.Label labelPercent;
        private System.Windows.Forms.TextBox txtGeneralMedicare;
        private System.Windows.Forms.TextBox txtGeneralSocial;
        private System.Windows.Forms.Button btnGeneralApply;
        private System.Windows.Forms.Label labelSocialRate;
        private System.Windows.Forms.Label labelMedicareRate;
        private System.Windows.Forms.Button btnGeneralEmployee;
        private System.Windows.Forms.Button btnGeneralExit;
        private System.Windows.Forms.Button btnGeneralItem;
        private System.Windows.Forms.Button btnGeneralDepartment;
        private System.Windows.Forms.TabPage tabPagePAYware;
        private System.Windows.Forms.Button btnPPCDefault;
        private System.Windows.Forms.TextBox txtPPCPort;
        private System.Windows.Forms.Label labelPPCPort;
        private System.Windows.Forms.TextBox txtPPCPassword;
        private System.Windows.Forms.Label labelPPCPassWord;
        private System.Windows.Forms.TextBox txtPPCEndPoint;
        private System.Windows.Forms.Label labelPPCEndPoint;
        private System.Windows.Forms.Button btnPPCClose;
        private System.Windows.Forms.Button btnPPCApply;
        private System.Windows.Forms.TabPage tabPageAbout;
        private System.Windows.Forms.Button btnAboutHelp;
        private System.Windows.Forms.Button btnAboutUpdate;
        private System.Windows.Forms.Button btnAboutSysInfo;
        private System.Windows.Forms.Label labelAboutCopyRight;
        private System.Windows.Forms.Label labelAboutApplication;
        private System.Windows.Forms.Button btnAboutClose;
        private System.Windows.Forms.ListView listViewAbout;
        private System.Windows.Forms.ColumnHeader TYPE;
        private System.Windows.Forms.ColumnHeader VALUE;
        private System.Windows.Forms.CheckBox checkBoxPriceInput;
        private System.Windows.Forms.Button btnFuelAccount;
        private System.Windows.Forms.CheckBox cBoxPPC;
        private System.Windows.Forms.CheckBox cBoxEbt;
        private System.Windows.Forms.CheckBox cBoxEbtCB;
        private System.Windows.Forms.Button btnChangePass;
        private System.Windows.Forms.CheckBox checkBoxReceiptOn;
        private System.Windows.Forms.TextBox txtCountCut;
        private System.Windows.Forms.Label lblCountCut;
        private System.Windows.Forms.TextBox txtGeneralEmail;
        private System.Windows.Forms.Label lblemail;
        private System.Windows.Forms.Button btnGeneralMailTest;
        private System.Windows.Forms.TextBox txtGeneralPassword;
        private System.Windows.Forms.Label lblpassword;
        private System.Windows.Forms.Button btnGeneralMessage;
        private System.Windows.Forms.Label labelMinGallon;
        private System.Windows.Forms.TextBox txtGeneralMinCallon;
        private System.Windows.Forms.TextBox txtGeneralCashDc;
        private System.Windows.Forms.Label labelCashDc;
        private System.Windows.Forms.Button btnGeneralFuelPrice;
        private System.Windows.Forms.TextBox txtGeneralTxFeeCredit;
        private System.Windows.Forms.Label labelTxFeeCredit;
        private System.Windows.Forms.TextBox txtDbStationLocation;
        private System.Windows.Forms.Button btnDBTest;
        private System.Windows.Forms.Label lblDbStation;
        private System.Windows.Forms.Button btnTransfer;
        private System.Windows.Forms.Button btnShowPassword;
        private System.Windows.Forms.Button btnDisablePPC;
        private System.Windows.Forms.Button btnEnablePPC;
        private System.Windows.Forms.Button btnForceSettle;
        private System.Windows.Forms.Label labelTxRateDebit;
        private System.Windows.Forms.Label labelTxRateCredit;
        private System.Windows.Forms.Label labelTxFeeDebit;
        private System.Windows.Forms.TextBox txtGeneralTxRateDebit;
        private System.Windows.Forms.TextBox txtGeneralTxFeeDebit;
        private System.Windows.Forms.TextBox txtGeneralTxRateCredit;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox txtGeneralAtmFee2;
        private System.Windows.Forms.TextBox txtGeneralAtmFee1;
        private System.Windows.Forms.Label labelAtmFee2;
        private System.Windows.Forms.Label labelAtm1;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtGeneralCkCashRate;
        private System.Windows.Forms.TextBox txtGeneralCkCashFee;
        private System.Windows.Forms.Label labelCkCashRate;
        private System.Windows.Forms.Label labelCkCashAmount;
        private System.Windows.Forms.ComboBox comboBoxUnit;
        private System.Windows.Forms.Label labelGeneralWeight;
        private System.Windows.Forms.Button btnGiftCard;
    }
}

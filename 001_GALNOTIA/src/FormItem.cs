/*
 * A borderless Windows Forms screen for keeping the item rows of one department at a time. On
 * load, the department list fills two combo boxes. Picking a department reloads its items into the
 * list view and enables the fields that department uses. Picking a row copies its columns into the
 * text boxes and into the form-level SQL fragment fields. Insert, Update and Delete build SQL text
 * from the boxes, pass it to DBClass and then refill the list. Text-changed handlers check numeric
 * input and derive unit cost, margin and margin rate, and the "Send to" combo moves the selected
 * items to another department.
 */
using System;
using System.Windows.Forms;
using System.Data;
using MiviTia_Installer;

namespace GALNOTIA
{
    public class FormItem : Form
    {
        /// <summary>
        /// Set once in FormItem_Load from ClassUtility.CheckConnection. When true, each successful
        /// insert is followed by InsertToCxpPool.
        /// </summary>
        private bool remoteConnection = false;

        private System.Data.SqlClient.SqlConnection con = new System.Data.SqlClient.SqlConnection();
        /// <summary>
        /// Both arrays come from an unfiltered Select, so they keep the order the list and combos
        /// were filled in. listViewItem_SelectedIndexChanged relies on this when it reads
        /// foundItem[index], and btnPrint_Click relies on it when it reads foundDpmt[i].
        /// </summary>
        private DataRow[] foundDpmt, foundItem;
        /// <summary>
        /// Number and name of the department whose items are listed. LoadData and updateListBox set
        /// them, and printing and the department transfer read them.
        /// </summary>
        private byte dpmtNum;
        private string dpmtName;
        /// <summary>
        /// Each load replaces these with the DataSet returned by DBClass, and only Tables[0] is
        /// read.
        /// </summary>
        private DataSet dsDpmt = new DataSet(), dsItem = new DataSet();
        private DataTable dt = new DataTable();
        private ListViewItem[] items;
        /// <summary>
        /// The selected list row, or null when none is selected. Its Text is the item ID used in
        /// the WHERE clauses of UpdateRow, DeleteRow and the update-mode duplicate checks.
        /// </summary>
        private ListViewItem item;
        /// <summary>
        /// Holds the last text taken from a keyboard or number pad dialog.
        /// </summary>
        private String value;
        /// <summary>
        /// SQL literal fragments that InsertRow and UpdateRow build and that InsertToCxpPool reuses
        /// after InsertRow has set them. Row selection overwrites them with raw column text.
        /// </summary>
        private string NAME, PRICE, PRICE2FOR, COST, BARCODE, CASECODE, COUNT, CASECOUNT;
        private string dupeItemName;
        /// <summary>
        /// One shared buffer for SQL text, overwritten by each query before it runs.
        /// </summary>
        private string myString;
        /// <summary>
        /// Position of the last selected row. updateListBox uses it to scroll back to that row, and
        /// a department change resets it to 0.
        /// </summary>
        private int index;
        /// <summary>
        /// Holds answers from the delete confirmation and the print prompt.
        /// </summary>
        private DialogResult result;

        #region ======== NET FORM based Codes ==========

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private Panel panelMain;
        private Label labelDpmt;
        private ComboBox cBoxDpmt;
        private TextBox txtName;
        private Label labelItemName;
        private TextBox txtPrice;
        private Label labelBarCode;
        private Label labelPrice;
        private TextBox txtBarCode;
        private Button btnPrint;
        private Button btnDelete;
        private Button btnUpdate;
        private Button btnInsert;
        private Button btnClear;
        private Button btnClose;
        private TextBox txtCount;
        private Label labelCount;
        private TextBox txtCaseCode;
        private Label lblBoxCode;
        private TextBox txtCaseCount;
        private Label lblCaseCount;
        private TextBox txtCost;
        private Label lblCost;
        private TextBox txtMargin;
        private Label lblMargin;
        private TextBox txtRate;
        private Label lblRate;
        private ListView listViewItem;
        private ColumnHeader columnHeader1;
        private ColumnHeader columnHeader2;
        private ColumnHeader columnHeader3;
        private ColumnHeader columnHeader4;
        private Button btnCaseCount;
        private Button btnPrice;
        private Button btnName;
        private Button btnCount;
        private ComboBox cBoxOtherDpmt;
        private Label lblOtherDpmt;
        private Button btn2ForPrice;
        private TextBox txtPrice2For;
        private Label lbl2For;
        private ColumnHeader columnHeader5;
        private Button btnCaseCost;
        private TextBox txtCaseCost;
        private Label lblCaseCost;

        /// <summary>
        /// Only builds the controls. Department and item data are loaded later by the Load event.
        /// </summary>
        public FormItem()
        {
            InitializeComponent();
        }


        /// <summary>
        /// Designer layout and event wiring. txtBarCode and txtCaseCode are Multiline, so the Enter
        /// key that ends a scan stays in the text as "\r\n". Their TextChanged handlers use that to
        /// strip it and move focus. txtCost, txtMargin and txtRate are read-only and are filled
        /// only by code.
        /// </summary>
        private void InitializeComponent()
        {
            this.panelMain = new System.Windows.Forms.Panel();
            this.btnCaseCost = new System.Windows.Forms.Button();
            this.txtCaseCost = new System.Windows.Forms.TextBox();
            this.lblCaseCost = new System.Windows.Forms.Label();
            this.btn2ForPrice = new System.Windows.Forms.Button();
            this.txtPrice2For = new System.Windows.Forms.TextBox();
            this.lbl2For = new System.Windows.Forms.Label();
            this.cBoxOtherDpmt = new System.Windows.Forms.ComboBox();
            this.lblOtherDpmt = new System.Windows.Forms.Label();
            this.btnCount = new System.Windows.Forms.Button();
            this.btnCaseCount = new System.Windows.Forms.Button();
            this.btnPrice = new System.Windows.Forms.Button();
            this.btnName = new System.Windows.Forms.Button();
            this.listViewItem = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader5 = new System.Windows.Forms.ColumnHeader();
            this.txtRate = new System.Windows.Forms.TextBox();
            this.lblRate = new System.Windows.Forms.Label();
            this.txtMargin = new System.Windows.Forms.TextBox();
            this.lblMargin = new System.Windows.Forms.Label();
            this.txtCost = new System.Windows.Forms.TextBox();
            this.lblCost = new System.Windows.Forms.Label();
            this.txtCaseCount = new System.Windows.Forms.TextBox();
            this.lblCaseCount = new System.Windows.Forms.Label();
            this.txtCaseCode = new System.Windows.Forms.TextBox();
            this.lblBoxCode = new System.Windows.Forms.Label();
            this.txtCount = new System.Windows.Forms.TextBox();
            this.labelCount = new System.Windows.Forms.Label();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.btnUpdate = new System.Windows.Forms.Button();
            this.btnInsert = new System.Windows.Forms.Button();
            this.btnClear = new System.Windows.Forms.Button();
            this.txtBarCode = new System.Windows.Forms.TextBox();
            this.txtPrice = new System.Windows.Forms.TextBox();
            this.labelBarCode = new System.Windows.Forms.Label();
            this.labelPrice = new System.Windows.Forms.Label();
            this.txtName = new System.Windows.Forms.TextBox();
            this.labelItemName = new System.Windows.Forms.Label();
            this.labelDpmt = new System.Windows.Forms.Label();
            this.cBoxDpmt = new System.Windows.Forms.ComboBox();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.btnCaseCost);
            this.panelMain.Controls.Add(this.txtCaseCost);
            this.panelMain.Controls.Add(this.lblCaseCost);
            this.panelMain.Controls.Add(this.btn2ForPrice);
            this.panelMain.Controls.Add(this.txtPrice2For);
            this.panelMain.Controls.Add(this.lbl2For);
            this.panelMain.Controls.Add(this.cBoxOtherDpmt);
            this.panelMain.Controls.Add(this.lblOtherDpmt);
            this.panelMain.Controls.Add(this.btnCount);
            this.panelMain.Controls.Add(this.btnCaseCount);
            this.panelMain.Controls.Add(this.btnPrice);
            this.panelMain.Controls.Add(this.btnName);
            this.panelMain.Controls.Add(this.listViewItem);
            this.panelMain.Controls.Add(this.txtRate);
            this.panelMain.Controls.Add(this.lblRate);
            this.panelMain.Controls.Add(this.txtMargin);
            this.panelMain.Controls.Add(this.lblMargin);
            this.panelMain.Controls.Add(this.txtCost);
            this.panelMain.Controls.Add(this.lblCost);
            this.panelMain.Controls.Add(this.txtCaseCount);
            this.panelMain.Controls.Add(this.lblCaseCount);
            this.panelMain.Controls.Add(this.txtCaseCode);
            this.panelMain.Controls.Add(this.lblBoxCode);
            this.panelMain.Controls.Add(this.txtCount);
            this.panelMain.Controls.Add(this.labelCount);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.btnPrint);
            this.panelMain.Controls.Add(this.btnDelete);
            this.panelMain.Controls.Add(this.btnUpdate);
            this.panelMain.Controls.Add(this.btnInsert);
            this.panelMain.Controls.Add(this.btnClear);
            this.panelMain.Controls.Add(this.txtBarCode);
            this.panelMain.Controls.Add(this.txtPrice);
            this.panelMain.Controls.Add(this.labelBarCode);
            this.panelMain.Controls.Add(this.labelPrice);
            this.panelMain.Controls.Add(this.txtName);
            this.panelMain.Controls.Add(this.labelItemName);
            this.panelMain.Controls.Add(this.labelDpmt);
            this.panelMain.Controls.Add(this.cBoxDpmt);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(890, 600);
            this.panelMain.TabIndex = 0;
            // 
            // btnCaseCost
            // 
            this.btnCaseCost.Location = new System.Drawing.Point(642, 86);
            this.btnCaseCost.Name = "btnCaseCost";
            this.btnCaseCost.Size = new System.Drawing.Size(40, 23);
            this.btnCaseCost.TabIndex = 49;
            this.btnCaseCost.TabStop = false;
            this.btnCaseCost.Text = "..";
            this.btnCaseCost.UseVisualStyleBackColor = true;
            this.btnCaseCost.Click += new System.EventHandler(this.btnCaseCost_Click);
            // 
            // txtCaseCost
            // 
            this.txtCaseCost.BackColor = System.Drawing.SystemColors.Window;
            this.txtCaseCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCaseCost.Location = new System.Drawing.Point(576, 86);
            this.txtCaseCost.MaxLength = 9;
            this.txtCaseCost.Name = "txtCaseCost";
            this.txtCaseCost.Size = new System.Drawing.Size(60, 23);
            this.txtCaseCost.TabIndex = 1;
            this.txtCaseCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCaseCost.TextChanged += new System.EventHandler(this.txtCaseCost_TextChanged);
            // 
            // lblCaseCost
            // 
            this.lblCaseCost.AutoSize = true;
            this.lblCaseCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCaseCost.Location = new System.Drawing.Point(484, 92);
            this.lblCaseCost.Name = "lblCaseCost";
            this.lblCaseCost.Size = new System.Drawing.Size(81, 17);
            this.lblCaseCost.TabIndex = 48;
            this.lblCaseCost.Text = "Case Cost:*";
            // 
            // btn2ForPrice
            // 
            this.btn2ForPrice.Location = new System.Drawing.Point(642, 145);
            this.btn2ForPrice.Name = "btn2ForPrice";
            this.btn2ForPrice.Size = new System.Drawing.Size(40, 23);
            this.btn2ForPrice.TabIndex = 46;
            this.btn2ForPrice.TabStop = false;
            this.btn2ForPrice.Text = "..";
            this.btn2ForPrice.UseVisualStyleBackColor = true;
            this.btn2ForPrice.Click += new System.EventHandler(this.btn2ForPrice_Click);
            // 
            // txtPrice2For
            // 
            this.txtPrice2For.BackColor = System.Drawing.SystemColors.Window;
            this.txtPrice2For.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPrice2For.Location = new System.Drawing.Point(576, 145);
            this.txtPrice2For.MaxLength = 8;
            this.txtPrice2For.Name = "txtPrice2For";
            this.txtPrice2For.Size = new System.Drawing.Size(60, 23);
            this.txtPrice2For.TabIndex = 4;
            this.txtPrice2For.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtPrice2For.TextChanged += new System.EventHandler(this.txtPrice2For_TextChanged);
            // 
            // lbl2For
            // 
            this.lbl2For.AutoSize = true;
            this.lbl2For.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbl2For.Location = new System.Drawing.Point(484, 151);
            this.lbl2For.Name = "lbl2For";
            this.lbl2For.Size = new System.Drawing.Size(81, 17);
            this.lbl2For.TabIndex = 44;
            this.lbl2For.Text = "2 For Price:";
            // 
            // cBoxOtherDpmt
            // 
            this.cBoxOtherDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxOtherDpmt.FormattingEnabled = true;
            this.cBoxOtherDpmt.Location = new System.Drawing.Point(576, 448);
            this.cBoxOtherDpmt.Name = "cBoxOtherDpmt";
            this.cBoxOtherDpmt.Size = new System.Drawing.Size(225, 28);
            this.cBoxOtherDpmt.TabIndex = 43;
            this.cBoxOtherDpmt.TabStop = false;
            this.cBoxOtherDpmt.SelectedIndexChanged += new System.EventHandler(this.cBoxOtherDpmt_SelectedIndexChanged);
            // 
            // lblOtherDpmt
            // 
            this.lblOtherDpmt.AutoSize = true;
            this.lblOtherDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblOtherDpmt.Location = new System.Drawing.Point(484, 462);
            this.lblOtherDpmt.Name = "lblOtherDpmt";
            this.lblOtherDpmt.Size = new System.Drawing.Size(61, 17);
            this.lblOtherDpmt.TabIndex = 42;
            this.lblOtherDpmt.Text = "Send to:";
            // 
            // btnCount
            // 
            this.btnCount.Location = new System.Drawing.Point(847, 145);
            this.btnCount.Name = "btnCount";
            this.btnCount.Size = new System.Drawing.Size(40, 23);
            this.btnCount.TabIndex = 38;
            this.btnCount.TabStop = false;
            this.btnCount.Text = "..";
            this.btnCount.UseVisualStyleBackColor = true;
            this.btnCount.Click += new System.EventHandler(this.btnCount_Click);
            // 
            // btnCaseCount
            // 
            this.btnCaseCount.Location = new System.Drawing.Point(847, 86);
            this.btnCaseCount.Name = "btnCaseCount";
            this.btnCaseCount.Size = new System.Drawing.Size(40, 23);
            this.btnCaseCount.TabIndex = 37;
            this.btnCaseCount.TabStop = false;
            this.btnCaseCount.Text = "..";
            this.btnCaseCount.UseVisualStyleBackColor = true;
            this.btnCaseCount.Click += new System.EventHandler(this.btnCaseCount_Click);
            // 
            // btnPrice
            // 
            this.btnPrice.Location = new System.Drawing.Point(642, 116);
            this.btnPrice.Name = "btnPrice";
            this.btnPrice.Size = new System.Drawing.Size(40, 23);
            this.btnPrice.TabIndex = 36;
            this.btnPrice.TabStop = false;
            this.btnPrice.Text = "..";
            this.btnPrice.UseVisualStyleBackColor = true;
            this.btnPrice.Click += new System.EventHandler(this.btnPrice_Click);
            // 
            // btnName
            // 
            this.btnName.Location = new System.Drawing.Point(784, 39);
            this.btnName.Name = "btnName";
            this.btnName.Size = new System.Drawing.Size(40, 23);
            this.btnName.TabIndex = 34;
            this.btnName.TabStop = false;
            this.btnName.Text = "..";
            this.btnName.UseVisualStyleBackColor = true;
            this.btnName.Click += new System.EventHandler(this.btnName_Click);
            // 
            // listViewItem
            // 
            this.listViewItem.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3,
            this.columnHeader4,
            this.columnHeader5});
            this.listViewItem.Location = new System.Drawing.Point(3, 3);
            this.listViewItem.Name = "listViewItem";
            this.listViewItem.Size = new System.Drawing.Size(475, 592);
            this.listViewItem.TabIndex = 0;
            this.listViewItem.TabStop = false;
            this.listViewItem.UseCompatibleStateImageBehavior = false;
            this.listViewItem.SelectedIndexChanged += new System.EventHandler(this.listViewItem_SelectedIndexChanged);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "ID";
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "NAME";
            this.columnHeader2.Width = 160;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "PRICE";
            this.columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "2 FOR";
            this.columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // columnHeader5
            // 
            this.columnHeader5.Text = "MARGIN(%)";
            this.columnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader5.Width = 80;
            // 
            // txtRate
            // 
            this.txtRate.BackColor = System.Drawing.SystemColors.Window;
            this.txtRate.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtRate.Location = new System.Drawing.Point(753, 331);
            this.txtRate.MaxLength = 8;
            this.txtRate.Name = "txtRate";
            this.txtRate.ReadOnly = true;
            this.txtRate.Size = new System.Drawing.Size(58, 23);
            this.txtRate.TabIndex = 32;
            this.txtRate.TabStop = false;
            this.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // lblRate
            // 
            this.lblRate.AutoSize = true;
            this.lblRate.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblRate.Location = new System.Drawing.Point(661, 337);
            this.lblRate.Name = "lblRate";
            this.lblRate.Size = new System.Drawing.Size(89, 17);
            this.lblRate.TabIndex = 31;
            this.lblRate.Text = "Margin Rate:";
            // 
            // txtMargin
            // 
            this.txtMargin.BackColor = System.Drawing.SystemColors.Window;
            this.txtMargin.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtMargin.Location = new System.Drawing.Point(576, 331);
            this.txtMargin.MaxLength = 8;
            this.txtMargin.Name = "txtMargin";
            this.txtMargin.ReadOnly = true;
            this.txtMargin.Size = new System.Drawing.Size(60, 23);
            this.txtMargin.TabIndex = 30;
            this.txtMargin.TabStop = false;
            this.txtMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // lblMargin
            // 
            this.lblMargin.AutoSize = true;
            this.lblMargin.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMargin.Location = new System.Drawing.Point(484, 337);
            this.lblMargin.Name = "lblMargin";
            this.lblMargin.Size = new System.Drawing.Size(55, 17);
            this.lblMargin.TabIndex = 29;
            this.lblMargin.Text = "Margin:";
            // 
            // txtCost
            // 
            this.txtCost.BackColor = System.Drawing.SystemColors.Window;
            this.txtCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCost.Location = new System.Drawing.Point(779, 116);
            this.txtCost.MaxLength = 8;
            this.txtCost.Name = "txtCost";
            this.txtCost.ReadOnly = true;
            this.txtCost.Size = new System.Drawing.Size(58, 23);
            this.txtCost.TabIndex = 1;
            this.txtCost.TabStop = false;
            this.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // lblCost
            // 
            this.lblCost.AutoSize = true;
            this.lblCost.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCost.Location = new System.Drawing.Point(733, 122);
            this.lblCost.Name = "lblCost";
            this.lblCost.Size = new System.Drawing.Size(40, 17);
            this.lblCost.TabIndex = 26;
            this.lblCost.Text = "Cost:";
            // 
            // txtCaseCount
            // 
            this.txtCaseCount.BackColor = System.Drawing.SystemColors.Window;
            this.txtCaseCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCaseCount.Location = new System.Drawing.Point(779, 86);
            this.txtCaseCount.MaxLength = 4;
            this.txtCaseCount.Name = "txtCaseCount";
            this.txtCaseCount.Size = new System.Drawing.Size(58, 23);
            this.txtCaseCount.TabIndex = 2;
            this.txtCaseCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCaseCount.TextChanged += new System.EventHandler(this.txtCaseCount_TextChanged);
            // 
            // lblCaseCount
            // 
            this.lblCaseCount.AutoSize = true;
            this.lblCaseCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCaseCount.Location = new System.Drawing.Point(688, 92);
            this.lblCaseCount.Name = "lblCaseCount";
            this.lblCaseCount.Size = new System.Drawing.Size(90, 17);
            this.lblCaseCount.TabIndex = 23;
            this.lblCaseCount.Text = "Case Count:*";
            // 
            // txtCaseCode
            // 
            this.txtCaseCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCaseCode.Location = new System.Drawing.Point(576, 239);
            this.txtCaseCode.MaxLength = 20;
            this.txtCaseCode.Multiline = true;
            this.txtCaseCode.Name = "txtCaseCode";
            this.txtCaseCode.Size = new System.Drawing.Size(179, 23);
            this.txtCaseCode.TabIndex = 6;
            this.txtCaseCode.TextChanged += new System.EventHandler(this.txtCaseCode_TextChanged);
            // 
            // lblBoxCode
            // 
            this.lblBoxCode.AutoSize = true;
            this.lblBoxCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBoxCode.Location = new System.Drawing.Point(484, 245);
            this.lblBoxCode.Name = "lblBoxCode";
            this.lblBoxCode.Size = new System.Drawing.Size(81, 17);
            this.lblBoxCode.TabIndex = 21;
            this.lblBoxCode.Text = "Case Code:";
            // 
            // txtCount
            // 
            this.txtCount.BackColor = System.Drawing.SystemColors.Window;
            this.txtCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCount.Location = new System.Drawing.Point(779, 145);
            this.txtCount.MaxLength = 9;
            this.txtCount.Name = "txtCount";
            this.txtCount.Size = new System.Drawing.Size(58, 23);
            this.txtCount.TabIndex = 4;
            this.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCount.TextChanged += new System.EventHandler(this.txtCount_TextChanged);
            // 
            // labelCount
            // 
            this.labelCount.AutoSize = true;
            this.labelCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelCount.Location = new System.Drawing.Point(724, 151);
            this.labelCount.Name = "labelCount";
            this.labelCount.Size = new System.Drawing.Size(49, 17);
            this.labelCount.TabIndex = 17;
            this.labelCount.Text = "Count:";
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(738, 547);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(90, 50);
            this.btnClose.TabIndex = 16;
            this.btnClose.TabStop = false;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(738, 491);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(90, 50);
            this.btnPrint.TabIndex = 15;
            this.btnPrint.TabStop = false;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnDelete.Location = new System.Drawing.Point(642, 547);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(90, 50);
            this.btnDelete.TabIndex = 14;
            this.btnDelete.TabStop = false;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnUpdate.Location = new System.Drawing.Point(483, 547);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(153, 50);
            this.btnUpdate.TabIndex = 8;
            this.btnUpdate.TabStop = false;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnInsert
            // 
            this.btnInsert.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnInsert.Location = new System.Drawing.Point(483, 491);
            this.btnInsert.Name = "btnInsert";
            this.btnInsert.Size = new System.Drawing.Size(153, 50);
            this.btnInsert.TabIndex = 7;
            this.btnInsert.Text = "Insert";
            this.btnInsert.UseVisualStyleBackColor = true;
            this.btnInsert.Click += new System.EventHandler(this.btnInsert_Click);
            // 
            // btnClear
            // 
            this.btnClear.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClear.Location = new System.Drawing.Point(642, 491);
            this.btnClear.Name = "btnClear";
            this.btnClear.Size = new System.Drawing.Size(90, 50);
            this.btnClear.TabIndex = 9;
            this.btnClear.TabStop = false;
            this.btnClear.Text = "Clear";
            this.btnClear.UseVisualStyleBackColor = true;
            this.btnClear.Click += new System.EventHandler(this.btnClear_Click);
            // 
            // txtBarCode
            // 
            this.txtBarCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBarCode.Location = new System.Drawing.Point(576, 210);
            this.txtBarCode.MaxLength = 20;
            this.txtBarCode.Multiline = true;
            this.txtBarCode.Name = "txtBarCode";
            this.txtBarCode.Size = new System.Drawing.Size(179, 23);
            this.txtBarCode.TabIndex = 5;
            this.txtBarCode.TextChanged += new System.EventHandler(this.txtBarCode_TextChanged);
            // 
            // txtPrice
            // 
            this.txtPrice.BackColor = System.Drawing.SystemColors.Window;
            this.txtPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPrice.Location = new System.Drawing.Point(576, 116);
            this.txtPrice.MaxLength = 8;
            this.txtPrice.Name = "txtPrice";
            this.txtPrice.Size = new System.Drawing.Size(60, 23);
            this.txtPrice.TabIndex = 3;
            this.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtPrice.TextChanged += new System.EventHandler(this.txtPrice_TextChanged);
            // 
            // labelBarCode
            // 
            this.labelBarCode.AutoSize = true;
            this.labelBarCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelBarCode.Location = new System.Drawing.Point(484, 216);
            this.labelBarCode.Name = "labelBarCode";
            this.labelBarCode.Size = new System.Drawing.Size(71, 17);
            this.labelBarCode.TabIndex = 7;
            this.labelBarCode.Text = "Bar Code:";
            // 
            // labelPrice
            // 
            this.labelPrice.AutoSize = true;
            this.labelPrice.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelPrice.Location = new System.Drawing.Point(484, 122);
            this.labelPrice.Name = "labelPrice";
            this.labelPrice.Size = new System.Drawing.Size(49, 17);
            this.labelPrice.TabIndex = 5;
            this.labelPrice.Text = "Price:*";
            // 
            // txtName
            // 
            this.txtName.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtName.Location = new System.Drawing.Point(576, 39);
            this.txtName.MaxLength = 30;
            this.txtName.Name = "txtName";
            this.txtName.Size = new System.Drawing.Size(202, 23);
            this.txtName.TabIndex = 0;
            // 
            // labelItemName
            // 
            this.labelItemName.AutoSize = true;
            this.labelItemName.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelItemName.Location = new System.Drawing.Point(484, 45);
            this.labelItemName.Name = "labelItemName";
            this.labelItemName.Size = new System.Drawing.Size(84, 17);
            this.labelItemName.TabIndex = 3;
            this.labelItemName.Text = "Item Name:*";
            // 
            // labelDpmt
            // 
            this.labelDpmt.AutoSize = true;
            this.labelDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelDpmt.Location = new System.Drawing.Point(484, 16);
            this.labelDpmt.Name = "labelDpmt";
            this.labelDpmt.Size = new System.Drawing.Size(86, 17);
            this.labelDpmt.TabIndex = 2;
            this.labelDpmt.Text = "Department:";
            // 
            // cBoxDpmt
            // 
            this.cBoxDpmt.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular,
               System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cBoxDpmt.FormattingEnabled = true;
            this.cBoxDpmt.Location = new System.Drawing.Point(576, 5);
            this.cBoxDpmt.Name = "cBoxDpmt";
            this.cBoxDpmt.Size = new System.Drawing.Size(202, 28);
            this.cBoxDpmt.TabIndex = 0;
            this.cBoxDpmt.TabStop = false;
            this.cBoxDpmt.SelectedIndexChanged += new System.EventHandler(this.cBoxDpmt_SelectedIndexChanged);
            // 
            // FormItem
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(914, 624);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormItem";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Item Manager";
            this.Load += new System.EventHandler(this.FormItem_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }
        /// <summary>
        /// Disposes the designer component container, if any, before the base form cleanup.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #endregion

        #region ======== CODES =========

        /// <summary>
        /// Blocks input and shows a wait cursor while the connection check runs, then loads
        /// departments. remoteConnection is therefore settled before any insert can happen.
        /// </summary>
        private void FormItem_Load(object sender, EventArgs e)
        {
            this.Enabled = false;
            this.Cursor = Cursors.WaitCursor;

            if (ClassUtility.CheckConnection())
                remoteConnection = true;

            this.Enabled = true;
            this.Cursor = Cursors.Default;

            // Filling the department combo selects its first entry, which fires
            // cBoxDpmt_SelectedIndexChanged and so performs the first item load.
            loadDepartmentData();
        }

        /// <summary>
        /// Adds every department name to both combo boxes in DPMTNAME order and selects the first
        /// of each. With an empty table, the combos stay empty and no items load.
        /// </summary>
        private void loadDepartmentData()
        {
            myString = "SELECT * FROM tblDEPARTMENT ORDER BY DPMTNAME";
            dsDpmt = DBClass.GetDataSet(myString);

            dt = dsDpmt.Tables[0];
            foundDpmt = dt.Select();

            if (foundDpmt.Length > 0)
            {
                for (int i = 0; i < foundDpmt.Length; i++)
                {
                    cBoxDpmt.Items.Add(foundDpmt[i]["DPMTNAME"].ToString());
                    cBoxOtherDpmt.Items.Add(foundDpmt[i]["DPMTNAME"].ToString());
                }
                // This assignment fires the item load. The next line fires
                // cBoxOtherDpmt_SelectedIndexChanged, which does nothing because no list rows are
                // selected yet.
                cBoxDpmt.SelectedIndex = 0;
                cBoxOtherDpmt.SelectedIndex = 0;
            }
        }

        private void cBoxDpmt_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Resetting index makes the refreshed list scroll to its top rather than to a row of
            // the previous department.
            index = 0;
            LoadData();
        }

        /// <summary>
        /// Clears the boxes, resolves the department number and name from the combo text, forgets
        /// the selection, and refills the list. Then it sets which fields accept input based on the
        /// department name. The transfer handler also calls this to reload after moving items.
        /// </summary>
        private void LoadData()
        {
            ClearAll();

            dpmtNum = DBClass.getDPMTNUM(cBoxDpmt.Text);
            dpmtName = DBClass.GetDpmtName(dpmtNum);
            item = null;
            updateListBox();

            // The match is on exact, case-sensitive text. Any name not listed here falls to
            // SetWhenNormal.
            switch (cBoxDpmt.Text)
            {
                case "FUEL":
                    SetWhenFuel();
                    break;
                case "SCRATCH":
                    SetWhenScratch();
                    break;
                case "ON LINE":
                    SetOnLine();
                    break;
                case "WINNING":
                    SetWinning();
                    break;
                case "POUND":
                    SetPerPound();
                    break;
                case "POUND EBT":
                    SetPerPound();
                    break;
                default:
                    SetWhenNormal();
                    break;
            }
        }

        /// <summary>
        /// Only shows a notice. The Enabled state of the boxes is left as the previously shown
        /// department set it.
        /// </summary>
        private void SetPerPound()
        {
            MessageBox.Show("POUND department seletected. Insert per pound price for [price].",
                "Item Manager", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Fuel, on-line and winning departments allow only name and price.
        /// </summary>
        private void SetWhenFuel()
        {
            txtName.Enabled = true; txtPrice.Enabled = true; txtPrice2For.Enabled = false; txtBarCode.Enabled = false;
            txtCaseCode.Enabled = false; txtCaseCount.Enabled = false; txtCount.Enabled = false;
        }
        /// <summary>
        /// Scratch leaves case code disabled because InsertRow and UpdateRow write the barcode into
        /// the case code column for SCRATCH.
        /// </summary>
        private void SetWhenScratch()
        {
            txtName.Enabled = true; txtPrice.Enabled = true; txtPrice2For.Enabled = false; txtBarCode.Enabled = true;
            txtCaseCode.Enabled = false; txtCaseCount.Enabled = true; txtCount.Enabled = true;
        }
        private void SetOnLine()
        {
            txtName.Enabled = true; txtPrice.Enabled = true; txtPrice2For.Enabled = false; txtBarCode.Enabled = false;
            txtCaseCode.Enabled = false; txtCaseCount.Enabled = false; txtCount.Enabled = false;
        }
        private void SetWinning()
        {
            txtName.Enabled = true; txtPrice.Enabled = true; txtPrice2For.Enabled = false; txtBarCode.Enabled = false;
            txtCaseCode.Enabled = false; txtCaseCount.Enabled = false; txtCount.Enabled = false;
        }
        /// <summary>
        /// Every editable box is enabled. The read-only cost box and the case cost box are not
        /// touched by any of these setters.
        /// </summary>
        private void SetWhenNormal()
        {
            txtName.Enabled = true; txtPrice.Enabled = true; txtPrice2For.Enabled = true; txtBarCode.Enabled = true;
            txtCaseCode.Enabled = true; txtCaseCount.Enabled = true; txtCount.Enabled = true;
        }

        /// <summary>
        /// Resolves the department from the combo's selected entry, reloads its items, and rebuilds
        /// the list. Each row shows ID, NAME, PRICE, FORPRICE and a margin rate. It needs a
        /// selected department, since a SelectedIndex of -1 would fail the Items lookup.
        /// </summary>
        private void updateListBox()
        {
            int dpmtIndex = cBoxDpmt.SelectedIndex;
            string dpmtItem = cBoxDpmt.Items[dpmtIndex].ToString();

            dpmtNum = DBClass.getDPMTNUM(dpmtItem);

            dsItem = DBClass.getItems(dpmtNum);
            dt = dsItem.Tables[0];
            foundItem = dt.Select();

            listViewItem.Items.Clear();
            listViewItem.View = View.Details;
            listViewItem.LabelEdit = false;
            listViewItem.AllowColumnReorder = false;
            listViewItem.FullRowSelect = true;
            listViewItem.GridLines = true;

            items = new ListViewItem[foundItem.Length];

            for (int listNum = 0; listNum < foundItem.Length; listNum++)
            {
                // The row's Text is the ID, which later becomes the WHERE value in update, delete
                // and transfer statements.
                items[listNum] = new ListViewItem(foundItem[listNum]["ID"].ToString());
                items[listNum].SubItems.Add(foundItem[listNum]["NAME"].ToString());
                items[listNum].SubItems.Add(foundItem[listNum]["PRICE"].ToString());
                items[listNum].SubItems.Add(foundItem[listNum]["FORPRICE"].ToString());
                // The rate is (PRICE - COST) / PRICE in percent format: price 2.00 and cost 1.50
                // give 0.25, shown as 25.00 %. A zero price shows an empty cell instead of
                // dividing by zero.
                items[listNum].SubItems.Add(Convert.ToDecimal(foundItem[listNum]["PRICE"]) == 0 ? "" : ((Convert.ToDecimal(foundItem[listNum]["PRICE"]) - Convert.ToDecimal(foundItem[listNum]["COST"])) /
                    Convert.ToDecimal(foundItem[listNum]["PRICE"])).ToString("P"));

                listViewItem.Items.Add(items[listNum]);
            }
            // Scrolls so the remembered row comes back into view with up to three rows after it.
            // With index 10 and 20 rows, row 13 is made visible. With index 10 and 12 rows, row 10
            // is made visible. When index is past the end, the list is not scrolled.
            if (listViewItem.Items.Count > index)
            {
                if (listViewItem.Items.Count > (index + 3))
                    listViewItem.Items[index + 3].EnsureVisible();
                else
                    listViewItem.Items[index].EnsureVisible();
            }
        }

        private void btnClear_Click(object sender, EventArgs e)
        {
            ClearAll();
        }

        /// <summary>
        /// Clearing fires each box's TextChanged handler with empty text, and the handlers skip
        /// empty text. The selection in item is not touched.
        /// </summary>
        private void ClearAll()
        {
            txtCaseCost.Clear();
            txtName.Clear();
            txtCost.Clear();
            txtPrice.Clear();
            txtPrice2For.Clear();
            txtBarCode.Clear();
            txtCount.Clear();
            txtCaseCode.Clear();
            txtCaseCount.Clear();
            txtMargin.Clear();
            txtRate.Clear();
        }

        /// <summary>
        /// Validates in insert mode, which includes the duplicate barcode and case code lookups.
        /// The form stays disabled while writing, and input is re-enabled whether or not the insert
        /// succeeded.
        /// </summary>
        private void btnInsert_Click(object sender, EventArgs e)
        {
            if (IsValidData(true))
            {
                this.Enabled = false;
                this.Cursor = Cursors.WaitCursor;
                if (InsertRow())
                {
                    // InsertToCxpPool reuses the PRICE, BARCODE and other fragments InsertRow just
                    // built, so it must run after InsertRow and before anything changes them.
                    if (remoteConnection)
                        InsertToCxpPool();
                    updateListBox();
                    item = null;
                    // The field values stay in the boxes and the name is selected, ready for the
                    // next entry.
                    txtName.Focus();
                    txtName.SelectAll();
                }
                this.Enabled = true;
                this.Cursor = Cursors.Default;
            }
        }
        /// <summary>
        /// Builds the positional INSERT from the boxes. Values go in this order: name, price, 2-for
        /// price, department number, cost, barcode, case code, count, case count and a trailing 0.
        /// Empty numbers become 0 or 0.00. Prices are written with two decimals and cost with
        /// three, so "2.5" becomes 2.50 and "0.4167" becomes 0.417. Empty codes become an unquoted
        /// NULL.
        /// </summary>
        private bool InsertRow()
        {
            Boolean result = false;

            dpmtNum = DBClass.getDPMTNUM(cBoxDpmt.Text);

            if (txtPrice.Text.Length == 0)
                PRICE = "0.00";
            else
                PRICE = Convert.ToDecimal(txtPrice.Text).ToString("F2");

            if (txtPrice2For.Text.Length == 0)
                PRICE2FOR = "0.00";
            else
                PRICE2FOR = Convert.ToDecimal(txtPrice2For.Text).ToString("F2");

            if (txtCost.Text.Length == 0)
                COST = "0.00";
            else
                COST = Convert.ToDecimal(txtCost.Text).ToString("F3");

            // Codes lose a trailing CR/LF from the multiline boxes, are uppercased, and have
            // single quotes doubled before being wrapped in quotes.
            if (txtBarCode.Text.Length == 0)
                BARCODE = "NULL";
            else
                BARCODE = "'" + txtBarCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") + "'";

            if (txtCaseCode.Text.Length == 0)
                CASECODE = "NULL";
            else
                CASECODE = "'" + txtCaseCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") + "'";

            if (txtCount.Text.Length == 0)
                COUNT = "0";
            else
                COUNT = txtCount.Text;

            if (txtCaseCount.Text.Length == 0)
                CASECOUNT = "0";
            else
                CASECOUNT = txtCaseCount.Text;

            // For SCRATCH, the case code column always receives the barcode fragment, whatever the
            // case code box holds.
            if (cBoxDpmt.Text == "SCRATCH")
                CASECODE = BARCODE;

            myString = "INSERT INTO tblITEM VALUES ('" + txtName.Text.ToUpper() + "', " + PRICE + ", " + PRICE2FOR + ", " + dpmtNum.ToString() + ", " + COST +
                 ", " + BARCODE + ", " + CASECODE + ", " + COUNT + ", " + CASECOUNT + ", 0)";

            if (DBClass.InsertData(myString))
                result = true;

            return result;
        }

        /// <summary>
        /// Runs only for barcodes longer than 7 characters after trimming, and only when
        /// ClassUtility.GetCounter finds no row with that barcode. It picks a department number in
        /// three ways. First it looks for a department whose name contains the current one. If none
        /// matches, it uses the first item whose barcode starts with the same four characters. If
        /// that also fails, it inserts a new department and takes the highest DPMTNUM. The item is
        /// inserted only when no row has the same case code. The count column is written as 0, and
        /// the insert result is not checked.
        /// </summary>
        private void InsertToCxpPool()
        {
            string BPOSDpmtNum = null;

            if (txtBarCode.Text.TrimEnd('\r', '\n').Length > 7)
            {
                if (cBoxDpmt.Text == "SCRATCH")
                    CASECODE = BARCODE;

                myString = "SELECT COUNT(ID) FROM tblITEM WHERE BARCODE = '" + txtBarCode.Text.TrimEnd('\r', '\n').Replace("'", "''") + "'";
                if (ClassUtility.GetCounter(myString) == 0)
                {
                    myString = "SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNAME LIKE '%" + cBoxDpmt.Text.ToUpper().Replace("'", "''") + "%'";
                    BPOSDpmtNum = ClassUtility.GetDataValue(myString);
                    if (BPOSDpmtNum == null)
                    {
                        // Substring(1, 4) skips the opening quote of the BARCODE fragment, so
                        // "'0123456789'" yields the prefix 0123. The length check above guarantees
                        // enough characters.
                        myString = "SELECT TOP(1) DPMTNUM FROM tblITEM WHERE BARCODE LIKE '" + BARCODE.Substring(1, 4) + "%'";
                        BPOSDpmtNum = ClassUtility.GetDataValue(myString);

                        if (BPOSDpmtNum == null)
                        {
                            myString = "INSERT INTO tblDEPARTMENT VALUES('" + cBoxDpmt.Text.ToUpper().Replace("'", "''") + "', -1, 0.00, 0)";
                            if (ClassUtility.InsertData(myString))
                            {
                                // The highest department number is taken as the number of the
                                // department just inserted.
                                myString = "SELECT MAX(DPMTNUM) FROM tblDEPARTMENT";
                                BPOSDpmtNum = ClassUtility.GetDataValue(myString);

                                if (BPOSDpmtNum != null)
                                {
                                    // When CASECODE is the unquoted NULL, "CASECODE = NULL"
                                    // matches no row under standard SQL null comparison. The count
                                    // is then 0 and the item insert goes ahead.
                                    myString = "SELECT COUNT(ID) FROM tblITEM WHERE CASECODE = " + CASECODE + " AND CASECODE IS NOT NULL";
                                    if (ClassUtility.GetCounter(myString) == 0)
                                    {
                                        myString = "INSERT INTO tblITEM VALUES ('" + txtName.Text.ToUpper() + "', " + PRICE + ", " + PRICE2FOR + ", " +
                                                    BPOSDpmtNum + ", " + COST + ", " + BARCODE + ", " + CASECODE + ", 0, " + CASECOUNT + ", 0)";
                                        ClassUtility.InsertData(myString);
                                    }
                                }
                            }
                        }
                        else
                        {
                            myString = "SELECT COUNT(ID) FROM tblITEM WHERE CASECODE = " + CASECODE + " AND CASECODE IS NOT NULL";
                            if (ClassUtility.GetCounter(myString) == 0)
                            {
                                myString = "INSERT INTO tblITEM VALUES ('" + txtName.Text.ToUpper() + "', " + PRICE + ", " + PRICE2FOR + ", " +
                                    BPOSDpmtNum + ", " + COST + ", " + BARCODE + ", " + CASECODE + ", 0, " + CASECOUNT + ", 0)";
                                ClassUtility.InsertData(myString);
                            }
                        }
                    }
                    else
                    {
                        myString = "SELECT COUNT(ID) FROM tblITEM WHERE CASECODE = " + CASECODE + " AND CASECODE IS NOT NULL";
                        if (ClassUtility.GetCounter(myString) == 0)
                        {
                            myString = "INSERT INTO tblITEM VALUES ('" + txtName.Text.ToUpper() + "', " + PRICE + ", " + PRICE2FOR + ", " +
                                    BPOSDpmtNum + ", " + COST + ", " + BARCODE + ", " + CASECODE + ", 0, " + CASECOUNT + ", 0)";
                            ClassUtility.InsertData(myString);
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same fragment rules as InsertRow, except that the name is also trimmed. The department
        /// number is left unchanged, and the row is chosen by the ID in item.Text. Callers must
        /// check that item is not null first.
        /// </summary>
        private bool UpdateRow()
        {
            Boolean result = false;

            if (txtPrice.Text.Length == 0)
                PRICE = "0.00";
            else
                PRICE = Convert.ToDecimal(txtPrice.Text).ToString("F2");

            if (txtPrice2For.Text.Length == 0)
                PRICE2FOR = "0.00";
            else
                PRICE2FOR = Convert.ToDecimal(txtPrice2For.Text).ToString("F2");

            if (txtCost.Text.Length == 0)
                COST = "0.00";
            else
                COST = Convert.ToDecimal(txtCost.Text).ToString("F3");

            if (txtBarCode.Text.Length == 0)
                BARCODE = "NULL";
            else
                BARCODE = "'" + txtBarCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") + "'";

            if (txtCaseCode.Text.Length == 0)
                CASECODE = "NULL";
            else
                CASECODE = "'" + txtCaseCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") + "'";

            if (txtCount.Text.Length == 0)
                COUNT = "0";
            else
                COUNT = txtCount.Text;

            if (txtCaseCount.Text.Length == 0)
                CASECOUNT = "0";
            else
                CASECOUNT = txtCaseCount.Text;

            if (cBoxDpmt.Text == "SCRATCH")
                CASECODE = BARCODE;

            myString = "UPDATE tblITEM SET NAME = '" + txtName.Text.Trim().ToUpper() + "', PRICE = " + PRICE + ", FORPRICE = " + PRICE2FOR + ", COST = " + COST +
                 ", BARCODE = " + BARCODE + ", CASECODE = " + CASECODE + ", COUNT = " + COUNT + ", CASECOUNT = " + CASECOUNT + " WHERE ID = " + item.Text;

            if (DBClass.UpdateData(myString))
                result = true;

            return result;
        }
        /// <summary>
        /// Refuses to delete when Program.DB_LOCATION contains one particular connection marker and
        /// shows a license notice instead. Otherwise it needs a selected row and a Yes to a prompt
        /// naming the item, then clears the boxes, reloads the list and forgets the selection.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (!Program.DB_LOCATION.Contains("demo-server.example;database=galnotia"))
            {
                if (item != null)
                {
                    result = MessageBox.Show("Delete " + item.SubItems[1].Text + "?",
                        "Item Manager", MessageBoxButtons.YesNo);

                    if (result == DialogResult.Yes)
                        if (DeleteRow())
                        {
                            ClearAll();
                            updateListBox();
                            item = null;
                        }
                }
                else
                    MessageBox.Show("Select item to delete.", "Item Manager", MessageBoxButtons.OK);
            }
            else
            {
                MessageBox.Show("Please purchase license.", "Remove Item", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Deletes by the selected row's ID and returns DBClass.DeleteData's result. The local
        /// myString hides the field of the same name.
        /// </summary>
        private Boolean DeleteRow()
        {
            Boolean result = false;
            string myString = null;
            myString = "DELETE FROM tblITEM WHERE ID = " + item.Text;

            if (DBClass.DeleteData(myString))
                result = true;

            return result;
        }

        /// <summary>
        /// Validation runs in update mode, which skips the current ID in its duplicate checks.
        /// After a successful update, only the list is refilled. item still points at the old row
        /// object, whose Text keeps the ID, so another Update right away targets the same row.
        /// </summary>
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            if (item != null)
            {
                if (IsValidData(false))
                    if (UpdateRow())
                        updateListBox();
            }
            else
                MessageBox.Show("Select Item.", "Item Manager",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }

        /// <summary>
        /// The loop body runs exactly once, since isNeeded is set at its end. Every check runs, and
        /// each failing one overwrites message, so only the last failure is shown. An empty price
        /// together with a comma in the name shows "Item name has invalid character."
        /// </summary>
        private Boolean IsValidData(Boolean isInsert)
        {
            Boolean result = true, isNeeded = false;
            string message = null;

            while (result && !isNeeded)
            {
                if (txtPrice.Text.Length == 0)
                {
                    result = false;
                    message = "Price not set.";
                }
                else if (Convert.ToDecimal(txtPrice.Text) <= 0)
                {
                    result = false;
                    message = "Item price must be greater than 0";
                }

                // Names containing a comma or apostrophe are refused, and this is the only check
                // on the name text before it is put into the SQL.
                if (txtName.Text.Contains(",") || txtName.Text.Contains("'"))
                {
                    result = false;
                    message = "Item name has invalid character.";
                }

                // Scratch items need barcode, count and case count, matching the fields
                // SetWhenScratch enables.
                if (cBoxDpmt.Text == "SCRATCH")
                {
                    if (txtBarCode.Text.Length == 0)
                    {
                        result = false;
                        message = "Scratch must have valid barcode.";
                    }
                    if (txtCount.Text.Length == 0)
                    {
                        result = false;
                        message = "Scratch must have valid count.";
                    }
                    if (txtCaseCount.Text.Length == 0)
                    {
                        result = false;
                        message = "Scratch must have valid case count.";
                    }
                }

                // On insert, any existing row with the same barcode or case code counts as a
                // duplicate, and its NAME is shown in the message.
                if (isInsert)
                {
                    if (txtBarCode.Text.Length > 0)
                    {
                        myString = "SELECT NAME FROM tblITEM WHERE BARCODE = '" + txtBarCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") + "'";
                        dupeItemName = DBClass.GetDataValue(myString);
                        if (dupeItemName != null)
                        {
                            result = false;
                            message = "Duplicate barcode exist. Item name: " + dupeItemName;
                        }
                    }
                    if (txtCaseCode.Text.Length > 0)
                    {
                        myString = "SELECT NAME FROM tblITEM WHERE CASECODE = '" + txtCaseCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") + "'";
                        dupeItemName = DBClass.GetDataValue(myString);
                        if (dupeItemName != null)
                        {
                            result = false;
                            message = "Duplicate casecode exist. Item name: " + dupeItemName;
                        }
                    }
                }
                else
                {
                    // On update, the row being edited is excluded by ID, so keeping its own codes
                    // passes.
                    if (txtBarCode.Text.Length > 0)
                    {
                        myString = "SELECT COUNT(BARCODE) AS COUNTER FROM tblITEM WHERE BARCODE = '" + txtBarCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") +
                            "' AND ID <>" + item.Text;
                        if (DBClass.GetCounter(myString) > 0)
                        {
                            result = false;
                            message = "Duplicate barcode exist.";
                        }
                    }
                    if (txtCaseCode.Text.Length > 0)
                    {
                        myString = "SELECT COUNT(CASECODE) AS COUNTER FROM tblITEM WHERE CASECODE = '" + txtCaseCode.Text.TrimEnd('\r', '\n').ToUpper().Replace("'", "''") +
                            "' AND ID <>" + item.Text;
                        if (DBClass.GetCounter(myString) > 0)
                        {
                            result = false;
                            message = "Duplicate casecode exist.";
                        }
                    }
                }
                isNeeded = true;
            }
            if (!result)
                MessageBox.Show(message, "Item Manager", MessageBoxButtons.OK);
            return result;
        }
        /// <summary>
        /// Yes prints every department in foundDpmt order, ignoring a failure on any single
        /// department, then cuts paper once. No prints the listed department only when it has rows,
        /// using dpmtNum and dpmtName from the last load. Cancel does nothing.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            result = MessageBox.Show("Print all departments? " + Environment.NewLine +
                    "YES: Prints all departments." + Environment.NewLine +
                    "NO: Prints this department.", "Item Manager", MessageBoxButtons.YesNoCancel);

            if (result.Equals(System.Windows.Forms.DialogResult.Yes))
            {
                // The combo and foundDpmt were filled together in loadDepartmentData, so their
                // counts agree.
                for (int i = 0; i < cBoxDpmt.Items.Count; i++)
                    try
                    {
                        ClassOposPrinter.PrintItems(foundDpmt[i]["DPMTNUM"].ToString(), foundDpmt[i]["DPMTNAME"].ToString());
                    }
                    catch { }
                try { ClassOposPrinter.CutPaper(); }
                catch { }
            }
            else if (result.Equals(System.Windows.Forms.DialogResult.No))
                try
                {
                    if (listViewItem.Items.Count > 0)
                    {
                        ClassOposPrinter.PrintItems(dpmtNum.ToString(), dpmtName);
                        ClassOposPrinter.CutPaper();
                    }
                }
                catch { }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Non-numeric text is rejected and cleared. Clearing fires this handler again with empty
        /// text, which passes.
        /// </summary>
        private void txtCount_TextChanged(object sender, EventArgs e)
        {
            if (txtCount.Text.Length > 0)
                if (!ClassUtility.IsNumber(txtCount.Text))
                {
                    MessageBox.Show("Numeric value only.", "Item Manager", MessageBoxButtons.OK);
                    txtCount.Clear();
                }
        }

        /// <summary>
        /// Bad input is replaced with "0". That fires this handler again with numeric text, so
        /// SetMargin still runs. Valid input recalculates margin at once.
        /// </summary>
        private void txtPrice_TextChanged(object sender, EventArgs e)
        {
            if (txtPrice.Text.Length > 0)
                if (!ClassUtility.IsNumber(txtPrice.Text))
                {
                    MessageBox.Show("Numeric value only.", "Item Manager", MessageBoxButtons.OK);
                    txtPrice.Text = "0";
                }
                else
                    SetMargin();
        }
        /// <summary>
        /// Runs only when a cost is present. Margin is price minus cost with two decimals, and rate
        /// is margin divided by price. Price 3.00 and cost 2.25 give margin 0.75 and rate 25.00 %.
        /// The rate uses double division, so a zero price yields an infinity or NaN rather than an
        /// exception.
        /// </summary>
        private void SetMargin()
        {
            if (txtCost.Text.Length > 0)
            {
                txtMargin.Text = (Convert.ToDecimal(txtPrice.Text) - Convert.ToDecimal(txtCost.Text)).ToString("F2");
                txtRate.Text = (Convert.ToDouble(txtMargin.Text) / Convert.ToDouble(txtPrice.Text)).ToString("P");
            }
        }
        /// <summary>
        /// With a numeric case count and a case cost of zero or more, unit cost becomes case cost /
        /// case count with two decimals. 12.00 / 5 gives 2.40. A case count of 0 throws
        /// DivideByZeroException, which is caught, and cost stays unchanged.
        /// </summary>
        private void txtCaseCount_TextChanged(object sender, EventArgs e)
        {
            if (txtCaseCount.Text.Length > 0)
                if (!ClassUtility.IsNumber(txtCaseCount.Text))
                {
                    MessageBox.Show("Numeric value only.", "Case Count", MessageBoxButtons.OK);
                    txtCaseCount.Clear();
                }
                else
                {
                    if (txtCaseCost.Text.Length > 0 && Convert.ToDecimal(txtCaseCost.Text) >= 0)
                        try
                        {
                            txtCost.Text = (Convert.ToDecimal(txtCaseCost.Text) / Convert.ToDecimal(txtCaseCount.Text)).ToString("F2");
                            SetMargin();
                        }
                        catch { }
                }
        }

        #endregion


        /// <summary>
        /// Acts only when exactly one row is selected. A multi-row selection leaves the boxes as
        /// they were but is still used by the transfer handler. The row's list position indexes
        /// foundItem directly and also becomes the scroll position for later refreshes.
        /// </summary>
        private void listViewItem_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listViewItem.SelectedItems.Count == 1)
            {
                item = listViewItem.SelectedItems[0];
                index = listViewItem.SelectedIndices[0];

                // Each box is set and then mirrored into its fragment field. Setting the boxes
                // fires their TextChanged handlers, so price and case count updates may
                // recalculate cost and margin along the way.
                txtName.Text = foundItem[index]["NAME"].ToString(); NAME = txtName.Text;
                txtPrice.Text = foundItem[index]["PRICE"].ToString(); PRICE = txtPrice.Text;
                txtCost.Text = foundItem[index]["COST"].ToString(); COST = txtCost.Text;
                txtPrice2For.Text = foundItem[index]["FORPRICE"].ToString(); PRICE2FOR = txtPrice2For.Text;
                txtBarCode.Text = foundItem[index]["BARCODE"].ToString(); BARCODE = txtBarCode.Text;
                txtCaseCode.Text = foundItem[index]["CASECODE"].ToString(); CASECODE = txtCaseCode.Text;
                txtCaseCount.Text = foundItem[index]["CASECOUNT"].ToString(); CASECOUNT = txtCaseCount.Text;
                txtCount.Text = foundItem[index]["COUNT"].ToString(); COUNT = txtCount.Text;

                // Case cost is cost times case count with two decimals. Setting it fires
                // txtCaseCost_TextChanged, which recomputes cost at three decimals. Cost 0.417 and
                // case count 24 give 10.008, shown as 10.01, and 10.01 / 24 gives cost 0.417
                // again.
                txtCaseCost.Text = ((Convert.ToDecimal(COST) * Convert.ToDecimal(CASECOUNT))).ToString("F2");
            }
        }

        /// <summary>
        /// Opens the on-screen keyboard and cuts its text to 25 characters. A null result,
        /// presumably when the dialog is dismissed without a value, leaves the name unchanged.
        /// </summary>
        private void btnName_Click(object sender, EventArgs e)
        {
            FormKeyboard kb = new FormKeyboard("Enter item name.", 30);
            kb.ShowDialog();
            value = kb.GetValue();
            kb.Dispose();

            if (value != null)
            {
                if (value.Length > 25)
                    value = value.Remove(25);
                txtName.Text = value;
            }
        }

        /// <summary>
        /// Puts the pad amount into the cost box with three decimals, the same precision InsertRow
        /// writes for cost.
        /// </summary>
        private void btnCost_Click(object sender, EventArgs e)
        {
            FormNumberPad np = new FormNumberPad(7);
            np.ShowDialog();
            value = np.GetAmount().ToString("F3");
            np.Dispose();
            txtCost.Text = value;
        }

        /// <summary>
        /// The two-decimal amount goes into the price box, whose TextChanged handler then validates
        /// it and recalculates margin.
        /// </summary>
        private void btnPrice_Click(object sender, EventArgs e)
        {
            FormNumberPad np = new FormNumberPad(5);
            np.ShowDialog();
            value = np.GetAmount().ToString("F2");
            np.Dispose();
            txtPrice.Text = value;
        }

        /// <summary>
        /// Opens the pad only when the box is enabled for this department. The raw pad text is
        /// assigned, so txtCaseCount_TextChanged validates it and recomputes cost.
        /// </summary>
        private void btnCaseCount_Click(object sender, EventArgs e)
        {
            if (txtCaseCount.Enabled)
            {
                FormNumberPad np = new FormNumberPad(8);
                np.ShowDialog();
                value = np.GetValue();
                np.Dispose();
                txtCaseCount.Text = value;
            }
        }

        /// <summary>
        /// Only when count is enabled. The pad's raw text is checked by txtCount_TextChanged.
        /// </summary>
        private void btnCount_Click(object sender, EventArgs e)
        {
            if (txtCount.Enabled)
            {
                FormNumberPad np = new FormNumberPad(8);
                np.ShowDialog();
                value = np.GetValue();
                np.Dispose();
                txtCount.Text = value;
            }
        }

        /// <summary>
        /// A scan ends with Enter, which this multiline box keeps as "\r\n". The handler strips it
        /// and moves to case code. Setting Text fires this handler again, but the trimmed text no
        /// longer ends with "\r\n".
        /// </summary>
        private void txtBarCode_TextChanged(object sender, EventArgs e)
        {
            if (txtBarCode.Text.EndsWith("\r\n"))
            {
                txtBarCode.Text = txtBarCode.Text.TrimEnd('\r', '\n');
                txtCaseCode.Select();
            }
        }

        /// <summary>
        /// After a case code scan, focus moves to case count, or on to count when case count
        /// already has a value.
        /// </summary>
        private void txtCaseCode_TextChanged(object sender, EventArgs e)
        {
            if (txtCaseCode.Text.EndsWith("\r\n"))
            {
                txtCaseCode.Text = txtCaseCode.Text.TrimEnd('\r', '\n');
                txtCaseCount.Select();
                if (txtCaseCount.Text.Length > 0)
                    txtCount.Select();
            }
        }

        /// <summary>
        /// Runs only when rows are selected and the chosen target differs from the listed
        /// department. For each selected ID, it moves the item, then moves tblTX rows matching the
        /// old department, the item name and the listed price. An item counts as transferred only
        /// when both updates succeed. A failed item update is counted in neither total. LoadData
        /// then reloads the current department, so moved items leave the list.
        /// </summary>
        private void cBoxOtherDpmt_SelectedIndexChanged(object sender, EventArgs e)
        {
            DialogResult result;
            byte newDpmtNum = 0;
            int successCount = 0, failedCount = 0;

            if (listViewItem.SelectedItems.Count > 0)
                if (dpmtName != cBoxOtherDpmt.Text)
                {
                    result = MessageBox.Show("Transfer selected item(s) to " + cBoxOtherDpmt.Text + "?", "Change Department", MessageBoxButtons.OKCancel);
                    if (result.Equals(System.Windows.Forms.DialogResult.OK))
                    {
                        newDpmtNum = DBClass.getDPMTNUM(cBoxOtherDpmt.Text);
                        for (int i = 0; i < listViewItem.SelectedItems.Count; i++)
                        {
                            // Each selected row's Text is its ID, as set in updateListBox.
                            myString = "UPDATE tblITEM SET DPMTNUM = " + newDpmtNum.ToString() + " WHERE ID = " + listViewItem.SelectedItems[i].Text;
                            if (DBClass.UpdateData(myString))
                            {
                                // The price comes from the list's PRICE column and is inserted
                                // unquoted as a number. The name has its quotes doubled.
                                myString = "UPDATE tblTX SET DPMTNUM = " + newDpmtNum.ToString() + " WHERE DPMTNUM = " + dpmtNum.ToString() +
                                    " AND ITEMNAME = '" + listViewItem.SelectedItems[i].SubItems[1].Text.Replace("'", "''") + "' AND PRICE = " + listViewItem.SelectedItems[i].SubItems[2].Text;
                                if (DBClass.UpdateData(myString))
                                    successCount++;
                                else
                                    failedCount++;
                            }
                        }
                        LoadData();
                        MessageBox.Show("Transfered: " + successCount.ToString() + Environment.NewLine +
                            "Failed    : " + failedCount.ToString(), "Change Department", MessageBoxButtons.OK);
                    }
                }
        }

        /// <summary>
        /// Non-numeric 2-for prices are rejected and cleared. This box does not affect margin.
        /// </summary>
        private void txtPrice2For_TextChanged(object sender, EventArgs e)
        {
            if (txtPrice2For.Text.Length > 0)
                if (!ClassUtility.IsNumber(txtPrice2For.Text))
                {
                    MessageBox.Show("Numeric value only.", "Item Manager", MessageBoxButtons.OK);
                    txtPrice2For.Clear();
                }
        }

        /// <summary>
        /// Two-decimal pad amount. The TextChanged handler checks it.
        /// </summary>
        private void btn2ForPrice_Click(object sender, EventArgs e)
        {
            FormNumberPad np = new FormNumberPad(5);
            np.ShowDialog();
            value = np.GetAmount().ToString("F2");
            np.Dispose();
            txtPrice2For.Text = value;
        }

        /// <summary>
        /// Two-decimal pad amount into case cost. Its TextChanged handler recomputes unit cost.
        /// </summary>
        private void btnCaseCost_Click(object sender, EventArgs e)
        {
            FormNumberPad np = new FormNumberPad(5);
            np.ShowDialog();

            txtCaseCost.Text = np.GetAmount().ToString("F2");

            np.Dispose();

        }

        /// <summary>
        /// Bad text becomes "0.00". That refires this handler, which then leaves cost unchanged
        /// because only a case cost above 0 is divided. With a case count present, cost becomes
        /// case cost / case count with three decimals, and margin follows. A zero case count
        /// throws, the exception is caught, and the cost is kept.
        /// </summary>
        private void txtCaseCost_TextChanged(object sender, EventArgs e)
        {
            if (txtCaseCost.Text.Length > 0)
                if (!ClassUtility.IsNumber(txtCaseCost.Text))
                {
                    MessageBox.Show("Invalid number format.", "Case Cost", MessageBoxButtons.OK);
                    txtCaseCost.Text = "0.00";
                }
                else
                {
                    if (Convert.ToDecimal(txtCaseCost.Text) > 0 && txtCaseCount.Text.Length > 0)
                        try
                        {
                            txtCost.Text = (Convert.ToDecimal(txtCaseCost.Text) / Convert.ToDecimal(txtCaseCount.Text)).ToString("F3");
                            SetMargin();
                        }
                        catch { }
                }
        }
    }
}

/*
 * Windows Forms screen for viewing and editing employee records and their monthly time cards, with
 * every read and write going through DBClass as SQL text built here. On load it fills the wage
 * list, the user-ID list and the month and year pickers. Choosing a user ID loads that employee's
 * fields and, once a month and year are set, the time-card list. Button handlers read the controls
 * into the shared string fields, build INSERT, UPDATE or DELETE text, and reload the lists when
 * DBClass reports success. Time-card and notification actions use the userId field last set, so an
 * employee must be loaded first.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Holds the designer-built controls plus the handlers that move data between those controls
    /// and DBClass.
    /// </summary>
    public class FormEmployee : Form
    {
        private IContainer components;
        private Panel panelMain;
        private Button btnAboutTimeCard;
        private ListView listViewTimeCard;
        private ColumnHeader columnHeader1;
        private ColumnHeader columnHeader2;
        private ColumnHeader columnHeader3;
        private Panel panelControls;
        private Button btnReset;
        private ComboBox comboBoxNotification;
        private Label label18;
        private Button btnExit;
        private GroupBox groupBoxTimeCard;
        private Button btnTimeUpdate;
        private Button btnInOut;
        private Label labelNewTime;
        private DateTimePicker dateTimePickerTimeStamp;
        private Button btnTimeDelete;
        private Button btnTimeInsert;
        private GroupBox groupBox1;
        private Button btnUpdateUserID;
        private TextBox txtNewID;
        private Label labelChangeId;
        private Button btnClear;
        private Button btnDelete;
        private Button btnUpdate;
        private Button btnInsert;
        private Panel panelEmpInfo;
        private ComboBox comboBoxDrawer;
        private Label label19;
        private ComboBox comboBoxHourly;
        private Label label11;
        private ComboBox comboBoxAllowance;
        private Label labelAllowance;
        private ComboBox comboBoxCurrently;
        private Label label17;
        private ComboBox comboBoxPosition;
        private DomainUpDown domainUpDownWage;
        private DateTimePicker dateTimePickerDischarge;
        private Button btnDischarge;
        private ComboBox comboBoxDependents;
        private ComboBox comboBoxMarital;
        private TextBox txtEmail;
        private TextBox txtPhone;
        private TextBox txtSocial;
        private TextBox txtState;
        private TextBox txtCity;
        private TextBox txtStreet;
        private TextBox txtLName;
        private TextBox txtFName;
        private ComboBox comboBoxUserId;
        private Label label16;
        private Label label15;
        private Label label13;
        private Label label12;
        private Label labelMarital;
        private Label label10;
        private Label label9;
        private Label label8;
        private Label label7;
        private Label label6;
        private Label label5;
        private Label label4;
        private Label label3;
        private Label label2;
        private Label label1;
        private Label labelTimeSheet;
        private Label lblYear;
        private Label lblMonth;
        private ComboBox cBoxMonth;
        private ComboBox cBoxYear;

        /// <summary>
        /// ID of the employee currently shown; set by selection, insert and update, and read by
        /// showTimeCard, the time-card handlers and btnReset_Click.
        /// </summary>
        private string userId;
        private string fName;
        private string lName;
        private string position;
        private string canOpenDrawer;
        private string street;
        private string city;
        private string state;
        private string social;
        private string phone;
        private string email;
        /// <summary>
        /// email, notify, dayEnd and endReason hold ready-made SQL fragments, either the bare word
        /// NULL or a quoted literal, rather than raw values.
        /// </summary>
        private string marital;
        private string allowance;
        private string numOfDept;
        private string hourlyPaid;
        private string hourWage;
        private string dayEnd;
        private string endReason;
        private string empState;
        private string notify;
        /// <summary>
        /// Replaced on each load by populateEmployeeId and showEmployeeInfo; the Clear calls before
        /// each reload act on the previous instances.
        /// </summary>
        private DataSet ds = new DataSet();
        private DataTable dt = new DataTable();
        /// <summary>
        /// Starting value for the wage list; populateWages lowers it in place and never resets it.
        /// </summary>
        private decimal nextWage = 30.00M;
        private ListViewItem[] items;
        /// <summary>
        /// Shared scratch result set, overwritten by populateEmployeeId, showTimeCard and
        /// showEmployeeInfo in turn.
        /// </summary>
        private DataRow[] foundRows;
        private DialogResult result;
        private string message;
        private int thisYear;
        private string myString;


        public FormEmployee()
        {
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the control tree, sets layout and wires every event handler; layout stays
        /// suspended until all children are added.
        /// </summary>
        private void InitializeComponent()
        {
            panelMain = new Panel();
            cBoxMonth = new ComboBox();
            cBoxYear = new ComboBox();
            lblYear = new Label();
            lblMonth = new Label();
            btnAboutTimeCard = new Button();
            listViewTimeCard = new ListView();
            columnHeader1 = new ColumnHeader();
            columnHeader2 = new ColumnHeader();
            columnHeader3 = new ColumnHeader();
            panelControls = new Panel();
            btnReset = new Button();
            comboBoxNotification = new ComboBox();
            label18 = new Label();
            btnExit = new Button();
            groupBoxTimeCard = new GroupBox();
            btnTimeUpdate = new Button();
            btnInOut = new Button();
            labelNewTime = new Label();
            dateTimePickerTimeStamp = new DateTimePicker();
            btnTimeDelete = new Button();
            btnTimeInsert = new Button();
            groupBox1 = new GroupBox();
            btnUpdateUserID = new Button();
            txtNewID = new TextBox();
            labelChangeId = new Label();
            btnClear = new Button();
            btnDelete = new Button();
            btnUpdate = new Button();
            btnInsert = new Button();
            panelEmpInfo = new Panel();
            comboBoxDrawer = new ComboBox();
            label19 = new Label();
            comboBoxHourly = new ComboBox();
            label11 = new Label();
            comboBoxAllowance = new ComboBox();
            labelAllowance = new Label();
            comboBoxCurrently = new ComboBox();
            label17 = new Label();
            comboBoxPosition = new ComboBox();
            domainUpDownWage = new DomainUpDown();
            dateTimePickerDischarge = new DateTimePicker();
            btnDischarge = new Button();
            comboBoxDependents = new ComboBox();
            comboBoxMarital = new ComboBox();
            txtEmail = new TextBox();
            txtPhone = new TextBox();
            txtSocial = new TextBox();
            txtState = new TextBox();
            txtCity = new TextBox();
            txtStreet = new TextBox();
            txtLName = new TextBox();
            txtFName = new TextBox();
            comboBoxUserId = new ComboBox();
            label16 = new Label();
            label15 = new Label();
            label13 = new Label();
            label12 = new Label();
            labelMarital = new Label();
            label10 = new Label();
            label9 = new Label();
            label8 = new Label();
            label7 = new Label();
            label6 = new Label();
            label5 = new Label();
            label4 = new Label();
            label3 = new Label();
            label2 = new Label();
            label1 = new Label();
            labelTimeSheet = new Label();
            panelMain.SuspendLayout();
            panelControls.SuspendLayout();
            groupBoxTimeCard.SuspendLayout();
            groupBox1.SuspendLayout();
            panelEmpInfo.SuspendLayout();
            SuspendLayout();
            // 
            // panelMain
            // 
            panelMain.BackColor = SystemColors.Control;
            panelMain.BorderStyle = BorderStyle.Fixed3D;
            panelMain.Controls.Add(cBoxMonth);
            panelMain.Controls.Add(cBoxYear);
            panelMain.Controls.Add(lblYear);
            panelMain.Controls.Add(lblMonth);
            panelMain.Controls.Add(btnAboutTimeCard);
            panelMain.Controls.Add(listViewTimeCard);
            panelMain.Controls.Add(panelControls);
            panelMain.Controls.Add(panelEmpInfo);
            panelMain.Controls.Add(labelTimeSheet);
            panelMain.Location = new Point(12, 12);
            panelMain.Name = "panelMain";
            panelMain.Size = new Size(848, 591);
            panelMain.TabIndex = 1;
            // 
            // cBoxMonth
            // 
            cBoxMonth.FormattingEnabled = true;
            cBoxMonth.Items.AddRange(new object[] {
                "JAN", "FEB", "MAR", "APR", "MAY", "JUN",
                "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"});
            cBoxMonth.Location = new Point(150, 29);
            cBoxMonth.Name = "cBoxMonth";
            cBoxMonth.Size = new Size(71, 21);
            cBoxMonth.TabIndex = 11;
            cBoxMonth.SelectedIndexChanged += new EventHandler(cBoxMonth_SelectedIndexChanged);
            // 
            // cBoxYear
            // 
            cBoxYear.FormattingEnabled = true;
            cBoxYear.Location = new Point(265, 29);
            cBoxYear.Name = "cBoxYear";
            cBoxYear.Size = new Size(71, 21);
            cBoxYear.TabIndex = 10;
            cBoxYear.SelectedIndexChanged += new EventHandler(cBoxYear_SelectedIndexChanged);
            // 
            // lblYear
            // 
            lblYear.AutoSize = true;
            lblYear.Location = new Point(227, 37);
            lblYear.Name = "lblYear";
            lblYear.Size = new Size(32, 13);
            lblYear.TabIndex = 9;
            lblYear.Text = "Year:";
            // 
            // lblMonth
            // 
            lblMonth.AutoSize = true;
            lblMonth.Location = new Point(104, 37);
            lblMonth.Name = "lblMonth";
            lblMonth.Size = new Size(40, 13);
            lblMonth.TabIndex = 8;
            lblMonth.Text = "Month:";
            // 
            // btnAboutTimeCard
            // 
            btnAboutTimeCard.Location = new Point(183, 0);
            btnAboutTimeCard.Name = "btnAboutTimeCard";
            btnAboutTimeCard.Size = new Size(153, 23);
            btnAboutTimeCard.TabIndex = 7;
            btnAboutTimeCard.TabStop = false;
            btnAboutTimeCard.Text = "About Time Card";
            btnAboutTimeCard.UseVisualStyleBackColor = true;
            btnAboutTimeCard.Click += new EventHandler(btnAboutTimeCard_Click);
            // 
            // listViewTimeCard
            // 
            listViewTimeCard.Columns.AddRange(new ColumnHeader[] {
                columnHeader1,
                columnHeader2,
                columnHeader3});
            listViewTimeCard.Location = new Point(4, 56);
            listViewTimeCard.Name = "listViewTimeCard";
            listViewTimeCard.Size = new Size(332, 528);
            listViewTimeCard.TabIndex = 6;
            listViewTimeCard.TabStop = false;
            listViewTimeCard.UseCompatibleStateImageBehavior = false;
            listViewTimeCard.Click += new EventHandler(listViewTimeCard_Click);
            // 
            // columnHeader1
            // 
            columnHeader1.Text = "Action";
            // 
            // columnHeader2
            // 
            columnHeader2.Text = "Time Stamp";
            columnHeader2.TextAlign = HorizontalAlignment.Right;
            columnHeader2.Width = 180;
            // 
            // columnHeader3
            // 
            columnHeader3.Text = "Hours";
            columnHeader3.TextAlign = HorizontalAlignment.Right;
            // 
            // panelControls
            // 
            panelControls.Controls.Add(btnReset);
            panelControls.Controls.Add(comboBoxNotification);
            panelControls.Controls.Add(label18);
            panelControls.Controls.Add(btnExit);
            panelControls.Controls.Add(groupBoxTimeCard);
            panelControls.Controls.Add(groupBox1);
            panelControls.Location = new Point(578, 6);
            panelControls.Name = "panelControls";
            panelControls.Size = new Size(268, 578);
            panelControls.TabIndex = 5;
            // 
            // btnReset
            // 
            btnReset.Location = new Point(62, 487);
            btnReset.Name = "btnReset";
            btnReset.Size = new Size(174, 30);
            btnReset.TabIndex = 46;
            btnReset.TabStop = false;
            btnReset.Text = "Remove Notification";
            btnReset.UseVisualStyleBackColor = true;
            btnReset.Click += new EventHandler(btnReset_Click);
            // 
            // comboBoxNotification
            // 
            comboBoxNotification.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxNotification.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxNotification.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxNotification.Items.AddRange(new object[] {
                "NOTIFIED",
                "REMOVED"});
            comboBoxNotification.Location = new Point(116, 457);
            comboBoxNotification.MaxLength = 10;
            comboBoxNotification.Name = "comboBoxNotification";
            comboBoxNotification.Size = new Size(120, 24);
            comboBoxNotification.TabIndex = 45;
            comboBoxNotification.TabStop = false;
            comboBoxNotification.SelectedIndexChanged += new EventHandler(comboBoxNotification_SelectedIndexChanged);
            // 
            // label18
            // 
            label18.AutoSize = true;
            label18.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label18.Location = new Point(59, 460);
            label18.Name = "label18";
            label18.Size = new Size(51, 17);
            label18.TabIndex = 47;
            label18.Text = "Check:";
            // 
            // btnExit
            // 
            btnExit.Location = new Point(148, 549);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(89, 23);
            btnExit.TabIndex = 4;
            btnExit.TabStop = false;
            btnExit.Text = "Close";
            btnExit.UseVisualStyleBackColor = true;
            btnExit.Click += new EventHandler(btnExit_Click);
            // 
            // groupBoxTimeCard
            // 
            groupBoxTimeCard.Controls.Add(btnTimeUpdate);
            groupBoxTimeCard.Controls.Add(btnInOut);
            groupBoxTimeCard.Controls.Add(labelNewTime);
            groupBoxTimeCard.Controls.Add(dateTimePickerTimeStamp);
            groupBoxTimeCard.Controls.Add(btnTimeDelete);
            groupBoxTimeCard.Controls.Add(btnTimeInsert);
            groupBoxTimeCard.Location = new Point(3, 219);
            groupBoxTimeCard.Name = "groupBoxTimeCard";
            groupBoxTimeCard.Size = new Size(259, 213);
            groupBoxTimeCard.TabIndex = 3;
            groupBoxTimeCard.TabStop = false;
            groupBoxTimeCard.Text = "Time Card Controls";
            // 
            // btnTimeUpdate
            // 
            btnTimeUpdate.Location = new Point(19, 124);
            btnTimeUpdate.Name = "btnTimeUpdate";
            btnTimeUpdate.Size = new Size(215, 30);
            btnTimeUpdate.TabIndex = 42;
            btnTimeUpdate.TabStop = false;
            btnTimeUpdate.Text = "Update Selected Time Stamp";
            btnTimeUpdate.UseVisualStyleBackColor = true;
            btnTimeUpdate.Click += new EventHandler(btnTimeUpdate_Click);
            // 
            // btnInOut
            // 
            btnInOut.Location = new Point(19, 88);
            btnInOut.Name = "btnInOut";
            btnInOut.Size = new Size(51, 30);
            btnInOut.TabIndex = 40;
            btnInOut.TabStop = false;
            btnInOut.Text = "IN";
            btnInOut.UseVisualStyleBackColor = true;
            btnInOut.Click += new EventHandler(btnInOut_Click);
            // 
            // labelNewTime
            // 
            labelNewTime.AutoSize = true;
            labelNewTime.Location = new Point(15, 34);
            labelNewTime.Name = "labelNewTime";
            labelNewTime.Size = new Size(88, 13);
            labelNewTime.TabIndex = 39;
            labelNewTime.Text = "New Time Stamp";
            // 
            // dateTimePickerTimeStamp
            // 
            dateTimePickerTimeStamp.Format = DateTimePickerFormat.Time;
            dateTimePickerTimeStamp.Location = new Point(19, 50);
            dateTimePickerTimeStamp.Name = "dateTimePickerTimeStamp";
            dateTimePickerTimeStamp.Size = new Size(215, 20);
            dateTimePickerTimeStamp.TabIndex = 38;
            dateTimePickerTimeStamp.TabStop = false;
            // 
            // btnTimeDelete
            // 
            btnTimeDelete.Location = new Point(19, 160);
            btnTimeDelete.Name = "btnTimeDelete";
            btnTimeDelete.Size = new Size(215, 30);
            btnTimeDelete.TabIndex = 3;
            btnTimeDelete.TabStop = false;
            btnTimeDelete.Text = "Delete Selected Time Stamp";
            btnTimeDelete.UseVisualStyleBackColor = true;
            btnTimeDelete.Click += new EventHandler(btnTimeDelete_Click);
            // 
            // btnTimeInsert
            // 
            btnTimeInsert.Location = new Point(76, 88);
            btnTimeInsert.Name = "btnTimeInsert";
            btnTimeInsert.Size = new Size(158, 30);
            btnTimeInsert.TabIndex = 1;
            btnTimeInsert.TabStop = false;
            btnTimeInsert.Text = "Insert New Time Stamp";
            btnTimeInsert.UseVisualStyleBackColor = true;
            btnTimeInsert.Click += new EventHandler(btnTimeInsert_Click);
            // 
            // groupBox1
            // 
            groupBox1.Controls.Add(btnUpdateUserID);
            groupBox1.Controls.Add(txtNewID);
            groupBox1.Controls.Add(labelChangeId);
            groupBox1.Controls.Add(btnClear);
            groupBox1.Controls.Add(btnDelete);
            groupBox1.Controls.Add(btnUpdate);
            groupBox1.Controls.Add(btnInsert);
            groupBox1.Location = new Point(3, 6);
            groupBox1.Name = "groupBox1";
            groupBox1.Size = new Size(257, 207);
            groupBox1.TabIndex = 2;
            groupBox1.TabStop = false;
            groupBox1.Text = "Employee Info Controls";
            // 
            // btnUpdateUserID
            // 
            btnUpdateUserID.Location = new Point(19, 60);
            btnUpdateUserID.Name = "btnUpdateUserID";
            btnUpdateUserID.Size = new Size(215, 23);
            btnUpdateUserID.TabIndex = 6;
            btnUpdateUserID.TabStop = false;
            btnUpdateUserID.Text = "Update User ID";
            btnUpdateUserID.UseVisualStyleBackColor = true;
            btnUpdateUserID.Click += new EventHandler(btnUpdateUserID_Click);
            // 
            // txtNewID
            // 
            txtNewID.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtNewID.Location = new Point(90, 31);
            txtNewID.MaxLength = 10;
            txtNewID.Name = "txtNewID";
            txtNewID.Size = new Size(144, 21);
            txtNewID.TabIndex = 0;
            txtNewID.TextChanged += new EventHandler(txtNewID_TextChanged);
            // 
            // labelChangeId
            // 
            labelChangeId.AutoSize = true;
            labelChangeId.Location = new Point(16, 38);
            labelChangeId.Name = "labelChangeId";
            labelChangeId.Size = new Size(68, 13);
            labelChangeId.TabIndex = 4;
            labelChangeId.Text = "New User ID";
            // 
            // btnClear
            // 
            btnClear.Location = new Point(134, 121);
            btnClear.Name = "btnClear";
            btnClear.Size = new Size(100, 30);
            btnClear.TabIndex = 3;
            btnClear.TabStop = false;
            btnClear.Text = "Clear";
            btnClear.UseVisualStyleBackColor = true;
            btnClear.Click += new EventHandler(btnClear_Click);
            // 
            // btnDelete
            // 
            btnDelete.Location = new Point(134, 157);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new Size(100, 30);
            btnDelete.TabIndex = 2;
            btnDelete.TabStop = false;
            btnDelete.Text = "Delete";
            btnDelete.UseVisualStyleBackColor = true;
            btnDelete.Click += new EventHandler(btnDelete_Click);
            // 
            // btnUpdate
            // 
            btnUpdate.Location = new Point(19, 157);
            btnUpdate.Name = "btnUpdate";
            btnUpdate.Size = new Size(100, 30);
            btnUpdate.TabIndex = 1;
            btnUpdate.TabStop = false;
            btnUpdate.Text = "Update User Info";
            btnUpdate.UseVisualStyleBackColor = true;
            btnUpdate.Click += new EventHandler(btnUpdate_Click);
            // 
            // btnInsert
            // 
            btnInsert.Location = new Point(19, 121);
            btnInsert.Name = "btnInsert";
            btnInsert.Size = new Size(100, 30);
            btnInsert.TabIndex = 0;
            btnInsert.TabStop = false;
            btnInsert.Text = "Insert New";
            btnInsert.UseVisualStyleBackColor = true;
            btnInsert.Click += new EventHandler(btnInsert_Click);
            // 
            // panelEmpInfo
            // 
            panelEmpInfo.Controls.Add(comboBoxDrawer);
            panelEmpInfo.Controls.Add(label19);
            panelEmpInfo.Controls.Add(comboBoxHourly);
            panelEmpInfo.Controls.Add(label11);
            panelEmpInfo.Controls.Add(comboBoxAllowance);
            panelEmpInfo.Controls.Add(labelAllowance);
            panelEmpInfo.Controls.Add(comboBoxCurrently);
            panelEmpInfo.Controls.Add(label17);
            panelEmpInfo.Controls.Add(comboBoxPosition);
            panelEmpInfo.Controls.Add(domainUpDownWage);
            panelEmpInfo.Controls.Add(dateTimePickerDischarge);
            panelEmpInfo.Controls.Add(btnDischarge);
            panelEmpInfo.Controls.Add(comboBoxDependents);
            panelEmpInfo.Controls.Add(comboBoxMarital);
            panelEmpInfo.Controls.Add(txtEmail);
            panelEmpInfo.Controls.Add(txtPhone);
            panelEmpInfo.Controls.Add(txtSocial);
            panelEmpInfo.Controls.Add(txtState);
            panelEmpInfo.Controls.Add(txtCity);
            panelEmpInfo.Controls.Add(txtStreet);
            panelEmpInfo.Controls.Add(txtLName);
            panelEmpInfo.Controls.Add(txtFName);
            panelEmpInfo.Controls.Add(comboBoxUserId);
            panelEmpInfo.Controls.Add(label16);
            panelEmpInfo.Controls.Add(label15);
            panelEmpInfo.Controls.Add(label13);
            panelEmpInfo.Controls.Add(label12);
            panelEmpInfo.Controls.Add(labelMarital);
            panelEmpInfo.Controls.Add(label10);
            panelEmpInfo.Controls.Add(label9);
            panelEmpInfo.Controls.Add(label8);
            panelEmpInfo.Controls.Add(label7);
            panelEmpInfo.Controls.Add(label6);
            panelEmpInfo.Controls.Add(label5);
            panelEmpInfo.Controls.Add(label4);
            panelEmpInfo.Controls.Add(label3);
            panelEmpInfo.Controls.Add(label2);
            panelEmpInfo.Controls.Add(label1);
            panelEmpInfo.Location = new Point(342, 6);
            panelEmpInfo.Name = "panelEmpInfo";
            panelEmpInfo.Size = new Size(230, 578);
            panelEmpInfo.TabIndex = 4;
            // 
            // comboBoxDrawer
            // 
            comboBoxDrawer.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxDrawer.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxDrawer.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxDrawer.Items.AddRange(new object[] {
                "false",
                "true"});
            comboBoxDrawer.Location = new Point(134, 144);
            comboBoxDrawer.MaxLength = 10;
            comboBoxDrawer.Name = "comboBoxDrawer";
            comboBoxDrawer.Size = new Size(75, 24);
            comboBoxDrawer.Sorted = true;
            comboBoxDrawer.TabIndex = 5;
            // 
            // label19
            // 
            label19.AutoSize = true;
            label19.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label19.Location = new Point(3, 147);
            label19.Name = "label19";
            label19.Size = new Size(125, 17);
            label19.TabIndex = 49;
            label19.Text = "Can Open Drawer:";
            // 
            // comboBoxHourly
            // 
            comboBoxHourly.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxHourly.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxHourly.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxHourly.FormattingEnabled = true;
            comboBoxHourly.Items.AddRange(new object[] {
                "YES",
                "NO"});
            comboBoxHourly.Location = new Point(107, 438);
            comboBoxHourly.MaxLength = 10;
            comboBoxHourly.Name = "comboBoxHourly";
            comboBoxHourly.Size = new Size(102, 24);
            comboBoxHourly.TabIndex = 15;
            comboBoxHourly.SelectedIndexChanged += new EventHandler(comboBoxHourly_SelectedIndexChanged);
            // 
            // label11
            // 
            label11.AutoSize = true;
            label11.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label11.Location = new Point(3, 440);
            label11.Name = "label11";
            label11.Size = new Size(85, 17);
            label11.TabIndex = 47;
            label11.Text = "Hourly Paid:";
            // 
            // comboBoxAllowance
            // 
            comboBoxAllowance.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxAllowance.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxAllowance.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxAllowance.FormattingEnabled = true;
            comboBoxAllowance.Items.AddRange(new object[] {
                "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"});
            comboBoxAllowance.Location = new Point(107, 376);
            comboBoxAllowance.MaxLength = 10;
            comboBoxAllowance.Name = "comboBoxAllowance";
            comboBoxAllowance.Size = new Size(102, 24);
            comboBoxAllowance.TabIndex = 13;
            // 
            // labelAllowance
            // 
            labelAllowance.AutoSize = true;
            labelAllowance.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            labelAllowance.Location = new Point(3, 379);
            labelAllowance.Name = "labelAllowance";
            labelAllowance.Size = new Size(75, 17);
            labelAllowance.TabIndex = 45;
            labelAllowance.Text = "Allowance:";
            // 
            // comboBoxCurrently
            // 
            comboBoxCurrently.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxCurrently.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxCurrently.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxCurrently.Items.AddRange(new object[] {
                "WORKING",
                "LAIDOFF",
                "FIRED"});
            comboBoxCurrently.Location = new Point(89, 33);
            comboBoxCurrently.MaxLength = 10;
            comboBoxCurrently.Name = "comboBoxCurrently";
            comboBoxCurrently.Size = new Size(120, 24);
            comboBoxCurrently.TabIndex = 1;
            // 
            // label17
            // 
            label17.AutoSize = true;
            label17.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label17.Location = new Point(3, 36);
            label17.Name = "label17";
            label17.Size = new Size(69, 17);
            label17.TabIndex = 43;
            label17.Text = "Currently:";
            // 
            // comboBoxPosition
            // 
            comboBoxPosition.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxPosition.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxPosition.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxPosition.Items.AddRange(new object[] {
                "CASHIER",
                "CHEF",
                "COOK",
                "HELPER",
                "MAINTENANCE",
                "MANAGER",
                "TRAINEE"});
            comboBoxPosition.Location = new Point(89, 116);
            comboBoxPosition.MaxLength = 10;
            comboBoxPosition.Name = "comboBoxPosition";
            comboBoxPosition.Size = new Size(120, 24);
            comboBoxPosition.Sorted = true;
            comboBoxPosition.TabIndex = 4;
            // 
            // domainUpDownWage
            // 
            domainUpDownWage.BackColor = SystemColors.Window;
            domainUpDownWage.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            domainUpDownWage.Location = new Point(108, 468);
            domainUpDownWage.Name = "domainUpDownWage";
            domainUpDownWage.ReadOnly = true;
            domainUpDownWage.Size = new Size(101, 22);
            domainUpDownWage.TabIndex = 16;
            // 
            // dateTimePickerDischarge
            // 
            dateTimePickerDischarge.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            dateTimePickerDischarge.Location = new Point(134, 523);
            dateTimePickerDischarge.Name = "dateTimePickerDischarge";
            dateTimePickerDischarge.Size = new Size(75, 20);
            dateTimePickerDischarge.TabIndex = 37;
            dateTimePickerDischarge.TabStop = false;
            dateTimePickerDischarge.Value = new DateTime(2000, 1, 1, 0, 0, 0, 0);
            // 
            // btnDischarge
            // 
            btnDischarge.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            btnDischarge.Location = new Point(134, 549);
            btnDischarge.Name = "btnDischarge";
            btnDischarge.Size = new Size(75, 23);
            btnDischarge.TabIndex = 34;
            btnDischarge.TabStop = false;
            btnDischarge.Text = "Show";
            btnDischarge.UseVisualStyleBackColor = true;
            btnDischarge.Click += new EventHandler(btnDischarge_Click);
            // 
            // comboBoxDependents
            // 
            comboBoxDependents.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxDependents.FormattingEnabled = true;
            comboBoxDependents.Items.AddRange(new object[] {
                "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"});
            comboBoxDependents.Location = new Point(168, 408);
            comboBoxDependents.MaxLength = 2;
            comboBoxDependents.Name = "comboBoxDependents";
            comboBoxDependents.Size = new Size(41, 24);
            comboBoxDependents.TabIndex = 14;
            // 
            // comboBoxMarital
            // 
            comboBoxMarital.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxMarital.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxMarital.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxMarital.FormattingEnabled = true;
            comboBoxMarital.Items.AddRange(new object[] {
                "SINGLE",
                "MARRIED"});
            comboBoxMarital.Location = new Point(107, 345);
            comboBoxMarital.MaxLength = 10;
            comboBoxMarital.Name = "comboBoxMarital";
            comboBoxMarital.Size = new Size(102, 24);
            comboBoxMarital.TabIndex = 12;
            // 
            // txtEmail
            // 
            txtEmail.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtEmail.Location = new Point(89, 317);
            txtEmail.MaxLength = 50;
            txtEmail.Name = "txtEmail";
            txtEmail.Size = new Size(120, 22);
            txtEmail.TabIndex = 11;
            // 
            // txtPhone
            // 
            txtPhone.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtPhone.Location = new Point(89, 287);
            txtPhone.MaxLength = 12;
            txtPhone.Name = "txtPhone";
            txtPhone.Size = new Size(120, 22);
            txtPhone.TabIndex = 10;
            // 
            // txtSocial
            // 
            txtSocial.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtSocial.Location = new Point(89, 259);
            txtSocial.MaxLength = 9;
            txtSocial.Name = "txtSocial";
            txtSocial.Size = new Size(120, 22);
            txtSocial.TabIndex = 9;
            // 
            // txtState
            // 
            txtState.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtState.Location = new Point(89, 231);
            txtState.MaxLength = 2;
            txtState.Name = "txtState";
            txtState.Size = new Size(120, 22);
            txtState.TabIndex = 8;
            // 
            // txtCity
            // 
            txtCity.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtCity.Location = new Point(89, 202);
            txtCity.MaxLength = 20;
            txtCity.Name = "txtCity";
            txtCity.Size = new Size(120, 22);
            txtCity.TabIndex = 7;
            // 
            // txtStreet
            // 
            txtStreet.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtStreet.Location = new Point(89, 173);
            txtStreet.MaxLength = 20;
            txtStreet.Name = "txtStreet";
            txtStreet.Size = new Size(120, 22);
            txtStreet.TabIndex = 6;
            // 
            // txtLName
            // 
            txtLName.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtLName.Location = new Point(89, 89);
            txtLName.MaxLength = 15;
            txtLName.Name = "txtLName";
            txtLName.Size = new Size(120, 22);
            txtLName.TabIndex = 3;
            // 
            // txtFName
            // 
            txtFName.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtFName.Location = new Point(89, 63);
            txtFName.MaxLength = 15;
            txtFName.Name = "txtFName";
            txtFName.Size = new Size(120, 22);
            txtFName.TabIndex = 2;
            // 
            // comboBoxUserId
            // 
            comboBoxUserId.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            comboBoxUserId.AutoCompleteSource = AutoCompleteSource.ListItems;
            comboBoxUserId.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            comboBoxUserId.FormattingEnabled = true;
            comboBoxUserId.Location = new Point(89, 2);
            comboBoxUserId.MaxLength = 10;
            comboBoxUserId.Name = "comboBoxUserId";
            comboBoxUserId.Size = new Size(120, 24);
            comboBoxUserId.TabIndex = 0;
            comboBoxUserId.TabStop = false;
            comboBoxUserId.SelectedIndexChanged += new EventHandler(comboBoxUserId_SelectedIndexChanged);
            comboBoxUserId.TextChanged += new EventHandler(comboBoxUserId_TextChanged);
            // 
            // label16
            // 
            label16.AutoSize = true;
            label16.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label16.Location = new Point(3, 553);
            label16.Name = "label16";
            label16.Size = new Size(137, 17);
            label16.TabIndex = 15;
            label16.Text = "Reason Discharged:";
            // 
            // label15
            // 
            label15.AutoSize = true;
            label15.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label15.Location = new Point(3, 526);
            label15.Name = "label15";
            label15.Size = new Size(113, 17);
            label15.TabIndex = 14;
            label15.Text = "Day Discharged:";
            // 
            // label13
            // 
            label13.AutoSize = true;
            label13.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label13.Location = new Point(3, 470);
            label13.Name = "label13";
            label13.Size = new Size(94, 17);
            label13.TabIndex = 12;
            label13.Text = "Hourly Wage:";
            // 
            // label12
            // 
            label12.AutoSize = true;
            label12.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label12.Location = new Point(3, 409);
            label12.Name = "label12";
            label12.Size = new Size(150, 16);
            label12.TabIndex = 11;
            label12.Text = "Number of Dependents:";
            // 
            // labelMarital
            // 
            labelMarital.AutoSize = true;
            labelMarital.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            labelMarital.Location = new Point(3, 345);
            labelMarital.Name = "labelMarital";
            labelMarital.Size = new Size(98, 17);
            labelMarital.TabIndex = 10;
            labelMarital.Text = "Marital Status:";
            // 
            // label10
            // 
            label10.AutoSize = true;
            label10.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label10.Location = new Point(3, 317);
            label10.Name = "label10";
            label10.Size = new Size(46, 17);
            label10.TabIndex = 9;
            label10.Text = "Email:";
            // 
            // label9
            // 
            label9.AutoSize = true;
            label9.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label9.Location = new Point(3, 287);
            label9.Name = "label9";
            label9.Size = new Size(53, 17);
            label9.TabIndex = 8;
            label9.Text = "Phone:";
            // 
            // label8
            // 
            label8.AutoSize = true;
            label8.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label8.Location = new Point(3, 259);
            label8.Name = "label8";
            label8.Size = new Size(46, 17);
            label8.TabIndex = 7;
            label8.Text = "Social";
            // 
            // label7
            // 
            label7.AutoSize = true;
            label7.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label7.Location = new Point(3, 231);
            label7.Name = "label7";
            label7.Size = new Size(45, 17);
            label7.TabIndex = 6;
            label7.Text = "State:";
            // 
            // label6
            // 
            label6.AutoSize = true;
            label6.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label6.Location = new Point(3, 202);
            label6.Name = "label6";
            label6.Size = new Size(35, 17);
            label6.TabIndex = 5;
            label6.Text = "City:";
            // 
            // label5
            // 
            label5.AutoSize = true;
            label5.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label5.Location = new Point(3, 176);
            label5.Name = "label5";
            label5.Size = new Size(50, 17);
            label5.TabIndex = 4;
            label5.Text = "Street:";
            // 
            // label4
            // 
            label4.AutoSize = true;
            label4.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label4.Location = new Point(3, 119);
            label4.Name = "label4";
            label4.Size = new Size(62, 17);
            label4.TabIndex = 3;
            label4.Text = "Position:";
            // 
            // label3
            // 
            label3.AutoSize = true;
            label3.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label3.Location = new Point(3, 92);
            label3.Name = "label3";
            label3.Size = new Size(80, 17);
            label3.TabIndex = 2;
            label3.Text = "Last Name:";
            // 
            // label2
            // 
            label2.AutoSize = true;
            label2.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label2.Location = new Point(3, 66);
            label2.Name = "label2";
            label2.Size = new Size(80, 17);
            label2.TabIndex = 1;
            label2.Text = "First Name:";
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label1.Location = new Point(3, 6);
            label1.Name = "label1";
            label1.Size = new Size(59, 17);
            label1.TabIndex = 0;
            label1.Text = "User ID:";
            // 
            // labelTimeSheet
            // 
            labelTimeSheet.AutoSize = true;
            labelTimeSheet.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            labelTimeSheet.Location = new Point(1, 3);
            labelTimeSheet.Name = "labelTimeSheet";
            labelTimeSheet.Size = new Size(73, 17);
            labelTimeSheet.TabIndex = 3;
            labelTimeSheet.Text = "Time Card";
            // 
            // FormEmployee
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            BackColor = SystemColors.ControlDarkDark;
            ClientSize = new Size(874, 616);
            Controls.Add(panelMain);
            FormBorderStyle = FormBorderStyle.None;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "FormEmployee";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Environment - Employee";
            Load += new EventHandler(FormEmployee_Load);
            panelMain.ResumeLayout(false);
            panelMain.PerformLayout();
            panelControls.ResumeLayout(false);
            panelControls.PerformLayout();
            groupBoxTimeCard.ResumeLayout(false);
            groupBoxTimeCard.PerformLayout();
            groupBox1.ResumeLayout(false);
            groupBox1.PerformLayout();
            panelEmpInfo.ResumeLayout(false);
            panelEmpInfo.PerformLayout();
            ResumeLayout(false);
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal, for example
        /// O'NEIL becomes O''NEIL; null is returned unchanged.
        /// </summary>
        private static string SqlEscape(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// populateWages must run before populateEmployeeId, because selecting index 0 fires
        /// comboBoxUserId_SelectedIndexChanged, and showEmployeeInfo looks up the wage item by
        /// value. At that point no month or year is selected, so no time card loads. Setting
        /// cBoxMonth also skips loading because cBoxYear is still -1. Selecting cBoxYear last
        /// finally calls showTimeCard once.
        /// </summary>
        private void FormEmployee_Load(object sender, EventArgs e)
        {
            dateTimePickerTimeStamp.Format = DateTimePickerFormat.Custom;
            dateTimePickerDischarge.Format = DateTimePickerFormat.Custom;
            // Handlers later parse these picker texts back with Convert.ToDateTime, so any new
            // format must stay parseable in the current culture.
            dateTimePickerTimeStamp.CustomFormat = "ddd, dd MMM yyyy HH:mm:ss tt";
            dateTimePickerDischarge.CustomFormat = "M/d/yyyy h:m:s tt";
            populateWages();
            populateEmployeeId();
            // Month 1 to 12 maps to index 0 to 11, matching the JAN to DEC item order.
            cBoxMonth.SelectedIndex = DateTime.Now.Month - 1;
            thisYear = DateTime.Now.Year;
            PopulateCBoxYear();
            cBoxYear.SelectedIndex = 0;
        }

        /// <summary>
        /// Adds thirty integer years in descending order: index 0 is thisYear and index 29 is
        /// thisYear - 29.
        /// </summary>
        private void PopulateCBoxYear()
        {

            for (int i = 0; i < 30; i++)
            {
                cBoxYear.Items.Add(thisYear - i);
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// The new employee's ID comes from txtNewID, not from the user-ID combo box.
        /// </summary>
        private void btnInsert_Click(object sender, EventArgs e)
        {
            int rowExist = 0;

            userId = txtNewID.Text;
            // Single quotes are removed rather than escaped here, since the ID is concatenated
            // into the INSERT without SqlEscape.
            userId = userId.Replace("'", "").TrimEnd(new char[] { '\r', '\n' });
            fName = txtFName.Text.Trim().ToUpper();
            lName = txtLName.Text.Trim().ToUpper();
            position = comboBoxPosition.Text.Trim().ToUpper();
            canOpenDrawer = comboBoxDrawer.Text.Trim().ToLower();
            street = txtStreet.Text.Trim().ToUpper();
            city = txtCity.Text.Trim().ToUpper();
            state = txtState.Text.Trim().ToUpper();
            social = txtSocial.Text.Trim();
            phone = txtPhone.Text.Trim();
            email = txtEmail.Text.Trim();
            if (email.Length == 0)
            {
                email = "NULL";
            }
            else
            {
                email = "'" + SqlEscape(email) + "'";
            }
            marital = comboBoxMarital.Text.Trim().ToUpper();
            numOfDept = comboBoxDependents.Text.Trim();
            allowance = comboBoxAllowance.Text.Trim();
            hourlyPaid = comboBoxHourly.Text.Trim();
            hourWage = domainUpDownWage.Text;
            // A new row always starts with no discharge day and no discharge reason.
            dayEnd = "NULL";
            endReason = "NULL";
            empState = comboBoxCurrently.Text.Trim().ToUpper();
            notify = comboBoxNotification.Text.Trim().ToUpper();
            if (notify.Length == 0)
            {
                notify = "NULL";
            }
            else
            {
                notify = "'" + SqlEscape(notify) + "'";
            }
            // email and notify are optional, so they are left out of this check; each is already
            // NULL or a quoted literal.
            if (userId.Length == 0 || fName.Length == 0 || lName.Length == 0 ||
                position.Length == 0 || canOpenDrawer.Length == 0 ||
                street.Length == 0 || city.Length == 0 || state.Length == 0 ||
                social.Length == 0 || phone.Length == 0 || marital.Length == 0 ||
                numOfDept.Length == 0 || allowance.Length == 0 || hourlyPaid.Length == 0 ||
                hourWage.Length == 0 || empState.Length == 0)
            {
                MessageBox.Show(this, "One or more required fileds ara emply.",
                    "Employee Manager", MessageBoxButtons.OK);
            }
            else
            {
                // Duplicate detection is by first plus last name, not by ID; any existing match
                // blocks the insert.
                myString = "SELECT COUNT(USERID) AS COUNTER FROM tblEMPLOYEE WHERE FNAME = '" +
                    SqlEscape(fName) + "' AND LNAME = '" + SqlEscape(lName) + "'";
                rowExist = DBClass.GetCounter(myString);
                if (rowExist == 0)
                {
                    // Positional VALUES list, so the order must match the column order of
                    // tblEMPLOYEE. The wage is written with the invariant culture so the decimal
                    // separator is always a dot.
                    string strSql2 = "INSERT INTO tblEMPLOYEE VALUES ('" + userId + "', '" +
                    SqlEscape(fName) + "', '" + SqlEscape(lName) + "', '" + SqlEscape(position) + "', '" + SqlEscape(canOpenDrawer) +
                    "', '" + SqlEscape(street) + "', '" + SqlEscape(city) + "', '" + SqlEscape(state) + "', '" + SqlEscape(social) +
                    "', '" + SqlEscape(phone) + "', " + email + ", '" + SqlEscape(marital) + "', '" + SqlEscape(numOfDept) +
                    "', '" + SqlEscape(allowance) + "', '" + SqlEscape(hourlyPaid) + "', " +
                    Convert.ToDecimal(hourWage).ToString(CultureInfo.InvariantCulture) + ", " +
                    dayEnd + ", " + endReason + ", '" + SqlEscape(empState) + "', " + notify + ")";
                    if (DBClass.InsertData(strSql2) == true)
                    {
                        // Reloading the IDs selects index 0, which loads the first employee in
                        // place of the fields just typed.
                        populateEmployeeId();
                        MessageBox.Show("Inserted.", "Employee Manager", MessageBoxButtons.OK);
                    }
                }
                else
                {
                    MessageBox.Show("Employee with same name exist.", "Employee Manager",
                        MessageBoxButtons.OK);
                }
            }
            // Runs on every path, including a failed check or a duplicate name.
            txtNewID.Clear();
        }

        /// <summary>
        /// Rebuilds the ID list from DBClass.GetEmpInfo(). Setting SelectedIndex to 0 raises
        /// SelectedIndexChanged, which loads that employee and their time card.
        /// </summary>
        private void populateEmployeeId()
        {
            ds.Clear();
            dt.Clear();
            comboBoxUserId.Items.Clear();
            ds = DBClass.GetEmpInfo();
            dt = ds.Tables[0];
            foundRows = dt.Select();
            for (int i = 0; i < foundRows.Length; i++)
            {
                comboBoxUserId.Items.Add(foundRows[i]["USERID"]);
            }
            comboBoxUserId.SelectedIndex = 0;
        }

        /// <summary>
        /// Item i holds 30.00 - 0.01 × i, giving 3000 values from 30.00 down to 0.01. Index 2500 is
        /// 30.00 - 25.00 = 5.00, the same value btnClear_Click looks up.
        /// </summary>
        private void populateWages()
        {
            for (int i = 0; i < 3000; i++)
            {
                domainUpDownWage.Items.Add(nextWage);
                nextWage = nextWage - 0.01M;
            }
            domainUpDownWage.SelectedIndex = 2500;
        }

        /// <summary>
        /// Clears the list first, so a year that fails to parse leaves it empty. Otherwise it lists
        /// every tblTIMECARD row for userId in the chosen month and year, ordered by time.
        /// </summary>
        private void showTimeCard()
        {
            listViewTimeCard.Items.Clear();
            listViewTimeCard.View = View.Details;
            listViewTimeCard.LabelEdit = false;
            listViewTimeCard.AllowColumnReorder = false;
            listViewTimeCard.FullRowSelect = true;
            listViewTimeCard.GridLines = true;
            int year;
            if (!int.TryParse(cBoxYear.Text, out year))
            {
                return;
            }
            // The month is SelectedIndex + 1, so JAN sends 1. The year was parsed to an int above,
            // so only userId needs escaping.
            myString = "SELECT * FROM tblTIMECARD WHERE DATEPART (MONTH, TIME) = " +
                (cBoxMonth.SelectedIndex + 1) + " AND DATEPART (YEAR, TIME) = " +
                year + "  AND USERID = '" + SqlEscape(userId) +
                "' ORDER BY TIME";
            foundRows = DBClass.GetDataRows(myString);
            items = new ListViewItem[foundRows.Length];
            string timeString = null;
            for (int i = 0; i < foundRows.Length; i++)
            {
                // The "R" pattern always ends in " GMT", and removing the last four characters
                // drops that suffix. The remaining text is parsed back by the list click, update
                // and delete handlers.
                timeString = Convert.ToDateTime(foundRows[i]["TIME"]).ToString("R");
                timeString = timeString.Substring(0, (timeString.Length - 4));
                items[i] = new ListViewItem(foundRows[i]["ACTION"].ToString());
                items[i].SubItems.Add("" + timeString + "");
                items[i].SubItems.Add(foundRows[i]["HOURS"].ToString());
                listViewTimeCard.Items.Add(items[i]);
            }
        }

        /// <summary>
        /// When the index becomes -1, as btnClear_Click sets it, userId keeps its previous value,
        /// and the time card below is reloaded for that earlier employee.
        /// </summary>
        private void comboBoxUserId_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboBoxUserId.SelectedIndex >= 0)
            {
                userId = comboBoxUserId.Items[comboBoxUserId.SelectedIndex].ToString();
                showEmployeeInfo();
            }
            if (cBoxYear.SelectedIndex > -1 && cBoxMonth.SelectedIndex > -1)
            {
                showTimeCard();
            }
        }

        /// <summary>
        /// Fills every field from the first row returned for userId.
        /// </summary>
        private void showEmployeeInfo()
        {
            ds.Clear();
            dt.Clear();
            ds = DBClass.GetEmpInfo(userId);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            txtFName.Text = foundRows[0]["FNAME"].ToString();
            txtLName.Text = foundRows[0]["LNAME"].ToString();
            comboBoxPosition.Text = foundRows[0]["POSITION"].ToString();
            comboBoxDrawer.Text = foundRows[0]["CANOPENDRAWER"].ToString();
            txtStreet.Text = foundRows[0]["STREET"].ToString();
            txtCity.Text = foundRows[0]["CITY"].ToString();
            txtState.Text = foundRows[0]["STATE"].ToString();
            txtSocial.Text = foundRows[0]["SOCIAL"].ToString();
            txtPhone.Text = foundRows[0]["PHONE"].ToString();
            txtEmail.Text = foundRows[0]["EMAIL"].ToString();
            comboBoxMarital.Text = foundRows[0]["MARITAL"].ToString();
            comboBoxAllowance.Text = foundRows[0]["ALLOWANCE"].ToString();
            comboBoxDependents.Text = foundRows[0]["NUMOFDEPT"].ToString();
            comboBoxHourly.Text = foundRows[0]["HOURLYPAID"].ToString();
            domainUpDownWage.Text = foundRows[0]["HOURWAGE"].ToString();
            // Mono's arrows step from the selected item, not from the text.
            domainUpDownWage.SelectedIndex = domainUpDownWage.Items.IndexOf(foundRows[0]["HOURWAGE"]);
            if (DBNull.Value.Equals(foundRows[0]["DAYEND"]))
            {
                // The placeholder day falls before the cutoff that btnUpdate_Click checks, so
                // saving an untouched picker writes DAYEND as NULL.
                dateTimePickerDischarge.Value = Convert.ToDateTime("1/1/2000");
            }
            comboBoxCurrently.Text = foundRows[0]["EMPSTATE"].ToString();
            comboBoxNotification.Text = foundRows[0]["NOTIFY"].ToString();
        }

        /// <summary>
        /// Resets every field to empty or to a default without touching the database.
        /// </summary>
        private void btnClear_Click(object sender, EventArgs e)
        {
            comboBoxUserId.SelectedIndex = -1;
            txtFName.Clear();
            txtLName.Clear();
            comboBoxPosition.SelectedIndex = -1;
            // comboBoxDrawer is sorted, so index 1 is "true".
            comboBoxDrawer.SelectedIndex = 1;
            txtStreet.Clear();
            txtCity.Clear();
            txtState.Clear();
            txtSocial.Clear();
            txtPhone.Clear();
            txtEmail.Clear();
            comboBoxMarital.SelectedIndex = -1;
            comboBoxDependents.SelectedIndex = -1;
            comboBoxAllowance.SelectedIndex = -1;
            comboBoxHourly.SelectedIndex = -1;
            // Finds the 5.00 entry, index 2500 in the list built by populateWages.
            domainUpDownWage.SelectedIndex = domainUpDownWage.Items.IndexOf(5.00M);
            dateTimePickerDischarge.Value = Convert.ToDateTime("1/1/2000");
            comboBoxCurrently.SelectedIndex = -1;
            comboBoxNotification.SelectedIndex = -1;
            // Must stay last: setting the user ID to -1 above reloads the previous employee's time
            // card, and this line empties it again.
            listViewTimeCard.Items.Clear();
        }

        /// <summary>
        /// Saves the on-screen fields to the row whose USERID matches the combo box text.
        /// </summary>
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            if (comboBoxUserId.SelectedIndex >= 0)
            {
                userId = comboBoxUserId.Text.Trim();
                userId = userId.Replace("'", "").TrimEnd(new char[] { '\r', '\n' });
                fName = txtFName.Text.Trim().ToUpper();
                lName = txtLName.Text.Trim().ToUpper();
                position = comboBoxPosition.Text.Trim().ToUpper();
                canOpenDrawer = comboBoxDrawer.Text.Trim().ToLower();
                street = txtStreet.Text.Trim().ToUpper();
                city = txtCity.Text.Trim().ToUpper();
                state = txtState.Text.Trim().ToUpper();
                social = txtSocial.Text.Trim();
                phone = txtPhone.Text.Trim();
                email = txtEmail.Text.Trim();
                if (email.Length == 0)
                {
                    email = "NULL";
                }
                else
                {
                    email = "'" + SqlEscape(email) + "'";
                }
                marital = comboBoxMarital.Text.Trim();
                numOfDept = comboBoxDependents.Text.Trim();
                allowance = comboBoxAllowance.Text.Trim();
                hourlyPaid = comboBoxHourly.Text.Trim();
                hourWage = domainUpDownWage.Text;
                // The picker text is parsed back to a date. Only days after the cutoff are saved,
                // re-formatted with the picker's own custom format and quoted. Earlier days,
                // including the placeholder, become NULL.
                dayEnd = dateTimePickerDischarge.Text;
                DateTime date = Convert.ToDateTime(dayEnd);
                if (date.CompareTo(Convert.ToDateTime("1/1/2009")) > 0)
                {
                    dayEnd = "'" + date.ToString(dateTimePickerDischarge.CustomFormat) + "'";
                }
                else
                {
                    dayEnd = "NULL";
                }
                empState = comboBoxCurrently.Text.Trim().ToUpper();
                notify = comboBoxNotification.Text.Trim().ToUpper();
                if (notify.Length == 0)
                {
                    notify = "NULL";
                }
                else
                {
                    notify = "'" + SqlEscape(notify) + "'";
                }
                // The same required-field rule as the insert; email and notify may be empty.
                // Returns before any SQL is sent.
                if (userId.Length == 0 || fName.Length == 0 || lName.Length == 0 ||
                        position.Length == 0 || canOpenDrawer.Length == 0 ||
                        street.Length == 0 || city.Length == 0 || state.Length == 0 ||
                        social.Length == 0 || phone.Length == 0 || marital.Length == 0 ||
                        numOfDept.Length == 0 || allowance.Length == 0 || hourlyPaid.Length == 0 ||
                        hourWage.Length == 0 || empState.Length == 0)
                {
                    MessageBox.Show(this, "One or more require fields are empty.",
                        "Employee Manager", MessageBoxButtons.OK);
                    return;
                }
                string strSql = "UPDATE tblEMPLOYEE SET FNAME = '" + SqlEscape(fName) + "', LNAME = '" + SqlEscape(lName) +
                        "', POSITION = '" + SqlEscape(position) + "', CANOPENDRAWER = '" + SqlEscape(canOpenDrawer) +
                        "', STREET = '" + SqlEscape(street) + "', CITY = '" + SqlEscape(city) + "', STATE = '" + SqlEscape(state) +
                        "', SOCIAL = '" + SqlEscape(social) + "', PHONE = '" + SqlEscape(phone) + "', EMAIL = " + email +
                        ", MARITAL = '" + SqlEscape(marital) + "', NUMOFDEPT = '" + SqlEscape(numOfDept) + "', ALLOWANCE = '" +
                        SqlEscape(allowance) + "', HOURLYPAID = '" + SqlEscape(hourlyPaid) + "', HOURWAGE = " +
                        Convert.ToDecimal(hourWage).ToString(CultureInfo.InvariantCulture) +
                        ", DAYEND = " + dayEnd + ", EMPSTATE = '" + SqlEscape(empState) + "', NOTIFY = " +
                        notify + " WHERE USERID = '" + userId + "'";
                // Success is judged by the value DBClass.InsertData returns, even though the
                // statement is an UPDATE.
                if (DBClass.InsertData(strSql) == true)
                {
                    MessageBox.Show(this, "Updated", "Employee Manger", MessageBoxButtons.OK);
                }
            }
            else
            {
                MessageBox.Show(this, "Select user ID.", "Employee Manager", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Shows a red background only for the exact text NOTIFIED; any other text, or none, shows
        /// white.
        /// </summary>
        private void comboBoxNotification_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboBoxNotification.Text.Equals("NOTIFIED"))
            {
                comboBoxNotification.BackColor = System.Drawing.Color.Red;
            }
            else
            {
                comboBoxNotification.BackColor = System.Drawing.Color.White;
            }
        }

        /// <summary>
        /// After a Yes confirmation, deletes only the tblEMPLOYEE row. On success the ID list
        /// reloads and the first employee is selected.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (comboBoxUserId.SelectedIndex >= 0)
            {
                message = "Deleting employee information is not a good practice. " +
                        Environment.NewLine +
                        "Employee information might be needed for future reference." +
                        Environment.NewLine +
                        "Click 'Yes' to permanently remove employee information.";
                result = MessageBox.Show(this, message, "Employee Manager", MessageBoxButtons.YesNo);
                if (result.Equals(DialogResult.Yes))
                {
                    string id = comboBoxUserId.Text;
                    string strSql = null;
                    strSql = "DELETE FROM tblEMPLOYEE WHERE USERID = '" + SqlEscape(id) + "'";
                    if (DBClass.DeleteData(strSql) == true)
                    {
                        populateEmployeeId();
                        MessageBox.Show(this, "Removed " + id + ".", "Employee Manager", MessageBoxButtons.OK);
                    }
                }
            }
            else
            {
                MessageBox.Show(this, "Select user ID.", "Employee Manager", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Flips the action that btnTimeInsert_Click and btnTimeUpdate_Click send between IN and
        /// OUT.
        /// </summary>
        private void btnInOut_Click(object sender, EventArgs e)
        {
            if (btnInOut.Text.Equals("IN"))
            {
                btnInOut.Text = "OUT";
            }
            else
            {
                btnInOut.Text = "IN";
            }
        }

        /// <summary>
        /// Sends the picker's date and time, re-formatted with the current culture's "G" pattern,
        /// together with the IN or OUT action shown on btnInOut.
        /// </summary>
        private void btnTimeInsert_Click(object sender, EventArgs e)
        {
            if (isUserIdSelected() == true)
            {
                string action = btnInOut.Text;
                string time = Convert.ToDateTime(dateTimePickerTimeStamp.Text).ToString("G");
                DBClass.ImprintTime(userId, action, time);
                showTimeCard();
            }
        }

        /// <summary>
        /// Copies the clicked row's action and time into the editing controls, so a later update
        /// starts from the stored values.
        /// </summary>
        private void listViewTimeCard_Click(object sender, EventArgs e)
        {
            ListViewItem item = listViewTimeCard.SelectedItems[0];
            btnInOut.Text = item.SubItems[0].Text;
            dateTimePickerTimeStamp.Value = Convert.ToDateTime(item.SubItems[1].Text);
            listViewTimeCard.Select();
        }

        /// <summary>
        /// The old time, taken from the selected row, identifies the stamp. The action sent is the
        /// button's current text, which may differ from the row's.
        /// </summary>
        private void btnTimeUpdate_Click(object sender, EventArgs e)
        {
            string oldTime, newTime;
            if (isUserIdSelected() == true && isListItemSelected() == true)
            {
                string action = btnInOut.Text;
                oldTime = Convert.ToDateTime(listViewTimeCard.SelectedItems[0].SubItems[1].Text).ToString("G");
                newTime = dateTimePickerTimeStamp.Text;
                newTime = Convert.ToDateTime(newTime).ToString("G");
                if (DBClass.UpdateTimeStamp(userId, action, oldTime, newTime) == true)
                {
                    showTimeCard();
                }
            }
        }

        /// <summary>
        /// Unlike the update, the action comes from the selected row, not from btnInOut.
        /// </summary>
        private void btnTimeDelete_Click(object sender, EventArgs e)
        {
            if (isUserIdSelected() == true && isListItemSelected() == true)
            {
                string action = listViewTimeCard.SelectedItems[0].SubItems[0].Text;
                string time = Convert.ToDateTime(listViewTimeCard.SelectedItems[0].SubItems[1].Text).ToString("G");
                if (DBClass.DeleteTimeStamp(userId, action, time) == true)
                {
                    showTimeCard();
                }
            }
        }

        /// <summary>
        /// Shows a prompt and returns false when no time-card row is selected.
        /// </summary>
        private bool isListItemSelected()
        {
            if (listViewTimeCard.SelectedItems.Count > 0)
            {
                return true;
            }
            else
            {
                MessageBox.Show("Select time stamp.", "Employee Manager", MessageBoxButtons.OK);
                return false;
            }
        }

        /// <summary>
        /// Shows a prompt and returns false when the user-ID combo box has no selection.
        /// </summary>
        private bool isUserIdSelected()
        {
            bool result = false;
            if (comboBoxUserId.SelectedIndex >= 0)
            {
                result = true;
            }
            else
            {
                MessageBox.Show("Select employee ID.", "Employee Manager", MessageBoxButtons.OK);
            }
            return result;
        }


        /// <summary>
        /// Opens the discharge-reason dialog modally for the selected ID.
        /// </summary>
        private void btnDischarge_Click(object sender, EventArgs e)
        {
            if (comboBoxUserId.SelectedIndex >= 0)
            {
                FormDischargeReason showReason = new FormDischargeReason(comboBoxUserId.Items[comboBoxUserId.SelectedIndex].ToString());
                showReason.ShowDialog();
            }
            else
            {
                MessageBox.Show(this, "Select user ID.", "Employee Manager", MessageBoxButtons.OK);
            }
        }

        private void btnAboutTimeCard_Click(object sender, EventArgs e)
        {
            message = "To create correct payroll, time stamps in all time cards must be in correct order. For example, IN-OUT-IN-OUT is correct order. IN-IN or OUT-OUT is not in correct order. Also all OUT time stamps must have hours. To correct OUT time stamp without hours, either insert correct IN time stamp, or delete OUT tims stamp and insert new IN and OUT time stamp.";
            MessageBox.Show(message, "Employee Manager", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Index 0 is "YES", so the wage control is enabled only for hourly pay; "NO" or no
        /// selection disables it.
        /// </summary>
        private void comboBoxHourly_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboBoxHourly.SelectedIndex == 0)
            {
                domainUpDownWage.Enabled = true;
            }
            else
            {
                domainUpDownWage.Enabled = false;
            }
        }

        /// <summary>
        /// Index 1 is "REMOVED", and selecting it also resets the colour through the
        /// SelectedIndexChanged handler. userId is null only before any employee has been loaded.
        /// </summary>
        private void btnReset_Click(object sender, EventArgs e)
        {
            comboBoxNotification.SelectedIndex = 1;
            if (userId != null)
            {
                string strSql = "UPDATE tblEMPLOYEE SET NOTIFY = 'REMOVED' WHERE USERID = '" + SqlEscape(userId) + "'";
                DBClass.DeleteData(strSql);
            }
            else
            {
                MessageBox.Show("Select user id.", "Reset Notification", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Renames an employee ID across every table that refers to it, but only after confirming
        /// the new ID is unused, meaning DBClass.GetEmpName returns null.
        /// </summary>
        private void btnUpdateUserID_Click(object sender, EventArgs e)
        {
            string currentId = comboBoxUserId.Text.Trim();
            string newId = txtNewID.Text.Trim();
            string strSql = null;
            if (comboBoxUserId.Text.Length > 0)
            {
                if (txtNewID.Text.Trim().Length > 0)
                {
                    newId = newId.Replace("'", "").TrimEnd(new char[] { '\r', '\n' });
                    if (DBClass.GetEmpName(newId) == null)
                    {
                        DialogResult result = MessageBox.Show("Update current user id '" +
                            comboBoxUserId.Text + "' with new user id '" +
                            txtNewID.Text + "' ?" + Environment.NewLine + "Click O.K to confirm.",
                            "New User ID", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
                        if (result == DialogResult.OK)
                        {
                            // Five separate UPDATE calls run in sequence, and their results are
                            // not checked, so a failure part way leaves the tables after it still
                            // holding the old ID.
                            strSql = "UPDATE tblSHIFT SET EMPID = '" + newId + "' WHERE EMPID = '"
                            + SqlEscape(currentId) + "'";
                            DBClass.UpdateData(strSql);
                            strSql = "UPDATE tblEMPLOYEE SET USERID = '" + newId + "' WHERE USERID = '"
                                + SqlEscape(currentId) + "'";
                            DBClass.UpdateData(strSql);
                            strSql = "UPDATE tblPAYROLL SET EMPID = '" + newId + "' WHERE EMPID = '"
                                + SqlEscape(currentId) + "'";
                            DBClass.UpdateData(strSql);
                            strSql = "UPDATE tblTIMECARD SET USERID = '" + newId + "' WHERE USERID = '"
                                + SqlEscape(currentId) + "'";
                            DBClass.UpdateData(strSql);
                            strSql = "UPDATE tblTX SET EMPID = '" + newId + "' WHERE EMPID = '"
                                + SqlEscape(currentId) + "'";
                            DBClass.UpdateData(strSql);
                            // Reloads the list, then puts the new ID into the combo box text.
                            populateEmployeeId();
                            comboBoxUserId.Text = newId;
                            MessageBox.Show("Updated.", "Update User ID", MessageBoxButtons.OK,
                                MessageBoxIcon.Asterisk);
                        }
                    }
                    else
                    {
                        MessageBox.Show("This user id is already assigned to another employee.", "Update User ID",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    }
                }
                else
                {
                    MessageBox.Show("Enter new user id.", "Update User ID", MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation);
                }
            }
            else
            {
                MessageBox.Show("Select user id.", "Update User ID", MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation);
            }
        }

        /// <summary>
        /// Waits for a year to be chosen, so the first month set during load does not trigger a
        /// query.
        /// </summary>
        private void cBoxMonth_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cBoxYear.SelectedIndex > -1)
            {
                showTimeCard();
            }
        }

        private void cBoxYear_SelectedIndexChanged(object sender, EventArgs e)
        {
            showTimeCard();
        }

        /// <summary>
        /// Strips a pasted trailing CR/LF and cuts the text to 10 characters, the field's
        /// MaxLength. Setting Text raises this handler again, but the second pass finds nothing to
        /// change, so it does not loop.
        /// </summary>
        private void txtNewID_TextChanged(object sender, EventArgs e)
        {
            if (txtNewID.Text.Length > 0)
            {
                if (txtNewID.Text.EndsWith("\r\n"))
                {
                    txtNewID.Text = txtNewID.Text.TrimEnd(new char[] { '\r', '\n' });
                }
                if (txtNewID.Text.Length > 10)
                {
                    txtNewID.Text = txtNewID.Text.Remove(10);
                }
            }
        }

        /// <summary>
        /// Applies the same CR/LF trim and 10-character limit to typed or pasted user IDs.
        /// </summary>
        private void comboBoxUserId_TextChanged(object sender, EventArgs e)
        {
            if (comboBoxUserId.Text.Length > 0)
            {
                if (comboBoxUserId.Text.EndsWith("\r\n"))
                {
                    comboBoxUserId.Text = comboBoxUserId.Text.TrimEnd(new char[] { '\r', '\n' });
                }
                if (comboBoxUserId.Text.Length > 10)
                {
                    comboBoxUserId.Text = comboBoxUserId.Text.Remove(10);
                }
            }
        }
    }
}

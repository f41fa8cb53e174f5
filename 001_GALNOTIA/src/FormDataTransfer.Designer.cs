namespace GALNOTIA
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using System.Data;
    using System.Data.SqlClient;
    using System.Globalization;

    public class FormDataTransfer : Form
    {
        private System.ComponentModel.IContainer components;
        private Panel panelMain;
        private Label labelMyDb;
        private Label labelDataPool;
        private ComboBox cboxTo;
        private ListView listViewTo;
        private ColumnHeader columnHeader3;
        private ColumnHeader columnHeader4;
        private ComboBox cboxFrom;
        private ListView listViewFrom;
        private ColumnHeader columnHeader1;
        private ColumnHeader columnHeader2;
        private Button btnClose;
        private Button btnTransfer;
        private DataSet dsDpmtFrom;
        private DataTable dtDpmtFrom;
        private DataRow[] foundDpmtFrom;
        private DataSet dsItemFrom;
        private DataTable dtItemFrom;
        private DataRow[] foundItemFrom;
        private ListViewItem[] itemsFrom;
        private string dpmtNumFrom;
        private DataSet dsDpmtTo;
        private DataTable dtDpmtTo;
        private DataRow[] foundDpmtTo;
        private DataSet dsItemTo;
        private DataTable dtItemTo;
        private DataRow[] foundItemTo;
        private ListViewItem[] itemsTo;
        private string dpmtNumTo;
        private string myString;
        private bool hasConnection;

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
            this.labelDataPool = new System.Windows.Forms.Label();
            this.labelMyDb = new System.Windows.Forms.Label();
            this.listViewFrom = new System.Windows.Forms.ListView();
            this.cboxFrom = new System.Windows.Forms.ComboBox();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.cboxTo = new System.Windows.Forms.ComboBox();
            this.listViewTo = new System.Windows.Forms.ListView();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.btnTransfer = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.btnTransfer);
            this.panelMain.Controls.Add(this.cboxTo);
            this.panelMain.Controls.Add(this.listViewTo);
            this.panelMain.Controls.Add(this.cboxFrom);
            this.panelMain.Controls.Add(this.listViewFrom);
            this.panelMain.Controls.Add(this.labelMyDb);
            this.panelMain.Controls.Add(this.labelDataPool);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(757, 502);
            this.panelMain.TabIndex = 0;
            // 
            // labelDataPool
            // 
            this.labelDataPool.AutoSize = true;
            this.labelDataPool.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelDataPool.Location = new System.Drawing.Point(152, 30);
            this.labelDataPool.Name = "labelDataPool";
            this.labelDataPool.Size = new System.Drawing.Size(181, 29);
            this.labelDataPool.TabIndex = 0;
            this.labelDataPool.Text = "From Data Pool";
            // 
            // labelMyDb
            // 
            this.labelMyDb.AutoSize = true;
            this.labelMyDb.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelMyDb.Location = new System.Drawing.Point(566, 30);
            this.labelMyDb.Name = "labelMyDb";
            this.labelMyDb.Size = new System.Drawing.Size(188, 29);
            this.labelMyDb.TabIndex = 1;
            this.labelMyDb.Text = "To My Database";
            // 
            // listViewFrom
            // 
            this.listViewFrom.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2});
            this.listViewFrom.Location = new System.Drawing.Point(3, 96);
            this.listViewFrom.Name = "listViewFrom";
            this.listViewFrom.Size = new System.Drawing.Size(330, 403);
            this.listViewFrom.TabIndex = 2;
            this.listViewFrom.UseCompatibleStateImageBehavior = false;
            // 
            // cboxFrom
            // 
            this.cboxFrom.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxFrom.FormattingEnabled = true;
            this.cboxFrom.Location = new System.Drawing.Point(3, 62);
            this.cboxFrom.Name = "cboxFrom";
            this.cboxFrom.Size = new System.Drawing.Size(330, 28);
            this.cboxFrom.TabIndex = 3;
            this.cboxFrom.SelectedIndexChanged += new System.EventHandler(this.cboxFrom_SelectedIndexChanged);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "ITEM";
            this.columnHeader1.Width = 200;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "PRICE";
            this.columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader2.Width = 80;
            // 
            // cboxTo
            // 
            this.cboxTo.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxTo.FormattingEnabled = true;
            this.cboxTo.Location = new System.Drawing.Point(424, 62);
            this.cboxTo.Name = "cboxTo";
            this.cboxTo.Size = new System.Drawing.Size(330, 28);
            this.cboxTo.TabIndex = 5;
            this.cboxTo.SelectedIndexChanged += new System.EventHandler(this.cboxTo_SelectedIndexChanged);
            // 
            // listViewTo
            // 
            this.listViewTo.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader3,
            this.columnHeader4});
            this.listViewTo.Location = new System.Drawing.Point(424, 96);
            this.listViewTo.Name = "listViewTo";
            this.listViewTo.Size = new System.Drawing.Size(330, 403);
            this.listViewTo.TabIndex = 4;
            this.listViewTo.UseCompatibleStateImageBehavior = false;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "ITEM";
            this.columnHeader3.Width = 200;
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "PRICE";
            this.columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.columnHeader4.Width = 80;
            // 
            // btnTransfer
            // 
            this.btnTransfer.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnTransfer.Location = new System.Drawing.Point(341, 176);
            this.btnTransfer.Name = "btnTransfer";
            this.btnTransfer.Size = new System.Drawing.Size(75, 70);
            this.btnTransfer.TabIndex = 6;
            this.btnTransfer.Text = "Transfer";
            this.btnTransfer.UseVisualStyleBackColor = true;
            this.btnTransfer.Click += new System.EventHandler(this.btnTransfer_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(341, 429);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 70);
            this.btnClose.TabIndex = 7;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FormDataTransfer
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(781, 526);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FormDataTransfer";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FormDataTransfer";
            this.Load += new System.EventHandler(this.FormDataTransfer_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }

        public FormDataTransfer()
        {
            InitializeComponent();
        }

        private void FormDataTransfer_Load(object sender, EventArgs e)
        {
            this.Enabled = false;
            this.Cursor = Cursors.WaitCursor;

            if (ClassUtility.CheckConnection())
            {
                hasConnection = true;
                GetDpmtFrom();
                GetDpmtTo();
            }
            else
            {
                hasConnection = false;
                this.btnTransfer.Enabled = false;
                MessageBox.Show("Data pool is unavailable.",
                                "Data Transfer",
                                MessageBoxButtons.OK);
            }

            this.Enabled = true;
            this.Cursor = Cursors.Default;
        }

        private void GetDpmtFrom()
        {
            myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNAME";
            dsDpmtFrom = new System.Data.DataSet();
            dsDpmtFrom = ClassUtility.GetDataSet(myString);
            dtDpmtFrom = dsDpmtFrom.Tables[0];
            foundDpmtFrom = dtDpmtFrom.Select();

            for (int i = 0; i < foundDpmtFrom.Length; i++)
            {
                cboxFrom.Items.Add(foundDpmtFrom[i]["DPMTNAME"]);
            }
        }

        private void GetDpmtTo()
        {
            myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNAME";
            dsDpmtTo = new System.Data.DataSet();
            dsDpmtTo = DBClass.GetDataSet(myString);
            dtDpmtTo = dsDpmtTo.Tables[0];
            foundDpmtTo = dtDpmtTo.Select();

            for (int i = 0; i < foundDpmtTo.Length; i++)
            {
                cboxTo.Items.Add(foundDpmtTo[i]["DPMTNAME"]);
            }
        }

        private void GetItemsFrom()
        {
            myString = "SELECT * FROM tblITEM WHERE DPMTNUM = " + dpmtNumFrom + " ORDER BY NAME";
            dsItemFrom = ClassUtility.GetDataSet(myString);
            dtItemFrom = dsItemFrom.Tables[0];
            foundItemFrom = dtItemFrom.Select();

            listViewFrom.Items.Clear();
            listViewFrom.View = System.Windows.Forms.View.Details;
            listViewFrom.LabelEdit = false;
            listViewFrom.AllowColumnReorder = false;
            listViewFrom.FullRowSelect = true;
            listViewFrom.GridLines = true;

            itemsFrom = new System.Windows.Forms.ListViewItem[foundItemFrom.Length];

            for (int i = 0; i < foundItemFrom.Length; i++)
            {
                itemsFrom[i] = new ListViewItem(foundItemFrom[i]["NAME"].ToString());
                itemsFrom[i].SubItems.Add(foundItemFrom[i]["PRICE"].ToString());
                listViewFrom.Items.Add(itemsFrom[i]);
            }
        }

        private void GetItemsTo()
        {
            myString = "SELECT NAME, PRICE FROM tblITEM WHERE DPMTNUM = " + dpmtNumTo + " ORDER BY NAME";
            dsItemTo = DBClass.GetDataSet(myString);
            dtItemTo = dsItemTo.Tables[0];
            foundItemTo = dtItemTo.Select();

            listViewTo.Items.Clear();
            listViewTo.View = System.Windows.Forms.View.Details;
            listViewTo.LabelEdit = false;
            listViewTo.AllowColumnReorder = false;
            listViewTo.FullRowSelect = true;
            listViewTo.GridLines = true;

            itemsTo = new System.Windows.Forms.ListViewItem[foundItemTo.Length];

            for (int i = 0; i < foundItemTo.Length; i++)
            {
                itemsTo[i] = new ListViewItem(foundItemTo[i]["NAME"].ToString());
                itemsTo[i].SubItems.Add(foundItemTo[i]["PRICE"].ToString());
                listViewTo.Items.Add(itemsTo[i]);
            }
        }

        private void cboxFrom_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (hasConnection && cboxFrom.SelectedIndex > -1)
            {
                myString = "SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNAME = '" + cboxFrom.Text.Replace("'", "''") + "'";
                dpmtNumFrom = ClassUtility.GetDataValue(myString);
                if (dpmtNumFrom != null)
                {
                    GetItemsFrom();
                }
            }
        }

        private void cboxTo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboxTo.SelectedIndex > -1)
            {
                myString = "SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNAME = '" + cboxTo.Text.Replace("'", "''") + "'";
                dpmtNumTo = DBClass.GetDataValue(myString);
                if (dpmtNumTo != null)
                {
                    GetItemsTo();
                }
            }
        }

        private void btnTransfer_Click(object sender, EventArgs e)
        {
            if (cboxFrom.SelectedIndex > -1 && cboxTo.SelectedIndex > -1)
            {
                DialogResult result = MessageBox.Show( "Transfer items from data pool?" + Environment.NewLine +
                                                       Environment.NewLine +
                                                       "From department: " + cboxFrom.Text + Environment.NewLine +
                                                       "To department:   " + cboxTo.Text + Environment.NewLine +
                                                       Environment.NewLine +
                                                       "Click OK to transfer",
                                                       "Data Transfer",
                                                       MessageBoxButtons.OKCancel);

                if (result.Equals(DialogResult.OK))
                {
                    this.Enabled = false;
                    this.Cursor = Cursors.WaitCursor;
                    TransferData();
                    this.Enabled = true;
                    this.Cursor = Cursors.Default;
                }
            }                       
        }

        private void TransferData()
        {
            int i = 0, y = 0, n = 0;

            for (i = 0; i < foundItemFrom.Length; i++)
            {
                if (!foundItemFrom[i]["BARCODE"].Equals(System.DBNull.Value))
                {
                    string barCode = "'" + foundItemFrom[i]["BARCODE"].ToString().Replace("'", "''") + "'";          
                    myString = "SELECT COUNT(ID) FROM tblITEM WHERE BARCODE = " + barCode;
                    if (DBClass.GetCounter(myString) == 0)
                    {
                        string caseCode = null;

                        if (!foundItemFrom[i]["CASECODE"].Equals(System.DBNull.Value))
                        {
                            caseCode = "'" + foundItemFrom[i]["CASECODE"].ToString().Replace("'", "''") + "'";
                            myString = "SELECT COUNT(ID) FROM tblITEM WHERE BARCODE = " + barCode + " AND CASECODE = " + caseCode;                            
                        }
                        else
                        {
                            caseCode = "NULL";
                            myString = "SELECT COUNT(ID) FROM tblITEM WHERE BARCODE = " + barCode + " AND CASECODE IS NULL";
                        }

                        if (DBClass.GetCounter(myString) == 0)
                        {
                            string price, forPrice, dpmtNum, cost, caseCount;

                            if (TryFormatNumber(foundItemFrom[i]["PRICE"], out price) &&
                                TryFormatNumber(foundItemFrom[i]["FORPRICE"], out forPrice) &&
                                TryFormatNumber(dpmtNumTo, out dpmtNum) &&
                                TryFormatNumber(foundItemFrom[i]["COST"], out cost) &&
                                TryFormatNumber(foundItemFrom[i]["CASECOUNT"], out caseCount))
                            {
                                myString = "INSERT INTO tblITEM VALUES('" +
                                            foundItemFrom[i]["NAME"].ToString().Replace("'", "''") + "', " +
                                            price + ", " +
                                            forPrice + ", " +
                                            dpmtNum + ", " +
                                            cost + ", " +
                                            barCode + ", " +
                                            caseCode + ", " +
                                            "0, " +
                                            caseCount + ", 0)";

                                if (DBClass.InsertData(myString))
                                {
                                    y = y + 1;
                                }
                                else
                                {
                                    n = n + 1;
                                }
                            }
                            else
                            {
                                n = n + 1;
                            }
                        }
                    }
                }
            }

            if (i > 0)
            {
                GetItemsTo();
                MessageBox.Show("**** Data Transfer Report ****" + Environment.NewLine +
                                                 "Transfered: " + y.ToString() + Environment.NewLine +
                                                 "Failed    : " + n.ToString(),
                                                 "Data Transfer",
                                                 MessageBoxButtons.OK);
            }
        }

        private static bool TryFormatNumber(object value, out string text)
        {
            decimal number;
            if (decimal.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, out number))
            {
                text = number.ToString(CultureInfo.InvariantCulture);
                return true;
            }
            text = null;
            return false;
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}

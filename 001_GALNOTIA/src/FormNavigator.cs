/*
 * Displays stored sales receipts one at a time and lets the user reprint them or correct the grade
 * of a fuel line. Receipts can be found in three ways: by the day in the date picker, by the last
 * four card digits over the past year, or by a scanned receipt number. Each search puts SQL in
 * myString and then calls LoadGids for the ordered receipt ids and LoadTX for all their line rows.
 * SetHolder, GetPayment, ShowReceipt and ShowDetail must then run in that order to draw the
 * receipt at INDEX. The navigation buttons move INDEX and redraw through the same chain.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

using Microsoft.PointOfService;

namespace GALNOTIA
{
	public class FormNavigator : System.Windows.Forms.Form 
	{
		private Panel panelMain;
		private DateTimePicker dateTimePicker1;
		private Button btnPrev10;
		private Button btnNext10;
		private Button btnPrev;
		private Button btnNext;
		private Button btnClose;
		private Button btnPrint;
		private TextBox txtTotal;
		private ListView listViewCheck;

		private DataSet dsTx = new DataSet();
		private DataTable dtTx = new DataTable();
		private DataSet dsGid = new DataSet();
		private DataTable dtGid = new DataTable();
		private DataSet dsPayment = new DataSet();
		private DataTable dtPayment = new DataTable();

		/// <summary>
		/// Rows from the last search: receipt ids in foundGid, the lines of the shown receipt in
		/// foundTx, and its payment rows in foundPayment.
		/// </summary>
		private DataRow[] foundTx;
		private DataRow[] foundGid;
		private DataRow[] foundPayment;
		private int GID;
		private string GTXTIME; 
		/// <summary>
		/// Zero-based position in foundGid of the receipt on screen; the serial label shows it as
		/// INDEX + 1.
		/// </summary>
		private int INDEX;
		private int itemIndex;

		/// <summary>
		/// Lines of the shown receipt, copied from foundTx; index i matches row i of listViewCheck,
		/// so a clicked row can find its line.
		/// </summary>
		private ClassTXHolder[] holder;
		private ListViewItem[] items;
		/// <summary>
		/// Query text shared by LoadGids, LoadTX and GetPayment; each reads it, so it must be set
		/// just before each call. GetPayment overwrites it.
		/// </summary>
		private string myString;
		private decimal subTotal;
		private decimal tax;
		private decimal total;

		private string timeFrom;
		private string timeTo;
		private string last4digit;
		private ColumnHeader columnHeader1;
		private ColumnHeader columnHeader2;
		private ColumnHeader columnHeader3;
		private ColumnHeader columnHeader4;
		private Label lblReason;
		private Label lblCashier;
		private Label lblTime;
		private Label lblGid;
		private Label lblSerial;
		private Label lblState;
		private Timer CHANGE_GAP_TIMER;
		private Timer WAIT_TIMER;
		/// <summary>
		/// Set when the first keystroke of a scan starts CHANGE_GAP_TIMER, and cleared once the
		/// scanned text has been taken.
		/// </summary>
		private bool  PROCESSING;
		private CheckBox cBoxCard;
		private TextBox txtCard;
		private TextBox txtGid;
		private CheckBox cBoxGid;
		private string  gidStr;
		private string EmpName;
		private Button btnChangeGrade;
		/// <summary>
		/// Set by the Change Fuel Grade button and used by the next click on a list row.
		/// ShowReceipt clears it, so any redraw cancels a pending change.
		/// </summary>
		private bool ChangeGrade;

		private System.ComponentModel.IContainer components;

		public FormNavigator(string empName)
		{
			//Required for Windows Form Designer support
			EmpName = empName;
			InitializeComponent();
		}
		/// <summary>
		/// The date is set after InitializeComponent so the picker exists; the Load handler then
		/// searches that day.
		/// </summary>
		public FormNavigator(DateTime from)
		{
			InitializeComponent();
			dateTimePicker1.Value = from;
		}

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		private void InitializeComponent()
		{
			this.panelMain = new System.Windows.Forms.Panel();
			this.btnChangeGrade = new System.Windows.Forms.Button();
			this.txtGid = new System.Windows.Forms.TextBox();
			this.cBoxGid = new System.Windows.Forms.CheckBox();
			this.txtCard = new System.Windows.Forms.TextBox();
			this.cBoxCard = new System.Windows.Forms.CheckBox();
			this.lblState = new System.Windows.Forms.Label();
			this.lblReason = new System.Windows.Forms.Label();
			this.lblCashier = new System.Windows.Forms.Label();
			this.lblTime = new System.Windows.Forms.Label();
			this.lblGid = new System.Windows.Forms.Label();
			this.lblSerial = new System.Windows.Forms.Label();
			this.listViewCheck = new System.Windows.Forms.ListView();
			this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
			this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
			this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
			this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
			this.dateTimePicker1 = new System.Windows.Forms.DateTimePicker();
			this.txtTotal = new System.Windows.Forms.TextBox();
			this.btnClose = new System.Windows.Forms.Button();
			this.btnPrint = new System.Windows.Forms.Button();
			this.btnPrev10 = new System.Windows.Forms.Button();
			this.btnNext10 = new System.Windows.Forms.Button();
			this.btnPrev = new System.Windows.Forms.Button();
			this.btnNext = new System.Windows.Forms.Button();
			this.panelMain.SuspendLayout();
			this.SuspendLayout();
			// 
			// panelMain
			// 
			this.panelMain.BackColor = System.Drawing.SystemColors.Control;
			this.panelMain.Controls.Add(this.btnChangeGrade);
			this.panelMain.Controls.Add(this.txtGid);
			this.panelMain.Controls.Add(this.cBoxGid);
			this.panelMain.Controls.Add(this.txtCard);
			this.panelMain.Controls.Add(this.cBoxCard);
			this.panelMain.Controls.Add(this.lblState);
			this.panelMain.Controls.Add(this.lblReason);
			this.panelMain.Controls.Add(this.lblCashier);
			this.panelMain.Controls.Add(this.lblTime);
			this.panelMain.Controls.Add(this.lblGid);
			this.panelMain.Controls.Add(this.lblSerial);
			this.panelMain.Controls.Add(this.listViewCheck);
			this.panelMain.Controls.Add(this.dateTimePicker1);
			this.panelMain.Controls.Add(this.txtTotal);
			this.panelMain.Controls.Add(this.btnClose);
			this.panelMain.Controls.Add(this.btnPrint);
			this.panelMain.Controls.Add(this.btnPrev10);
			this.panelMain.Controls.Add(this.btnNext10);
			this.panelMain.Controls.Add(this.btnPrev);
			this.panelMain.Controls.Add(this.btnNext);
			this.panelMain.Location = new System.Drawing.Point(12, 12);
			this.panelMain.Name = "panelMain";
			this.panelMain.Size = new System.Drawing.Size(641, 496);
			this.panelMain.TabIndex = 0;
			// 
			// btnChangeGrade
			// 
			this.btnChangeGrade.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnChangeGrade.Location = new System.Drawing.Point(358, 204);
			this.btnChangeGrade.Name = "btnChangeGrade";
			this.btnChangeGrade.Size = new System.Drawing.Size(278, 38);
			this.btnChangeGrade.TabIndex = 36;
			this.btnChangeGrade.Text = "Change Fuel Grade";
			this.btnChangeGrade.UseVisualStyleBackColor = true;
			this.btnChangeGrade.Click += new System.EventHandler(this.btnChangeGrade_Click);
			// 
			// txtGid
			// 
			this.txtGid.BackColor = System.Drawing.SystemColors.Window;
			this.txtGid.Enabled = false;
			this.txtGid.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.txtGid.Location = new System.Drawing.Point(489, 292);
			this.txtGid.MaxLength = 10;
			this.txtGid.Name = "txtGid";
			this.txtGid.Size = new System.Drawing.Size(147, 38);
			this.txtGid.TabIndex = 35;
			this.txtGid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtGid.TextChanged += new System.EventHandler(this.txtGid_TextChanged);
			// 
			// cBoxGid
			// 
			this.cBoxGid.AutoSize = true;
			this.cBoxGid.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.cBoxGid.Location = new System.Drawing.Point(358, 309);
			this.cBoxGid.Name = "cBoxGid";
			this.cBoxGid.Size = new System.Drawing.Size(132, 21);
			this.cBoxGid.TabIndex = 34;
			this.cBoxGid.TabStop = false;
			this.cBoxGid.Text = "Receipt Barcode";
			this.cBoxGid.UseVisualStyleBackColor = true;
			this.cBoxGid.Click += new System.EventHandler(this.cBoxGid_Click);
			// 
			// txtCard
			// 
			this.txtCard.BackColor = System.Drawing.SystemColors.Window;
			this.txtCard.Enabled = false;
			this.txtCard.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.txtCard.Location = new System.Drawing.Point(489, 248);
			this.txtCard.MaxLength = 4;
			this.txtCard.Name = "txtCard";
			this.txtCard.ReadOnly = true;
			this.txtCard.Size = new System.Drawing.Size(147, 38);
			this.txtCard.TabIndex = 33;
			this.txtCard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtCard.Click += new System.EventHandler(this.txtCard_Click);
			// 
			// cBoxCard
			// 
			this.cBoxCard.AutoSize = true;
			this.cBoxCard.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.cBoxCard.Location = new System.Drawing.Point(358, 265);
			this.cBoxCard.Name = "cBoxCard";
			this.cBoxCard.Size = new System.Drawing.Size(111, 21);
			this.cBoxCard.TabIndex = 31;
			this.cBoxCard.TabStop = false;
			this.cBoxCard.Text = "Card Number";
			this.cBoxCard.UseVisualStyleBackColor = true;
			this.cBoxCard.Click += new System.EventHandler(this.cBoxCard_Click);
			// 
			// lblState
			// 
			this.lblState.AutoSize = true;
			this.lblState.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblState.Location = new System.Drawing.Point(355, 184);
			this.lblState.Name = "lblState";
			this.lblState.Size = new System.Drawing.Size(41, 17);
			this.lblState.TabIndex = 30;
			this.lblState.Text = "State";
			// 
			// lblReason
			// 
			this.lblReason.AutoSize = true;
			this.lblReason.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblReason.Location = new System.Drawing.Point(355, 158);
			this.lblReason.Name = "lblReason";
			this.lblReason.Size = new System.Drawing.Size(57, 17);
			this.lblReason.TabIndex = 29;
			this.lblReason.Text = "Reason";
			// 
			// lblCashier
			// 
			this.lblCashier.AutoSize = true;
			this.lblCashier.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblCashier.Location = new System.Drawing.Point(355, 132);
			this.lblCashier.Name = "lblCashier";
			this.lblCashier.Size = new System.Drawing.Size(56, 17);
			this.lblCashier.TabIndex = 28;
			this.lblCashier.Text = "Cashier";
			// 
			// lblTime
			// 
			this.lblTime.AutoSize = true;
			this.lblTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblTime.Location = new System.Drawing.Point(355, 107);
			this.lblTime.Name = "lblTime";
			this.lblTime.Size = new System.Drawing.Size(39, 17);
			this.lblTime.TabIndex = 27;
			this.lblTime.Text = "Time";
			// 
			// lblGid
			// 
			this.lblGid.AutoSize = true;
			this.lblGid.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblGid.Location = new System.Drawing.Point(355, 83);
			this.lblGid.Name = "lblGid";
			this.lblGid.Size = new System.Drawing.Size(30, 17);
			this.lblGid.TabIndex = 26;
			this.lblGid.Text = "Gid";
			// 
			// lblSerial
			// 
			this.lblSerial.AutoSize = true;
			this.lblSerial.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblSerial.Location = new System.Drawing.Point(355, 59);
			this.lblSerial.Name = "lblSerial";
			this.lblSerial.Size = new System.Drawing.Size(44, 17);
			this.lblSerial.TabIndex = 25;
			this.lblSerial.Text = "Serial";
			// 
			// listViewCheck
			// 
			this.listViewCheck.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3,
            this.columnHeader4});
			this.listViewCheck.Font = new System.Drawing.Font("Lucida Console", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.listViewCheck.Location = new System.Drawing.Point(3, 3);
			this.listViewCheck.MultiSelect = false;
			this.listViewCheck.Name = "listViewCheck";
			this.listViewCheck.Size = new System.Drawing.Size(330, 342);
			this.listViewCheck.TabIndex = 24;
			this.listViewCheck.TabStop = false;
			this.listViewCheck.UseCompatibleStateImageBehavior = false;
			this.listViewCheck.View = System.Windows.Forms.View.Details;
			this.listViewCheck.Click += new System.EventHandler(this.listViewCheck_Click);
			// 
			// columnHeader1
			// 
			this.columnHeader1.Text = "ITEM";
			this.columnHeader1.Width = 140;
			// 
			// columnHeader2
			// 
			this.columnHeader2.Text = "CT";
			this.columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.columnHeader2.Width = 30;
			// 
			// columnHeader3
			// 
			this.columnHeader3.Text = "PRICE";
			this.columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// columnHeader4
			// 
			this.columnHeader4.Text = "STOTAL";
			this.columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.columnHeader4.Width = 70;
			// 
			// dateTimePicker1
			// 
			this.dateTimePicker1.Font = new System.Drawing.Font("Microsoft Sans Serif", 30F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.dateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			this.dateTimePicker1.Location = new System.Drawing.Point(339, 3);
			this.dateTimePicker1.Name = "dateTimePicker1";
			this.dateTimePicker1.Size = new System.Drawing.Size(297, 53);
			this.dateTimePicker1.TabIndex = 4;
			this.dateTimePicker1.TextChanged += new System.EventHandler(this.dateTimePicker1_TextChanged);
			// 
			// txtTotal
			// 
			this.txtTotal.BackColor = System.Drawing.SystemColors.Window;
			this.txtTotal.Font = new System.Drawing.Font("Lucida Console", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.txtTotal.Location = new System.Drawing.Point(3, 351);
			this.txtTotal.Multiline = true;
			this.txtTotal.Name = "txtTotal";
			this.txtTotal.ReadOnly = true;
			this.txtTotal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.txtTotal.Size = new System.Drawing.Size(330, 141);
			this.txtTotal.TabIndex = 23;
			this.txtTotal.TabStop = false;
			this.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtTotal.WordWrap = false;
			// 
			// btnClose
			// 
			this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnClose.Location = new System.Drawing.Point(490, 422);
			this.btnClose.Name = "btnClose";
			this.btnClose.Size = new System.Drawing.Size(146, 70);
			this.btnClose.TabIndex = 21;
			this.btnClose.Text = "Close";
			this.btnClose.UseVisualStyleBackColor = true;
			this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
			// 
			// btnPrint
			// 
			this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnPrint.Location = new System.Drawing.Point(339, 422);
			this.btnPrint.Name = "btnPrint";
			this.btnPrint.Size = new System.Drawing.Size(146, 70);
			this.btnPrint.TabIndex = 20;
			this.btnPrint.Text = "Print";
			this.btnPrint.UseVisualStyleBackColor = true;
			this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
			// 
			// btnPrev10
			// 
			this.btnPrev10.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnPrev10.Location = new System.Drawing.Point(339, 346);
			this.btnPrev10.Name = "btnPrev10";
			this.btnPrev10.Size = new System.Drawing.Size(70, 70);
			this.btnPrev10.TabIndex = 19;
			this.btnPrev10.Text = "<<10X";
			this.btnPrev10.UseVisualStyleBackColor = true;
			this.btnPrev10.Click += new System.EventHandler(this.btnPrev10_Click);
			// 
			// btnNext10
			// 
			this.btnNext10.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnNext10.Location = new System.Drawing.Point(566, 346);
			this.btnNext10.Name = "btnNext10";
			this.btnNext10.Size = new System.Drawing.Size(70, 70);
			this.btnNext10.TabIndex = 18;
			this.btnNext10.Text = "10X>>";
			this.btnNext10.UseVisualStyleBackColor = true;
			this.btnNext10.Click += new System.EventHandler(this.btnNext10_Click);
			// 
			// btnPrev
			// 
			this.btnPrev.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnPrev.Location = new System.Drawing.Point(415, 346);
			this.btnPrev.Name = "btnPrev";
			this.btnPrev.Size = new System.Drawing.Size(70, 70);
			this.btnPrev.TabIndex = 17;
			this.btnPrev.Text = "Prev.";
			this.btnPrev.UseVisualStyleBackColor = true;
			this.btnPrev.Click += new System.EventHandler(this.btnPrev_Click);
			// 
			// btnNext
			// 
			this.btnNext.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnNext.Location = new System.Drawing.Point(491, 346);
			this.btnNext.Name = "btnNext";
			this.btnNext.Size = new System.Drawing.Size(70, 70);
			this.btnNext.TabIndex = 16;
			this.btnNext.Text = "Next";
			this.btnNext.UseVisualStyleBackColor = true;
			this.btnNext.Click += new System.EventHandler(this.btnNext_Click);
			// 
			// FormNavigator
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.SystemColors.ControlDark;
			this.ClientSize = new System.Drawing.Size(666, 521);
			this.Controls.Add(this.panelMain);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "FormNavigator";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Navigator";
			this.Load += new System.EventHandler(this.FormNavigator_Load);
			this.panelMain.ResumeLayout(false);
			this.panelMain.PerformLayout();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Timers are created here, so the receipt-number box depends on Load having run before it
		/// is typed into.
		/// </summary>
		private void FormNavigator_Load(object sender, System.EventArgs e)
		{
			DoCollect();
			SetTimer();
		}

		/// <summary>
		/// Runs myString and keeps every returned id. If nothing matches, INDEX is left as it was,
		/// so callers must check foundGid.Length first.
		/// </summary>
		private void LoadGids()
		{
			dsGid.Clear();
			dtGid.Clear();
			dsGid = DBClass.GetDataSet(myString);
			dtGid  = dsGid.Tables[0];
			foundGid = dtGid.Select();
			// While a grade change is pending, INDEX keeps its value if still in range so the
			// reload after the update stays on the same receipt; otherwise the newest receipt
			// (last GID in ascending order) is shown first.
			if(foundGid.Length > 0 && (ChangeGrade == false || INDEX >= foundGid.Length))
			{
				INDEX = foundGid.Length - 1;
			}			
		}

		private void LoadTX()
		{
			dsTx.Clear();
			dtTx.Clear();
			dsTx = DBClass.GetDataSet(myString);
			dtTx = dsTx.Tables[0];
		}

		/// <summary>
		/// Requires a non-empty foundGid and an INDEX in range. For example, ids [101, 105, 109]
		/// with INDEX 2 give GID 109, and holder receives only the rows whose GID is 109.
		/// </summary>
		private void SetHolder()
		{
			GID = Convert.ToInt32(foundGid[INDEX]["GID"]);
			foundTx = dtTx.Select("GID = " +  GID);
			holder = new ClassTXHolder[foundTx.Length];

			for(int i = 0; i < foundTx.Length; i ++)
			{
				holder[i]           = new ClassTXHolder();
				holder[i].txNum     = Convert.ToInt32(foundTx[i]["TXNUM"].ToString());
				holder[i].gtxTime   = foundTx[i]["GTXTIME"].ToString();
				holder[i].gid       = Convert.ToInt32(foundTx[i]["GID"]);
				holder[i].dpmtNum   = Convert.ToByte(foundTx[i]["DPMTNUM"].ToString());
				holder[i].itemName  = foundTx[i]["ITEMNAME"].ToString();
				holder[i].count     = Convert.ToInt16(foundTx[i]["COUNT"]);
				holder[i].price     = Convert.ToDecimal(foundTx[i]["PRICE"]);
				holder[i].tax       = Convert.ToDecimal(foundTx[i]["TAX"]);
				holder[i].empId     = foundTx[i]["EMPID"].ToString();
				holder[i].state     = foundTx[i]["STATE"].ToString();
				holder[i].reason    = foundTx[i]["REASON"].ToString();
			}			
		}

		/// <summary>
		/// Reads the id from holder[0], so the receipt must have at least one line.
		/// </summary>
		private void GetPayment()
		{
			myString = "SELECT * FROM tblPAYMENT WHERE GID = " + holder[0].gid; 
			dsPayment = DBClass.GetDataSet(myString);
			dtPayment = dsPayment.Tables[0];
			foundPayment = dtPayment.Select();
		}

		/// <summary>
		/// Line total is count × price. For example, 2 × 1.50 shows 3.00. Every line is added to
		/// the subtotal, including voided and refunded ones, which only get a colour.
		/// </summary>
		private void ShowReceipt()
		{
			subTotal = 0;
			tax = 0;
			total = 0;		

			GTXTIME = holder[0].gtxTime;
			subTotal = 0;
			tax = 0;
			total = 0;
			txtTotal.Clear();
			listViewCheck.Items.Clear();
			listViewCheck.View = View.Details;
			listViewCheck.LabelEdit = false;
			listViewCheck.AllowColumnReorder = false;
			listViewCheck.FullRowSelect = true;
			listViewCheck.GridLines = true;
			
			items = new ListViewItem[holder.Length];
			for(int i = 0; i < holder.Length; i++)
			{
				items[i] = new ListViewItem(holder[i].itemName);
				items[i].SubItems.Add(holder[i].count.ToString());
				items[i].SubItems.Add(holder[i].price.ToString("N"));
				items[i].SubItems.Add(((decimal)holder[i].count * holder[i].price).ToString("N"));
				listViewCheck.Items.Add(items[i]);			
				
				if(holder[i].state.Contains("VO"))
				{
					listViewCheck.Items[i].BackColor = Color.Orange;
				}

				// Checked after the void test, so a refunded line shows red even if its state also
				// contains "VO".
				if(holder[i].state == "REFUNDED")
				{
					listViewCheck.Items[i].BackColor = Color.Red;
				}

				subTotal   += (decimal)holder[i].count * holder[i].price;
				tax        += holder[i].tax;				
			}	
			listViewCheck.Items[listViewCheck.Items.Count - 1].EnsureVisible();
			// For example, a subtotal of 3.00 and tax of 0.246 give 3.246, which is rounded to
			// 3.25.
			total       = subTotal + tax;
			total       = Math.Round(total, 2);
			txtTotal.Text = "Sub Total" + subTotal.ToString("F").PadLeft(9) + Environment.NewLine + 
				            "Tax" 	    + tax.ToString("F").PadLeft(9) 	  + Environment.NewLine + 
							"Total"     + total.ToString("F").PadLeft(9)  + Environment.NewLine;
			
			for(int i = 0; foundPayment.Length > i; i++)
			{
				if(foundPayment[i]["PAYTYPE"].ToString()== "CASH" )
				{
					// The cash tender is shown as AMOUNT + CASHBACK, followed by the cashback as
					// change. For example, amount 8.25 with cashback 1.75 prints a tender of 10.00
					// and change of 1.75.
					if(Convert.ToDecimal(foundPayment[i]["CASHBACK"]) > 0)
					{
						txtTotal.Text += (foundPayment[i]["PAYTYPE"].ToString() + " TENDER").PadRight(2) 
							+ (Convert.ToDecimal(foundPayment[i]["AMOUNT"]) + Convert.ToDecimal(foundPayment[i]["CASHBACK"])).ToString().PadLeft(9) + Environment.NewLine;
						txtTotal.Text += "CHANGE".PadRight(2) + foundPayment[i]["CASHBACK"].ToString().PadLeft(9) + Environment.NewLine;
					}
					else
					{
						txtTotal.Text += (foundPayment[i]["PAYTYPE"].ToString() + " TENDER").PadRight(2) + foundPayment[i]["AMOUNT"].ToString().PadLeft(9) + Environment.NewLine;
					}						
				}				
				else
				{
					if(foundPayment[i]["PAYTYPE"].ToString()== "FUELACCT" )
					{
						// For fuel accounts, the label uses the cardholder name instead of the pay
						// type.
						txtTotal.Text += (foundPayment[i]["CARDHOLDER"].ToString() + " TENDER").PadRight(2) + foundPayment[i]["AMOUNT"].ToString().PadLeft(9) + Environment.NewLine;				
					}						
					else
					{
						txtTotal.Text += (foundPayment[i]["PAYTYPE"].ToString() + " TENDER").PadRight(2) + foundPayment[i]["AMOUNT"].ToString().PadLeft(9) + Environment.NewLine;
					}										
					if(Convert.ToDecimal(foundPayment[i]["CASHBACK"]) > 0)
					{
						txtTotal.Text += "CASHBACK".PadRight(2) + foundPayment[i]["CASHBACK"].ToString().PadLeft(9) + Environment.NewLine;
					}
				}
			}
			ChangeGrade = false;
		}

		/// <summary>
		/// Restores the caption text. btnPrint_Click treats a Gid label of five characters or fewer
		/// as meaning no receipt is shown.
		/// </summary>
		private void ClearDetail()
		{
			lblSerial.Text   = "Seriel";
			lblGid.Text      = "Gid";
			lblTime.Text     = "Time";
			lblCashier.Text  = "Cashier";
			lblReason.Text   = "Reason";
			lblState.Text    = "State";
		}

		private void ShowDetail()
		{
			// For example, INDEX 2 among 10 receipts reads "3 of 10". The cashier and state come
			// from the first line only.
			lblSerial.Text   = (INDEX + 1) + " of " + foundGid.Length;
			lblGid.Text      = "Gid: " + holder[0].gid;
			lblTime.Text     = "Time: " + holder[0].gtxTime;
			lblCashier.Text  = "Cashier: " + DBClass.GetEmpShortName(holder[0].empId);
			lblReason.Text   = "";
			if(holder[0].state == "REFUNDED")
			{
				lblState.Text   = "State: Refunded";
			}
			else
			{
				lblState.Text   = "";
			}
		
		}

		private void DoCollect()
		{
			// The window runs from the picked date to one day later, with both bounds inclusive.
			// The "G" format puts the values into the SQL as date-time text in the current
			// culture.
			timeFrom = Convert.ToDateTime(dateTimePicker1.Text).ToString("G");
			timeTo   = Convert.ToDateTime(dateTimePicker1.Text).AddDays(1).ToString("G");
			
			listViewCheck.Items.Clear();
			txtTotal.Clear();			
			ClearDetail();
			
			// Both queries use the same filter, so every id in foundGid has line rows in dtTx.
			myString = "SELECT DISTINCT GID FROM tblTX WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME <= '" + timeTo + "' AND STATE <> 'SUSPEND' ORDER BY GID ";
			LoadGids();
			myString = "SELECT * FROM tblTX WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME <= '" + timeTo + "' AND STATE <> 'SUSPEND' ORDER BY GID, TXNUM";
			LoadTX();

			if(foundGid.Length > 0)
			{
				SetHolder();
				GetPayment();
				ShowReceipt();				
				ShowDetail();
			}
		}

		private void DoCollectByCard()
		{
			// Searches the year up to now. Payment rows with cash, check, fuel-account or coupon
			// pay types are skipped, so only card payments match the digits.
			timeFrom = DateTime.Now.AddYears(-1).ToString("G");
			timeTo   = DateTime.Now.ToString("G");
			
			listViewCheck.Items.Clear();
		
			myString = "SELECT DISTINCT GID FROM tblPAYMENT WHERE GTXTIME >= '" + timeFrom + 
				"' AND ACCOUNT = '" + last4digit.Replace("'", "''") +
				"' AND GTXTIME <= '" + timeTo + 
				"' AND PAYTYPE NOT IN ('CASH', 'CHECK', 'FUELACCT', 'COUPON') ORDER BY GID";
			LoadGids();
			// Loads every line in the year, with no state filter, and SetHolder then picks out the
			// lines for the chosen id.
			myString = "SELECT * FROM tblTX WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME <= '" + timeTo + "' ORDER BY GID, TXNUM";
			LoadTX();						

			if(foundGid.Length > 0)
			{
				SetHolder();
				GetPayment();
				ShowReceipt();				
				ShowDetail();
			}
		}

		private void DoCollectByGid()
		{	
			listViewCheck.Items.Clear();

			long gidNum;
			// Text that is not a number ends the search, leaving only the line list cleared.
			if(!long.TryParse(gidStr, out gidNum))
			{
				return;
			}
		
			// Returns one row per payment row with this id, so a receipt paid two ways appears as
			// "1 of 2" and "2 of 2", with the same receipt shown for both.
			myString = "SELECT GID FROM tblPAYMENT WHERE GID = " + gidNum; 
			LoadGids();
			myString = "SELECT * FROM tblTX WHERE GID = " + gidNum + " ORDER BY TXNUM";
			LoadTX();						

			if(foundGid.Length > 0)
			{
				SetHolder();
				GetPayment();
				ShowReceipt();				
				ShowDetail();
			}
		}
		/// <summary>
		/// The new position is clamped. For example, with 25 receipts, moving +10 from INDEX 20
		/// gives 30, which becomes 24; moving −10 from 3 gives 0.
		/// </summary>
		private void ChangeIndex(int diffence)
		{
			if(foundGid.Length > 0)
			{
				INDEX += diffence;
				if(INDEX < 0)
				{
					INDEX = 0;
				}
				else if(INDEX >= foundGid.Length)
				{
					INDEX = foundGid.Length - 1;
				}

				SetHolder();
				GetPayment();
				ShowReceipt();
				ShowDetail();
			}
		}

		#region events

		private void listViewCheck_Click(object sender, System.EventArgs e)
		{
			itemIndex = listViewCheck.SelectedItems[0].Index;
			if(holder[itemIndex].reason.Length > 0)
			{
				lblReason.Text = "Reason: " + holder[itemIndex].reason;
			}
			else
			{
				lblReason.Text = "";
			}
			// A grade change applies only to a fuel-department line that is neither voided nor
			// refunded. The flag is cleared below whether or not this line qualifies.
			if(ChangeGrade)
			{			
				if(holder[itemIndex].dpmtNum == DBClass.getDPMTNUM("FUEL") && holder[itemIndex].state.Contains("VO") == false && !holder[itemIndex].state.Equals("REFUNDED"))
				{
					string itemStr;
					decimal price = 0;
					decimal fuelPrice = 0;
					string myString;
					int txNum = -1;
					txNum = holder[itemIndex].txNum;
					price = holder[itemIndex].price;
					
					FormFuel fm = new FormFuel();
					fm.ShowDialog();
					fuelPrice = fm.GetFuelPrice();
					
					// A fuel price that is not positive leaves the line unchanged.
					if(fuelPrice > 0)
					{
						itemStr = (price / fuelPrice).ToString("F3") + "@" + fuelPrice.ToString("F3") + fm.GetFuelLetter();
						myString = "UPDATE tblTX SET ITEMNAME = '" + itemStr.Replace("'", "''") + "' WHERE TXNUM = " + txNum;

						if(DBClass.UpdateData(myString))
						{
							// The list is reloaded by the same search that found the receipt, with
							// ChangeGrade still true, so INDEX is kept.
							if(cBoxCard.Checked)
							{
								DoCollectByCard();
							}
							else if(cBoxGid.Checked)
							{
								DoCollectByGid();
							}
							else
							{
								DoCollect();
							}
							// Redraws the receipt at INDEX from the reloaded rows; by now
							// ShowReceipt has cleared ChangeGrade.
							SetHolder();
							GetPayment();
							ShowReceipt();
							ShowDetail();
						}				
					}
					fm.Dispose();
				}
				ChangeGrade = false;
			}
		}

		private void btnPrev_Click(object sender, System.EventArgs e)
		{
			ChangeIndex(-1);
		}

		private void btnNext_Click(object sender, System.EventArgs e)
		{
			ChangeIndex(+1);
		}

		private void btnPrev10_Click(object sender, System.EventArgs e)
		{
			ChangeIndex(-10);
		}

		private void btnNext10_Click(object sender, System.EventArgs e)
		{
			ChangeIndex(10);
		}

		private void btnPrint_Click(object sender, System.EventArgs e)
		{
			// Any shown receipt makes the label "Gid: " plus at least one digit, which is more
			// than five characters. The caption "Gid" has three.
			if(lblGid.Text.Length > 5)
			{
				try
				{
					string empName = DBClass.GetEmpShortName(holder[0].empId);
					// The last argument tells the printer whether the first line is an ATM item.
					if(holder[0].itemName == "ATM")
					{
						ClassOposPrinter.PrintReceipt(GID, "RECEIPT", empName, true);
					}
					else
					{
						ClassOposPrinter.PrintReceipt(GID, "RECEIPT", empName, false);
					}						
				}
				catch
				{	
				}
			}
			else
			{
				MessageBox.Show("No receipt to print.", "Navigator", MessageBoxButtons.OK);
			}
		}

		private void btnClose_Click(object sender, System.EventArgs e)
		{
			this.Close();
		}

		/// <summary>
		/// Any change to the date reruns the day search; the newest receipt is shown first unless a
		/// grade change is pending.
		/// </summary>
		private void dateTimePicker1_TextChanged(object sender, System.EventArgs e)
		{
			DoCollect();
		}




		/// <summary>
		/// Card search and receipt-number search exclude each other and the date picker. Unchecking
		/// the box returns to the day search.
		/// </summary>
		private void cBoxCard_Click(object sender, System.EventArgs e)
		{
			if(cBoxCard.Checked)
			{
				listViewCheck.Items.Clear();
				txtTotal.Clear();
				ClearDetail();
				dateTimePicker1.Enabled = false;
				cBoxGid.Checked = false;
				txtCard.Enabled  = true;
				txtGid.Enabled = false;
				txtCard.Select();
			}
			else
			{
				dateTimePicker1.Enabled = true;
				cBoxGid.Checked = false;
				txtCard.Enabled  = false;
				txtGid.Enabled = false;
				DoCollect();
			}
		}



		private void txtCard_Click(object sender, System.EventArgs e)
		{
			// Only exactly four digits start a search. An empty result closes quietly, and any
			// other length shows a prompt.
			FormNumberPad fm = new FormNumberPad(6);
			fm.ShowDialog();
			last4digit = fm.GetLast4Digit();
			fm.Dispose();

			if(last4digit.Length == 4)
			{
				DoCollectByCard();
			}
			else if(last4digit.Length != 0)
			{
				MessageBox.Show("Enter last 4 digits of card number.", "Navigator", MessageBoxButtons.OK);
			}
		}

		private void cBoxGid_Click(object sender, System.EventArgs e)
		{
			if(cBoxGid.Checked)
			{
				listViewCheck.Items.Clear();
				txtTotal.Clear();
				ClearDetail();
				dateTimePicker1.Enabled = false;
				cBoxCard.Checked = false;
				txtGid.Enabled  = true;
				txtCard.Enabled = false;
				txtGid.Select();
			}
			else
			{
				dateTimePicker1.Enabled = true;
				cBoxCard.Checked = false;
				txtCard.Enabled = false;
				txtGid.Enabled  = false;
				DoCollect();
			}
		}
		#endregion	

		private void SetTimer()
		{
			CHANGE_GAP_TIMER = new Timer();
			CHANGE_GAP_TIMER.Interval = 200;
			CHANGE_GAP_TIMER.Tick += new EventHandler(CHANGE_GAP_TIMER_Tick);
			WAIT_TIMER = new Timer();
			WAIT_TIMER.Interval = 100;
			WAIT_TIMER.Tick += new EventHandler(WAIT_TIMER_Tick);
		}

		/// <summary>
		/// After 200 ms the whole scanned text is taken and the box is cleared. Clearing raises
		/// TextChanged while PROCESSING is still true, so the gap timer does not restart. A
		/// trailing CR/LF pair from the scanner is removed.
		/// </summary>
		private void CHANGE_GAP_TIMER_Tick(object sender, EventArgs e)
		{
			CHANGE_GAP_TIMER.Stop();			
			if(PROCESSING)
			{
				gidStr = txtGid.Text;
				txtGid.Clear();
				if(gidStr.EndsWith("\r\n"))
				{
					gidStr = gidStr.TrimEnd(new char[] { '\r', '\n' });
				}
				WAIT_TIMER.Start();
				PROCESSING = false;
			}
		}

		/// <summary>
		/// Runs the receipt-number search 100 ms after the scan has been taken.
		/// </summary>
		private void WAIT_TIMER_Tick(object sender, EventArgs e)
		{
			WAIT_TIMER.Stop();
			DoCollectByGid();
		}

		/// <summary>
		/// Only the first change starts the 200 ms gap; later keystrokes arriving within it are
		/// ignored, so the scanner can finish typing the whole number.
		/// </summary>
		private void txtGid_TextChanged(object sender, EventArgs e)
		{
			if(CHANGE_GAP_TIMER.Enabled == false && PROCESSING == false)
			{
				PROCESSING = true;
				CHANGE_GAP_TIMER.Start();
			}
		}


		/// <summary>
		/// Arms the change only; the next click on a list row applies it.
		/// </summary>
		private void btnChangeGrade_Click(object sender, EventArgs e)
		{
			ChangeGrade = true;
		}
	}
}

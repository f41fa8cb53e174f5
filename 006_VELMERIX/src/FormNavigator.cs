/*
 * Shows past sales one receipt at a time, found by day, by the last four card digits or by a
 * scanned receipt GID. Each search first loads an ordered list of GIDs into foundGid and the
 * matching tblTX rows into dtTx, then SetHolder, GetPayment, ShowReceipt and ShowDetail must run
 * in that order for the receipt at INDEX. The navigation buttons only move INDEX and repeat that
 * chain. searchMode records which search ran last so that a fuel-grade change can rerun the same
 * search. Two timers group the keystrokes of a barcode scan into one GID lookup.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using System.Linq;

namespace VELMERIX
{
    public partial class FormNavigator : Form
    {
        #region local variables

        /// <summary>
        /// Every row of tblTX for the current search; SetHolder filters it in memory per receipt
        /// instead of querying again.
        /// </summary>
        private DataSet dsTx = new DataSet();
        private DataTable dtTx = new DataTable();
        private DataSet dsGid = new DataSet();
        private DataTable dtGid = new DataTable();
        private DataSet dsPayment = new DataSet();
        private DataTable dtPayment = new DataTable();
        /// <summary>
        /// Result rows kept between calls: foundTx holds the lines of the shown receipt, foundGid
        /// the ordered receipt list and foundPayment its payments.
        /// </summary>
        private DataRow[] foundTx;
        private DataRow[] foundGid;
        private DataRow[] foundPayment;

        //variables initialized
        private int GID = 0;
        private string GTXTIME = "";
        /// <summary>
        /// Zero-based position of the shown receipt within foundGid.
        /// </summary>
        private int INDEX = 0;
        /// <summary>
        /// Row of the list view last clicked; it matches the holder index because ShowReceipt adds
        /// rows in holder order.
        /// </summary>
        private int itemIndex = 0;
        private ClassTXHolder[] holder;
        private ListViewItem[] items;
        /// <summary>
        /// Shared query buffer: each Do* method fills it right before LoadGids or LoadTX reads it,
        /// and GetPayment overwrites it.
        /// </summary>
        private string selectString = "";
        private decimal subTotal = 0;
        private decimal tax = 0;
        private decimal total = 0;
        private string timeFrom = "";
        private string timeTo = "";
        private string last4digit = "";
        /// <summary>
        /// True from the first keystroke in txtGid until CHANGE_GAP_TIMER has taken the text.
        /// </summary>
        private bool PROCESSING = false;
        private Timer CHANGE_GAP_TIMER;
        private Timer WAIT_TIMER;
        private string gidStr = "";
        private string EmpName = "";
        /// <summary>
        /// Armed by the Change Fuel Grade button, and cleared by the next list click or by any
        /// ShowReceipt.
        /// </summary>
        private bool ChangeGrade = false;
        /// <summary>
        /// 0 for the date search, 1 for the card search and 2 for the GID search.
        /// </summary>
        private int searchMode = 0;
        #endregion

        #region constructor
        /// <summary>
        /// The employee name is stored before the controls are built.
        /// </summary>
        public FormNavigator(string empName)
        {
            EmpName = empName;
            InitializeComponent();
        }

        /// <summary>
        /// Sets the picker before Load, so the first DoCollect searches the given day.
        /// </summary>
        public FormNavigator(DateTime from)
        {
            InitializeComponent();
            dateTimePicker1.Value = from;
        }
        #endregion

        #region form control

        /// <summary>
        /// Runs the date search for the picker's day, then builds the timers txtGid needs.
        /// </summary>
        private void FormNavigator_Load(object sender, EventArgs e)
        {
            DoCollect();
            SetTimer();
        }

        #endregion

        #region process methods

        /// <summary>
        /// Reloads the receipt list from selectString and puts INDEX on the last (highest GID)
        /// receipt. A pending grade change keeps INDEX if it is still in range, so the rerun after
        /// an update stays on the edited receipt. An empty result leaves INDEX as it was.
        /// </summary>
        private void LoadGids()
        {
            dsGid.Clear();
            dtGid.Clear();
            dsGid = DBClass.GetDataSet(selectString);
            dtGid = dsGid.Tables[0];
            foundGid = dtGid.Select();
            if (foundGid.Length>0)
            {
                if (!ChangeGrade || INDEX >= foundGid.Length)
                {
                    INDEX = foundGid.Length - 1;
                }
            }
        }

        /// <summary>
        /// Loads every line for the search; the caller must set selectString to a tblTX query
        /// first.
        /// </summary>
        private void LoadTX()
        {
            dsTx.Clear();
            dtTx.Clear();
            dsTx = DBClass.GetDataSet(selectString);
            dtTx = dsTx.Tables[0];
        }

        /// <summary>
        /// Copies the lines of the receipt at foundGid[INDEX] into holder. The DBNull-free
        /// conversions need all columns filled; a GID with no rows in dtTx leaves holder empty.
        /// </summary>
        private void SetHolder()
        {
            GID = Convert.ToInt32(foundGid[INDEX]["GID"]);
            foundTx = dtTx.Select("GID = " + GID);
            holder = new ClassTXHolder[foundTx.Length];

            for (int i = 0; i < foundTx.Length; i++)
            {
                holder[i] = new ClassTXHolder();
                holder[i].txNum = Convert.ToInt32(foundTx[i]["TXNUM"].ToString());
                holder[i].gtxTime = foundTx[i]["GTXTIME"].ToString();
                holder[i].gid = Convert.ToInt32(foundTx[i]["GID"]);
                holder[i].dpmtNum = Convert.ToByte(foundTx[i]["DPMTNUM"].ToString());
                holder[i].itemName = foundTx[i]["ITEMNAME"].ToString();
                holder[i].count = Convert.ToInt16(foundTx[i]["COUNT"]);
                holder[i].price = Convert.ToDecimal(foundTx[i]["PRICE"]);
                holder[i].tax = Convert.ToDecimal(foundTx[i]["TAX"]);
                holder[i].empId = foundTx[i]["EMPID"].ToString();
                holder[i].state = foundTx[i]["STATE"].ToString();
                holder[i].reason = foundTx[i]["REASON"].ToString();
            }
        }

        /// <summary>
        /// Reads the payments of the shown receipt, matched on both the GID and the time of its
        /// first line, so holder must hold at least one line.
        /// </summary>
        private void GetPayment()
        {
            selectString =
                "SELECT * " +
                "FROM tblPAYMENT " +
                "WHERE GID = " + holder[0].gid +
                " AND GTXTIME = '" + holder[0].gtxTime +
                "'";
            dsPayment = DBClass.GetDataSet(selectString);
            dtPayment = dsPayment.Tables[0];
            foundPayment = dtPayment.Select();
        }

        /// <summary>
        /// Fills the list view from holder and writes totals and payments into txtTotal.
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

            // items detail
            listViewCheck.View = System.Windows.Forms.View.Details;
            listViewCheck.LabelEdit = false;
            listViewCheck.AllowColumnReorder = false;
            listViewCheck.FullRowSelect = true;
            listViewCheck.GridLines = true;
            items = new ListViewItem[holder.Length];
            for (int i = 0; i < holder.Length; i++)
            {
                items[i] = new ListViewItem(holder[i].itemName);
                items[i].SubItems.Add(holder[i].count.ToString());
                items[i].SubItems.Add(holder[i].price.ToString("N"));
                items[i].SubItems.Add((holder[i].count * holder[i].price).ToString("N"));
                listViewCheck.Items.Add(items[i]);
                // Any state containing "VO" turns the row orange; an exact "REFUNDED" turns it
                // red, so the red check wins when both would apply.
                if (holder[i].state.Contains("VO"))
                {
                    listViewCheck.Items[i].BackColor = Color.Orange;
                }
                if (holder[i].state == "REFUNDED")
                {
                    listViewCheck.Items[i].BackColor = Color.Red;
                }

                // Example: lines of 2 x 1.50 and 1 x 4.00 give a subtotal of 7.00; tax is the sum
                // of each line's stored tax, not computed here.
                subTotal += holder[i].count * holder[i].price;
                tax += holder[i].tax;
            }
            // Scrolls so the last line shows; this needs at least one row.
            listViewCheck.Items[listViewCheck.Items.Count - 1].EnsureVisible();

            //totals
            total = subTotal + tax;
            // Only the total is rounded to 2 places; subtotal and tax are shown with the "F"
            // format.
            total = Math.Round(total, 2);
            txtTotal.Text = "Sub Total" + subTotal.ToString("F").PadLeft(9) + Environment.NewLine +
                "Tax" + tax.ToString("F").PadLeft(9) + Environment.NewLine +
                "Total" + total.ToString("F").PadLeft(9) + Environment.NewLine;
            //payment info
            for (int i = 0; i < foundPayment.Length; i++)
            {
                // Each line is a label with the amount right-aligned in a 9-character field.
                if (foundPayment[i]["PAYTYPE"].ToString() == "CASH")
                {
                    // For cash with cash back, the tender shown is amount plus cash back and the
                    // cash back is shown as change: amount 20.00 and cash back 5.00 print 25.00
                    // and 5.00.
                    if (Convert.ToDecimal(foundPayment[i]["CASHBACK"]) > 0)
                    {
                    txtTotal.Text += (foundPayment[i]["PAYTYPE"].ToString() + " TENDER").PadRight(2) + 
                        (Convert.ToDecimal(foundPayment[i]["AMOUNT"]) + Convert.ToDecimal(foundPayment[i]["CASHBACK"])).ToString().PadLeft(9) + Environment.NewLine;
                    txtTotal.Text +="CHANGE".PadRight(2) + 
                        foundPayment[i]["CASHBACK"].ToString().PadLeft(9) + Environment.NewLine;
                    }
                    else
                    {
                        txtTotal.Text += (foundPayment[i]["PAYTYPE"].ToString() + " TENDER").PadRight(2) +
                            foundPayment[i]["AMOUNT"].ToString().PadLeft(9) + Environment.NewLine;
                    }
                }
                else
                {
                    // Fuel-account payments are labelled with the card holder instead of the pay
                    // type.
                    if (foundPayment[i]["PAYTYPE"].ToString() == "FUELACCT")
                    {
                        txtTotal.Text += (foundPayment[i]["CARDHOLDER"].ToString() + " TENDER").PadRight(2) +
                            foundPayment[i]["AMOUNT"].ToString().PadLeft(9) + Environment.NewLine;
                    }
                    else
                    {
                        txtTotal.Text += (foundPayment[i]["PAYTYPE"].ToString() + " TENDER").PadRight(2) +
                            foundPayment[i]["AMOUNT"].ToString().PadLeft(9) + Environment.NewLine;
                    }

                    // Card and other non-cash payments list their cash back on a separate line.
                    if (Convert.ToDecimal(foundPayment[i]["CASHBACK"]) > 0)
                    {
                        txtTotal.Text += "CASHBACK".PadRight(2) +
                            foundPayment[i]["CASHBACK"].ToString().PadLeft(9) + Environment.NewLine;
                    }
                }
            }
            // Any redraw ends a pending grade change.
            ChangeGrade = false;
        }

        /// <summary>
        /// Puts the detail labels back to their captions while no receipt is shown.
        /// </summary>
        private void ClearDetail()
        {
            lblSerial.Text = "Seriel";
            lblGid.Text = "Gid";
            lblTime.Text = "Time";
            lblCashier.Text = "Cashier";
            lblReason.Text = "Reason";
            lblState.Text = "State";
        }

        private void ShowDetail()
        {
            // Example: INDEX 2 of 12 receipts shows "3 of 12".
            lblSerial.Text = (INDEX + 1).ToString() + " of " + foundGid.Length.ToString();
            lblGid.Text = "Gid: " + holder[0].gid.ToString();
            lblTime.Text = "Time: " + holder[0].gtxTime.ToString();
            // The cashier, time and GID come from the first line of the receipt.
            lblCashier.Text = "Cashier: " + DBClass.GetEmpShortName(holder[0].empId);
            lblReason.Text = "";
            if (holder[0].state == "REFUNDED")
            {
                lblState.Text = "State: Refunded";
            }
            else
            {
                lblState.Text = "";
            }
        }

        /// <summary>
        /// Date search: finds the non-suspended receipts of the picked day and shows the last one.
        /// </summary>
        private void DoCollect()
        {
            //show the list of items of selected time period
            searchMode = 0;

            //collect the data
            timeFrom = Convert.ToDateTime(dateTimePicker1.Text).ToString("G");
            // The range runs from the picked date to the same time one day later, both ends
            // included in the queries.
            timeTo = Convert.ToDateTime(dateTimePicker1.Text).AddDays(1).ToString("G");
            listViewCheck.Items.Clear();
            txtTotal.Clear();
            ClearDetail();

            //get gidList for the date
            selectString =
                "SELECT DISTINCT GID " +
                    "FROM tblTX " +
                    "WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME <= '" + timeTo + "' AND STATE <> 'SUSPEND' " +
                    "ORDER BY GID ";
            LoadGids();
           
            //get tx of the date
            selectString =
               "SELECT * " +
                   "FROM tblTX " +
                   "WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME <= '" + timeTo + "' AND STATE <> 'SUSPEND' " +
                   "ORDER BY GID, TXNUM";
            LoadTX();

            // With no receipts the view stays cleared and holder keeps its old contents.
            if (foundGid.Length > 0)
            {
                SetHolder();
                GetPayment();
                ShowReceipt();
                ShowDetail();
            }
        }

        /// <summary>
        /// Card search over the past year: receipts paid with any pay type other than cash, check
        /// or fuel account whose ACCOUNT equals the four digits entered.
        /// </summary>
        private void DoCollectByCard()
        {
            searchMode = 1;
            timeFrom = DateTime.Now.AddYears(-1).ToString("G");
            timeTo = DateTime.Now.ToString("G");
            listViewCheck.Items.Clear();

            selectString =
                "SELECT DISTINCT GID " +
                    "FROM tblPAYMENT " +
                    "WHERE GTXTIME >= '" + timeFrom + "' AND ACCOUNT = '" + last4digit.Replace("'", "''") + "' AND GTXTIME <= '" + timeTo + "'" +
                    " AND PAYTYPE NOT IN ('CASH', 'CHECK', 'FUELACCT')" +
                    " ORDER BY GID";
           // The tx query has no card filter; SetHolder picks out the lines of the chosen GID.
           LoadGids();
           
            selectString =
               "SELECT * " +
                   "FROM tblTX " +
                   "WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME <= '" + timeTo + 
                   "' ORDER BY GID, TXNUM";
            LoadTX();
            if (foundGid.Length > 0)
            {
                SetHolder();
                GetPayment();
                ShowReceipt();
                ShowDetail();
            }
        }

        /// <summary>
        /// GID search: the scanned text must parse as a whole number or nothing is loaded after the
        /// list is cleared.
        /// </summary>
        private void DoCollectByGid()
        {
            listViewCheck.Items.Clear();
            long gidNum;
            searchMode = 2;
            if (gidStr == null || !long.TryParse(gidStr.Trim(), out gidNum))
            {
                return;
            }
            // A GID counts as found only if it has a payment row; one row per payment can list the
            // same GID more than once.
            selectString = "SELECT GID FROM tblPAYMENT WHERE GID = " + gidNum;
            LoadGids();
            selectString = "SELECT * FROM tblTX WHERE GID = " + gidNum + " ORDER BY TXNUM";
            LoadTX();
            if (foundGid.Length > 0)
            {
                SetHolder();
                GetPayment();
                ShowReceipt();
                ShowDetail();
            }
        }

        /// <summary>
        /// Moves INDEX by the given step and clamps it to the list, e.g. INDEX 3 of 5 receipts plus
        /// 10 gives 13, clamped to 4; minus 10 gives 0.
        /// </summary>
        private void ChangeIndex(int diffence)
        {
            if (foundGid.Length > 0)
            {
                INDEX += diffence;

                if (INDEX < 0)
                {
                    INDEX = 0;
                }
                else if (INDEX >= foundGid.Length)
                {
                    INDEX = foundGid.Length - 1;
                }
                SetHolder();
                GetPayment();
                ShowReceipt();
                ShowDetail();
            }
        }

        /// <summary>
        /// Shows the reason of the clicked line and, while a grade change is armed, lets a fuel
        /// line get a new grade.
        /// </summary>
        private void listViewCheck_Click(object sender, EventArgs e)
        {
            itemIndex = listViewCheck.SelectedItems[0].Index;                // grid row
            if (holder[itemIndex].reason.Length > 0)
            {
                lblReason.Text = "Reason: " + holder[itemIndex].reason;
            }
            else
            {
                lblReason.Text = "";
            }

            if (ChangeGrade)
            {
                // Only lines of the department DBClass returns for "FUEL" that are neither voided
                // nor refunded can be changed.
                if (holder[itemIndex].dpmtNum == DBClass.getDPMTNUM("FUEL")) //fuel grade
                {
                    if (!holder[itemIndex].state.Contains("VO") && !holder[itemIndex].state.Equals("REFUNDED"))  //not voided
                    {
                        string itemName = null;
                        decimal price = 0;
                        decimal fPrice = 0;
                        string updTx = null;
                        int txNum = -1;

                        txNum = (int)holder[itemIndex].txNum;
                        price = holder[itemIndex].price;
                        FormFuel frmFuel = new FormFuel();
                        frmFuel.ShowDialog();
                        // A price of zero or less from the fuel dialog cancels the change.
                        fPrice = frmFuel.GetFuelPrice();
                        if (fPrice > 0)
                        {
                            itemName = (price / fPrice).ToString("F3") + "@" + fPrice.ToString("F3") + frmFuel.GetFuelLetter();
                            updTx = "UPDATE tblTX SET ITEMNAME = '" + itemName + "' WHERE TXNUM = " + txNum.ToString();
                            if (DBClass.UpdateData(updTx))
                            {
                                // Reruns the last search so the edited name is read back; LoadGids
                                // keeps INDEX because ChangeGrade is still true then.
                                if (searchMode == 1)
                                {
                                    DoCollectByCard();
                                }
                                else if (searchMode == 2)
                                {
                                    DoCollectByGid();
                                }
                                else
                                {
                                    DoCollect();
                                }
                                SetHolder();
                                GetPayment();
                                ShowReceipt();
                                ShowDetail();
                            }
                        }
                        frmFuel.Dispose();
                    }
                }
                // The grade change is disarmed after one click, whether or not a line was changed.
                ChangeGrade = false;
            }
        }
     
        private void btnPrev_Click(object sender, EventArgs e)
        {
            ChangeIndex(-1);
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            ChangeIndex(1);
        }

        private void btnPrev10_Click(object sender, EventArgs e)
        {
            ChangeIndex(-10);
        }  

        private void btnNext10_Click(object sender, EventArgs e)
        {
            ChangeIndex(10);
        }
        
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Any change of the picked date reruns the date search.
        /// </summary>
        private void dateTimePicker1_TextChanged(object sender, EventArgs e)
        {
            DoCollect();
        }

        /// <summary>
        /// The card and GID boxes are exclusive: checking one disables the date picker and enables
        /// only its own text box; unchecking enables the picker again without rerunning a search.
        /// </summary>
        private void cBoxCard_Click(object sender, EventArgs e)
        {
            if (cBoxCard.Checked)
            {
                dateTimePicker1.Enabled = false;
                cBoxGid.Checked = false;
                txtCard.Enabled = true;
                txtGid.Enabled = false;
                txtCard.Select();
            }
            else
            {
                dateTimePicker1.Enabled = true;
                cBoxGid.Checked = false;
                txtCard.Enabled = false;
                txtGid.Enabled = false;
            }
        }

        /// <summary>
        /// The number pad supplies the digits; exactly four start a card search, none does nothing
        /// and any other count shows a prompt.
        /// </summary>
        private void txtCard_Click(object sender, EventArgs e)
        {
            FormNumberPad numberPad = new FormNumberPad(6);
            numberPad.ShowDialog();
            last4digit = numberPad.GetLast4Digit();
            numberPad.Dispose();
            if (last4digit.Length == 4)
            {
                DoCollectByCard();
            }
            else if (last4digit.Length != 0)
            {
                MessageBox.Show("Enter last 4 digits of card number.", "Navigator", MessageBoxButtons.OK);
            }
        }

        private void cBoxGid_Click(object sender, EventArgs e)
        {
            if (cBoxGid.Checked)
            {
                dateTimePicker1.Enabled = false;
                cBoxCard.Checked = false;
                txtGid.Enabled = true;
                txtCard.Enabled = false;
                txtGid.Select();
            }
            else
            {
                dateTimePicker1.Enabled = true;
                cBoxCard.Checked = false;
                txtCard.Enabled = false;
                txtGid.Enabled = false;
            }
        }

        /// <summary>
        /// Timers are created only here, on Load, before txtGid can be used.
        /// </summary>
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
        /// After 200 ms it takes the whole scanned text, drops a trailing line break and starts the
        /// 100 ms wait before the lookup.
        /// </summary>
        private void CHANGE_GAP_TIMER_Tick(object sender, EventArgs e)
        {
            CHANGE_GAP_TIMER.Stop();
            if (PROCESSING)
            {
                gidStr = txtGid.Text;
                // Clearing the box raises TextChanged again; PROCESSING is still true, so that
                // event starts no new cycle.
                txtGid.Clear();
                if (gidStr.EndsWith("\r\n"))
                {
                    gidStr = gidStr.TrimEnd('\r', '\n');
                }
                WAIT_TIMER.Start();
                PROCESSING = false;
            }
        }

        private void WAIT_TIMER_Tick(object sender, EventArgs e)
        {
            WAIT_TIMER.Stop();
            DoCollectByGid();
        }

        /// <summary>
        /// The first change starts the 200 ms gap; later keystrokes of the same scan are ignored
        /// until the timer reads the box.
        /// </summary>
        private void txtGid_TextChanged(object sender, EventArgs e)
        {
            if (!CHANGE_GAP_TIMER.Enabled)
            {
                if (!PROCESSING)
                {
                    PROCESSING = true;
                    CHANGE_GAP_TIMER.Start();
                }
            }
        }

        /// <summary>
        /// Arms the next list click to change the grade of a fuel line.
        /// </summary>
        private void btnChangeGrade_Click(object sender, EventArgs e)
        {
            ChangeGrade = true;
        }
        #endregion

    }
}

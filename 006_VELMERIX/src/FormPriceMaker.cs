/*
 * Reprices items one barcode scan at a time. Department, case cost, case count and margin rate
 * give a projected price of cost / count / (1 - rate/100), and the barcode box is writable only
 * while that price is above zero and a department is chosen. Scanner input raises
 * txtBarcode_TextChanged, which starts a 50 ms timer. Its tick checks for a trailing newline and
 * passes the trimmed code to ChangePrice. ChangePrice updates a found item, or runs InsertItem and
 * then InsertToCxpPool for a new one. These methods pass data through the shared fields BARCODE,
 * CASECODE, cost, dpmtNum and myString.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using GALNOTIA;
using MiviTia_Installer;

namespace VELMERIX
{
    public partial class FormPriceMaker : Form
    {
        /// <summary>
        /// Department number from the selected combo entry; it stays 0 until a department is
        /// picked, and ProjectPrice will not unlock the barcode box while it is 0.
        /// </summary>
        byte dpmtNum = 0;
        /// <summary>
        /// Scratch buffer reused for every SQL statement this form builds.
        /// </summary>
        string myString = null;
        /// <summary>
        /// CASECODE is either raw pad input, a quoted SQL literal, or the unquoted keyword NULL,
        /// depending on the step. cost is set by ChangePrice and read later by InsertItem and
        /// InsertToCxpPool.
        /// </summary>
        string CASECODE = null, cost = null;
        /// <summary>
        /// PROCESSING is true from the first keystroke of a scan burst until the timer tick handles
        /// it. BARCODE holds the trimmed scanned code used by every query.
        /// </summary>
        bool PROCESSING; string BARCODE;
        /// <summary>
        /// Created in SetTimer at the end of the Load handler; txtBarcode_TextChanged and
        /// OnFormClosing both read it, so it must exist before any text reaches txtBarcode.
        /// </summary>
        private Timer CHANGE_GAP_TIMER;
        /// <summary>
        /// Department query results, kept only while GetDepartments fills the combo. foundItem
        /// holds the barcode lookup from ChangePrice.
        /// </summary>
        DataSet dsDpmt = null; DataTable dtDpmt = null; DataRow[] foundDpmt = null, foundItem = null;
        
        public FormPriceMaker()
        {
            InitializeComponent();
        }

        private void FormPriceMaker_Load(object sender, EventArgs e)
        {
            // Setting the three rate fields below raises their TextChanged handlers. With count
            // still empty or "0", ProjectPrice hits its catch, shows 0.00 and keeps the barcode
            // box read-only.
            ShowInstruction();
            GetDepartments();
            txtItem.Clear();
            txtCaseCost.Text = "0.00";
            txtCaseCount.Text = "0";
            txtRate.Text = "0.00";
            checkBoxMinus.Checked = false;
            txt2for.Text = "0.00";
            txtCasecode.Clear();
            txtBarcode.Clear();
            txtBarcode.Select();

            PROCESSING = false;
            BARCODE = "";
            // Runs last, after the fields above are reset, so no tick can fire against a
            // half-initialised form.
            SetTimer();
        }

        /* Doubles single quotes so a value can be placed inside a SQL string literal. */
        private static string EscapeSql(string value)
        {
            // Example: O'Neil becomes O''Neil. Null passes through unchanged.
            return value == null ? null : value.Replace("'", "''");
        }

        /* Parses a numeric value and returns its text for a SQL statement, or null if it is not a number. */
        private static string FormatNumber(string value)
        {
            decimal number;
            // Round-trips through decimal using the current culture. "2.50" gives "2.50", while
            // "abc" or an empty string gives null, which callers treat as invalid input.
            return decimal.TryParse(value, out number) ? number.ToString() : null;
        }

        /*CHANGE_GAP_TIMER     START */
        /* setting timer event.  */
        private void SetTimer()
        {
            // Create a timer with a 50 millisecond interval.
            CHANGE_GAP_TIMER = new Timer();
            // A scanner delivers its characters within this gap. The tick therefore usually sees
            // the whole code plus its line ending; if not, the next keystroke re-arms the timer.
            CHANGE_GAP_TIMER.Interval = 50;
            CHANGE_GAP_TIMER.Tick += new EventHandler(CHANGE_GAP_TIMER_Tick);
        }

        /* CHANGE_GAP_TIMER Event Proecsing. */
        private void CHANGE_GAP_TIMER_Tick(Object source, EventArgs e)
        {
            // Stopped first so each burst is handled by exactly one tick.
            CHANGE_GAP_TIMER.Stop();
            if (PROCESSING)
            {
                BARCODE = txtBarcode.Text;
                // A scan counts as complete only once the CR/LF that the scanner sends after the
                // code has reached the box. txtBarcode is multiline, which keeps that Enter in the
                // text instead of dropping it (as "\n" alone under Mono).
                if (BARCODE.EndsWith("\n"))
                {
                    // Clearing raises TextChanged again, but PROCESSING is still true, so that
                    // handler does not restart the timer.
                    txtBarcode.Clear();
                    BARCODE = BARCODE.TrimEnd(new char[] { '\r', '\n' });
                    ChangePrice();
                    txtBarcode.Focus();
                }
                // Reset even when no newline arrived; the partial text stays in the box and the
                // next character starts a new burst.
                PROCESSING = false;
            }
        }

        /* Changes item's price with new price. */
        private void ChangePrice()
        {
            bool ERROR = false; string name = null;

            // All three values must parse as decimals before any database work. One bad field
            // aborts the scan with a message and leaves the item untouched.
            string newPrice = FormatNumber(txtNewPrice.Text), forPrice = FormatNumber(txt2for.Text), caseCount = FormatNumber(txtCaseCount.Text);
            if (newPrice == null || forPrice == null || caseCount == null)
            {
                rtxBox.Text += "Invalid number format. Failed to change price.\n\n";
                return;
            }
            
            /* Finding item with barcode */
            myString = "SELECT * FROM tblITEM WHERE BARCODE = '" + EscapeSql(BARCODE) + "'";
            // Lookup by exact barcode. An empty result means a new item; with more than one row
            // neither branch below runs.
            foundItem = DBClass.GetDataRows(myString);

            /* Calculate cost */
            cost = (Convert.ToDecimal(txtCaseCost.Text) / Convert.ToDecimal(txtCaseCount.Text)).ToString("F3");

            if (foundItem.Length == 1)
            { /* Item found on database*/
                /* Get case code information */
                if (System.DBNull.Value.Equals(foundItem[0]["CASECODE"]))
                { /* Enter case code */
                    // Asked only when the stored case code is DB null. Cancelling the pad gives
                    // null, which becomes the bare SQL keyword NULL.
                    FormNumberPad num = new FormNumberPad(11); num.ShowDialog();
                    CASECODE = num.GetInputValue();
                    if (CASECODE == null)
                    {
                        CASECODE = "NULL";
                    }
                    else
                    { 
                        // Finding previous item with same casecode.
                        myString = "SELECT NAME FROM tblITEM WHERE CASECODE = '" + EscapeSql(CASECODE) + "'";
                        // A case code may belong to only one item; if another item already has it,
                        // ERROR blocks the update and its name is reported.
                        name = DBClass.GetDataValue(myString);
                        if (name != null)
                        {
                            ERROR = true;
                            rtxBox.Text += "Duplicate casecode found: " + name + ". Failed to change price.\n\n";
                        }
                        else
                        {
                            CASECODE = "'" + EscapeSql(CASECODE) + "'";
                        }                        
                    }
                }
                else
                {
                    // Keeps the existing case code, re-quoted so the UPDATE below can concatenate
                    // it like the entered one.
                    CASECODE = "'" + EscapeSql(foundItem[0]["CASECODE"].ToString()) + "'";
                }

                if (!ERROR)
                {
                    txtItem.Text = foundItem[0]["NAME"].ToString();
                    // Also moves the item into the selected department. Example: department 3,
                    // price 2.67, 2-for 5.00, cost 2.000, case code '123', count 12 produces SET
                    // DPMTNUM = 3, PRICE = 2.67, FORPRICE = 5.00, COST = 2.000, CASECODE = '123',
                    // CASECOUNT = 12.
                    myString = "UPDATE tblITEM SET DPMTNUM = " + dpmtNum.ToString() + ", PRICE = " + newPrice +
                        ", FORPRICE = " + forPrice + ", COST = " + cost + ", CASECODE = " + CASECODE + ", " +
                        "CASECOUNT = " + caseCount + " WHERE BARCODE = '" + EscapeSql(BARCODE) + "'";

                    if (DBClass.UpdateData(myString))
                    {
                        rtxBox.Text += foundItem[0]["NAME"].ToString() + "\n  Old Price: " + foundItem[0]["PRICE"].ToString() +
                            "\n  New Price: " + txtNewPrice.Text + "    2 For: " + txt2for.Text + "    Department: " + cboxDpmt.Text + "    Cost: " + cost +
                            "   Case Count: " + txtCaseCount.Text + "\n\n";
                        // Moving the caret to the end keeps the newest log entry in view.
                        rtxBox.SelectionStart = rtxBox.Text.Length; rtxBox.ScrollToCaret();
                    }
                    else
                    {
                        rtxBox.Text += "Faied to update information on " + foundItem[0]["NAME"].ToString() + 
                            " Please check item's information using Edit button.\n\n";
                        rtxBox.SelectionStart = rtxBox.Text.Length; rtxBox.ScrollToCaret();
                    }
                }                
            }
            else if (foundItem.Length == 0)
            { /* New item found. */
                // The form is disabled while the name, case code and count dialogs run.
                this.Enabled = false; this.Cursor = Cursors.WaitCursor;
                // The second insert runs only after InsertItem reports a row was added.
                if (InsertItem())
                {
                    InsertToCxpPool();
                }
                this.Enabled = true; this.Cursor = Cursors.Default;
            }
        }

        private bool InsertItem()
        {
            string name = null;
            bool ERROR = false, SUCCESS = false; string caseCount = null;

            // Item name is entered on an on-screen keyboard and stored upper-cased. Cancelling
            // gives null, and the method then returns false without touching the database.
            FormKeyboard k = new FormKeyboard("Enter item name.", 25); k.ShowDialog();
            txtItem.Text = k.GetValue()?.ToUpper();

            /* When user inputs item name. */
            if (k.GetValue() != null)
            {
                /* Get case code information */
                FormNumberPad num = new FormNumberPad(11); num.ShowDialog();
                CASECODE = num.GetInputValue();
                if (CASECODE == null)
                {
                    CASECODE = "NULL";
                }
                else
                {
                    // Finding previous item with same casecode.
                    myString = "SELECT NAME FROM tblITEM WHERE CASECODE = '" + EscapeSql(CASECODE) + "'";
                    name = DBClass.GetDataValue(myString);
                    if (name != null)
                    {
                        ERROR = true;
                        rtxBox.Text += "Duplicate casecode found: " + name + ". Failed to insert item.\n\n";
                    }
                    else
                    {
                        // The raw code is shown on the form before it is quoted for SQL.
                        txtCasecode.Text = CASECODE;
                        CASECODE = "'" + EscapeSql(CASECODE) + "'";
                    }
                }

                /* No previous item with same case code */
                if (!ERROR)
                {
                    /* Inserting new item */
                    FormNumberPad c = new FormNumberPad(12); c.ShowDialog();
                    // A second count comes from its own pad; a cancelled or non-numeric entry
                    // leaves caseCount null and skips the insert.
                    caseCount = FormatNumber(c.GetInputValue());
                    if (caseCount != null)
                    {
                        // Column values in order: name, price, 2-for price, department, cost,
                        // barcode, case code, the pad count, the form's case count, then 0.
                        myString = "INSERT INTO tblITEM VALUES('" + EscapeSql(txtItem.Text) + "', " + FormatNumber(txtNewPrice.Text) + 
                            ", " + FormatNumber(txt2for.Text) + ", " + dpmtNum.ToString() + ", " + cost + ", '" + EscapeSql(BARCODE) + "', " + CASECODE + ", " + caseCount + 
                            ", " + FormatNumber(txtCaseCount.Text) + ", 0)";

                        if (DBClass.InsertData(myString))
                        {
                            rtxBox.Text += "New item is added to the system.\nItem Name: " + txtItem.Text + "\n    Price: " + txtNewPrice.Text + "    2 for: " + txt2for.Text +
                                "    Department: " + cboxDpmt.Text + "    Cost: " + cost + "    Case count: " + txtCaseCount.Text + "\n\n"; 
                            rtxBox.SelectionStart = rtxBox.Text.Length; rtxBox.ScrollToCaret(); SUCCESS = true;
                        }
                    }
                }
            }
            // True only when the INSERT call reported success; every cancel, duplicate or failure
            // path returns false.
            return SUCCESS;
        }

        private void InsertToCxpPool()
        {
            // Local dpmtNum is a string and hides the byte field of the same name, so the
            // department chosen here never changes the form's selection.
            string dpmtNum = null;
            // For the SCRATCH department, the barcode itself becomes the case code.
            if (cboxDpmt.Text == "SCRATCH") { CASECODE = "'" + EscapeSql(BARCODE) + "'"; }

            myString = "SELECT COUNT(ID) FROM tblITEM WHERE BARCODE = '" + EscapeSql(BARCODE) + "'";
            // Everything below runs only when ClassUtility counts no row with this barcode.
            if (ClassUtility.GetCounter(myString) == 0)
            { /* No previous item exists.  */
                // Department is matched by a substring of the selected name, e.g. "DAIRY" also
                // matches "DAIRY FROZEN".
                myString = "SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNAME LIKE '%" + EscapeSql(cboxDpmt.Text.ToUpper()) + "%'";
                dpmtNum = ClassUtility.GetDataValue(myString);
                if (dpmtNum == null)
                { /* New department to insert.*/
                    /* Find previous department with the same first 4 digit of barcode */
                    myString = "SELECT TOP(1) DPMTNUM FROM tblITEM WHERE BARCODE LIKE '" + EscapeSql(BARCODE.Remove(4)) + "%'";
                    dpmtNum = ClassUtility.GetDataValue(myString);
                    if (dpmtNum == null)
                    { /* New department to insert. */
                        /* Insert new department */
                        myString = "INSERT INTO tblDEPARTMENT VALUES('" + EscapeSql(cboxDpmt.Text.ToUpper()) + "', -1, 0.00, 0)";
                        if (ClassUtility.InsertData(myString))
                        {
                            /* Find new department number. */
                            myString = "SELECT MAX(DPMTNUM) FROM tblDEPARTMENT";
                            dpmtNum = ClassUtility.GetDataValue(myString);

                            if (dpmtNum != null)
                            {
                                /* Check if casecode is duplicated with old one. */
                                myString = "SELECT COUNT(ID) FROM tblITEM WHERE CASECODE = " + CASECODE + " AND CASECODE IS NOT NULL";
                                if (ClassUtility.GetCounter(myString) == 0)
                                {
                                    // Unlike InsertItem, this row repeats the new price in the
                                    // 2-for column and stores 0 where InsertItem put the pad
                                    // count.
                                    myString = "INSERT INTO tblITEM VALUES ('" + EscapeSql(txtItem.Text) + "', " + FormatNumber(txtNewPrice.Text) + ", " + FormatNumber(txtNewPrice.Text) + ", " +
                                       dpmtNum + ", " + cost + ", '" + EscapeSql(BARCODE) + "', " + CASECODE + ", 0, " + FormatNumber(txtCaseCount.Text) + ", 0)";
                                    ClassUtility.InsertData(myString);
                                }
                            }
                        }
                    }
                    else
                    { /* Department found from item with same barcode prefix. */
                        /* Check if casecode is duplicated with old one. */
                        myString = "SELECT COUNT(ID) FROM tblITEM WHERE CASECODE = " + CASECODE + " AND CASECODE IS NOT NULL";
                        if (ClassUtility.GetCounter(myString) == 0)
                        {
                            myString = "INSERT INTO tblITEM VALUES ('" + EscapeSql(txtItem.Text) + "', " + FormatNumber(txtNewPrice.Text) + ", " + FormatNumber(txtNewPrice.Text) + ", " +
                               dpmtNum + ", " + cost + ", '" + EscapeSql(BARCODE) + "', " + CASECODE + ", 0, " + FormatNumber(txtCaseCount.Text) + ", 0)";
                            ClassUtility.InsertData(myString);
                        }
                    }
                }
                else
                { /* Department previously exists. */
                    /* Check if casecode is duplicated with old one. */
                    myString = "SELECT COUNT(ID) FROM tblITEM WHERE CASECODE = " + CASECODE + " AND CASECODE IS NOT NULL";
                    if (ClassUtility.GetCounter(myString) == 0)
                    {
                        myString = "INSERT INTO tblITEM VALUES ('" + EscapeSql(txtItem.Text) + "', " + FormatNumber(txtNewPrice.Text) + ", " + FormatNumber(txtNewPrice.Text) + ", " +
                           dpmtNum + ", " + cost + ", '" + EscapeSql(BARCODE) + "', " + CASECODE + ", 0, " + FormatNumber(txtCaseCount.Text) + ", 0)";
                        ClassUtility.InsertData(myString);
                    }
                }                
            }
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            try
            {
                // Any exception from stopping or disposing the timer is swallowed so closing
                // always continues.
                CHANGE_GAP_TIMER.Stop();
                CHANGE_GAP_TIMER.Dispose();
            }
            catch
            {

            }
            finally
            {
                // The form disposes itself here, before the base closing logic runs.
                this.Dispose(true); base.OnClosing(e);
            }
        }

        /* CHANGE_GAP_TIMER     END */

        private void ShowInstruction()
        {
            // Static help text shown in the left panel; it has no effect on behaviour.
            rtxBoxInstruction.Text = "[General Instruction]\nThis tool changes price, 2for price, case count, item cost " +
                "of item based on values of case cost, case count, margin rate. This tool will also change department to the current department, if the item's department is " +
                "different from the selected department.\n\nSelect department, case cost, case count, margin rate, and 2 for price, then scan item's barcode using scanner. \n" +
                "Importing items from data pool is recommended. Otherwise, you will keep inserting new items.\n\n" +
                "If the system finds item with barcode, system will change the item's price to 'New Price'.\n" +
                "If the system cannot find item with barcode, application will ask item name and case code. Once item name and case code is set, " +
                "system will  insert item to the database.\n\n" + 
                "[When to Use]\nYou can find case price from your " + 
                "invoice, and you know how many items there are in one case. Often there are many different items, but same case cost with same case count. " +
                "You will just scan the item, sytem will change items price to new price.\n\n" +
                "If you have empty database with no items imported, you have to insert all items.";
        }

        /* Retrieves departments and fills the department list. */
        private void GetDepartments()
        {
            // Names are added in alphabetical order. The combo index has no tie to DPMTNUM, which
            // is looked up separately on selection.
            myString = "SELECT DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNAME";
            dsDpmt = new DataSet();
            dsDpmt = DBClass.GetDataSet(myString);
            dtDpmt = dsDpmt.Tables[0]; foundDpmt = dtDpmt.Select();
            for (int i = 0; i < foundDpmt.Length; i++)
            {
                cboxDpmt.Items.Add(foundDpmt[i]["DPMTNAME"].ToString());
            }
        }

        /*    OBJECT EVENT HANDLERS    */
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        /* Editing item information. */
        private void btnEdit_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormItem form = new FormItem();
            // Modal dialog, disposed as soon as it closes.
            form.ShowDialog(); form.Dispose();
        }

        private void cboxDpmt_SelectedIndexChanged(object sender, EventArgs e)
        {
            /* Get selected department's info */
            if (cboxDpmt.SelectedIndex > -1)
            {
                // The cost, count and rate inputs stay disabled until a real department is
                // selected.
                dpmtNum = DBClass.getDPMTNUM(cboxDpmt.Text);
                txtCaseCost.Enabled = true;
                txtCaseCount.Enabled = true;
                txtRate.Enabled = true;
            }
            // Every input handler ends this way, so the next scan lands in an empty, focused
            // barcode box.
            txtBarcode.Clear(); txtBarcode.Select();
        }

        private void txtCaseCost_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormNumberPad c = new FormNumberPad(5); c.ShowDialog();
            // The pad amount is shown with two decimals; setting Text triggers
            // txtCaseCost_TextChanged and a new projection.
            txtCaseCost.Text = c.GetAmount().ToString("F2");
            c.Dispose();
            txtBarcode.Clear(); txtBarcode.Select();
        }

        private void txtCaseCount_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            string count = null;
            FormNumberPad num = new FormNumberPad(8); num.ShowDialog(); count = num.GetInputValue();
            // A cancelled pad gives "0". ProjectPrice then divides by zero, falls into its catch
            // and locks the barcode box.
            if (count == null) txtCaseCount.Text = "0"; 
            else txtCaseCount.Text = count;
            num.Dispose();
            txtBarcode.Clear(); txtBarcode.Select();
        }

        private void txtRate_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();         
            FormNumberPad rate = new FormNumberPad(7); rate.ShowDialog();
            // The sign follows the minus checkbox, so entering 10 while it is checked stores
            // -10.00.
            if (checkBoxMinus.Checked) { txtRate.Text = (-1 * rate.GetAmount()).ToString("F2"); }
            else { txtRate.Text = rate.GetAmount().ToString("F2"); }
            rate.Dispose();
            txtBarcode.Clear(); txtBarcode.Select();
        }

        private void txt2for_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormNumberPad f = new FormNumberPad(5); f.ShowDialog();
            // The 2-for price is not part of the projection; it is only read by ChangePrice and
            // the inserts.
            txt2for.Text = f.GetAmount().ToString("F2");
            f.Dispose();
            txtBarcode.Clear(); txtBarcode.Select();
        }

        // Calculate new price.
        private void txtCaseCost_TextChanged(object sender, EventArgs e)
        {
            // Empty text is ignored, so clearing the box neither warns nor recalculates.
            if (txtCaseCost.Text.Length > 0)
            {
                if (ClassUtility.IsNumber(txtCaseCost.Text))
                {                    
                    ProjectPrice();                    
                }
                else
                {
                    MessageBox.Show("Invalid number format.", "Case Cost", MessageBoxButtons.OK);
                    // Resetting to 0.00 re-enters this handler with a valid number and reprojects.
                    txtCaseCost.Text = "0.00";
                }
            }
        }

        /* Calculate new price. */
        private void ProjectPrice()
        {
            try
            {
                // Example: cost 24.00, count 12, rate 25 gives 24 / 12 / 0.75 = 2.67. A rate of
                // -10 gives 2 / 1.10 = 1.82.
                txtNewPrice.Text = (Convert.ToDecimal(txtCaseCost.Text) / Convert.ToDecimal(txtCaseCount.Text) / 
                    (1 - Convert.ToDecimal(txtRate.Text) / 100)).ToString("F2");                
                if (ClassUtility.IsNumber(txtNewPrice.Text))
                {
                    if (Convert.ToDecimal(txtNewPrice.Text) > 0)
                    {
                        // The barcode box opens only when the price is positive and a department
                        // is set. With a positive price but no department, the read-only state is
                        // left as it was.
                        if (dpmtNum > 0)
                        {
                            txtBarcode.ReadOnly = false;
                        }
                    }
                    else
                    {
                        txtBarcode.ReadOnly = true;
                    }
                }
            }
            catch
            {
                // Covers empty or unparsable fields and a zero case count; the price shows 0.00
                // and scanning stays locked.
                txtNewPrice.Text = "0.00"; txtBarcode.ReadOnly = true;
            }
            
        }

        // Calculate new price.
        private void txtCaseCount_TextChanged(object sender, EventArgs e)
        {
            if (txtCaseCount.Text.Length > 0)
            {
                if (ClassUtility.IsNumber(txtCaseCount.Text))
                {
                    ProjectPrice();
                }
                else
                {
                    MessageBox.Show("Invalid number format.", "Case Count", MessageBoxButtons.OK);
                    // Falls back to "0", which leaves scanning locked until a real count is
                    // entered.
                    txtCaseCount.Text = "0";
                }
            }
        }

        // Calculate new price.
        private void txtRate_TextChanged(object sender, EventArgs e)
        {
            if (txtRate.Text.Length > 0)
            {
                if (ClassUtility.IsNumber(txtRate.Text))
                {
                    // Rates are accepted only below 100, and negative only while the minus box is
                    // checked. At 100 the divisor 1 - rate/100 becomes zero.
                    if ((checkBoxMinus.Checked || Convert.ToDecimal(txtRate.Text) >= 0) && Convert.ToDecimal(txtRate.Text) < 100)
                    {
                        ProjectPrice();
                    }
                    else
                    {
                        // Out-of-range rates such as 100 or a negative one with the box unchecked
                        // are reset to 0.00, which re-enters this handler and reprojects.
                        txtRate.Text = "0.00"; txtBarcode.ReadOnly = true;
                    }
                }
                else
                {
                    MessageBox.Show("Invalid number format.", "Margin Rate", MessageBoxButtons.OK);
                    txtRate.Text = "0.00"; txtBarcode.ReadOnly = true;
                }
            }
        }

        // Checkbox is for minus checked trigger
        private void checkBoxMinus_CheckStateChanged(object sender, EventArgs e)
        {
            /* When margin is checked. */
            if (checkBoxMinus.Checked)
            {
                // Checked is already updated when this runs, so the sign-flipped text passes the
                // range check in txtRate_TextChanged. E.g. 15.00 becomes -15.00.
                if (Convert.ToDecimal(txtRate.Text) > 0)
                {
                    txtRate.Text = (-1 * Convert.ToDecimal(txtRate.Text)).ToString("F2");
                }
            }
            else
            {
                if (Convert.ToDecimal(txtRate.Text) < 0)
                {
                    // Unchecking turns -15.00 into 15.00 for the same reason.
                    txtRate.Text = Math.Abs(Convert.ToDecimal(txtRate.Text)).ToString("F2");
                }
            }
        }

        private void txtBarcode_TextChanged(object sender, EventArgs e)
        {
            // Only the first character of a burst starts the timer; later characters within 50 ms
            // just add to the text.
            if (!CHANGE_GAP_TIMER.Enabled)
            {
                if (!PROCESSING) { PROCESSING = true; CHANGE_GAP_TIMER.Start(); }
            }
        }

        /* Checks item with barcode. */
        private void btnItem_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // Modal item check dialog, disposed on close.
            FormItemCheck form = new FormItemCheck();
            form.ShowDialog(); form.Dispose();
        }
        
    }
}

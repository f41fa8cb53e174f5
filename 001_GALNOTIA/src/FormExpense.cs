/*
 * Manages monthly expense records on one Windows Forms screen. The Year and Month combo boxes pick
 * a month, whose tblEXPENSE rows are loaded into the shared table dt and shown in the list view.
 * Clicking a row copies its values into the edit fields below, and Add, Update and Delete build
 * SQL text from those fields, send it through DBClass, then reload the month. The type, category
 * and title lists cascade: a type loads its categories from tblEXPENSECATEGORY, and a category
 * loads the titles already used in tblEXPENSE. Methods share fields such as foundRows, dt, id and
 * myString, so the order of calls decides what those fields hold.
 */
using System;
using System.Linq;
using System.Data;
using System.Windows.Forms;

namespace GALNOTIA
{
    public partial class FormExpense : Form
    {
        #region Constructor and Load
        public FormExpense()
        {
            // InitializeComponent wires every event handler, including Load and the month combo's
            // SelectedIndexChanged, so this must run before the form is shown.
            InitializeComponent();
        }

        private void FormExpense_Load(object sender, EventArgs e)
        {
            // Fields are emptied first; populateComboBoxYear then sets the month index, which
            // fires comboBoxMonth_SelectedIndexChanged and loads the current month's rows before
            // the card list is filled.
            clearAll();
            populateComboBoxYear();
            populateHistory();
        }
        #endregion

        #region User-Defined Methods

        /// <summary>
        /// Rebuilds the list view from foundRows, one item per row, in the same column order as the
        /// designer headers (ID, TYPE, CATEGORY, TITLE, DATE, AMOUNT, PAIDBY, INVOICE, CHECK,
        /// CARD).
        /// </summary>
        private void createListViewExpense()
        {
            listViewExpense.Items.Clear();
            listViewExpense.View = View.Details;
            listViewExpense.LabelEdit = false;
            listViewExpense.AllowColumnReorder = false;
            listViewExpense.FullRowSelect = true;
            listViewExpense.GridLines = true;

            // foundRows is also overwritten by PopulateCboxCategory and PopulateCboxTitle, so
            // every caller runs setExpenseData just before this to make it hold expense rows
            // again.
            items = new ListViewItem[foundRows.Length];

            for (int i = 0; i < foundRows.Length; i++)
            {
                items[i] = new ListViewItem(foundRows[i]["ID"].ToString());
                items[i].SubItems.Add(foundRows[i]["TYPE"].ToString());
                items[i].SubItems.Add(foundRows[i]["CATEGORY"].ToString());
                items[i].SubItems.Add(foundRows[i]["TITLE"].ToString());
                // "d" gives the culture's short date, and "N" adds group separators, so 1234.5
                // shows as "1,234.50" under an English culture.
                items[i].SubItems.Add(Convert.ToDateTime(foundRows[i]["DATE"]).ToString("d"));
                items[i].SubItems.Add(Convert.ToDecimal(foundRows[i]["AMOUNT"]).ToString("N"));
                items[i].SubItems.Add(foundRows[i]["PAIDBY"].ToString());
                items[i].SubItems.Add(foundRows[i]["INVOICENUM"].ToString());
                items[i].SubItems.Add(foundRows[i]["CHECKNUM"].ToString());
                items[i].SubItems.Add(foundRows[i]["CARDNAME"].ToString());
                listViewExpense.Items.Add(items[i]);
            }
        }

        private void setExpenseData()
        {
            // Month names are listed in calendar order, so index 0 (JANUARY) becomes 1 and MARCH
            // becomes 3; with no month selected the value is 0 and no row can match.
            targetMonth = comboBoxMonth.SelectedIndex + 1;
            targetYear = comboBoxYear.Items[comboBoxYear.SelectedIndex].ToString();
            // The filter keeps only rows whose DATE falls in the chosen year and month, compared
            // through DATEPART on the server.
            string state = "DATEPART (YEAR, DATE) = '" + targetYear + "' AND DATEPART (MONTH, DATE) = '" + targetMonth.ToString() + "'";

            // Clear any existing data
            ds.Clear();
            dt.Clear();
            myString = "SELECT * FROM tblEXPENSE WHERE " + state + " ORDER BY TYPE, CATEGORY";
            ds = DBClass.GetDataSet(myString);
            // dt is replaced by the fresh result; the list click and delete handlers look rows up
            // in dt by ID, so it must always match the month on screen.
            dt = ds.Tables[0];
            foundRows = dt.Select();
        }

        private void populateHistory()
        {
            // Title and category items are only cleared here; they are refilled later when a type
            // or category is picked.
            comboBoxTitle.Items.Clear();
            comboBoxCategory.Items.Clear();
            comboBoxCardName.Items.Clear();

            populateComboBoxCards();
        }

        private void populateComboBoxCards()
        {
            // DISTINCT returns one row per card name, and a NULL name becomes an empty item
            // because ToString on a database null gives an empty string.
            myString = "SELECT DISTINCT CARDNAME FROM tblEXPENSE ORDER BY CARDNAME";
            foundCards = DBClass.GetDataRows(myString);

            for (var i = 0; i < foundCards.Length; i++)
            {
                comboBoxCardName.Items.Add(foundCards[i]["CARDNAME"].ToString());
            }
        }

        /// <summary>
        /// Fills 30 years with the newest first, so index 0 is always the current year.
        /// </summary>
        private void populateComboBoxYear()
        {
            int currentYear, i;
            currentYear = DateTime.Today.Year;
            targetMonth = DateTime.Today.Month;

            for (i = 0; i < 30; i++)
            {
                comboBoxYear.Items.Add(currentYear - i);
            }

            // The year index is set before the month index because selecting a month fires a
            // handler that reads comboBoxYear.Items at the selected year index.
            comboBoxYear.SelectedIndex = 0;
            comboBoxMonth.SelectedIndex = (targetMonth - 1);
            targetYear = comboBoxYear.Items[comboBoxYear.SelectedIndex].ToString();
        }

        /// <summary>
        /// Resets only the typed values; the date picker, list contents and enabled states are left
        /// as they are.
        /// </summary>
        private void clearAll()
        {
            comboBoxType.Text = "";
            comboBoxTitle.Text = "";
            comboBoxCategory.Text = "";
            txtAmount.Clear();
            txtInvoiceNumber.Clear(); ;
            comboBoxPaidBy.Text = "";
            txtCheckNumber.Clear();
            comboBoxCardName.Text = "";
        }

        /// <summary>
        /// Copies the first matching row into the fields. Type is set before category and category
        /// before title because, when the text matches a list item, the combo selects it and its
        /// handler reloads and clears the next combo.
        /// </summary>
        private void changeField(DataRow[] targetItem)
        {
            comboBoxType.Text = targetItem[0]["TYPE"].ToString();
            comboBoxCategory.Text = targetItem[0]["CATEGORY"].ToString();
            comboBoxTitle.Text = targetItem[0]["TITLE"].ToString();
            dateTimePicker1.Value = Convert.ToDateTime(targetItem[0]["DATE"]).Date;
            txtInvoiceNumber.Text = targetItem[0]["INVOICENUM"].ToString();
            comboBoxPaidBy.Text = targetItem[0]["PAIDBY"].ToString();
            txtCheckNumber.Text = targetItem[0]["CHECKNUM"].ToString();
            comboBoxCardName.Text = targetItem[0]["CARDNAME"].ToString();
            // Amount is shown with the raw decimal text instead of the "N" list format, so it can
            // be parsed again without stripping group separators.
            txtAmount.Text = targetItem[0]["AMOUNT"].ToString();
        }

        /// <summary>
        /// Checks the fields in screen order and stops at the first failure with a message. Type,
        /// category and payment must be chosen from their lists, while title only needs some text.
        /// </summary>
        private bool isValidInput()
        {
            bool state = true;
            try
            {
                if (comboBoxType.SelectedIndex < 0)
                {
                    state = false;
                    MessageBox.Show("Select expense type.", "Expense Manager", MessageBoxButtons.OK);
                    return state;
                }

                if (comboBoxTitle.Text.Length == 0)
                {
                    state = false;
                    MessageBox.Show("Insert title.", "Expense Manager", MessageBoxButtons.OK);
                    return state;
                }

                if (comboBoxCategory.SelectedIndex < 0)
                {
                    state = false;
                    MessageBox.Show("Select category.", "Expense Manager", MessageBoxButtons.OK);
                    return state;
                }

                if (txtAmount.Text.Length > 0)
                {
                    // The result is discarded; the call is there only to throw on text such as
                    // "12a", which the catch below turns into a message and a false result.
                    Convert.ToDecimal(txtAmount.Text);
                }
                else
                {
                    state = false;
                    MessageBox.Show("Insert amount.", "Expense Manager", MessageBoxButtons.OK);
                    return state;
                }

                if (comboBoxPaidBy.SelectedIndex < 0)
                {
                    state = false;
                    MessageBox.Show("Select method of payment.", "Expense Manager", MessageBoxButtons.OK);
                    return state;
                }

                int checkNumber;
                // The check number is optional, but when present it must parse as an int; "00123"
                // passes, "12-3" does not.
                if (txtCheckNumber.Text.Length > 0 && !int.TryParse(txtCheckNumber.Text, out checkNumber))
                {
                    state = false;
                    MessageBox.Show("Insert a valid check number.", "Expense Manager", MessageBoxButtons.OK);
                    return state;
                }

                return state;
            }
            catch (Exception exceptionObj)
            {
                state = false;
                MessageBox.Show(exceptionObj.Message, "Expense Manager", MessageBoxButtons.OK);
                return state;
            }
        }

        /// <summary>
        /// Returns true when a comma is found, after telling the user, so callers go on only when
        /// it returns false.
        /// </summary>
        private bool hasComma()
        {
            bool state = true;
            string inputString = comboBoxType.Text + comboBoxTitle.Text + comboBoxCategory.Text + txtAmount.Text + txtInvoiceNumber.Text + comboBoxPaidBy.Text + txtCheckNumber.Text + comboBoxCardName.Text;

            // Exception handling
            if (inputString.Contains(','))
            {
                MessageBox.Show("User input may not contain comma(,).", "Expense Manger", MessageBoxButtons.OK);
                return state;
            }

            state = false;
            return state;
        }

        /// <summary>
        /// Returns whether a row is selected and shows a prompt when none is.
        /// </summary>
        private bool IsListItemSelected()
        {
            if (listViewExpense.SelectedItems.Count > 0)
            {
                return true;
            }

            MessageBox.Show("Select expense record.", "Expense Manager", MessageBoxButtons.OK);
            return false;
        }

        // Doubles single quotes so user text can be placed inside a SQL string literal
        private static string EscapeSql(string value)
        {
            // Doubling quotes keeps the text inside one SQL literal, so O'NEIL is written as
            // O''NEIL; null is passed through unchanged.
            return value == null ? null : value.Replace("'", "''");
        }

        #endregion
        #region Button and Datetime picker click events

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void listViewExpense_Click(object sender, EventArgs e)
        {
            // MultiSelect is off, so at most one item is selected. The row ID is kept in the id
            // field, which btnUpdate_Click later uses in its WHERE clause.
            ListViewItem item = listViewExpense.SelectedItems[0];
            id = item.Text;
            foundItem = dt.Select("ID = " + id);
            changeField(foundItem);
            // Focus returns to the list, because the combo handlers fired by changeField move
            // focus to other fields.
            listViewExpense.Select();
        }

        private void comboBoxMonth_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Only the month combo is wired to reload; changing the year alone shows new rows once
            // a month is picked again or a record is saved.
            setExpenseData();
            createListViewExpense();
        }

        private void comboBoxType_SelectedIndexChanged(object sender, EventArgs e)
        {
            PopulateCboxCategory();
        }

        private void comboBoxCategory_SelectedIndexChanged(object sender, EventArgs e)
        {
            // PAYROLL EXPENSES locks title, amount and the add, update and delete buttons, and
            // skips loading titles; picking any other category runs PopulateCboxTitle, which
            // enables them again.
            if (comboBoxCategory.Text.Trim().Equals("PAYROLL EXPENSES"))
            {
                comboBoxTitle.Enabled = false;
                txtAmount.Enabled = false;

                // Disable add, update and delete buttons
                btnAddNew.Enabled = false;
                btnUpdate.Enabled = false;
                btnDelete.Enabled = false;

                return;
            }

            PopulateCboxTitle();
        }

        /// <summary>
        /// Loads the categories listed for the current type text into dsExpense and dtExpense, and
        /// overwrites foundRows with those category rows.
        /// </summary>
        private void PopulateCboxCategory()
        {
            myString = "SELECT CATEGORY FROM tblEXPENSECATEGORY WHERE TYPE = '" + EscapeSql(comboBoxType.Text) + "' ORDER BY CATEGORY";
            // Always initilaize the arrays first to clear any content.  Very important
            dsExpense.Clear();
            dtExpense.Clear();
            dsExpense = DBClass.GetDataSet(myString);
            dtExpense = dsExpense.Tables[0];
            foundRows = dtExpense.Select();

            // Clear the textbox before entering values
            comboBoxCategory.Text = "";

            // Clear the combobox items and fill in with new list
            comboBoxCategory.Items.Clear();

            for (var i = 0; i < foundRows.Length; i++)
            {
                comboBoxCategory.Items.Add(foundRows[i]["CATEGORY"].ToString());
            }

            comboBoxCategory.Focus();
        }

        private void PopulateCboxTitle()
        {
            // Titles come from every existing expense in the category across all months, with
            // duplicates removed, so earlier entries act as suggestions.
            myString = "SELECT DISTINCT TITLE FROM tblEXPENSE WHERE CATEGORY = '" + EscapeSql(comboBoxCategory.Text) + "' ORDER BY TITLE";
            // Always initilaize the arrays first to clear any content.  Very important
            dsExpense.Clear();
            dtExpense.Clear();
            dsExpense = DBClass.GetDataSet(myString);
            dtExpense = dsExpense.Tables[0];
            foundRows = dtExpense.Select();

            // Clear the textbox before entering values
            comboBoxTitle.Text = "";

            // Clear the combobox items and fill in with new list
            comboBoxTitle.Items.Clear();

            for (var i = 0; i < foundRows.Length; i++)
            {
                comboBoxTitle.Items.Add(foundRows[i]["TITLE"].ToString());
            }

            // Select one from the list
            if (foundRows.Length > 0)
            { comboBoxTitle.SelectedIndex = 0; }

            comboBoxTitle.Enabled = true;
            comboBoxTitle.Focus();
            txtAmount.Enabled = true;
            btnDelete.Enabled = true;
            btnUpdate.Enabled = true;
            btnAddNew.Enabled = true;
        }

        private void btnClear_Click(object sender, EventArgs e)
        {
            clearAll();
        }

        private void btnAddNew_Click(object sender, EventArgs e)
        {
            // Payroll rows cannot be added here; the check runs before the comma and input checks
            // so the user sees this reason first.
            if (comboBoxCategory.Text.Equals("PAYROLL EXPENSES"))
            {
                string myString = "You may not insert any payroll records using 'Expense Manager'. Use 'Payroll Manager' for new payroll expenses.";
                MessageBox.Show(myString, "Expense Manager", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            if (hasComma() == false)
            {
                if (isValidInput())
                {
                    // Text values are trimmed, upper-cased, escaped and wrapped in quotes here;
                    // the invoice number keeps its typed case and spacing.
                    type = "'" + EscapeSql(comboBoxType.Text.Trim().ToUpper()) + "'";
                    category = "'" + EscapeSql(comboBoxCategory.Text.Trim().ToUpper()) + "'";
                    title = "'" + EscapeSql(comboBoxTitle.Text.Trim().ToUpper()) + "'";
                    dateString = "'" + dateTimePicker1.Value.ToString("d") + "'";
                    paidBy = "'" + EscapeSql(comboBoxPaidBy.Text.Trim().ToUpper()) + "'";

                    // Nullable fields
                    if (txtInvoiceNumber.Text.Length > 0)
                    {
                        invoiceNum = "'" + EscapeSql(txtInvoiceNumber.Text.ToString()) + "'";
                    }
                    else
                    {
                        invoiceNum = "NULL";
                    }

                    if (txtCheckNumber.Text.Length > 0)
                    {
                        // Parsing and printing again normalizes the number, so "00123" is stored
                        // as 123; this cannot throw because isValidInput already checked it.
                        checkNum = Convert.ToInt32(txtCheckNumber.Text).ToString();
                    }
                    else
                    {
                        checkNum = "NULL";
                    }

                    if (comboBoxCardName.Text.Trim().Length == 0)
                    {
                        cardName = "NULL";
                    }
                    else
                    {
                        cardName = "'" + EscapeSql(comboBoxCardName.Text.Trim().ToUpper()) + "'";
                    }

                    // Convert 0.000 into 0.00
                    amount = Convert.ToDecimal(txtAmount.Text).ToString("F");

                    // Values are positional, so their order must match the tblEXPENSE columns. No
                    // ID is supplied, and the machine name and a literal 'No' sit between the
                    // payment method and the invoice number.
                    myString = "INSERT INTO tblEXPENSE VALUES (" +
                                type + ", " +
                                category + ", " +
                                title + ", " +
                                dateString + ", " +
                                amount + ", " +
                                paidBy + ", '" +
                                Environment.MachineName + "', 'No', " +
                                invoiceNum + ", " +
                                checkNum + ", " +
                                cardName + ")";

                    // After a successful insert the month is reloaded, so the new row appears only
                    // if its date lies in the selected month and year.
                    if (DBClass.InsertData(myString))
                    {
                        //Clear lists and data and refresh the list
                        setExpenseData();
                        createListViewExpense();
                        MessageBox.Show("A new expense record added.", "Expense Manger", MessageBoxButtons.OK);
                    }
                    else
                    {
                        MessageBox.Show("Failed to insert expense record.", "Expense Manger", MessageBoxButtons.OK);
                    }
                }
            }
        }

        private void comboBoxPaidBy_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Clear the textbox field for checknumber
            txtCheckNumber.Clear();

            // CHECK and MO move focus to the check number, and CARD moves it to the card name;
            // other methods leave focus where it is.
            if (comboBoxPaidBy.Items[comboBoxPaidBy.SelectedIndex].ToString().Equals("CHECK") ||
                comboBoxPaidBy.Items[comboBoxPaidBy.SelectedIndex].ToString().Equals("MO"))
            {
                txtCheckNumber.Focus();
                return;
            }

            if (comboBoxPaidBy.Items[comboBoxPaidBy.SelectedIndex].ToString().Equals("CARD"))
            {
                comboBoxCardName.Focus();
                return;
            }
        }

        private void listViewExpense_ColumnClick(Object o, ColumnClickEventArgs e)
        {
            // A new comparer for the clicked column index is set on each click, and assigning
            // ListViewItemSorter sorts the items again at once.
            listViewExpense.ListViewItemSorter = new ListViewItemComparer(e.Column);
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (IsListItemSelected())
            {
                DialogResult buttonClicked = MessageBox.Show("Delete selected expense record?", "Expense Manager", MessageBoxButtons.YesNo);

                if (buttonClicked == DialogResult.Yes)
                {
                    // The row is looked up in dt before the delete so its date and amount are
                    // still at hand for the payroll delete below.
                    id = listViewExpense.SelectedItems[0].Text;
                    foundItem = dt.Select("ID = " + id);
                    deleteString = "DELETE FROM tblEXPENSE WHERE ID = " + id;
                    if (DBClass.DeleteData(deleteString))
                    {
                        // If the record to be deleted is a payroll expense then delete from tblPayroll as well
                        if (comboBoxCategory.Text.Equals("PAYROLL EXPENSES"))
                        {
                            string dateString2 = foundItem[0]["DATE"].ToString();
                            string amount2 = foundItem[0]["AMOUNT"].ToString();

                            // Payroll rows are matched by a date equal to the expense date and a
                            // NETPAY equal to its amount, so every payroll row matching both is
                            // removed.
                            deleteString = "DELETE FROM tblPAYROLL WHERE DATE = '" + dateString2 + "' AND NETPAY = " + amount2;
                            DBClass.DeleteData(deleteString);
                        }

                        // Fields are cleared before the reload so they no longer show the deleted
                        // record.
                        clearAll();
                        // Refresh the list after deleting
                        setExpenseData();
                        createListViewExpense();
                        MessageBox.Show("Selected expense record deleted.", "Expense Manager", MessageBoxButtons.OK);
                    }
                }
            }
        }

        /// <summary>
        /// Runs the same checks and value building as btnAddNew_Click, and additionally requires a
        /// selected row. The WHERE clause uses the id field set by the last list click.
        /// </summary>
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            if (hasComma() == false)//has not comma
            {
                if (isValidInput())
                {
                    if (IsListItemSelected())
                    {
                        type = "'" + EscapeSql(comboBoxType.Text.Trim().ToUpper()) + "'";
                        category = "'" + EscapeSql(comboBoxCategory.Text.Trim().ToUpper()) + "'";
                        title = "'" + EscapeSql(comboBoxTitle.Text.Trim().ToUpper()) + "'";
                        dateString = "'" + dateTimePicker1.Value.ToString("d") + "'";
                        paidBy = "'" + EscapeSql(comboBoxPaidBy.Text.Trim().ToUpper()) + "'";

                        // Nullable fields
                        if (txtInvoiceNumber.Text.Length > 0)
                        {
                            invoiceNum = "'" + EscapeSql(txtInvoiceNumber.Text.ToString()) + "'";
                        }
                        else
                        {
                            invoiceNum = "NULL";
                        }

                        if (txtCheckNumber.Text.Length > 0)
                        {
                            // A text such as "00123" becomes 123 here, the same as when adding.
                            checkNum = Convert.ToInt32(txtCheckNumber.Text).ToString();
                        }
                        else
                        {
                            checkNum = "NULL";
                        }

                        if (comboBoxCardName.Text.Trim().Length == 0)
                        {
                            cardName = "NULL";
                        }
                        else
                        {
                            cardName = "'" + EscapeSql(comboBoxCardName.Text.Trim().ToUpper()) + "'";
                        }

                        amount = Convert.ToDecimal(txtAmount.Text).ToString("F");

                        myString = "UPDATE tblEXPENSE SET TYPE = " +
                                    type + ", CATEGORY = " +
                                    category + ", TITLE = " +
                                    title + ", DATE = " +
                                    dateString + ", AMOUNT = " +
                                    amount + ", PAIDBY = " +
                                    paidBy + ", INVOICENUM = " +
                                    invoiceNum + ", CHECKNUM = " +
                                    checkNum + ", CARDNAME = " +
                                    cardName + " WHERE ID = " + id;

                        // On success populateHistory reloads the card names so a newly typed card
                        // appears, and the month is reloaded to show the change.
                        if (DBClass.UpdateData(myString))
                        {
                            //Clear lists and data and refresh the list
                            populateHistory();
                            setExpenseData();
                            createListViewExpense();
                            MessageBox.Show("Updated.", "Expense Manager", MessageBoxButtons.OK);
                        }
                        else
                        {
                            MessageBox.Show("Failed to update expense record.", "Expense Manager", MessageBoxButtons.OK);
                        }
                    }
                }
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // The report title joins the configured COMPANY_NAME with the month and year text, and
            // the list view as displayed, including any column sort, is passed to the printer.
            string title = DBClass.getConfig("COMPANY_NAME") + " " + comboBoxMonth.Text + " " + comboBoxYear.Text + " Expense Report";
            ClassReportPrinter.InitForReport(title, listViewExpense);
            ClassReportPrinter.PrintReport_10();
        }
        #endregion

        private void comboBoxType_KeyPress(object sender, EventArgs e)
        {
            // Shown on every key press in the type combo; the handler takes plain EventArgs, so it
            // only shows the message and does not block the key.
            MessageBox.Show("You may not modify category.", "Expense Manager", MessageBoxButtons.OK);
        }

        private void comboBoxCategory_KeyPress(object sender, EventArgs e)
        {
            // After the message, the categories are reloaded for the current type, which also
            // clears the typed category text.
            MessageBox.Show("You may not modify category.", "Expense Manager", MessageBoxButtons.OK);
            PopulateCboxCategory();
        }
    }
}

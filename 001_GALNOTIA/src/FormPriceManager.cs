/*
 * Lets a user pick a department, list its items with price, two-for price, cost and margin, and
 * set one of price, cost or two-for price for a group of items. Items are chosen either by an
 * exact current price or by a single name pattern. Both paths build SQL text into shared fields
 * (dpmtNumString, selectString, updateString), which UpdateListView and DBClass then run. A
 * department must be chosen first, because only its handler sets dpmtNumString. Collect only
 * re-queries, while Update writes and then re-queries; ValidateFields serves both, and
 * collectClicked tells it whether an amount is required.
 */
using System;
using System.Globalization;
using System.Windows.Forms;
using System.Data;


namespace GALNOTIA
{
    public partial class FormPriceManager : Form
    {
        /// <summary>
        /// Quoted LIKE pattern built by ValidateFields, e.g. "ab" typed in the starts-with box
        /// gives 'ab%'.
        /// </summary>
        string targetString;
        /// <summary>
        /// Invariant-culture numeric text from TryGetSqlNumber, used as the value in the SET
        /// clause.
        /// </summary>
        string amountString;
        string priceOrCost;
        string dpmtNumString;
        /// <summary>
        /// Last query built by any handler; UpdateListView always runs whatever this holds, so it
        /// must be set before every refresh.
        /// </summary>
        string selectString;
        string updateString;
        DataSet dsFoundRows;
        DataTable dtFoundRows;
        DataRow[] foundRows;
        DataSet dsDpmt;
        DataTable dtDpmt;
        DataRow[] foundDpmt;
        /// <summary>
        /// Set by each button before ValidateFields runs; true means the amount box is not
        /// required.
        /// </summary>
        Boolean collectClicked;
        ListViewItem[] items;

        public FormPriceManager()
        {
            InitializeComponent();
        }
        private void FormPriceManager_Load(object sender, EventArgs e)
        {
            // Department names come back in alphabetical order; only the name is kept, and its
            // number is looked up by name when one is picked.
            dsDpmt = DBClass.GetDataSet("SELECT DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNAME");
            dtDpmt = dsDpmt.Tables[0];
            foundDpmt = dtDpmt.Select();
            for (int i = 0; i < foundDpmt.Length; i++)
            {
                cBoxDpmt.Items.Add(foundDpmt[i][0].ToString());
            }
            // The designer leaves this unchecked, so setting it here fires
            // rBtnByPrice_CheckedChanged, which starts the form in by-price mode with the name
            // fields disabled.
            rBtnByPrice.Checked = true;
        }
        private void UpdateListView()
        {
            // Rebuilds the whole list from the query in selectString, so callers set that field
            // first.
            dsFoundRows = DBClass.GetDataSet(selectString);
            dtFoundRows = dsFoundRows.Tables[0];
            foundRows = dtFoundRows.Select();

            listViewItem.Items.Clear();

            listViewItem.View = View.Details;
            listViewItem.LabelEdit = false;
            listViewItem.AllowColumnReorder = false;
            listViewItem.FullRowSelect = true;
            listViewItem.GridLines = true;
            listViewItem.MultiSelect = false;

            items = new ListViewItem[foundRows.Length];

            
            for (int i = 0; i < foundRows.Length; i++)
            {
                items[i] = new ListViewItem(foundRows[i]["NAME"].ToString());
                items[i].SubItems.Add(foundRows[i]["PRICE"].ToString());
                items[i].SubItems.Add(foundRows[i]["FORPRICE"].ToString());
                items[i].SubItems.Add(foundRows[i]["COST"].ToString());
                // Margin is PRICE minus COST, e.g. price 2.50 and cost 1.75 give 0.75.
                items[i].SubItems.Add((Convert.ToDecimal(foundRows[i]["PRICE"]) - Convert.ToDecimal(foundRows[i]["COST"])).ToString());
                // Percent margin is skipped when the price is zero to avoid dividing by zero; with
                // the numbers above, 0.75 / 2.50 = 0.3, shown by format "P" as about 30 % in the
                // current culture.
                if (Convert.ToDecimal(foundRows[i]["PRICE"]) != 0)
                    items[i].SubItems.Add(((Convert.ToDecimal(foundRows[i]["PRICE"]) - Convert.ToDecimal(foundRows[i]["COST"])) / Convert.ToDecimal(foundRows[i]["PRICE"])).ToString("P"));
                else
                    items[i].SubItems.Add(string.Empty);
                listViewItem.Items.Add(items[i]);
            }
        }
        private void cBoxDpmt_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Clears the inputs first, so a pattern or amount typed for one department is not
            // reused for another.
            ClearAll();
            // Kept as text because it is only ever joined into SQL strings.
            dpmtNumString = DBClass.getDPMTNUM(cBoxDpmt.Text).ToString();
            selectString = "SELECT NAME, PRICE, FORPRICE, COST FROM tblITEM WHERE DPMTNUM = " + dpmtNumString + " ORDER BY NAME";
            UpdateListView();
        }
        private void ClearAll()
        {
            txtStarts.Clear();
            txtEnds.Clear();
            txtContains.Clear();
            txtAmount.Clear();
        }
        /// <summary>
        /// Doubles each single quote so the text can sit inside a quoted SQL literal, e.g. O'Neil
        /// becomes O''Neil.
        /// </summary>
        private static string EscapeSql(string text)
        {
            return text.Replace("'", "''");
        }
        /// <summary>
        /// Parses with the current culture but writes the invariant form, so "1,5" typed under a
        /// comma-decimal culture reaches SQL as 1.5. On failure it shows the message itself, so
        /// callers just stop.
        /// </summary>
        private static Boolean TryGetSqlNumber(string text, out string sqlNumber)
        {
            decimal number;
            if (decimal.TryParse(text, out number))
            {
                sqlNumber = number.ToString(CultureInfo.InvariantCulture);
                return true;
            }
            sqlNumber = null;
            MessageBox.Show("Numbers only.", "Price Manager", MessageBoxButtons.OK);
            return false;
        }
        private Boolean ValidateFields()
        {
            Boolean isGood = false;
            // Counts filled name fields; exactly one is allowed, and targetString ends up holding
            // the last filled one.
            int count = 0;

            if(cBoxDpmt.SelectedIndex > -1)
            {
                    if(txtStarts.Text.Length > 0)
                    {
                        count++;
                        targetString = "'" + EscapeSql(txtStarts.Text) + "%'";
                    }
                    if(txtEnds.Text.Length > 0)
                    {
                       count ++;
                       targetString = "'%" + EscapeSql(txtEnds.Text) + "'";
                    }
                    if(txtContains.Text.Length > 0)
                    {
                       count++;
                       targetString = "'%" + EscapeSql(txtContains.Text) + "%'";
                    }
                    // Zero filled fields, or two or more, fall to the "Invalid target item"
                    // message.
                    if(count == 1)
                    {
                        selectString = "SELECT NAME, PRICE, FORPRICE, COST FROM tblITEM WHERE DPMTNUM = " + dpmtNumString + " AND NAME LIKE " + targetString + " ORDER BY NAME";
                        // Collect needs only the select; Update also needs a valid amount.
                        if (collectClicked)
                            isGood = true;
                        else if (txtAmount.Text.Length > 0)
                        {
                            if (TryGetSqlNumber(txtAmount.Text, out amountString))
                            {
                                // When neither Price nor Cost is checked, the remaining choice is
                                // 2 For Price, so FORPRICE is set.
                                if (rbtnPrice.Checked)
                                    priceOrCost = "PRICE";
                                else if (rbtnCost.Checked)
                                    priceOrCost = "COST";
                                else
                                    priceOrCost = "FORPRICE";
                                // Uses the same department and LIKE filter as the select built
                                // above, so the refresh after the update shows exactly the changed
                                // rows.
                                updateString = "UPDATE tblITEM SET " + priceOrCost + " = " + amountString + " WHERE DPMTNUM = " + dpmtNumString + " AND NAME LIKE " + targetString;
                                isGood = true;
                            }
                        }
                        else
                            MessageBox.Show("Please enter amount.", "Price Manager", MessageBoxButtons.OK);

                    }
                    else
                        MessageBox.Show("Invalid target item.", "Price Manager", MessageBoxButtons.OK);
            }
            else
                MessageBox.Show("Please select department.", "Price Manager", MessageBoxButtons.OK);
            
            return isGood;
        }

        private void btnCollect_Click(object sender, EventArgs e)
        {
            collectClicked = true;

            // By-price mode with an empty price box falls through to ValidateFields; the name
            // fields are then disabled and empty, so that path reports an invalid target.
            if(rBtnByPrice.Checked && txtByPrice.TextLength > 0)
            {
                if (cBoxDpmt.SelectedIndex > -1)
                {
                    string byPriceString;
                    if (TryGetSqlNumber(txtByPrice.Text, out byPriceString))
                    {
                        // Exact match on the current price within the chosen department.
                        selectString = "SELECT NAME, PRICE, FORPRICE, COST FROM tblITEM WHERE DPMTNUM = " + dpmtNumString  + " AND PRICE = " + byPriceString + " ORDER BY NAME";
                        UpdateListView();
                    }
                }
                else
                MessageBox.Show("Select department", "Price Manager", MessageBoxButtons.OK);

            }
            else if (ValidateFields())
            {
                UpdateListView();
            }
        }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            // False makes ValidateFields demand an amount and build updateString.
            collectClicked = false;

            if (rBtnByPrice.Checked)
            {
                if (cBoxDpmt.SelectedIndex > -1)
                {
                    if (txtByPrice.TextLength > 0)
                    {
                        if (txtAmount.TextLength > 0)
                        {
                            string byPriceString;
                            // Short-circuit means a bad target price stops before the amount is
                            // parsed, so only one message appears.
                            if (!TryGetSqlNumber(txtByPrice.Text, out byPriceString) || !TryGetSqlNumber(txtAmount.Text, out amountString))
                                return;
                            if (rbtnPrice.Checked)
                                priceOrCost = "PRICE";
                            else if (rbtnCost.Checked)
                                priceOrCost = "COST";
                            else
                                priceOrCost = "FORPRICE";
                            updateString = "UPDATE tblITEM SET " + priceOrCost + " = " + amountString + " WHERE DPMTNUM = " + dpmtNumString + " AND PRICE =  " + byPriceString;
                            if (DBClass.UpdateData(updateString))
                            {
                                // Re-selects the updated items: their PRICE is the new amount when
                                // Price was the target, and is still the target price when Cost or
                                // 2 For Price was the target.
                                selectString = "SELECT NAME, PRICE, FORPRICE, COST FROM tblITEM WHERE DPMTNUM = " + dpmtNumString + " AND PRICE = " + (priceOrCost == "PRICE" ? amountString : byPriceString);
                                UpdateListView();
                            }

                        }
                        else
                            MessageBox.Show("Enter new price.", "Price Manager", MessageBoxButtons.OK);
                    }
                    else
                        MessageBox.Show("Enter target price.", "Price Manager", MessageBoxButtons.OK);
                }
                else
                    MessageBox.Show("Select department.", "Price Manager", MessageBoxButtons.OK);

            }
            else if (ValidateFields())
            {
                // ValidateFields has already set both updateString and the matching selectString,
                // so the list is refreshed only when the write succeeds.
                if (DBClass.UpdateData(updateString))
                {
                    UpdateListView();
                }
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void rBtnByPrice_CheckedChanged(object sender, EventArgs e)
        {
            // Switching modes clears both sets of inputs, so text left from the other mode cannot
            // slip into the next query.
            if(rBtnByPrice.Checked)
            {
                txtByPrice.Clear();

                txtByPrice.Enabled = true;

                txtStarts.Clear();
                txtEnds.Clear();
                txtContains.Clear();

                txtStarts.Enabled = false;
                txtEnds.Enabled = false;
                txtContains.Enabled = false;
            }
            else
            {
                txtByPrice.Clear();

                txtByPrice.Enabled = false;

                txtStarts.Clear();
                txtEnds.Clear();
                txtContains.Clear();

                txtStarts.Enabled = true;
                txtEnds.Enabled = true;
                txtContains.Enabled = true;
            }
        }

        private void txtByPrice_TextChanged(object sender, EventArgs e)
        {
            if(txtByPrice.Text.Length > 0)
            {
                // Only warns; the text stays in place, and the button handlers still parse it with
                // TryGetSqlNumber before using it.
                if(!ClassUtility.IsNumber(txtByPrice.Text))
                {
                    MessageBox.Show("Numbers only.", "Price Manger", MessageBoxButtons.OK);
                }
            }
        }

        private void txtAmount_TextChanged(object sender, EventArgs e)
        {
            if (txtAmount.Text.Length > 0)
            {
                // Same warning-only check as the target price box; an amount is accepted only when
                // a button handler parses it successfully.
                if (!ClassUtility.IsNumber(txtAmount.Text))
                {
                    MessageBox.Show("Numbers only.", "Price Manger", MessageBoxButtons.OK);
                }
            }
        }
    }
}

/*
 * Backs a tabbed settings window: each time a tab is selected, tabControl_SelectedIndexChanged
 * calls that tab's Initialize method, which reloads its controls from DBClass config values, the
 * station list or the receipt line table. The shared ds, dt and foundRows fields are cleared and
 * replaced by each loader, so they only hold whichever query ran last. Apply buttons turn text
 * boxes and check boxes into SQL literals (quoted text or NULL), hand them to DBClass.setConfig or
 * DBClass.updateReceiptLine, then reload the tab so the boxes show what was stored. The header tab
 * renders a receipt preview through a PrintDocument, with lineHolder carrying the twelve trimmed
 * lines from the click handler to the page painter.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.IO;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Data;
using VELMERIX;

namespace GALNOTIA
{
    public partial class FormEnvironment : Form
    {
        // Data Table
        private DataSet ds = new DataSet();
        /// <summary>
        /// Holds the first table of whichever query ran last; station, header and general loaders
        /// all overwrite it, so no tab may rely on its contents after another tab has loaded.
        /// </summary>
        private DataTable dt = new DataTable();
        /// <summary>
        /// Rows selected from dt by the most recent loader; InitializeTabPageGeneral reuses it for
        /// each config key, so it only ever holds the last lookup.
        /// </summary>
        private DataRow[] foundRows;

        /// <summary>
        /// Row index of the station last clicked in listViewStation; -1 means no station has been
        /// clicked since the form opened.
        /// </summary>
        private int stationIndex = -1;
        /// <summary>
        /// One list entry per station row, rebuilt on every visit to the Station tab.
        /// </summary>
        private ListViewItem[] items;
        private string[] lineHolder = new string[12];

        /// <summary>
        /// Page width in points used to centre the logo and each short line; the wrap limit of
        /// 206.77167 used below is this width minus 20 points.
        /// </summary>
        private const float PAPER_WIDTH = 226.77167f;

        /// <summary>
        /// Body of the notice mail built after a successful general apply; it only lives between
        /// that build and the send call.
        /// </summary>
        private string myString;

        /// <summary>
        /// Font used for every preview line; pd_PrintPage creates it again on each page it paints.
        /// </summary>
        private Font LC9B;


        public FormEnvironment()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The marker check here must match the one in InitializeTabPageGeneral and the PAYwarePC
        /// handlers; when the database location contains it, the company name and address boxes are
        /// locked. The General tab is loaded here because selecting tab 0 on open raises no
        /// SelectedIndexChanged event.
        /// </summary>
        private void FormEnvironment_Load(object sender, EventArgs e)
        {
            if(Program.DB_LOCATION.Contains("vendorhost.example;database=galnotia"))
            {
                txtGeneralCompanyName.Enabled = false;
                txtGeneralAddress.Enabled = false;
            }
            InitializeTabPageGeneral();
        }
       
        private void tabControl_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Case numbers follow the order the tab pages were added to tabControl: General,
            // Station, Header & Footer, PAYwarePC, About. Reordering the pages means renumbering
            // these cases, or the wrong loader runs.
            int index = tabControl.SelectedIndex;

            switch (index)
            {
                case 0:     // general
                    InitializeTabPageGeneral();
                    break;
                case 1:     // station
                    InitializeTabPageStation();
                    break;
                case 2:     // header
                    InitializeTabPageHeader();
                    break;
                case 3:     // paywarepc
                    InitializeTabPagePaywarePC();
                    break;
                case 4:     // about
                    InitializeTabPageAbout();
                    break;
                default:
                    break;
            }
        }

        #region Station
        /// <summary>
        /// Reloads the station list each time the tab is shown, so stations added elsewhere appear
        /// without reopening the form.
        /// </summary>
        private void InitializeTabPageStation()
        {
            populateStations();
        }

        private void populateStations()
        {
            // Empties the previous set and table before the fields are pointed at the new query
            // result.
            ds.Clear();
            dt.Clear();

            ds = new DataSet();
            // Only Tables[0] of the returned set is read; it must have STATION_NAME and
            // PPC_CLIENT_ID columns, or the indexers below throw.
            ds = DBClass.getStations();

            dt = ds.Tables[0];

            foundRows = dt.Select();

            // The list is cleared before refilling, so repeated visits do not duplicate rows.
            listViewStation.Items.Clear();

            listViewStation.View = View.Details;
            listViewStation.LabelEdit = false;
            listViewStation.AllowColumnReorder = false;
            listViewStation.FullRowSelect = true;
            listViewStation.GridLines = true;

            // Sized to the row count, so an empty station table leaves an empty list without
            // error.
            items = new ListViewItem[foundRows.Length];

            for (int i = 0; i < foundRows.Length; i++)
            {
                // The first column shows the station name and the sub item shows its PPC client
                // id, matching the STATION and PPC_ID headers.
                items[i] = new ListViewItem(foundRows[i]["STATION_NAME"].ToString());
                items[i].SubItems.Add(foundRows[i]["PPC_CLIENT_ID"].ToString());

                listViewStation.Items.Add(items[i]);
            }
        }
        private void listViewStation_Click(object sender, EventArgs e)
        {
            // Reads the first selected item; with FullRowSelect and a single click this is the row
            // under the cursor.
            ListViewItem item = listViewStation.SelectedItems[0];

            stationIndex = item.Index;
        }
       
        private void btnStationClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        #endregion

        #region Header & Footer
        /// <summary>
        /// Returns true when the text has at least one comma; the header and general apply handlers
        /// use it to refuse input before anything is written.
        /// </summary>
        private bool hasComma(string addedLine)
        {
            bool found = false;

            if (addedLine.Contains(','))
            {
                found = true;
            }
            return found;
        }

        private void InitializeTabPageHeader()
        {
            string imageFile = null;

            imageFile = DBClass.getConfig("LOGO_FILE");
            // When no logo is configured the box keeps its previous text, so a name typed or
            // chosen earlier stays visible.
            if (imageFile != null)
            {
                txtHeaderLogo.Text = imageFile;
            }
            txtHeaderLine_1.Text = DBClass.getConfig("COMPANY_NAME");
            txtHeaderLine_2.Text = DBClass.getConfig("ADDRESS");

            ds.Clear();
            dt.Clear(); 

            ds = DBClass.getHeaderLines();
            dt = ds.Tables[0];
            foundRows = dt.Select();

            // Each row is matched against every line name; rows whose LINENAME is H1, H2 or
            // anything unlisted are ignored, and if two rows share a name the later one wins.
            // Lines with no row keep their current text.
            for (int i = 0; i < foundRows.Length; i++)
            {
                if (foundRows[i]["LINENAME"].ToString().Equals("H3"))
                {
                    txtHeaderLine_3.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("H4"))
                {
                    txtHeaderLine_4.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("H5"))
                {
                    txtHeaderLine_5.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("H6"))
                {
                    txtHeaderLine_6.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("F1"))
                {
                    txtFooterLine_1.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("F2"))
                {
                    txtFooterLine_2.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("F3"))
                {
                    txtFooterLine_3.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("F4"))
                {
                    txtFooterLine_4.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("F5"))
                {
                    txtFooterLine_5.Text = foundRows[i]["MESSAGE"].ToString();
                }
                if (foundRows[i]["LINENAME"].ToString().Equals("F6"))
                {
                    txtFooterLine_6.Text = foundRows[i]["MESSAGE"].ToString();
                }
            }
            // The instruction text is reset on every load so it is shown whenever the tab is
            // entered.
            setHeaderInstruction();
        }

        private void setHeaderInstruction()
        {
            this.txtHeaderInstruction.Text =
            "The length of logo image file name may not exceed 30. "
            + "Each line can have maximum of 400 characters."
            + "All lines including logo image are optional. "
            + "Clear button clears text line in each text box. "
            + "Apply button updates all lines, and saves. "
            + "You may not use comma(,) in this pos system."
            + "Preview button generates receipt template with logo image, header lines, and footer lines using default printer attached to this system. "
            + "Default printer may have wider width than the actual receipt printer. "
            + "Current button collects data already saved in the system, and displays data. "
            + "You must click apply button to apply any change."; 
        }

        /// <summary>
        /// Copies the twelve boxes into lineHolder before printing, because pd_PrintPage reads only
        /// lineHolder and never the text boxes for the lines.
        /// </summary>
        private void btnHeaderPreview_Click(object sender, EventArgs e)
        {
            lineHolder[0] = txtHeaderLine_1.Text.Trim();
            lineHolder[1] = txtHeaderLine_2.Text.Trim();
            lineHolder[2] = txtHeaderLine_3.Text.Trim();
            lineHolder[3] = txtHeaderLine_4.Text.Trim();
            lineHolder[4] = txtHeaderLine_5.Text.Trim();
            lineHolder[5] = txtHeaderLine_6.Text.Trim();
            lineHolder[6] = txtFooterLine_1.Text.Trim();
            lineHolder[7] = txtFooterLine_2.Text.Trim();
            lineHolder[8] = txtFooterLine_3.Text.Trim();
            lineHolder[9] = txtFooterLine_4.Text.Trim();
            lineHolder[10] = txtFooterLine_5.Text.Trim();
            lineHolder[11] = txtFooterLine_6.Text.Trim();

            PrintDocument pd = new PrintDocument();

            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            // PaperSize takes hundredths of an inch, so this roll page is 3.15 by 11 inches; the
            // preview shows one page of that size.
            pd.DefaultPageSettings.PaperSize = new PaperSize("Roll", 315, 1100);
            PrintPreviewDialog ppvw = new PrintPreviewDialog();
            ppvw.Document = pd;
            ppvw.Width = 500;
            ppvw.Height = 650;
            ppvw.PrintPreviewControl.Zoom = 1.00;
            // Shown modally with this form as owner; the dialog raises PrintPage to draw the page
            // and nothing is sent to a printer unless the user prints from it.
            ppvw.ShowDialog(this);
        }

        /// <summary>
        /// Paints one receipt page top down: an optional centred logo, then header lines, then
        /// footer lines, each advancing locY. Lines no wider than 206.77167 points are centred on
        /// PAPER_WIDTH; wider lines are wrapped inside a 206.77167 point wide rectangle tall enough
        /// for the estimated line count.
        /// </summary>
        private void pd_PrintPage(object sender, PrintPageEventArgs e)
        {
            Image img = null;

            float locX = 0f;
            float locY = 0f;
            float lheight = 0f;
            float lines = 0f;
            float lwidth = 0f;

            RectangleF rect;

            StringFormat format = new StringFormat();

            LC9B = new Font("Lucida Console", 9, FontStyle.Regular, GraphicsUnit.Point);
            // All drawing below is in points, so locX, locY, PAPER_WIDTH and the image sizes share
            // that unit.
            e.Graphics.PageUnit = GraphicsUnit.Point;

            // The first item starts 20 points from the top of the page.
            locY = 20;
            lheight = LC9B.GetHeight(e.Graphics);

            try
            {
                if (txtHeaderLogo.Text.Length > 0)
                {
                    // The logo is always loaded from the fixed logo folder, which is where
                    // btnHeaderLogo_Click copies chosen files.
                    img = Image.FromFile("c:\\GALNOTIA\\Data\\Image\\Logo\\" + this.txtHeaderLogo.Text.ToString());

                    // Centres the image; for a 150 point wide image locX = (226.77167 - 150) / 2,
                    // about 38.4 points.
                    locX = (PAPER_WIDTH - (float)img.Width) / 2;

                    e.Graphics.DrawImage(img, locX, locY, (float)img.Width, (float)img.Height);

                    // Leaves one blank line height between the logo and the first text line.
                    locY += (float)img.Height + lheight;
                }
            }
            catch
            {
            }

            // Left margin for wrapped lines; centred lines replace it with their own computed
            // offset.
            locX = 10;

            for (int i = 0; i < 6; i++)
            {
                // Trimmed text box values are never null, so every slot is drawn; an empty line
                // still advances locY by one line height and leaves a blank row.
                if (lineHolder[i] != null)
                {
                    SizeF textSize = e.Graphics.MeasureString(lineHolder[i], LC9B);
                    lwidth = textSize.Width;

                    // Short lines are centred; for a line measuring 100 points, locX = (226.77167
                    // - 100) / 2, about 63.4.
                    if (lwidth <= 206.77167f)
                    {
                        locX = (PAPER_WIDTH - lwidth) / 2;

                        locY += lheight;

                        e.Graphics.DrawString(lineHolder[i], LC9B, Brushes.Black, locX, locY);
                    }
                    else
                    {
                        locY += lheight;

                        // Estimates wrapped line count by width; a line measuring 300 points gives
                        // Math.Ceiling(300 / 206.77167) = 2, so the rectangle is two line heights
                        // tall and locY moves down by that much after drawing.
                        lines = (float)Math.Ceiling(lwidth / 206.77167f);

                        float fHeight = lines * LC9B.GetHeight(e.Graphics);

                        rect = new RectangleF(locX, locY, 206.77167f, fHeight);

                        // Wrapped header lines are centred within the rectangle, matching the
                        // centring of short header lines.
                        format.Alignment = StringAlignment.Center;

                        e.Graphics.DrawString(lineHolder[i], LC9B, Brushes.Black, rect, format);

                        locY += fHeight;
                    }
                }
            }

            // Footer lines follow the header lines directly, with no extra gap between the two
            // groups.
            for (int i = 6; i < 12; i++)
            {
                if (lineHolder[i] != null)
                {              
                    lwidth = e.Graphics.MeasureString(lineHolder[i], LC9B).Width;

                    if (lwidth <= 206.77167f)
                    {
                        locX = (PAPER_WIDTH - lwidth) / 2;

                        locY += lheight;

                        e.Graphics.DrawString(lineHolder[i], LC9B, Brushes.Black, locX, locY);
                    }
                    else
                    {
                        // Wrapped footer lines always start from the 10 point margin.
                        locX = 10;

                        locY += lheight;

                        lines = (float)Math.Ceiling(lwidth / 206.77167f);

                        float fHeight = lines * LC9B.GetHeight(e.Graphics);

                        rect = new RectangleF(locX, locY, 206.77167f, fHeight);

                        // Wrapped footer lines are left aligned within their rectangle, unlike
                        // wrapped header lines.
                        format.Alignment = StringAlignment.Near;

                        e.Graphics.DrawString(lineHolder[i], LC9B, Brushes.Black, rect, format);

                        locY += fHeight;
                    }
                }
            }



            // The whole receipt is drawn on a single page; text below the page bottom is cut off.
            e.HasMorePages = false;
        }
        
        /// <summary>
        /// Lets the user pick a bitmap logo; only the bare file name is shown and later saved, so
        /// the file itself must sit in the fixed logo folder used by the preview.
        /// </summary>
        private void btnHeaderLogo_Click(object sender, EventArgs e)
        {
            string fileName = null;
            string userFile = null;

            OpenFileDialog openFileDialog = new OpenFileDialog();

            openFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures);
            openFileDialog.Title = "Select Company Logo.";
            // Only .bmp files are offered in the dialog.
            openFileDialog.Filter = "BMP|*.bmp";
            openFileDialog.FilterIndex = 0;
            openFileDialog.RestoreDirectory = true;

            if (openFileDialog.ShowDialog() == DialogResult.OK)
            {
                // SafeFileName is the name without its folder, which is what LOGO_FILE stores.
                fileName = openFileDialog.SafeFileName;

                userFile = "C:\\GALNOTIA\\Data\\Image\\Logo\\";
                if (fileName.Length > 0)
                {
                    txtHeaderLogo.Text = fileName;
                    // The path test is case insensitive because both sides are upper cased; files
                    // already inside the logo folder are not copied onto themselves.
                    if (!openFileDialog.FileName.ToUpper().Contains(userFile.ToUpper()))
                    {
                        try
                        {
                            // Copies with overwrite, so choosing a file whose name matches an
                            // existing logo replaces that logo.
                            File.Copy(openFileDialog.FileName, "c:\\GALNOTIA\\Data\\Image\\Logo\\" + fileName, true);
                        }
                        catch
                        {
                             // If the copy fails the name stays in the box, so applying would
                             // store a name whose file may not be in the logo folder.
                             MessageBox.Show("Failed to import logo file.", "Environment Manager", MessageBoxButtons.OK);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Saves the logo name and all twelve receipt lines after checking that none of them holds
        /// a comma; on success it reloads the tab so the boxes show what was stored.
        /// </summary>
        private void btnHeaderApply_Click(object sender, EventArgs e)
        {
            string temp = null;
            string sLogo;
            string imageLocation;

            // All boxes are joined into one string so a single comma test covers the logo and
            // every line.
            temp = txtHeaderLogo.Text 
                + txtHeaderLine_1.Text 
                + txtHeaderLine_2.Text 
                + txtHeaderLine_3.Text 
                + txtHeaderLine_4.Text 
                + txtHeaderLine_5.Text 
                + txtHeaderLine_6.Text 
                + txtFooterLine_1.Text 
                + txtFooterLine_2.Text 
                + txtFooterLine_3.Text 
                + txtFooterLine_4.Text 
                + txtFooterLine_5.Text 
                + txtFooterLine_6.Text;

            if (!this.hasComma(temp))
            {
                sLogo = this.txtHeaderLogo.Text.Trim();
                // An empty logo name is stored as SQL NULL; otherwise it is quoted with single
                // quotes doubled, so a name like a'b.bmp becomes 'a''b.bmp'.
                if (sLogo.Length == 0)
                {
                    sLogo = "NULL";
                }
                else
                {
                    sLogo = "'" + this.txtHeaderLogo.Text.Trim().Replace("'", "''") + "'";
                }

                DBClass.setConfig("LOGO_FILE", sLogo);

                lineHolder[0] = txtHeaderLine_1.Text.Trim();
                lineHolder[1] = txtHeaderLine_2.Text.Trim();
                lineHolder[2] = txtHeaderLine_3.Text.Trim();
                lineHolder[3] = txtHeaderLine_4.Text.Trim();
                lineHolder[4] = txtHeaderLine_5.Text.Trim();
                lineHolder[5] = txtHeaderLine_6.Text.Trim();
                lineHolder[6] = txtFooterLine_1.Text.Trim();
                lineHolder[7] = txtFooterLine_2.Text.Trim();
                lineHolder[8] = txtFooterLine_3.Text.Trim();
                lineHolder[9] = txtFooterLine_4.Text.Trim();
                lineHolder[10] = txtFooterLine_5.Text.Trim();
                lineHolder[11] = txtFooterLine_6.Text.Trim();

                try
                {
                    imageLocation = null;

                    // Maps slot numbers to line names: i = 0 gives H1, i = 5 gives H6, i = 6 gives
                    // F(6 - 5) = F1 and i = 11 gives F6.
                    for (int i = 0; i < 12; i++)
                    {
                        imageLocation = "H" + (i + 1).ToString();
                        if (i > 5)
                        {
                            imageLocation = "F" + (i - 5).ToString();
                        }
                        if (lineHolder[i] != null)
                        {
                            // Line text is passed as typed after trimming, without the quoting
                            // applied to the logo name.
                            DBClass.updateReceiptLine(imageLocation, lineHolder[i].ToString());
                        }
                        
                    }
                    // Reloading the tab overwrites the boxes with what the database now holds,
                    // which confirms the save visually.
                    InitializeTabPageHeader();
                    MessageBox.Show("Updated.", "Environment Manager", MessageBoxButtons.OK);
                }
                catch
                {
                }
            }
            else
            {
                MessageBox.Show("User input may not contain comma.", "Environment Manager", MessageBoxButtons.OK);
            }
        }

        private void btnHeaderClear_Click(object sender, EventArgs e)
        {
            this.txtHeaderLogo.Clear();

            this.txtHeaderLine_3.Clear();
            this.txtHeaderLine_4.Clear();
            this.txtHeaderLine_5.Clear();
            this.txtHeaderLine_6.Clear();

            this.txtFooterLine_1.Clear();
            this.txtFooterLine_2.Clear();
            this.txtFooterLine_3.Clear();
            this.txtFooterLine_4.Clear();
            this.txtFooterLine_5.Clear();
            this.txtFooterLine_6.Clear();     
        }

        /// <summary>
        /// Throws away unsaved edits by reloading the stored lines.
        /// </summary>
        private void btnHeaderCurrent_Click(object sender, EventArgs e)
        {
            InitializeTabPageHeader();
        }

        private void btnHeaderExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        #endregion

        #region General
        /// <summary>
        /// Loads the General tab: first the database station location from the server data file,
        /// then every config value from tblCONFIG. Each key looked up below must have a row in
        /// tblCONFIG, because foundRows[0] is read without a count check and throws when nothing
        /// matches.
        /// </summary>
        private void InitializeTabPageGeneral()
        {
            try
            {
                StreamReader sr = new StreamReader("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
                // Only the first line of the data file is read.
                txtDbStationLocation.Text = sr.ReadLine();
                // When the line contains this marker, the box shows the fixed text galnotia instead
                // of a host.
                if (txtDbStationLocation.Text.Contains("vendorhost.example;database=galnotia"))
                {
                    txtDbStationLocation.Text = "galnotia";
                }
                else
                {
                    // Shows just the host part of the stored line: for a line such as
                    // Server=HOST\INSTANCE;... the Server= prefix is removed and everything from
                    // the first backslash on is cut, leaving HOST.
                    txtDbStationLocation.Text = txtDbStationLocation.Text.Replace("Server=", "");
                    // With no backslash, IndexOf returns -1 and Remove throws; the empty catch
                    // then leaves the box showing the line minus its Server= prefix, and the
                    // reader is not closed on that path.
                    txtDbStationLocation.Text = txtDbStationLocation.Text.Remove(this.txtDbStationLocation.Text.IndexOf("\\"));
                }
                if (sr != null)
                {
                    sr.Close();
                }
            }
            catch
            {
            }

            string sqlStatement = "SELECT * FROM tblCONFIG";

            ds.Clear();
            dt.Clear();

            // Reads the whole config table once and filters it in memory for each key below,
            // instead of one query per value.
            ds = DBClass.GetDataSet(sqlStatement);
            dt = ds.Tables[0];

            foundRows = dt.Select("TYPE = 'COMPANY_NAME'");
            this.txtGeneralCompanyName.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'ADDRESS'");
            this.txtGeneralAddress.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'CITY'");
            this.txtGeneralCity.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'STATE'");
            this.txtGeneralState.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'ZIP'");
            this.txtGeneralZip.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'PHONE_NUMBER'");
            this.txtGeneralPhone.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'FAX_NUMBER'");
            this.txtGeneralFax.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'WEB_SITE'");
            this.txtGeneralWebsite.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'SOCIAL_RATE'");
            this.txtGeneralSocial.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'MEDICARE_RATE'");
            this.txtGeneralMedicare.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'COUNT_CUT'");
            this.txtCountCut.Text = foundRows[0]["VALUE"].ToString();
            
            foundRows = dt.Select("TYPE = 'MINGALLON'");
            this.txtGeneralMinCallon.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'CASHFUELDC'");
            this.txtGeneralCashDc.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'TX_FEE_CREDIT'");
            this.txtGeneralTxFeeCredit.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'TX_RATE_CREDIT'");
            this.txtGeneralTxRateCredit.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'TX_FEE_DEBIT'");
            this.txtGeneralTxFeeDebit.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'TX_RATE_DEBIT'");
            this.txtGeneralTxRateDebit.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'ATM_FEE_1'");
            this.txtGeneralAtmFee1.Text = foundRows[0]["VALUE"].ToString();
            
            foundRows = dt.Select("TYPE = 'ATM_FEE_2'");
            this.txtGeneralAtmFee2.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'CK_CASH_FEE'");
            this.txtGeneralCkCashFee.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'CK_CASH_RATE'");
            this.txtGeneralCkCashRate.Text = foundRows[0]["VALUE"].ToString();

            foundRows = dt.Select("TYPE = 'ENABLE_PPC'");
            // Flag values that are DBNull show as unchecked; any other value goes through
            // Convert.ToBoolean, which accepts True or False in any letter case, matching the TRUE
            // and FALSE strings that btnGeneralApply_Click writes.
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.cBoxPPC.Checked = false;
            }
            else
            {
                this.cBoxPPC.Checked = Convert.ToBoolean(foundRows[0]["VALUE"]);
            }

            foundRows = dt.Select("TYPE = 'ACCEPTS_CHECKS'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.checkBoxAcceptCheck.Checked = false;
            }
            else
            {
                this.checkBoxAcceptCheck.Checked = Convert.ToBoolean(foundRows[0]["VALUE"]);
            }
            
            foundRows = dt.Select("TYPE = 'ACCEPTS_EBTFS'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.cBoxEbt.Checked = false;
            }
            else
            {
                this.cBoxEbt.Checked = Convert.ToBoolean(foundRows[0]["VALUE"]);
            }
            foundRows = dt.Select("TYPE = 'ACCEPTS_EBTCB'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.cBoxEbtCB.Checked = false;
            }
            else
            {
                this.cBoxEbtCB.Checked = Convert.ToBoolean(foundRows[0]["VALUE"]);
            }
            foundRows = dt.Select("TYPE = 'PRICE_INPUT'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.checkBoxPriceInput.Checked = false;
            }
            else
            {
                this.checkBoxPriceInput.Checked = Convert.ToBoolean(foundRows[0]["VALUE"]);
            }

            foundRows = dt.Select("TYPE = 'RECEIPT_ON'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.checkBoxReceiptOn.Checked = false;
            }
            else
            {
                this.checkBoxReceiptOn.Checked = Convert.ToBoolean(foundRows[0]["VALUE"]);
            }

            // A NULL mail address or password shows as an empty box rather than throwing.
            foundRows = dt.Select("TYPE = 'REPORT_MAIL_ADDRESS'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.txtGeneralEmail.Text = "";
            }
            else
            {
                this.txtGeneralEmail.Text = foundRows[0]["VALUE"].ToString();
            }
            foundRows = dt.Select("TYPE = 'REPORT_MAIL_PASSWORD'");
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                this.txtGeneralPassword.Text = "";
            }
            else
            {
                this.txtGeneralPassword.Text = foundRows[0]["VALUE"].ToString();
            }

            foundRows = dt.Select("TYPE = 'UNIT_OF_WEIGHT'");
            // A NULL unit selects POUND; any stored value other than exactly POUND selects the
            // second entry, OUNCE.
            if (System.DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                comboBoxUnit.SelectedIndex = 0;
            }
            else
            {
                if (foundRows[0]["VALUE"].ToString() == "POUND")
                {
                    comboBoxUnit.SelectedIndex = 0;
                }
                else
                {
                    comboBoxUnit.SelectedIndex = 1;
                }
            }
        }

        /// <summary>
        /// Each of these buttons opens a child settings form modally and returns when it closes.
        /// </summary>
        private void btnGeneralDepartment_Click(object sender, EventArgs e)
        {
            FormDpmt frm = new FormDpmt();
            frm.ShowDialog();
        }

        private void btnGeneralItem_Click(object sender, EventArgs e)
        {
            FormItem frm = new FormItem();
            frm.ShowDialog();
        }

        private void btnGeneralEmployee_Click(object sender, EventArgs e)
        {
            FormEmployee frm = new FormEmployee();
            frm.ShowDialog();
        }

        private void btnGeneralReason_Click(object sender, EventArgs e)
        {
            FormReasonSetup frm = new FormReasonSetup();
            frm.ShowDialog();
        }

        private void btnGeneralExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Turns a text value into an SQL literal: commas are removed, single quotes doubled and
        /// the result wrapped in quotes, so Main St, #2 becomes 'Main St #2'. An empty string
        /// becomes the unquoted word NULL.
        /// </summary>
        private string setSqlString(string target)
        {
            if (target.Length > 0)
            {
                target = target.Replace(",", "");
                target = target.Replace("'", "''");
                target = "'" + target + "'";
            }
            else
            {
                target = "NULL";
            }
            return target;
        }

        /// <summary>
        /// Sends a report mail using the address and password already saved in config, not the
        /// values currently in the boxes.
        /// </summary>
        private void btnGeneralMailTest_Click(object sender, EventArgs e)
        {
            ClassOposPrinter.SendReportMail(false, null, null, null);
        }

        /// <summary>
        /// Saves the General tab: numeric boxes are checked first, the user confirms, every value
        /// is turned into a literal by setSqlString, and each is written with DBClass.setConfig.
        /// Receipt lines H1 and H2 are updated to the new company name and address, a notice mail
        /// is sent, and the tab is reloaded from the database.
        /// </summary>
        private void btnGeneralApply_Click(object sender, EventArgs e)
        {
            if (isNumber())
            {
                DialogResult ynApply = MessageBox.Show("Apply all changes?", "Envirionment", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);

                if (ynApply == DialogResult.OK)
                {
                    string sCompanyName = txtGeneralCompanyName.Text.Trim();
                    sCompanyName = setSqlString(sCompanyName);

                    string sAddress = txtGeneralAddress.Text.Trim();
                    sAddress = setSqlString(sAddress);

                    string sCity = txtGeneralCity.Text.Trim();
                    sCity = setSqlString(sCity);

                    string sState = txtGeneralState.Text.Trim().ToUpper();
                    sState = setSqlString(sState);

                    string sZip = txtGeneralZip.Text.Trim().ToUpper();
                    sZip = setSqlString(sZip);

                    string sPhone = txtGeneralPhone.Text.Trim();
                    sPhone = setSqlString(sPhone);

                    string sFax = txtGeneralFax.Text.Trim();
                    sFax = setSqlString(sFax);

                    string sWeb = txtGeneralWebsite.Text.Trim();
                    sWeb = setSqlString(sWeb);

                    string sSocial = txtGeneralSocial.Text.Trim();
                    sSocial = setSqlString(sSocial);

                    string sMedicare = txtGeneralMedicare.Text.Trim();
                    sMedicare = setSqlString(sMedicare);

                    // Check boxes are stored as the text TRUE or FALSE in quotes, for example
                    // 'TRUE'.
                    string sEnablePpc = cBoxPPC.Checked.ToString().ToUpper();
                    sEnablePpc = setSqlString(sEnablePpc);

                    string sAcceptCheck = checkBoxAcceptCheck.Checked.ToString().ToUpper();
                    sAcceptCheck = setSqlString(sAcceptCheck);

                    string sAcceptEbtFs = cBoxEbt.Checked.ToString().ToUpper();
                    sAcceptEbtFs = setSqlString(sAcceptEbtFs);

                    string sAcceptEbtCb = cBoxEbtCB.Checked.ToString().ToUpper();
                    sAcceptEbtCb = setSqlString(sAcceptEbtCb);

                    string sPriceInput = checkBoxPriceInput.Checked.ToString().ToUpper();
                    sPriceInput = setSqlString(sPriceInput);

                    string sReceiptOn = checkBoxReceiptOn.Checked.ToString().ToUpper();
                    sReceiptOn = setSqlString(sReceiptOn);

                    string sCountCut = txtCountCut.Text;
                    sCountCut = setSqlString(sCountCut);

                    string sEmail = txtGeneralEmail.Text;
                    sEmail = setSqlString(sEmail);

                    string sPassword = txtGeneralPassword.Text;
                    sPassword = setSqlString(sPassword);

                    string sMinGallon = txtGeneralMinCallon.Text;
                    sMinGallon = setSqlString(sMinGallon);

                    string sCashDc = txtGeneralCashDc.Text;
                    sCashDc = setSqlString(sCashDc);

                    string sGasRateCredit = txtGeneralTxFeeCredit.Text;
                    sGasRateCredit = setSqlString(sGasRateCredit);

                    string sTxRateCredit = txtGeneralTxRateCredit.Text;
                    sTxRateCredit = setSqlString(sTxRateCredit);

                    string sTxRateDebit = txtGeneralTxFeeDebit.Text;
                    sTxRateDebit = setSqlString(sTxRateDebit);

                    string sTxRateDebitDirect = txtGeneralTxRateDebit.Text;
                    sTxRateDebitDirect = setSqlString(sTxRateDebitDirect);

                    string sAtmFee1 = txtGeneralAtmFee1.Text;
                    sAtmFee1 = setSqlString(sAtmFee1);

                    string sAtmFee2 = txtGeneralAtmFee2.Text;
                    sAtmFee2 = setSqlString(sAtmFee2);

                    string sCkCashFee = txtGeneralCkCashFee.Text;
                    sCkCashFee = setSqlString(sCkCashFee);

                    string sCkCashRate = txtGeneralCkCashRate.Text;
                    sCkCashRate = setSqlString(sCkCashRate);

                    // The unit combo box text is stored as typed or selected, so it is POUND or
                    // OUNCE unless the user types another value.
                    string sUnitWeight = comboBoxUnit.Text;
                    sUnitWeight = setSqlString(sUnitWeight);

                    // Joins the literals for one comma test before any value is written, so a
                    // rejected apply leaves every setting unchanged.
                    string temp = sCompanyName +
                            sAddress +
                            sCity +
                            sState +
                            sPhone +
                            sFax +
                            sWeb +
                            sSocial +
                            sMedicare +
                            sEnablePpc +
                            sAtmFee1 +
                            sAtmFee2 +
                            sAcceptCheck +
                            sPriceInput +
                            sEmail +
                            sPassword +
                            sMinGallon +
                            sCashDc +
                            sGasRateCredit + 
                            sTxRateCredit + 
                            sTxRateDebit + 
                            sTxRateDebitDirect +
                            sCkCashFee +
                            sCkCashRate +
                            sUnitWeight;

                    if (!this.hasComma(temp))
                    {
                        try
                        {
                            DBClass.setConfig("COMPANY_NAME", sCompanyName);
                            // The shared licence fields are set from the raw trimmed text, not
                            // from the quoted literal.
                            RXPPM.LICENSED_ENTITY = txtGeneralCompanyName.Text.Trim();
                            DBClass.setConfig("ADDRESS", sAddress);
                            RXPPM.STREET_ADDRESS = txtGeneralAddress.Text.Trim();
                            DBClass.setConfig("CITY", sCity);
                            DBClass.setConfig("STATE", sState);
                            DBClass.setConfig("ZIP", sZip);
                            DBClass.setConfig("PHONE_NUMBER", sPhone);
                            DBClass.setConfig("FAX_NUMBER", sFax);
                            DBClass.setConfig("WEB_SITE", sWeb);
                            DBClass.setConfig("SOCIAL_RATE", sSocial);
                            DBClass.setConfig("MEDICARE_RATE", sMedicare);
                            DBClass.setConfig("ENABLE_PPC", sEnablePpc);
                            DBClass.setConfig("ACCEPTS_CHECKS", sAcceptCheck);
                            DBClass.setConfig("ACCEPTS_EBTFS", sAcceptEbtFs);
                            DBClass.setConfig("ACCEPTS_EBTCB", sAcceptEbtCb);
                            DBClass.setConfig("PRICE_INPUT", sPriceInput);
                            DBClass.setConfig("RECEIPT_ON", sReceiptOn);
                            // The licence count is written as a bare number string with no quotes
                            // around it.
                            DBClass.setConfig("NUMBER_OF_LICENSES", RXPPM.NUM_LICENSE.ToString());

                            // Mail Host Set
                            DBClass.setConfig("SMTP", "'smtp.live.com'");
                            DBClass.setConfig("SMTP_PORT", "'587'");
                            DBClass.setConfig("ENABLE_SSL", "'true'");
                            // Values after the fixed mail host settings keep the order of their
                            // text boxes on the tab.
                            DBClass.setConfig("COUNT_CUT", sCountCut);
                            DBClass.setConfig("REPORT_MAIL_ADDRESS", sEmail);
                            DBClass.setConfig("REPORT_MAIL_PASSWORD", sPassword);

                            DBClass.setConfig("MINGALLON", sMinGallon);
                            DBClass.setConfig("CASHFUELDC", sCashDc);
                            DBClass.setConfig("TX_FEE_CREDIT", sGasRateCredit);
                            DBClass.setConfig("TX_RATE_CREDIT", sTxRateCredit);
                            DBClass.setConfig("TX_FEE_DEBIT", sTxRateDebit);
                            DBClass.setConfig("TX_RATE_DEBIT", sTxRateDebitDirect);
                            DBClass.setConfig("ATM_FEE_1", sAtmFee1);
                            DBClass.setConfig("ATM_FEE_2", sAtmFee2);

                            DBClass.setConfig("CK_CASH_FEE", sCkCashFee);
                            DBClass.setConfig("CK_CASH_RATE", sCkCashRate);

                            DBClass.setConfig("UNIT_OF_WEIGHT", sUnitWeight); 

                            // Update receipt header line1 and line2
                            DBClass.updateReceiptLine("H1", sCompanyName.Replace("'", ""));
                            DBClass.updateReceiptLine("H2", sAddress.Replace("'", ""));

                            MessageBox.Show("Updated.", "Environment", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);

                            myString = "Environment updated\n\n" + sCompanyName + "\n" + sAddress + "\n" + sCity + "\n" + sPhone + "\n" + sEmail;

                            // The notice mail is sent after the success message, and any failure
                            // to send is ignored so it cannot turn a successful save into an
                            // error.
                            try
                            {
                                ClassUtility.SendMailTo(myString, "support@vendorhost.example");
                            }
                            catch
                            {
                            }
                        }
                        catch (Exception ex)
                        {
                            // An exception from any setConfig call stops the remaining writes, so
                            // settings before the failing key are saved and those after it are
                            // not.
                            MessageBox.Show(ex.Message, "Environment", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        }
                        // Reloads the tab in both the success and failure cases so the boxes show
                        // what the database actually holds.
                        InitializeTabPageGeneral();
                    }
                    else
                    { 
                        MessageBox.Show("User input may not contain any comma(,). Check number format also.", "Environment", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    }
                }
            }
            else
            {
                MessageBox.Show("Invalid number format.", "General Environment", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
        }

        /// <summary>
        /// Returns true only when all ten rate and fee boxes listed pass DBClass.IsNumeric; the ATM
        /// fee boxes and the count cut box are not part of this test.
        /// </summary>
        private bool isNumber()
        {
            bool number = false;

            if (DBClass.IsNumeric(txtGeneralSocial.Text)
                && DBClass.IsNumeric(txtGeneralMedicare.Text)
                && DBClass.IsNumeric(txtGeneralCashDc.Text)
                && DBClass.IsNumeric(txtGeneralMinCallon.Text)
                && DBClass.IsNumeric(txtGeneralTxFeeCredit.Text)
                && DBClass.IsNumeric(txtGeneralTxRateCredit.Text)
                && DBClass.IsNumeric(txtGeneralTxFeeDebit.Text)
                && DBClass.IsNumeric(txtGeneralTxRateDebit.Text)
                && DBClass.IsNumeric(txtGeneralCkCashFee.Text)
                && DBClass.IsNumeric(txtGeneralCkCashRate.Text)
                )
            {
                number = true;
            }
            return number;          
        }

        /// <summary>
        /// Resets the General tab's boxes to blanks or zero defaults in the window only; nothing is
        /// written until Apply is pressed, and the unit of weight selection is left as it is.
        /// </summary>
        private void btnGeneralClear_Click(object sender, EventArgs e)
        {
                this.txtGeneralCompanyName.Clear();
                this.txtGeneralAddress.Clear();
                this.txtGeneralCity.Clear();
                this.txtGeneralState.Clear();
                this.txtGeneralZip.Clear();
                this.txtGeneralPhone.Clear();
                this.txtGeneralFax.Clear();
                this.txtGeneralWebsite.Clear();
                this.txtGeneralSocial.Text = "0.00";
                this.txtGeneralMedicare.Text = "0.00";
                this.txtCountCut.Text = "0";
                this.txtGeneralEmail.Clear();
                this.txtGeneralPassword.Clear();
                this.txtGeneralMinCallon.Text = "0";
                this.txtGeneralCashDc.Text = "0.00";
                this.txtGeneralTxFeeCredit.Text = "0.00";
                this.txtGeneralTxRateCredit.Text= "0.00";
                this.txtGeneralTxFeeDebit.Text = "0.00";
                this.txtGeneralTxRateDebit.Text = "0.00";
                this.txtGeneralAtmFee1.Text = "0.00";
                this.txtGeneralAtmFee2.Text = "0.00";
                this.txtGeneralCkCashFee.Text = "0.00";
                this.txtGeneralCkCashRate.Text = "0.00";

                this.cBoxPPC.Checked = false;
                this.cBoxEbt.Checked = false;
                this.cBoxEbtCB.Checked = false;
                this.checkBoxAcceptCheck.Checked = false;
                this.checkBoxPriceInput.Checked = false;
                this.checkBoxReceiptOn.Checked = false;
        }
        #endregion

        #region PAYwarePC
        private void InitializeTabPagePaywarePC()
        {
            this.txtPPCPassword.Text = DBClass.getConfig("PAYWARE_ADMIN_PASS");
            this.txtPPCPort.Text = DBClass.getConfig("PAYWARE_PORT");
            this.txtPPCEndPoint.Text = DBClass.getConfig("PAYWARE_END_POINT").Replace("net.tcp://","");
            // The suffix is removed once for the configured port and once for port 31405, so a
            // host stored with the default port is also stripped when a different port is
            // configured.
            this.txtPPCEndPoint.Text = this.txtPPCEndPoint.Text.Replace(":" + this.txtPPCPort.Text + "/PAYwarePC","").Replace(":31405/PAYwarePC","");
        }

        /// <summary>
        /// Saves the payment server password, endpoint and port after the user confirms; all three
        /// boxes must be non-empty, otherwise nothing is written.
        /// </summary>
        private void btnPPCApply_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            if (this.txtPPCEndPoint.Text.Length > 0 &&
                this.txtPPCPort.Text.Length > 0 &&
                this.txtPPCPassword.Text.Length > 0)
            {
                try
                {
                    DialogResult dr = MessageBox.Show("Are you sure to modify PAYwarePC information?", "Environment Manager", MessageBoxButtons.OKCancel);

                    if (dr.Equals(DialogResult.OK))
                    {
                        DBClass.setConfig("PAYWARE_ADMIN_PASS", "'" + this.txtPPCPassword.Text.Trim().Replace("'", "''") + "'");
                        DBClass.setConfig("PAYWARE_END_POINT", "'net.tcp://" + this.txtPPCEndPoint.Text.Trim().Replace("'", "''") + ":" + this.txtPPCPort.Text.Trim().Replace("'", "''") + "/PAYwarePC'");
                        DBClass.setConfig("PAYWARE_PORT", "'" + this.txtPPCPort.Text.Trim().Replace("'", "''") + "'");
                        MessageBox.Show("Updated.", "Environment Manager", MessageBoxButtons.OK);

                        // Locks the password box again, so another change needs a fresh
                        // confirmation through btnChangePass_Click.
                        this.txtPPCPassword.ReadOnly = true;

                        // Runs after the new values are written, so ClassPPC checks the password
                        // that was just saved; the result only changes the wording of the message.
                        if (ClassPPC.CheckAdminPassword())
                        {
                            MessageBox.Show("Information updated.", "Environment", MessageBoxButtons.OK);
                        }
                        else
                        {
                            MessageBox.Show("Information updated." + Environment.NewLine + "However, PAYware admin passwod is not correct.", "Environment", MessageBoxButtons.OK);
                        }
                    }
                }
                catch(Exception ex)
                {
                    MessageBox.Show(ex.Message, "Environment Manager", MessageBoxButtons.OK);
                }
            }
            else
            {
                MessageBox.Show("Required field not set.", "Environment Manager", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Empties the three PAYwarePC boxes and locks the password box; nothing is saved until
        /// Apply is pressed.
        /// </summary>
        private void btnPPCClear_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            this.txtPPCPassword.Clear();
            this.txtPPCPassword.ReadOnly = true;
            this.txtPPCEndPoint.Clear();
            this.txtPPCPort.Clear();
        }

        /// <summary>
        /// Puts the default port in the box and locks the password box; the value is saved only on
        /// Apply.
        /// </summary>
        private void btnPPCDefault_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.txtPPCPort.Text = "31405";
            this.txtPPCPassword.ReadOnly = true;
        }

        /// <summary>
        /// Unlocks the password box for editing only after the user confirms the warning, and only
        /// when the database location does not contain the marker string.
        /// </summary>
        private void btnChangePass_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (!Program.DB_LOCATION.Contains("vendorhost.example;database=galnotia"))
            {
                DialogResult dr = MessageBox.Show("MiviTia will change pos password to access PAYwarePC as Ammin."
                    + "This will NOT change PAYwarePC's admin password. "
                    + "MiviTia is designed to change password automatically on password exp., "
                    + "and there is no need to change Admin password manually." + System.Environment.NewLine
                    + "If you are not sure what you are doing, call MiviTia help." + Environment.NewLine
                    + "OK -> To change Admin password" + Environment.NewLine
                    + "Cancel -> To cancel", "Environment Manager", MessageBoxButtons.OKCancel, MessageBoxIcon.Hand);

                if (dr == DialogResult.OK)
                {
                    this.txtPPCPassword.ReadOnly = false;
                }
                else
                {
                    this.txtPPCPassword.ReadOnly = true;
                }
            }
            else
            {


                MessageBox.Show("Please purchase license.", "Change Password", MessageBoxButtons.OK);
            }
        }

        private void btnPPCClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }
        #endregion

        #region About
        /// <summary>
        /// Rebuilds the About tab each time it is shown, so the company name, address and licence
        /// count reflect the latest saved config.
        /// </summary>
        private void InitializeTabPageAbout()
        {
            ShowApplicationInfo();
            ShowCopyright();

            CreateListViewAbout();
        }

        private void ShowApplicationInfo()
        {
            this.labelAboutApplication.Text = "MiviTia " + Program.VERSION + Environment.NewLine + "© 2010 Sample Vendor Co." + Environment.NewLine + "All rights reserved.";
        }

        private void ShowCopyright()
        {
            this.labelAboutCopyRight.Text = "This program is protected by copyright law. Unauthorized reproduction or distrubution "
                + Environment.NewLine + "of this program or any portion of this program will be prosecuted.";
        }

        /// <summary>
        /// Fills a fixed five row name and value list; rows 2 to 4 read config at display time.
        /// </summary>
        private void CreateListViewAbout()
        {
            this.listViewAbout.Items.Clear();

            this.listViewAbout.View = View.Details;
            this.listViewAbout.LabelEdit = false;
            this.listViewAbout.AllowColumnReorder = false;
            this.listViewAbout.FullRowSelect = true;
            this.listViewAbout.GridLines = true;
            this.listViewAbout.MultiSelect = false;
            
            // A local array, separate from the items field used by the Station tab.
            ListViewItem[] items = new ListViewItem[5];

            items[0] = new ListViewItem("Application Name");
            items[0].SubItems.Add("MiviTia");

            items[1] = new ListViewItem("Software Version");
            items[1].SubItems.Add(Program.VERSION);

            items[2] = new ListViewItem("Licensed Entity");
            items[2].SubItems.Add(DBClass.getConfig("COMPANY_NAME"));

            items[3] = new ListViewItem("Licensed Location");
            items[3].SubItems.Add(DBClass.getConfig("ADDRESS"));

            items[4] = new ListViewItem("Total Licenses");
            items[4].SubItems.Add(DBClass.getConfig("NUMBER_OF_LICENSES"));

            for (int i = 0; i < items.Length; i++)
            {
                listViewAbout.Items.Add(items[i]);
            }
        }

        private void btnAboutHelp_Click(object sender, EventArgs e)
        {
            try
            {
                // Opens the help page with the system's default handler for the file; a missing
                // file or handler shows the message instead.
                System.Diagnostics.Process.Start("C:\\GALNOTIA\\Help\\index.htm");
            }
            catch
            {
                MessageBox.Show("Help file is not available.", "Help", MessageBoxButtons.OK);
            }
        }

        private void btnAboutUpdate_Click(object sender, EventArgs e)
        {
            try
            {
                System.Diagnostics.Process.Start("http://www.vendorhost.example/VersionGALNOTIA.aspx?myVersion=" + Program.VERSION);
            }
            catch
            {
                MessageBox.Show("Update page not available.", "Update", MessageBoxButtons.OK);
            }
        }

        private void btnAboutSysInfo_Click(object sender, EventArgs e)
        {
            // This call has no catch, so a failure to start the tool raises an exception to the
            // caller.
            System.Diagnostics.Process.Start("msinfo32.exe");
        }

        private void btnAboutClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        #endregion

        /// <summary>
        /// Child forms opened from here are disposed after their dialog closes, because ShowDialog
        /// does not dispose the form itself.
        /// </summary>
        private void btnFuelAccount_Click(object sender, EventArgs e)
        {
            FormFuelAccountSetup frm = new FormFuelAccountSetup();
            frm.ShowDialog();
            frm.Dispose();
        }

        /// <summary>
        /// Resets the count cut box to 0 whenever its text fails ClassUtility.IsNumber; setting
        /// Text raises this event again, so the reset depends on "0" passing that check.
        /// </summary>
        private void txtCountCut_TextChanged(object sender, EventArgs e)
        {
            if (!ClassUtility.IsNumber(txtCountCut.Text))
            {
                txtCountCut.Text = "0";
            }
        }

        private void btnGeneralMessage_Click(object sender, EventArgs e)
        {
            FormMessageManager frm = new FormMessageManager();
            frm.ShowDialog();
            frm.Dispose();
        }

        private void btnGeneralFuelPrice_Click(object sender, EventArgs e)
        {
            FormFuelPrice frm = new FormFuelPrice("Manager");
            frm.ShowDialog();
            frm.Dispose();
        }

        /// <summary>
        /// Tests the host typed in the station location box through FormSignOff.SetDbLocation; the
        /// false argument is passed as given and the result only chooses which message is shown.
        /// </summary>
        private void btnDBTest_Click(object sender, EventArgs e)
        {
            if (FormSignOff.SetDbLocation(false, txtDbStationLocation.Text))
            {
                MessageBox.Show("Valid location.", "Connection Test", MessageBoxButtons.OK);
            }
            else
            {
               MessageBox.Show("Invalid location.", "Connection Test", MessageBoxButtons.OK); 
            }
        }

        private void btnTransfer_Click(object sender, EventArgs e)
        {
            FormDataTransfer frm = new FormDataTransfer();
            frm.ShowDialog();
            frm.Dispose();
        }

        /// <summary>
        /// Toggles the PAYwarePC password between masked and plain text; a PasswordChar of '\0'
        /// shows the text as typed. The button caption is both the state and the label, so its text
        /// must keep the word Show while the password is hidden.
        /// </summary>
        private void btnShowPassword_Click(object sender, EventArgs e)
        {
            if (!Program.DB_LOCATION.Contains("vendorhost.example;database=galnotia"))
            {
                if (btnShowPassword.Text.Contains("Show"))
                {
                    txtPPCPassword.PasswordChar = '\0';
                    btnShowPassword.Text = "Hide Password";
                }
                else
                {
                    txtPPCPassword.PasswordChar = '*';
                    btnShowPassword.Text = "Show Password";
                }
                
            }
            else
            {
                MessageBox.Show("Please purchase license.", "Password", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Writes the enable flag straight to config with no Apply step, re-enables the password
        /// and apply buttons, then reloads the tab from config.
        /// </summary>
        private void btnEnablePPC_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (!Program.DB_LOCATION.Contains("vendorhost.example;database=galnotia"))
            {
                DBClass.setConfig("ENABLE_PPC", "'true'");
                this.btnChangePass.Enabled = true;
                this.btnPPCApply.Enabled = true;
                InitializeTabPagePaywarePC();
            }
            else
            {
                MessageBox.Show("Please purchase license.", "Enable PPC", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Writes the disable flag straight to config and disables the password and apply buttons,
        /// without any marker check or confirmation.
        /// </summary>
        private void btnDisablePPC_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            DBClass.setConfig("ENABLE_PPC", "'false'");
            this.btnChangePass.Enabled = false;
            this.btnPPCApply.Enabled = false;
            MessageBox.Show("PayWarePC disabled.", "Environment Manager", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Asks for confirmation, then runs ClassPPC.ForceSettle on the UI thread; the form is
        /// disabled and shows a wait cursor until the call returns, and both are restored whether
        /// it succeeds or fails.
        /// </summary>
        private void btnForceSettle_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (!Program.DB_LOCATION.Contains("vendorhost.example;database=galnotia"))
            {
                DialogResult dr = MessageBox.Show("System will settle all stations' transactions starting from one month before today. " + 
                    "This action is not required most time. Perform this only if there is any missing transactions which are not settled on processing company. You may contact" +
                    " your processing company for missing transactions. Settlement fee may apply to extra settlement. MiviTia is not able to print past settlement report." + 
                    Environment.NewLine + Environment.NewLine + "Click OK to settle.", "Force Settle", MessageBoxButtons.OKCancel);

                if (dr.Equals(DialogResult.OK))
                {
                    // Disabling the form blocks other clicks while settlement runs; if ForceSettle
                    // throws, these two lines are not undone.
                    this.Enabled = false;
                    this.Cursor = Cursors.WaitCursor;

                    if (ClassPPC.ForceSettle())
                    {
                        MessageBox.Show("Force settle successful.", "Force Settle", MessageBoxButtons.OK);
                    }
                    else
                    {
                        MessageBox.Show("Force settle failed.", "Force Settle", MessageBoxButtons.OK);
                    }
                    this.Enabled = true;
                    this.Cursor = Cursors.Default;
                }
            }
            else
            {
                MessageBox.Show("Please purchase license.", "Force Settle", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Plays the default sound, then opens the gift card form modally and disposes it when it
        /// closes.
        /// </summary>
        private void btnGiftCard_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormGiftCard frm = new FormGiftCard();
            frm.ShowDialog();
            frm.Dispose();
        }
    }
}

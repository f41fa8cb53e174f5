/*
 * Prints plain text on the default printer by streaming lines from a file into PrintDocument
 * pages, using one static reader shared by every print path. Callers first set state with
 * InitForReport (title, ListView, small font) or InitForMenu (one text line, larger font). The
 * PrintReport methods then write a buffer file, either the ListView as fixed-width columns or the
 * menu line, open it in myReader, and hand off to PrintPage, which prints and deletes the buffer.
 * PrintFile reads a caller-named file directly. In every path pd_PrintPage pulls lines from
 * myReader, so the reader must be open before Print runs.
 */
using System;
using System.IO;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Printing;

namespace VELMERIX
{
    static class ClassReportPrinter
    {
        /// <summary>
        /// Rebuilt by each print entry point, with pd_PrintPage attached as its page handler.
        /// </summary>
        private static PrintDocument pd;
        private static PrintPreviewDialog ppd;
        /// <summary>
        /// Source of the columnar reports; set by InitForReport and read by PrintReport_10 and
        /// PrintReport_15, so it must be set before either is called.
        /// </summary>
        private static ListView listView;
        /// <summary>
        /// Row and column counts copied from listView when a buffer is built; the 15-column variant
        /// caps numCol at 15.
        /// </summary>
        private static int numRow = 0;
        private static int numCol = 0;
        /// <summary>
        /// Shared text slot: it holds the menu line from InitForMenu, each row while a buffer is
        /// written, and the last line read while a page prints, so every print path overwrites it.
        /// </summary>
        private static string line = null;
        /// <summary>
        /// Replaced by each Init method and by PrintFile; pd_PrintPage measures line height with
        /// it.
        /// </summary>
        private static Font PRINT_FONT;
        private static string title;
        /// <summary>
        /// Open for one print job; pd_PrintPage reads from it, and whichever method started the job
        /// closes it.
        /// </summary>
        private static StreamReader myReader;
        private static StreamWriter myWriter;
        /// <summary>
        /// Buffer path set by both Init methods; the buffer builders delete and recreate it, and
        /// PrintPage deletes it after printing.
        /// </summary>
        private static string fileName;

        /// <summary>
        /// Points a scratch PrinterSettings at each installed printer until one reports itself as
        /// default; returns an empty string when none does.
        /// </summary>
        private static string GetDefaultPrinter()
        {
            PrinterSettings settings = new PrinterSettings();

            foreach (string printer in PrinterSettings.InstalledPrinters)
            {
                settings.PrinterName = printer;

                if (settings.IsDefaultPrinter)
                    return printer;
            }

            return string.Empty;
        }

        /// <summary>
        /// Prepares a ListView report with a 6.85-point font, smaller than the menu's 8.75; call
        /// before PrintReport_10 or PrintReport_15, which read listView, title and fileName.
        /// </summary>
        public static void InitForReport(string Title, ListView ListView)
        {
            title = Title;
            listView = ListView;


            PRINT_FONT = new Font("Lucida Console", (float)6.85, FontStyle.Regular, GraphicsUnit.Point);

            fileName = "c:\\GALNOTIA\\Data\\ReportBuffer.dat";
        }

        /// <summary>
        /// Stores the single text to print; PrintReport_Menu writes it to the buffer, so this must
        /// be called first.
        /// </summary>
        public static void InitForMenu(string printLine)
        {

            PRINT_FONT = new Font("Lucida Console", (float)8.75, FontStyle.Regular, GraphicsUnit.Point);

            fileName = "c:\\GALNOTIA\\Data\\ReportBuffer.dat";

            line = printLine;
        }

        /// <summary>
        /// Prints an existing text file as it stands, without the buffer, so the file is neither
        /// rewritten nor deleted. Print raises PrintPage once per page, and each call reads on from
        /// myReader until HasMorePages is false.
        /// </summary>
        public static void PrintFile(string FileName, bool landscape, float fontSize)
        {
            PRINT_FONT = new Font("Lucida Console", (float)fontSize, FontStyle.Regular, GraphicsUnit.Point);

            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = landscape;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            try
            {
                try
                {
                    myReader = new StreamReader(FileName);

                    pd.Print();
                }
                finally
                {
                    if (myReader != null)
                    {
                        myReader.Close();
                    }
                }
            }
            catch (Exception ex)
            {
                if (myReader != null)
                {
                    myReader.Close();
                }

                // Failures to open the file or to print are shown to the user rather than thrown.
                MessageBox.Show(ex.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Prints the single line stored by InitForMenu in portrait orientation.
        /// </summary>
        public static void PrintReport_Menu()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = false;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            try
            {
                // Copy the report data to the data buffer
                if (File.Exists(fileName))
                {
                    File.Delete(fileName);
                }

                myWriter = new StreamWriter(fileName);

                myWriter.WriteLine(line);

                // Closing the writer flushes the text and releases the file so the reader below
                // can open it.
                myWriter.Close();

                // Open the newly created data buffer as input so we can read it into
                // the printer
                myReader = new StreamReader(fileName);

                // PrintPage closes the reader and deletes the buffer whether or not printing
                // succeeds.
                PrintPage();
            }
            catch (Exception ex)
            {
                if (myWriter != null)
                {
                    myWriter.Close();
                }

                if (myReader != null)
                {
                    myReader.Close();
                }

                MessageBox.Show(ex.Message, "Print Menu", MessageBoxButtons.OK);
            }
        }


        /// <summary>
        /// Builds the 18-character-column buffer from listView, then prints it through PrintPage.
        /// </summary>
        public static void PrintReport_10()
        {
            SetPrintDocument_10();
            PrintPage();
        }

        /// <summary>
        /// Same flow with 12-character columns and at most 15 columns.
        /// </summary>
        public static void PrintReport_15()
        {
            SetPrintDocument_15();
            PrintPage();
        }

        private static void SetPrintDocument_10()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = true;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            // Every column is written here; only the 15-column variant caps numCol.
            numRow = listView.Items.Count;
            numCol = listView.Columns.Count;

            // Copy the report data to the data buffer
            try
            {
                if (File.Exists(fileName))
                {
                    File.Delete(fileName);
                }

                myWriter = new StreamWriter(fileName);

                // The "f" format gives the long date with a short time; the WriteLine of
                // Environment.NewLine that follows yields two blank lines, since WriteLine adds
                // its own break.
                line = title + " - " + DateTime.Now.ToString("f");

                myWriter.WriteLine(line);
                myWriter.WriteLine(Environment.NewLine);

                // Setup the header line for the report
                line = null;
                // Each column becomes exactly 18 characters: text over 17 is cut to 17 and padded
                // by one space, so adjacent cells never touch. A 23-character header keeps its
                // first 17 characters plus one space, while "Net" becomes 15 spaces followed by
                // "Net".
                for (int i = 0; i < numCol; i++)
                {
                    if (i == 0)  // left align the first column
                    {
                        if (listView.Columns[i].Text.Length > 17)
                        {
                            line = listView.Columns[i].Text.Remove(17).PadRight(18);
                        }
                        else
                        {
                            line = listView.Columns[i].Text.PadRight(18);
                        }
                    }
                    else  // right align all the columns other than the first
                    {
                        if (listView.Columns[i].Text.Length > 17)
                        {
                            line = line + listView.Columns[i].Text.Remove(17).PadLeft(18);
                        }
                        else
                        {
                            line = line + listView.Columns[i].Text.PadLeft(18);
                        }
                    }
                }
                myWriter.WriteLine(line);

                // Copy the report data to the buffer
                for (int k = 0; k < numRow; k++)
                {
                    line = null;
                    for (int j = 0; j < numCol; j++)
                    {
                        if (j == 0)  // left justify the first column
                        {
                            // Items[k].Text is the same text as SubItems[0], so the length test
                            // and the padded value refer to one cell.
                            if (listView.Items[k].Text.Length > 17)
                            {
                                line = listView.Items[k].Text.Remove(17).PadRight(18);
                            }
                            else
                            {
                                line = listView.Items[k].SubItems[j].Text.PadRight(18);
                            }
                        }
                        else  //right justify the rest of the columns
                        {
                            // Rows with fewer cells than columns add only the cells they have,
                            // leaving that line shorter than the header.
                            if (listView.Items[k].SubItems.Count > j)
                            {
                                line = line + listView.Items[k].SubItems[j].Text.PadLeft(18);
                            }
                        }
                    }
                    myWriter.WriteLine(line);
                }
                // Closing flushes the buffer before it is reopened for reading below.
                myWriter.Close();

                // Open the newly created data buffer as input so we can read it into
                // the printer
                myReader = new StreamReader(fileName);
            }
            catch (Exception ex)
            {
                // Any file error closes both streams so the buffer file is not left held open, and
                // the error is shown instead of thrown.
                if (myWriter != null)
                {
                    myWriter.Close();
                }

                if (myReader != null)
                {
                    myReader.Close();
                }

                MessageBox.Show(ex.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        private static void SetPrintDocument_15()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = true;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            numRow = listView.Items.Count;
            numCol = listView.Columns.Count;
            // Capping at 15 columns bounds a row to 180 characters (15 × 12).
            if (numCol > 15)
            {
                numCol = 15;
            }

            // Copy the report data to the data buffer
            try
            {
                if (File.Exists(fileName))
                {
                    File.Delete(fileName);
                }

                myWriter = new StreamWriter(fileName);

                // This title uses a single space instead of " - " before the timestamp.
                line = title + " " + DateTime.Now.ToString("f");

                myWriter.WriteLine(line);
                myWriter.WriteLine(Environment.NewLine);

                // Setup the header line for the report
                line = null;
                // Same layout as the 10-column report but 12 characters wide: text over 11 is cut
                // to 11 plus one space, so "Hours Worked" (12 characters) prints as " Hours Worke"
                // in a right-aligned column.
                for (int i = 0; i < numCol; i++)
                {
                    if (i == 0)  // left align the first column
                    {
                        if (listView.Columns[i].Text.Length > 11)
                        {
                            line = listView.Columns[i].Text.Remove(11).PadRight(12);
                        }
                        else
                        {
                            line = listView.Columns[i].Text.PadRight(12);
                        }
                    }
                    else  // right align all the columns other than the first
                    {
                        if (listView.Columns[i].Text.Length > 11)
                        {
                            line = line + listView.Columns[i].Text.Remove(11).PadLeft(12);
                        }
                        else
                        {
                            line = line + listView.Columns[i].Text.PadLeft(12);
                        }
                    }
                }
                myWriter.WriteLine(line);

                // Copy the report data to the buffer
                for (int k = 0; k < numRow; k++)
                {
                    line = null;
                    for (int j = 0; j < numCol; j++)
                    {
                        if (j == 0)  // left justify the first column
                        {
                            if (listView.Items[k].Text.Length > 11)
                            {
                                line = listView.Items[k].Text.Remove(11).PadRight(12);
                            }
                            else
                            {
                                line = listView.Items[k].SubItems[j].Text.PadRight(12);
                            }
                        }
                        else  //right justify the rest of the columns
                        {
                            if (listView.Items[k].SubItems.Count > j)
                            {
                                line = line + listView.Items[k].SubItems[j].Text.PadLeft(12);
                            }
                        }
                    }
                    myWriter.WriteLine(line);
                }
                myWriter.Close();

                // Open the newly created data buffer as input so we can read it into
                // the printer
                myReader = new StreamReader(fileName);
            }
            catch (Exception ex)
            {
                if (myWriter != null)
                {
                    myWriter.Close();
                }

                if (myReader != null)
                {
                    myReader.Close();
                }

                MessageBox.Show(ex.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Runs the print job on the already-open reader; the finally closes the reader before
        /// deleting the buffer, because the file must be released before File.Delete can remove it.
        /// </summary>
        private static void PrintPage()
        {
            try
            {
                try
                {
                    pd.Print();
                }
                finally
                {
                    myReader.Close();

                    // Delete the report buffer
                    if (File.Exists(fileName))
                    {
                        File.Delete(fileName);
                    }
                }
            }
            catch (Exception ex)
            {
                if (myReader != null)
                {
                    myReader.Close();
                }

                MessageBox.Show(ex.Message, "Print Report", MessageBoxButtons.OK);
            }

        }

        private static void ShowPrintPreviewDialog()
        {
            ppd = new PrintPreviewDialog();
            ppd.Document = pd;
            ppd.PrintPreviewControl.Zoom = 1;

            try
            {
                try
                {
                    ppd.ShowDialog();
                }
                finally
                {
                    myReader.Close();

                    // Delete the report buffer
                    if (File.Exists(fileName))
                    {
                        File.Delete(fileName);
                    }
                }
            }
            catch (Exception ex)
            {
                if (myReader != null)
                {
                    myReader.Close();
                }

                MessageBox.Show(ex.Message, "Print Report", MessageBoxButtons.OK);
            }

        }

        /// <summary>
        /// Draws one page per call from myReader; state carries across calls only through the
        /// reader's position and the static line field.
        /// </summary>
        private static void pd_PrintPage(object sender, PrintPageEventArgs e)
        {
		    float linesPerPage = 0;
		    float yPos = 0;
		    float leftMargin = 10;
		    float topMargin = 30;

		    int count = 0;

		    e.Graphics.PageUnit = GraphicsUnit.Point;
		    linesPerPage = e.MarginBounds.Height / (PRINT_FONT.GetHeight(e.Graphics) + 4);

		    // count is tested first, so once the page is full the condition short-circuits and no
		    // line is read and lost at the page break.
		    while (count < linesPerPage && ((line = myReader.ReadLine()) != null))
		    {
		        // Lines sit exactly one font height apart, below a fixed 30-point top offset and
		        // 10 points from the left, since the page unit is points.
		        yPos = topMargin + (count * PRINT_FONT.GetHeight(e.Graphics));
		        e.Graphics.DrawString(line, PRINT_FONT, Brushes.Black, leftMargin, yPos, new StringFormat());

		        count++;
		    }
		
		    // line still holds the last text read when the loop stopped on a full page, so another
		    // page is requested; it is null only after ReadLine reached the end of the file.
		    if (line != null)
		    {
		        e.HasMorePages = true;
		    }
		    else
		    {
		        e.HasMorePages = false;
		    }
        }
    }
}

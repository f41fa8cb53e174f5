/*
 * Prints plain text on the default printer: rows built from a ListView, a single stored line, or
 * an existing file. The Init methods set shared static fields (font, buffer path, title, list,
 * line). A PrintReport method then writes the text to the buffer file, closes it, opens myReader
 * on it and calls pd.Print. The pd_PrintPage handler pulls lines from that reader page by page,
 * and afterwards the reader is closed and the buffer deleted. InitForReport must run before
 * PrintReport_10 or PrintReport_15, and InitForMenu before PrintReport_Menu, because those methods
 * read listView, title and line.
 */
using System;
using System.Windows.Forms;
using System.ServiceProcess;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Security;
using System.Security.Principal;

namespace GALNOTIA
{
    static class ClassReportPrinter
    {
        /// <summary>
        /// Row and column counts taken from listView when the buffer is built; SetPrintDocument_15
        /// caps the column count at 15.
        /// </summary>
        private static int numRow = 0;
        private static int numCol = 0;
        /// <summary>
        /// Holds the text being assembled, the menu text from InitForMenu, and the last line read
        /// by pd_PrintPage. Whether it is null after reading decides whether another page is
        /// requested.
        /// </summary>
        private static string line = null;

        /// <summary>
        /// Recreated by every print method with a fresh PrintPage handler, so handlers never pile
        /// up on one document.
        /// </summary>
        private static PrintDocument pd;
        private static PrintPreviewDialog ppd;

        private static ListView listView;
        private static Font PRINT_FONT;
        private static string title;
        /// <summary>
        /// Shared by all pages of one job, so each PrintPage call continues reading where the
        /// previous page stopped. It must be open before pd.Print runs.
        /// </summary>
        private static StreamReader myReader;
        private static StreamWriter myWriter;
        private static string fileName;

        //1. Get default printer
        private static string GetDefaultPrinter()
        {
            string functionReturnValue = null;

            PrinterSettings pset = new PrinterSettings();
            foreach (string sPrinterName in PrinterSettings.InstalledPrinters)
            {
                pset.PrinterName = sPrinterName;
                if (pset.IsDefaultPrinter)
                {
                    functionReturnValue = sPrinterName;
                    return functionReturnValue;
                }
            }

            return string.Empty;
        }

        //2. For Report
        public static void InitForReport(string Title, ListView ListView)
        {
            title = Title;
            listView = ListView;
            // Report text uses a smaller monospaced font (6.85pt) than the menu (8.75pt). The
            // padded columns only line up because every character has the same width.
            PRINT_FONT = new Font("Lucida Console", 6.85F, FontStyle.Regular, GraphicsUnit.Point);
            fileName = "c:\\GALNOTIA\\Data\\ReportBuffer.dat";

        }

        //3. for  menu
        public static void InitForMenu(string printLine)
        {
            PRINT_FONT = new Font("Lucida Console", 8.75F, FontStyle.Regular, GraphicsUnit.Point);
            fileName = "c:\\GALNOTIA\\Data\\ReportBuffer.dat";
            line = printLine;
        }

        //4. Print Menu
        public static void PrintReport_Menu()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = false;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            try
            {
                if (File.Exists(fileName))
                {
                    File.Delete(fileName);
                }

                myWriter = new StreamWriter(fileName);
                myWriter.WriteLine(line);
                // The writer is closed before the reader opens, so the buffered text is flushed to
                // disk and the reader sees the whole file.
                myWriter.Close();

                myReader = new StreamReader(fileName);
                PrintPage();
            }
            catch (Exception e)
            {
                // On failure, whichever stream was opened is closed and the error is shown.
                // PrintPage is not reached.
                if (myWriter != null)
                {
                    myWriter.Close();
                }
                if (myReader != null)
                {
                    myReader.Close();
                }
                MessageBox.Show(e.Message, "Print Menu", MessageBoxButtons.OK);
            }
        }

        //5. PrintReport 10
        public static void PrintReport_10()
        {
            // Builds the 18-character-column buffer and opens myReader on it, then prints and
            // deletes it.
            SetPrintDocument_10();
            PrintPage();
        }

        //6. PrintReport 15
        public static void PrintReport_15()
        {
            SetPrintDocument_15();
            PrintPage();
        }

        //7. SetPrintDocument
        private static void SetPrintDocument_10()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = true;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            numRow = listView.Items.Count;
            numCol = listView.Columns.Count;

            try
            {
                if (File.Exists(fileName))
                {
                    File.Delete(fileName);
                }

                myWriter = new StreamWriter(fileName);
                line = title + " - " + DateTime.Now.ToString("f");
                myWriter.WriteLine(line);
                // WriteLine on a newline string writes two line breaks, which yields two empty
                // lines in the buffer.
                myWriter.WriteLine(Environment.NewLine);

                // With zero columns, line stays null and WriteLine writes an empty line.
                line = null;

                int j;
                for (j = 0; j < numCol; j++)
                {
                    if (j == 0)
                    {
                        if (listView.Columns[j].Text.Length > 17)
                        {
                            line = listView.Columns[j].Text.Remove(17).PadRight(18);
                        }
                        else
                        {
                            line = listView.Columns[j].Text.PadRight(18);
                        }
                    }
                    else
                    {
                        if (listView.Columns[j].Text.Length > 17)
                        {
                            line = line + listView.Columns[j].Text.Remove(17).PadLeft(18);
                        }
                        else
                        {
                            line = line + listView.Columns[j].Text.PadLeft(18);
                        }
                    }
                }
                myWriter.WriteLine(line);

                int i;
                for (i = 0; i < numRow; i++)
                {
                    line = null;
                    for (j = 0; j < numCol; j++)
                    {
                        if (j == 0)
                        {
                            // The first cell uses the item's own Text, which is the same text as
                            // SubItems[0]. It is cut to 17 characters when longer.
                            if (listView.Items[i].Text.Length > 17)
                            {
                                line = listView.Items[i].Text.Remove(17).PadRight(18);
                            }
                            else
                            {
                                line = listView.Items[i].SubItems[j].Text.PadRight(18);
                            }
                        }
                        else
                        {
                            // Items print only the cells they have.
                            if (listView.Items[i].SubItems.Count > j)
                            {
                                // Example: with 5 columns and an item that has 3 cells, the row
                                // stops at 54 characters (3 × 18) instead of indexing past the
                                // item's cells.
                                line = line + listView.Items[i].SubItems[j].Text.PadLeft(18);
                            }
                        }
                    }
                    myWriter.WriteLine(line);
                }
                myWriter.Close();
                // The reader opened here stays open for pd_PrintPage. PrintPage closes it and
                // deletes the file.
                myReader = new StreamReader(fileName);
            }
            catch (Exception e)
            {
                if (myWriter != null)
                {
                    myWriter.Close();
                }
                if (myReader != null)
                {
                    myReader.Close();
                }
                MessageBox.Show(e.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        //8. SetPrintDocument
        private static void SetPrintDocument_15()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = true;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            numRow = listView.Items.Count;
            numCol = listView.Columns.Count;
            // Columns past the fifteenth are dropped from both the header and the rows.
            if (numCol > 15)
            {
                numCol = 15;
            }

            try
            {
                if (File.Exists(fileName))
                {
                    File.Delete(fileName);
                }

                myWriter = new StreamWriter(fileName);
                line = title + " " + DateTime.Now.ToString("f");
                myWriter.WriteLine(line);
                myWriter.WriteLine(Environment.NewLine);

                line = null;

                int j;
                for (j = 0; j < numCol; j++)
                {
                    if (j == 0)
                    {
                        if (listView.Columns[j].Text.Length > 11)
                        {
                            line = listView.Columns[j].Text.Remove(11).PadRight(12);
                        }
                        else
                        {
                            line = listView.Columns[j].Text.PadRight(12);
                        }
                    }
                    else
                    {
                        if (listView.Columns[j].Text.Length > 11)
                        {
                            line = line + listView.Columns[j].Text.Remove(11).PadLeft(12);
                        }
                        else
                        {
                            line = line + listView.Columns[j].Text.PadLeft(12);
                        }
                    }
                }
                myWriter.WriteLine(line);

                int i;
                for (i = 0; i < numRow; i++)
                {
                    line = null;
                    for (j = 0; j < numCol; j++)
                    {
                        if (j == 0)
                        {
                            if (listView.Items[i].Text.Length > 11)
                            {
                                line = listView.Items[i].Text.Remove(11).PadRight(12);
                            }
                            else
                            {
                                line = listView.Items[i].SubItems[j].Text.PadRight(12);
                            }
                        }
                        else
                        {
                            if (listView.Items[i].SubItems.Count > j)
                            {
                                line = line + listView.Items[i].SubItems[j].Text.PadLeft(12);
                            }
                        }
                    }
                    myWriter.WriteLine(line);
                }
                myWriter.Close();
                myReader = new StreamReader(fileName);
            }
            catch (Exception e)
            {
                if (myWriter != null)
                {
                    myWriter.Close();
                }
                if (myReader != null)
                {
                    myReader.Close();
                }
                MessageBox.Show(e.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        //9. Print Page
        private static void PrintPage()
        {
            // pd.Print raises PrintPage repeatedly until HasMorePages is false. The finally block
            // closes the reader and deletes the buffer whether printing succeeds or throws; the
            // outer catch reports the error.
            try
            {
                try
                {
                    pd.Print();
                }
                finally
                {
                    myReader.Close();
                    if (File.Exists(fileName))
                    {
                        File.Delete(fileName);
                    }
                }
            }
            catch (Exception e)
            {
                if (myReader != null)
                {
                    myReader.Close();
                }
                MessageBox.Show(e.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        //10. PrintFile
        public static void PrintFile(string FileName, bool landscape, float fontSize)
        {
            // Prints an existing file directly rather than through the buffer. The caller chooses
            // orientation and font size, and the file is not deleted afterwards.
            PRINT_FONT = new Font("Lucida Console", fontSize, FontStyle.Regular, GraphicsUnit.Point);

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
                    // The reader is closed after printing, even when Print throws.
                    myReader.Close();
                }
            }
            catch (Exception e)
            {
                if (myReader != null)
                {
                    myReader.Close();
                }
                MessageBox.Show(e.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        //11. Show PrintPreview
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
                    if (File.Exists(fileName))
                    {
                        File.Delete(fileName);
                    }
                }
            }
            catch (Exception e)
            {
                if (myReader != null)
                {
                    myReader.Close();
                }
                MessageBox.Show(e.Message, "Print Report", MessageBoxButtons.OK);
            }
        }

        //12. Print page event
        private static void pd_PrintPage(System.Object sender, System.Drawing.Printing.PrintPageEventArgs e)
        {
            int i = 0;

            float linesPerPage = 0;
            float yPosition = 0;
            float topMargin = 30;
            // Top margin
            float leftMargin = 10;
            // Left margin

            // Calculate the number of lines per page.
            e.Graphics.PageUnit = GraphicsUnit.Point;
            // PageUnit is set to Point just above, so GetHeight and the drawing coordinates are in
            // points.
            linesPerPage = e.MarginBounds.Height / (PRINT_FONT.GetHeight(e.Graphics) + 4);

            // Print each line of the file.
            while (i < linesPerPage && (line = myReader.ReadLine()) != null)
            {
                // The loop checks the count before calling ReadLine, so a full page stops without
                // consuming a line that would otherwise be lost.
                yPosition = topMargin + (i * PRINT_FONT.GetHeight(e.Graphics));
                e.Graphics.DrawString(line, PRINT_FONT, Brushes.Black, leftMargin, yPosition, new StringFormat());

                i = i + 1;
            }

            // If more lines exist, print another page.
            if (line != null)
            {
                // line is null only when ReadLine reached end of file. If the page filled first,
                // line still holds the last drawn text, so another page is requested.
                e.HasMorePages = true;
            }
            else
            {
                e.HasMorePages = false;
            }
        }

    }
}

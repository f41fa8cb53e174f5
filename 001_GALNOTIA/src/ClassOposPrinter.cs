/*
 * Drives one UnifiedPOS receipt printer for the point-of-sale program. It opens and claims the
 * device, then prints receipts, coupons, barcode labels, count forms and shift, day, settlement,
 * scratch and item reports, building each from DBClass queries. Every public print method first
 * checks that the printer object exists, is enabled and has a receipt station, then wraps its
 * output in a transaction print so the station gets it as one job. State lives in static fields
 * shared by all methods, so each call overwrites scratch strings and report totals. The shift and
 * day reports leave their totals in those fields and then call SendReportMail, which reads them to
 * build the mailed summary.
 */
namespace GALNOTIA
{
    using System;
    using System.Data;
    using System.Windows.Forms;
    using Microsoft.PointOfService;
    using System.Net;
    using System.Net.Mail;
    using System.Net.Security;
    using FormStart = GALNOTIA.FormSignOff;

    /// <summary>
    /// Static holder for the printer and every print routine; Initialize must succeed first,
    /// because until it does myPrinter stays null and each print method prints nothing.
    /// </summary>
    internal static class ClassOposPrinter
    {
        /// <summary>
        /// The one claimed device object. It is null until Initialize creates it, and every print
        /// method tests it before touching the device. After a failed Initialize it can be non-null
        /// but not enabled, which is why the methods also check DeviceEnabled.
        /// </summary>
        private static PosPrinter myPrinter = null;
        /// <summary>
        /// Logical device name handed to PosExplorer.GetDevice. It must match a printer configured
        /// for the point-of-service layer on this machine; otherwise creating the instance fails
        /// and Initialize ends in its catch with the "not available" message.
        /// </summary>
        private static string printerName = "localptr";
        private static PosExplorer posExplorer;
        private static DeviceInfo deviceInfo;
        /// <summary>
        /// Logo file name read from the LOGO_FILE configuration value; only the null test in
        /// Initialize depends on it directly.
        /// </summary>
        private static string logoFileName = null;
        /// <summary>
        /// Full path of the logo bitmap, built by joining a fixed folder with logoFileName; a null
        /// name simply adds nothing to the folder path.
        /// </summary>
        private static string logoPath;
        /// <summary>
        /// Becomes true once open, claim, enable and the line-width read all succeed, and false
        /// when any of them throws. Only Initialize sets it; it is public so callers can see the
        /// outcome.
        /// </summary>
        public static bool Initialized = false;
        /// <summary>
        /// Result sets and row arrays reused as scratch by several methods; each query replaces the
        /// previous content, so no value in them outlives the method that filled it.
        /// </summary>
        private static DataSet dsFoundRows = new DataSet();
        private static DataSet dsFoundDpmt = new DataSet();
        private static DataSet dsFoundTx = new DataSet();
        private static DataSet dsFoundPayment = new DataSet();
        private static DataTable dtFoundRows = new DataTable();
        private static DataTable dtFoundDpmt = new DataTable();
        private static DataTable dtFoundTx = new DataTable();
        private static DataTable dtFoundPayment = new DataTable();
        /// <summary>
        /// Row arrays produced by DataTable.Select() or DBClass.GetDataRows; report loops index
        /// their columns by position or by name.
        /// </summary>
        private static DataRow[] foundRows;
        private static DataRow[] foundDpmt;
        private static DataRow[] foundTx;
        private static DataRow[] foundPayment;
        /// <summary>
        /// Holds the SQL text of the query being built; every method rebuilds it before each
        /// DBClass call.
        /// </summary>
        private static string myString;
        /// <summary>
        /// True only after SetBitmap succeeded in Initialize. The receipt, credit-receipt and
        /// coupon printers send the print-bitmap-1 sequence only when it is set, so a missing logo
        /// never reaches the device.
        /// </summary>
        private static bool logoFileSet;
        /// <summary>
        /// Plays two parts: it caps how many widths GetRecLineChars copies from the device, and it
        /// is the divisor that gives the column count for double-wide lines. A 42-character station
        /// gives 42 / 2 = 21 columns when the double-wide sequence is in effect.
        /// </summary>
        private const int MAX_LINE_WIDTHS = 2;
        /// <summary>
        /// Up to two receipt line widths, in the order the device reports them in RecLineCharsList.
        /// The scratch and item reports switch the station to entry 1 for some lines and back to
        /// entry 0 afterwards.
        /// </summary>
        private static int[] RecLineChars = new int[MAX_LINE_WIDTHS];
        private static string printString = null;
        /// <summary>
        /// Number of valid entries in RecLineChars, from 0 to 2. Initialize and several print
        /// methods refresh it; the scratch and item reports only read the value left by Initialize
        /// or by an earlier print call.
        /// </summary>
        private static long lRecLineCharsCount;
        /// <summary>
        /// Working values for GetRecLineChars: lCount is the device list length after capping, and
        /// lRecLineChars is what the method returns.
        /// </summary>
        private static long lRecLineChars;
        private static long lCount;
        /// <summary>
        /// Print time captured once at the start of a report so the same text is used wherever the
        /// report shows it.
        /// </summary>
        private static string timeString = null;
        /// <summary>
        /// Left and right halves of a justified line, passed to MakePrintString.
        /// </summary>
        private static string LString = null;
        private static string RString = null;
        /// <summary>
        /// Padding state for MakePrintString: iSpaces is the number of spaces needed and tab is the
        /// padding string built from it.
        /// </summary>
        private static int iSpaces;
        private static string tab;
        /// <summary>
        /// Department number of the scratch-ticket department, looked up by name in
        /// PrintScratchReport.
        /// </summary>
        private static byte scratchDpmtNum;
        /// <summary>
        /// Per-row values for PrintScratchReport: CASECOUNT, PRICE, the derived first serial and
        /// lot figure; all are reset at the start of that method.
        /// </summary>
        private static decimal fullCount = 0, price = 0, serial_1 = 0, lots = 0;
        private static int count = 0;
        /// <summary>
        /// Static employee name set by PrintCoupon and by the shift and day reports. Methods that
        /// take an empName parameter shadow this field and never touch it.
        /// </summary>
        private static string empName;
        /// <summary>
        /// Report totals filled by PrintShiftReport or PrintDayReport and read afterwards by
        /// SendReportMail. They keep their last values between calls, so the mail reflects
        /// whichever report last assigned them.
        /// </summary>
        private static decimal startCash = 0, startCashNext = 0, saleTotal = 0, cashSale = 0, cashInDrawer = 0;
        private static decimal payOut = 0, voided = 0, refunded = 0, cashBack = 0, winning = 0, safeDrop = 0, fuelacct = 0;
        private static decimal batch = 0, batchVoid = 0, batchRefund = 0, atm = 0, CASH_ADDED = 0, CARD_TOTAL = 0, CK_TOTAL = 0, T1_TOTAL = 0, T2_TOTAL = 0, STORE_GIFT = 0, COUPON = 0;
        private static decimal total = 0, tax =0;
        /// <summary>
        /// Set when a payment row has type FUELACCT; PrintReceipt clears it first and uses it to
        /// decide whether a signature line is printed.
        /// </summary>
        private static bool isFuelAcct;
        /// <summary>
        /// Count of pack activations in the report window, from DBClass.GetCounter.
        /// </summary>
        private static int SCRATCH_ACTIVATION = 0;
        /// <summary>
        /// insideSale sums department totals for which DBClass.IsInside is true; dpmtSale is the
        /// current department's pre-tax total.
        /// </summary>
        private static decimal insideSale = 0, dpmtSale = 0;
        /// <summary>
        /// Holds each header or footer message read from tblRECEIPTLINE. The code calls Length on
        /// it, so DBClass.GetDataValue must return a string, not null, for those loops to finish.
        /// </summary>
        private static string receiptLine = null;

        /// <summary>
        /// Finds the device by logical name, opens, claims and enables it, sets letter quality and
        /// metric units, caches the supported line widths, then loads the optional logo. Any
        /// exception in these steps leaves Initialized false and shows a message box instead of
        /// throwing to the caller.
        /// </summary>
        public static void Initialize()
        {
            try
            {
                // PosExplorer lists the point-of-service devices installed on the machine and
                // creates service objects for them.
                posExplorer = new PosExplorer();
                deviceInfo = posExplorer.GetDevice(DeviceType.PosPrinter, printerName);
                myPrinter = (PosPrinter)posExplorer.CreateInstance(deviceInfo);
                // The standard device sequence: Open, then Claim for exclusive use waiting up to
                // 1000 ms, then set DeviceEnabled. Printing is possible only after all three, and
                // a claim held by another application makes Claim time out into the catch.
                myPrinter.Open();
                myPrinter.Claim(1000);
                myPrinter.DeviceEnabled = true;
                // Requests letter-quality printing on the receipt station.
                myPrinter.RecLetterQuality = true;
                myPrinter.MapMode = MapMode.Metric;
                // Caches the device's line widths so later methods can switch the receipt station
                // between them.
                lRecLineCharsCount = GetRecLineChars(ref RecLineChars);

                // Set before the logo step, so a missing or unreadable logo does not mark the
                // printer as failed.
                Initialized = true;
                logoFileName = DBClass.getConfig("LOGO_FILE");
                logoPath = "c:\\GALNOTIA\\Data\\Image\\Logo\\" + logoFileName;
                // The logo is registered only when a file name is configured and the station
                // reports bitmap support.
                if (logoFileName != null)
                    if (myPrinter.CapRecBitmap)
                    {
                        try
                        {
                            myPrinter.SetBitmap(1, PrinterStation.Receipt, logoPath, (myPrinter.RecLineWidth / 2), -2);
                            logoFileSet = true;
                        }
                        catch
                        { }
                    }
            }
            catch (Exception)
            {
                // Reached for any failure before the logo step, including a device that cannot be
                // found, opened or claimed in time.
                Initialized = false;
                MessageBox.Show("Pos printer is not available.", "Initialize Printer", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Releases the printer in reverse order of Initialize: disable, release the claim, close.
        /// Close sits in the finally so it runs even when disabling or releasing throws.
        /// </summary>
        public static void Dispose()
        {
            if (myPrinter != null)
            {
                try
                {
                    // Disabling before Release is the expected order; a PosControlException from
                    // either call is ignored so that Close is still reached.
                    myPrinter.DeviceEnabled = false;
                    myPrinter.Release();
                }
                catch (PosControlException)
                {
                }
                finally
                {
                    try
                    {
                        // Close has its own try so that a failure here never escapes Dispose.
                        myPrinter.Close();
                    }
                    catch
                    { }
                }
            }
        }

        /// <summary>
        /// Copies the device's RecLineCharsList into the array, up to MAX_LINE_WIDTHS entries, and
        /// returns how many it copied. A list of three widths is capped to two, fills indexes 0 and
        /// 1, and returns 2. An empty list returns 0 and leaves the array's old contents as they
        /// were.
        /// </summary>
        private static long GetRecLineChars(ref int[] RecLineChars)
        {
            // GetLength(0) is the number of widths the device supports on the receipt station.
            lCount = myPrinter.RecLineCharsList.GetLength(0);

            if (lCount == 0)
            {
                lRecLineChars = 0;
            }
            else
            {
                // Prevents writing past the two-slot array when the device reports more widths.
                if (lCount > MAX_LINE_WIDTHS)
                {
                    lCount = MAX_LINE_WIDTHS;
                }

                for (int j = 0; j < lCount; j++)
                {
                    RecLineChars[j] = myPrinter.RecLineCharsList[j];
                }

                lRecLineChars = lCount;
            }
            return lRecLineChars;
        }

        /// <summary>
        /// Builds one line with lString at the left edge and rString at the right by padding with
        /// spaces to iLineChars. Width 42 with "TOTAL:" (6) and "$12.34" (6) gives 30 spaces. When
        /// the two strings are longer than the line, iSpaces is negative, the loop never runs, and
        /// the strings are joined with no gap. If lString or rString is null, the length call
        /// throws, the catch leaves tab empty, and the return joins the strings with nulls taken as
        /// empty.
        /// </summary>
        private static string MakePrintString(int iLineChars, string lString, string rString)
        {
            iSpaces = 0;
            tab = "";
            try
            {
                // The space count is the line width minus both string lengths, so the right string
                // ends exactly at the last column.
                iSpaces = (iLineChars - (lString.Length + rString.Length));
                for (int j = 0; j < iSpaces; j++)
                {
                    tab += " ";
                }
            }
            catch (Exception)
            { }
            // Any padding added before an exception is kept, because the return uses whatever tab
            // holds.
            return lString + tab + rString;
        }

        /// <summary>
        /// Doubles each single quote so that a value can be placed between quotes in a SQL literal;
        /// "it's" becomes "it''s". Null is returned unchanged, so callers that build SQL from a
        /// null still get an empty literal.
        /// </summary>
        private static string EscapeSql(string value)
        {
            if (value == null)
            {
                return null;
            }
            return value.Replace("'", "''");
        }

        /// <summary>
        /// Prints the machine name and sends the cut sequence as one transaction; it prints no
        /// other text.
        /// </summary>
        public static void CutPaper()
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            // Transaction mode holds the following print calls and sends them to
                            // the station when TransactionPrint is called again with Normal.
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints a blank cash-count form for the change drawer: title, time, a manager line, bill
        /// and coin-roll rows with empty amount fields, then the machine and employee names. The
        /// empName parameter shadows the static field.
        /// </summary>
        public static void PrintChangeCount(string empName)
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            // Refreshes the cached line widths before laying out columns.
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "\u001b|bC" + "Change Money Report" + "\n\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + DateTime.Now.ToString("G") + "\n");
                            printString = "Count money in the change drawer";
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n\n");

                            printString = "Manager's Money: $________________";
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + printString + "\n\n");
                            
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "BILL    CT", "AMOUNT");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "$100", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), " $50", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), " $20", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), " $10", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "  $5", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "  $1", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n\n");

                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "ROLL    CT", "AMOUNT");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Quater", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Dime", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Nickel", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Penny", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2C" + printString + "\n\n");

                            // Machine name on the left and employee on the right, padded to the
                            // full width because no double-wide sequence is in effect.
                            printString = MakePrintString((myPrinter.RecLineChars), System.Environment.MachineName, empName);
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints every pack activation whose TIME is at or after startDay and before endDay, as
        /// name and time columns. Both arguments are quote-escaped before use, because they are
        /// placed inside SQL literals.
        /// </summary>
        public static void PrintWeeklyActivation(string startDay, string endDay)
        {
            startDay = EscapeSql(startDay);
            endDay = EscapeSql(endDay);
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + DateTime.Now.ToString("G") + "\n\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "\u001b|bC" + "WEEKLY PACK ACTIVATIONS" + "\n");
                            // The header shows the day before endDay, since endDay itself is
                            // excluded by the query. An endDay that Convert.ToDateTime cannot
                            // parse throws here and the empty catch ends the method.
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + startDay + "-" + Convert.ToDateTime(endDay).AddDays(-1).ToShortDateString() + "\n\n");

                            LString = "Name";
                            RString = "Time";
                            printString = MakePrintString((myPrinter.RecLineChars), LString, RString);
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            // The window is half-open, TIME >= startDay and TIME < endDay, and
                            // rows are ordered by time.
                            myString = "SELECT * FROM tblACTIVATION WHERE TIME >= '" + startDay + "' AND TIME < '" + endDay + "' ORDER BY TIME";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int j = 0; j < foundRows.Length; j++)
                            {
                                LString = foundRows[j]["NAME"].ToString();
                                // Names longer than 20 characters are cut to 20 so that the time
                                // still fits on the same line.
                                if (LString.Length > 20)
                                {
                                    LString = LString.Remove(20);
                                }
                                RString = foundRows[j]["TIME"].ToString();
                                printString = MakePrintString((myPrinter.RecLineChars), LString, RString);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "\nEnd of Report\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints a plain receipt for transaction Gid: header messages, item lines with subtotal,
        /// tax and total, payment lines, footer messages in page mode, then the GID, a time line
        /// and the station and employee. Unlike PrintReceipt, it prints no logo, card details or
        /// barcode.
        /// </summary>
        public static void PrintCashReceipt(int Gid, string empName)
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|2lF");
                            // Header messages are stored under the names H1 to H6; empty messages
                            // are skipped, so unused slots leave no blank lines.
                            for (int i = 1; i < 7; i++)
                            {
                                myString = "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'H" + i.ToString() + "'";
                                receiptLine = DBClass.GetDataValue(myString);
                                if (receiptLine.Length > 0)
                                {
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + receiptLine + "\n");
                                }
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|1lF");

                            // The totals are static and shared with the reports, so they are reset
                            // before summing this transaction.
                            total = 0;
                            tax = 0;
                            // Gid is an int, so the query text can only hold a number here.
                            // Columns are read by position: 0 item name, 1 count, 2 price, 3 tax.
                            myString = "SELECT ITEMNAME, COUNT, PRICE, TAX FROM tblTX WHERE GID = " + Gid;
                            dsFoundTx = DBClass.GetDataSet(myString);
                            dtFoundTx = dsFoundTx.Tables[0];
                            foundTx = dtFoundTx.Select();
                            for (int b = 0; b < foundTx.Length; b++)
                            {
                                // The subtotal adds price times count, while the tax column is
                                // added as stored and is not multiplied. Three at 1.50 with tax
                                // 0.27 adds 4.50 to total and 0.27 to tax.
                                total = total + (Convert.ToDecimal(foundTx[b][2]) * Convert.ToInt32(foundTx[b][1]));
                                tax = tax + Convert.ToDecimal(foundTx[b][3]);
                                if (Convert.ToInt32(foundTx[b][1]) > 1)
                                {
                                    LString = foundTx[b][1] + "@" + foundTx[b][2] + " " + foundTx[b][0];
                                    RString = "" + (Convert.ToInt32(foundTx[b][1]) * Convert.ToDecimal(foundTx[b][2]));
                                }
                                else
                                {
                                    LString = foundTx[b][0].ToString();
                                    RString = foundTx[b][2].ToString();
                                }
                                printString = MakePrintString((myPrinter.RecLineChars), LString, RString);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            }

                            // Format "N" gives grouped thousands and two decimals; PadLeft(10)
                            // lines the subtotal and tax amounts up under each other.
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + "SUB TOTAL:" + total.ToString("N").PadLeft(10) + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + "TAX      :" + tax.ToString("N").PadLeft(10) + "\n");

                            // The total line is bold and double-wide, so it is padded to half the
                            // line width.
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "TOTAL:", "$" + (total + tax).ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + printString + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|100uF");

                            // SELECT * makes the payment columns positional: 0 is printed as the
                            // time line, 3 is the payment type and 4 the amount. A change in the
                            // table's column order shifts what every index below prints.
                            myString = "SELECT * FROM tblPAYMENT WHERE GID = " + Gid;
                            dsFoundPayment = DBClass.GetDataSet(myString);
                            dtFoundPayment = dsFoundPayment.Tables[0];
                            foundPayment = dtFoundPayment.Select();
                            for (int i = 0; i < foundPayment.Length; i++)
                            {
                                // For fuel account payments, column 8 is printed in place of the
                                // payment type.
                                if (foundPayment[i][3].ToString() == "FUELACCT")
                                {
                                    // Set here, but only PrintReceipt reads it, and that method
                                    // clears it first.
                                    isFuelAcct = true;
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + foundPayment[i][8].ToString().PadRight(10) + foundPayment[i][4].ToString().PadLeft(10) + "\n");
                                }
                                else
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + foundPayment[i][3].ToString().PadRight(10) + foundPayment[i][4].ToString().PadLeft(10) + "\n");
                            }

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|1lF");

                            // Enters page mode on the receipt station for the footer messages;
                            // PageModePrint with Normal prints the page and returns the station to
                            // standard mode.
                            myPrinter.PageModePrint(PageModePrintControl.PageMode);
                            myPrinter.PageModeStation = PrinterStation.Receipt;
                            for (int i = 1; i < 7; i++)
                            {
                                myString = "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'F" + i.ToString() + "'";
                                receiptLine = DBClass.GetDataValue(myString);
                                if (receiptLine.Length > 0)
                                {
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + receiptLine + "\n");
                                }
                            }
                            myPrinter.PageModePrint(PageModePrintControl.Normal);

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|10uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "GID:" + Gid.ToString() + "\n");
                            // The time line comes from column 0 of the first payment row; with no
                            // payments the current time is printed instead.
                            if (foundPayment.Length > 0)
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, foundPayment[0][0].ToString() + "\n");
                            }
                            else
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, DateTime.Now.ToString("G") + "\n");
                            }

                            printString = MakePrintString((myPrinter.RecLineChars), System.Environment.MachineName, empName);
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints the full customer receipt for transaction Gid. It adds the logo, a heading chosen
        /// by type, card details per payment, signature and ATM text where they apply, footer
        /// messages for "RECEIPT", and a Codabar barcode of the GID. isAtm selects the cash-service
        /// text in place of the footer messages.
        /// </summary>
        public static void PrintReceipt(int Gid, string type, string empName, bool isAtm)
        {
            // Cleared first because the field is static and may still be set from an earlier
            // receipt.
            isFuelAcct = false;
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);
                            if (logoFileSet)
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|1B");
                            }

                            for (int i = 1; i < 7; i++)
                            {
                                myString = "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'H" + i.ToString() + "'";
                                receiptLine = DBClass.GetDataValue(myString);
                                if (receiptLine.Length > 0)
                                {
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + receiptLine + "\n");
                                }
                            }

                            // Only "RECEIPT", "REFUND" and "SAFE" print a heading, each after a 4
                            // mm feed; any other type goes straight to the item lines.
                            if (type == "RECEIPT")
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "Customer Receipt\n");
                            }
                            else if (type == "REFUND")
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "Refund Receipt\n");
                            }
                            else if (type == "SAFE")
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "*** Safedrop with money. ***\n");
                            }

                            total = 0;
                            tax = 0;
                            // Column 4, GTXTIME, is selected so that it can serve as the time line
                            // when the transaction has no payment rows.
                            myString = "SELECT ITEMNAME, COUNT, PRICE, TAX, GTXTIME FROM tblTX WHERE GID = " + Gid;
                            dsFoundTx = DBClass.GetDataSet(myString);
                            dtFoundTx = dsFoundTx.Tables[0];
                            foundTx = dtFoundTx.Select();
                            for (int b = 0; b < foundTx.Length; b++)
                            {
                                // Same summing as the cash receipt: price times count for the
                                // subtotal, and stored tax added unchanged.
                                total = total + (Convert.ToDecimal(foundTx[b][2]) * Convert.ToInt32(foundTx[b][1]));
                                tax = tax + Convert.ToDecimal(foundTx[b][3]);
                                if (Convert.ToInt32(foundTx[b][1]) > 1)
                                {
                                    LString = foundTx[b][1] + "@" + foundTx[b][2] + " " + foundTx[b][0];
                                    RString = "" + (Convert.ToInt32(foundTx[b][1]) * Convert.ToDecimal(foundTx[b][2]));
                                }
                                else
                                {
                                    LString = foundTx[b][0].ToString();
                                    RString = foundTx[b][2].ToString();
                                }
                                printString = MakePrintString((myPrinter.RecLineChars), LString, RString);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            }

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + "SUB TOTAL:" + total.ToString("N").PadLeft(10) + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + "TAX      :" + tax.ToString("N").PadLeft(10) + "\n");

                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "TOTAL:", "$" + (total + tax).ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + printString + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|100uF");

                            myString = "SELECT * FROM tblPAYMENT WHERE GID = " + Gid;
                            dsFoundPayment = DBClass.GetDataSet(myString);
                            dtFoundPayment = dsFoundPayment.Tables[0];
                            foundPayment = dtFoundPayment.Select();
                            for (int i = 0; i < foundPayment.Length; i++)
                            {
                                if (foundPayment[i][3].ToString() == "FUELACCT")
                                {
                                    isFuelAcct = true;
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + foundPayment[i][8].ToString().PadRight(10) + foundPayment[i][4].ToString().PadLeft(10) + "\n");
                                }
                                else
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + foundPayment[i][3].ToString().PadRight(10) + foundPayment[i][4].ToString().PadLeft(10) + "\n");
                                // A non-null column 5 marks the payment as non-cash and triggers
                                // the card block: column 7 behind a row of X characters on the
                                // left and the authorization from column 9 on the right.
                                if (!DBNull.Value.Equals(foundPayment[i][5]))
                                {// This is not cash
                                    LString = "XXXXXXXXXXXX" + foundPayment[i][7].ToString();
                                    RString = "Auth:" + foundPayment[i][9].ToString();
                                    printString = MakePrintString((myPrinter.RecLineChars), LString, RString);
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                                    // Column 8 is printed centered under the card line when
                                    // present.
                                    if (!DBNull.Value.Equals(foundPayment[i][8]))
                                    {
                                        myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + foundPayment[i][8].ToString() + "\n");
                                    }

                                    // Cashback prints only when column 10 holds a value above
                                    // zero; a null is tested before the conversion so it cannot
                                    // throw.
                                    if (!DBNull.Value.Equals(foundPayment[i][10]) && Convert.ToDecimal(foundPayment[i][10]) > 0)
                                    {
                                        myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|rA" + "CASHBACK: " + foundPayment[i][10].ToString().PadLeft(10) + "\n");
                                    }

                                    // EBT types print two ending balances from columns 11 and 12;
                                    // other card types print the cardholder agreement sentence
                                    // naming the payment type.
                                    if (foundPayment[i][3].ToString().StartsWith("EBT"))
                                    {
                                        myPrinter.PrintNormal(PrinterStation.Receipt, "ENDING BALANCE\n");
                                        myPrinter.PrintNormal(PrinterStation.Receipt, "  FS:" + foundPayment[i][11].ToString().PadLeft(10) + "\n");
                                        myPrinter.PrintNormal(PrinterStation.Receipt, "  CA:" + foundPayment[i][12].ToString().PadLeft(10) + "\n");
                                    }
                                    else
                                    {
                                        myPrinter.PrintNormal(PrinterStation.Receipt, "I agree to pay above amount charged to my " + foundPayment[i][3].ToString() + " card, according to card issuer agreement.\n");
                                    }
                                }
                                // A 0.1 mm gap separates one payment from the next.
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|10uF");
                            }
                            if (type == "REFUND" || isFuelAcct)
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|1000uF");
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "X:______________________________\n");
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "Customer Signature\n");
                            }

                            // The cash-service text takes precedence: when isAtm is true, the
                            // footer messages are not printed even for a "RECEIPT".
                            if (isAtm)
                            {
                                receiptLine = "Customer agreed on fee amount charged on cash service and presented ID to be swiped for verifying identity. Cash service means [Receiving cash amount from credit or debit card as purchase instead of high rate of ATM service. This is not cash back or ATM service.] POS system is designed to process and print this receipt only if both ID and CARD has same name. Customers bank or card issuer will list this service as [PURCHASE] instead of [CASH ADVANCE]. This means card holder can avoid any extra charges from bank or card issuer for using classic ATM service.";
                                myPrinter.PrintNormal(PrinterStation.Receipt, receiptLine + "\n");
                            }
                            else if (type == "RECEIPT")
                            {
                                // Footer messages F1 to F6 are printed without the centering
                                // sequence, unlike the headers.
                                for (int i = 1; i < 7; i++)
                                {
                                    myString = "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'F" + i.ToString() + "'";
                                    receiptLine = DBClass.GetDataValue(myString);
                                    if (receiptLine.Length > 0)
                                    {
                                        myPrinter.PrintNormal(PrinterStation.Receipt, receiptLine + "\n");
                                    }
                                }
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "GID:" + Gid.ToString() + "\n");
                            // The time line falls back to GTXTIME of the first item row. If the
                            // transaction has neither payments nor items, indexing row 0 throws
                            // and the catch below takes over.
                            if (foundPayment.Length > 0)
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, foundPayment[0][0].ToString() + "\n");
                            }
                            else
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, foundTx[0][4].ToString() + "\n");
                            }

                            printString = MakePrintString((myPrinter.RecLineChars), System.Environment.MachineName, empName);
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            // Codabar data must begin and end with a start/stop character from A
                            // to D, so the GID is wrapped in "A": Gid 1234 prints "A1234A". The
                            // bar code is 10 mm high and 30 mm wide, centered (-2), with no
                            // human-readable text.
                            printString = Gid.ToString();
                            printString = "A" + printString + "A";
                            myPrinter.PrintBarCode(PrinterStation.Receipt, printString, BarCodeSymbology.Codabar, 1000, 3000, -2, BarCodeTextPosition.None);

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch (Exception er)
                        {
                            // Ends the transaction, so what was held prints and the next receipt
                            // starts on its own.
                            try { myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal); }
                            catch { }
                            // Shows the exception message after the transaction has been closed.
                            MessageBox.Show(er.Message, "printer error", MessageBoxButtons.OK);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Prints a card slip for one batch record found by its TROUTD: header messages, the
        /// record's state, invoice and time, card type and account, authorization and amount, the
        /// state again, then the machine name.
        /// </summary>
        public static void PrintCreditReceipt(string troutd)
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);
                            if (logoFileSet)
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|1B");
                            }
                            for (int i = 1; i < 7; i++)
                            {
                                myString = "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'H" + i.ToString() + "'";
                                receiptLine = DBClass.GetDataValue(myString);
                                if (receiptLine.Length > 0)
                                {
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + receiptLine + "\n");
                                }
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|100uF");

                            // troutd is parsed to a 64-bit integer before it is placed in the
                            // query, so only a number enters the SQL text. A non-numeric value
                            // throws FormatException and the empty catch ends the method.
                            myString = "SELECT * FROM tblBATCH WHERE TROUTD = " + Convert.ToInt64(troutd);
                            dsFoundTx = DBClass.GetDataSet(myString);
                            dtFoundTx = dsFoundTx.Tables[0];
                            foundTx = dtFoundTx.Select();
                            // Only the first matching row is printed; when no row matches,
                            // indexing row 0 throws into the empty catch.
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + foundTx[0]["STATE"] + "\n");
                            printString = MakePrintString(myPrinter.RecLineChars, "INV: " + foundTx[0]["INVOICE"].ToString(), foundTx[0]["GTXTIME"].ToString());
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            printString = MakePrintString(myPrinter.RecLineChars, "CARD TYPE: " + foundTx[0]["PAYTYPE"].ToString(), "ACCT: " + foundTx[0]["ACCOUNT"].ToString());
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            printString = MakePrintString(myPrinter.RecLineChars, "AUTH CODE: " + foundTx[0]["AUTHCODE"].ToString(), "$" + foundTx[0]["AMOUNT"].ToString());
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + foundTx[0]["STATE"] + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|10uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints a store coupon: logo, header messages, heading, the amount in large type, a
        /// Codabar barcode of couponId with its text below, the expiry and purchase terms, the
        /// print time, and station and employee. The employee name is looked up before the printer
        /// checks, so that lookup runs even when nothing is printed.
        /// </summary>
        public static void PrintCoupon(string couponId, decimal couponAmount, DateTime printDate, string userId)
        {
            string sendString = null;
            empName = DBClass.GetEmpShortName(userId);
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);
                            if (logoFileSet)
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|1B");
                            }

                            for (int i = 1; i < 7; i++)
                            {
                                myString = "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'H" + i.ToString() + "'";
                                receiptLine = DBClass.GetDataValue(myString);
                                if (receiptLine.Length > 0)
                                {
                                    myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + receiptLine + "\n");
                                }
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + "ENJ STORE Coupon\n");
                            
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                            // The amount is bold, double-wide and centered, formatted as currency
                            // with two decimals using the current culture.
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + "\u001b|cA" + couponAmount.ToString("C2") + "\n");
                            printString = couponId;
                            // Codabar needs A to D start/stop characters, so couponId is wrapped
                            // in "A". This bar code is 10 mm high and 60 mm wide, centered, with
                            // the text printed below.
                            printString = "A" + printString + "A";
                            myPrinter.PrintBarCode(PrinterStation.Receipt, printString, BarCodeSymbology.Codabar, 1000, 6000, -2, BarCodeTextPosition.Below);

                            // Expiry is printDate plus 30 days, keeping the time of day: a coupon
                            // printed at 14:00 expires at 14:00 thirty days later.
                            sendString = "Coupon expires on " + printDate.AddDays(30).ToString("G") + ". \nPurchase of " + couponAmount.ToString("C") + " or more required. \nMay be used same as cash.";
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, sendString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, printDate.ToString("G") + "\n");

                            printString = MakePrintString((myPrinter.RecLineChars), System.Environment.MachineName, empName);
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints caller-supplied text followed by the current time and the machine name, with a 4
        /// mm feed before each block.
        /// </summary>
        public static void PrintLines(string lines)
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            lRecLineCharsCount = GetRecLineChars(ref RecLineChars);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, lines + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|400uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, DateTime.Now.ToString("G") + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints the end-of-shift report for this station only and mirrors most lines to the log
        /// through FormStart.WriteLogFile. Payment rows are filtered by STATION and item rows by
        /// STATION_NAME against the machine name, with the window GTXTIME &gt;= timeOpen and &lt;
        /// timeClose. The totals are left in the static fields, and SendReportMail runs at the end
        /// whether or not anything printed.
        /// </summary>
        public static void PrintShiftReport(string timeOpen, string timeClose, string userId)
        {
            // Both times are quote-escaped here, because every query below places them inside SQL
            // literals.
            timeOpen = EscapeSql(timeOpen);
            timeClose = EscapeSql(timeClose);
            // A userId of "0" prints "AUTO SETTLE" instead of looking up an employee.
            if (userId == "0")
            {
                empName = "AUTO SETTLE";
            }
            else
            {
                empName = DBClass.GetEmpShortName(userId);
            }
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            timeString = DateTime.Now.ToString("G");

                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            printString = DBClass.getConfig("COMPANY_NAME");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n");
                            printString = DBClass.getConfig("ADDRESS");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n");
                            printString = "SHIFT REPORT";
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + "\u001b|cA" + printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "PRINT TIME: " + timeString);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|500uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "EMP NAME: " + empName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "SHIFT OPEN: " + timeOpen + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "SHIFT CLOSE: " + timeClose + "\n\n");


                            // Sales total adds price times count plus tax for every department
                            // that DBClass.IsSale accepts by name. The department rows stay in
                            // foundDpmt and are reused by the department section further down.
                            saleTotal = 0;
                            myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                            foundDpmt = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundDpmt.Length; i++)
                            {
                                if (DBClass.IsSale(foundDpmt[i]["DPMTNAME"].ToString()))
                                {
                                    myString = "SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString() + " AND STATION_NAME = '" + System.Environment.MachineName + "'";
                                    saleTotal = saleTotal + Convert.ToDecimal(DBClass.GetAmount(myString));
                                }
                            }
                            printString = MakePrintString(myPrinter.RecLineChars, "SALES TOTAL:", saleTotal.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            printString = "Excludes WINNING SURCHARGE ATM CKCASH";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // CASH counts only positive cash payments and then subtracts the ADD
                            // CASH items of department 101. With 800.00 in cash payments and
                            // 100.00 added, the line shows 700.00.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'CASH' AND AMOUNT > 0 AND STATION = '" + System.Environment.MachineName + "'";
                            cashSale = DBClass.GetAmountD(myString);
                            myString = "SELECT SUM(PRICE) FROM tblTX WHERE DPMTNUM = 101 AND ITEMNAME = 'ADD CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            // CASH_ADDED keeps this value for the later CASH ADDED TOTAL line and
                            // for the mailed summary.
                            CASH_ADDED = DBClass.GetAmountD(myString);
                            cashSale -= CASH_ADDED;

                            printString = MakePrintString(myPrinter.RecLineChars, "CASH:", cashSale.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // CARD counts any payment that has a TROUTD, whatever its payment
                            // type.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND TROUTD IS NOT NULL AND STATION = '" + System.Environment.MachineName + "'";
                            CARD_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "CARD:", CARD_TOTAL.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE IN ('EBTFS', 'EBTCB') AND STATION = '" + System.Environment.MachineName + "'";
                            // The EBT sum is printed straight from the returned string and is not
                            // stored, so the mailed summary has no EBT line.
                            printString = MakePrintString(myPrinter.RecLineChars, "EBT:", DBClass.GetAmount(myString));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'T1' AND STATION = '" + System.Environment.MachineName + "'";
                            T1_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "T1:", T1_TOTAL.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE IN ('T2FS', 'T2CB') AND STATION = '" + System.Environment.MachineName + "'";
                            T2_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "T2:", T2_TOTAL.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'STORE GIFT' AND STATION = '" + System.Environment.MachineName + "'";
                            STORE_GIFT = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "STORE GIFT:", STORE_GIFT.ToString("N2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'CHECK' AND STATION = '" + System.Environment.MachineName + "'";
                            CK_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "CHECK:", CK_TOTAL.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'COUPON' AND STATION = '" + System.Environment.MachineName + "'";
                            COUPON = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "COUPON:", COUPON.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Cashback is summed only over non-cash payments.
                            myString = "SELECT SUM(CASHBACK) AS TOTAL FROM tblPAYMENT WHERE PAYTYPE <> 'CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATION = '" + System.Environment.MachineName + "'";
                            cashBack = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "CASHBACK:", cashBack.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Only payouts paid in cash go into payOut; the listing below shows
                            // every payout whatever PAIDBY holds.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE DATE >= '" + timeOpen + "' AND DATE < '" + timeClose + "' AND ISPAYOUT = 'Yes' AND PAIDBY = 'CASH' AND STATION = '" + System.Environment.MachineName + "'";
                            payOut = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "CASH PAYOUT:", payOut.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT TITLE, AMOUNT, PAIDBY FROM tblEXPENSE WHERE DATE >= '" + timeOpen + "' AND DATE < '" + timeClose + "' AND ISPAYOUT = 'Yes' AND STATION = '" + System.Environment.MachineName + "' ORDER BY DATE";
                            dsFoundRows = DBClass.GetDataSet(myString);
                            dtFoundRows = dsFoundRows.Tables[0];
                            foundRows = dtFoundRows.Select();
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                // Titles longer than 20 characters are cut and shorter ones are
                                // padded, so each payout line is 2 + 7 + 20 + 10 = 39 characters
                                // with the amounts aligned.
                                if (foundRows[i][0].ToString().Length > 20)
                                {
                                    printString = "  " + foundRows[i][2].ToString().PadRight(7) +
                                    foundRows[i][0].ToString().Remove(20) + Convert.ToDecimal(foundRows[i][1]).ToString("N").PadLeft(10);
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    FormStart.WriteLogFile(printString);
                                }
                                else
                                {
                                    printString = "  " + foundRows[i][2].ToString().PadRight(7) +
                                    foundRows[i][0].ToString().PadRight(20) + Convert.ToDecimal(foundRows[i][1]).ToString("N").PadLeft(10);
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    FormStart.WriteLogFile(printString);
                                }
                            }

                            // The void total is the absolute price times count without tax; the
                            // refund total below also adds the absolute tax.
                            myString = "SELECT SUM(ABS(PRICE * COUNT)) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'VOID' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            voided = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "VOID TOTAL:", voided.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);
                            // Each voided item prints on three lines: its time, its name with
                            // amount, and the recorded reason.
                            myString = "SELECT GTXTIME, ITEMNAME, ABS(PRICE * COUNT), REASON FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'VOID' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            dsFoundTx = DBClass.GetDataSet(myString);
                            dtFoundTx = dsFoundTx.Tables[0];
                            foundTx = dtFoundTx.Select();
                            for (int i = 0; i < foundTx.Length; i++)
                            {
                                printString = " -" + foundTx[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundTx[i][1].ToString().PadRight(25) + Convert.ToDecimal(foundTx[i][2]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundTx[i][3].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            myString = "SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'REFUNDED' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            refunded = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "REFUND TOTAL:", refunded.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, ITEMNAME, ABS(PRICE * COUNT) + ABS(TAX), REASON FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'REFUNDED' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundRows[i][1].ToString().PadRight(25) + Convert.ToDecimal(foundRows[i][2]).ToString("N").PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundRows[i][3].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // The safe drop total feeds the drawer formula; each drop is then
                            // listed with its time and amount.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'SAFE DROP' AND STATION = '" + System.Environment.MachineName + "'";
                            safeDrop = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "SAFE DROP TOTAL:", safeDrop.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, AMOUNT FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'SAFE DROP' AND STATION = '" + System.Environment.MachineName + "'";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString() + Convert.ToDecimal(foundRows[i][1]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }


                            // WINNING is summed from item rows named WINNING at price times count;
                            // its sign comes from the stored values.
                            myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND ITEMNAME = 'WINNING' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            winning = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "WINNING:", winning.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'FUELACCT' AND STATION = '" + System.Environment.MachineName + "'";
                            fuelacct = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "FUEL ACCT TOTAL:", fuelacct.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, PAYTYPE, AMOUNT, CARDHOLDER FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'FUELACCT' AND STATION = '" + System.Environment.MachineName + "'";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundRows[i][3].ToString().PadRight(25) + Convert.ToDecimal(foundRows[i][2]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // The ATM department number is looked up by name, and only PRICE is
                            // summed, not price times count.
                            myString = "SELECT SUM(PRICE) FROM tblTX WHERE DPMTNUM = " + DBClass.getDPMTNUM("ATM") + " AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            atm = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "ATM:", atm.ToString("F2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Reuses CASH_ADDED from the CASH step instead of querying again.
                            printString = MakePrintString(myPrinter.RecLineChars, "CASH ADDED TOTAL:", CASH_ADDED.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, PRICE FROM tblTX WHERE DPMTNUM = 101 AND ITEMNAME = 'ADD CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + Convert.ToDecimal(foundRows[i][1]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // Start cash is STARTCASH of this station's most recent shift that
                            // opened before this shift.
                            myString = "SELECT STARTCASH FROM tblSHIFT WHERE (TIMEOPEN = (SELECT MAX(TIMEOPEN) FROM tblSHIFT WHERE (TIMEOPEN < '" + timeOpen + "' AND STATION_NAME = '" + System.Environment.MachineName + "')))";
                            startCash = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "START CASH:", startCash.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // End cash is STARTCASH of the shift row whose open and close times
                            // match this report exactly; no match gives whatever GetAmountD
                            // returns for an empty result.
                            myString = "SELECT STARTCASH FROM tblSHIFT WHERE TIMEOPEN = '" + timeOpen + "' AND TIMECLOSE = '" + timeClose + "' AND STATION_NAME = '" + System.Environment.MachineName + "'";
                            startCashNext = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "END CASH:", startCashNext.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Unlike the CASH line, this sum includes every cash payment, negative
                            // amounts included, and does not subtract ADD CASH.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'CASH' AND STATION = '" + System.Environment.MachineName + "'";
                            cashInDrawer = DBClass.GetAmountD(myString);
                            // Drawer cash is cash payments minus payout, cashback, safe drops and
                            // ATM, plus start cash minus end cash. With 1000 in payments, 50
                            // payout, 40 cashback, 500 dropped, 100 ATM, 200 start and 200 end,
                            // the result is 310.
                            cashInDrawer = cashInDrawer - payOut - cashBack - safeDrop - atm + startCash - startCashNext;
                            printString = MakePrintString(myPrinter.RecLineChars, "CASH FROM DRAWER:", cashInDrawer.ToString("F2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n\n");
                            FormStart.WriteLogFile(printString);

                            // Activations are counted for every station, and the lower bound is
                            // strict (TIME > timeOpen), unlike the payment and item queries.
                            myString = "SELECT COUNT(ID) FROM tblACTIVATION WHERE TIME > '" + timeOpen + "' AND TIME < '" + timeClose + "'";
                            SCRATCH_ACTIVATION = DBClass.GetCounter(myString);
                            printString = "PACKS ACTIVATED (All Stations): " + SCRATCH_ACTIVATION.ToString();
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Every department adds to insideSale when DBClass.IsInside accepts
                            // it, but only departments whose names contain FUEL, SCRATCH, ON LINE,
                            // ATM or CK CASH get their own printed line.
                            insideSale = 0;
                            myPrinter.PrintNormal(PrinterStation.Receipt, "DEPARTMENT TOTAL BEFORE TAX\n");
                            for (int i = 0; i < foundDpmt.Length; i++)
                            {
                                myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString() + " AND STATION_NAME = '" + System.Environment.MachineName + "'";
                                dpmtSale = DBClass.GetAmountD(myString);
                                if (DBClass.IsInside(Convert.ToByte(foundDpmt[i]["DPMTNUM"])))
                                {
                                    insideSale += dpmtSale;
                                }
                                printString = MakePrintString(myPrinter.RecLineChars, "  " + foundDpmt[i]["DPMTNAME"].ToString(), dpmtSale.ToString("N"));
                                if (foundDpmt[i]["DPMTNAME"].ToString().Contains("FUEL") || foundDpmt[i]["DPMTNAME"].ToString().Contains("SCRATCH") ||
                                    foundDpmt[i]["DPMTNAME"].ToString().Contains("ON LINE") || foundDpmt[i]["DPMTNAME"].ToString().Contains("ATM") || foundDpmt[i]["DPMTNAME"].ToString().Contains("CK CASH"))
                                {
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    FormStart.WriteLogFile(printString);
                                    if (foundDpmt[i]["DPMTNAME"].ToString().Contains("FUEL"))
                                    {
                                        // For fuel departments the amount from
                                        // FormStart.FUEL_INPUT is printed beside the computed
                                        // total so the two can be compared.
                                        printString = MakePrintString(myPrinter.RecLineChars, "  FUEL REPORTED:", FormStart.FUEL_INPUT.ToString("N2"));
                                        myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                        FormStart.WriteLogFile(printString);
                                    }
                                }
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            printString = "Inside Before Tax: " + insideSale.ToString("N");
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            printString = " -Excludes: Fuel, Scratch";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            printString = " -Excludes: Online, Winning";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            printString = " -Excludes: ATM, Check Cash";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|1lF");
                            printString = "Difference will be charged on payroll!";
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n\n");

                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "BILL    CT", "MGR");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "$100", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), " $50", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), " $20", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), " $10", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "  $5", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "  $1", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n\n");

                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "ROLL    CT", "MGR");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Quater", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Dime", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Nickel", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n");
                            printString = MakePrintString((myPrinter.RecLineChars / MAX_LINE_WIDTHS), "Penny", "$        ");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|4C" + printString + "\n\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch (Exception er)
                        {
                            // Printer or query errors are shown to the user; the mail step after
                            // the printer checks still runs.
                            MessageBox.Show(er.Message, "printer error", MessageBoxButtons.OK);
                        }
                    }
                }
            }
            // Runs after the printer checks, whatever happened there. If the printer was absent or
            // the report stopped early, the mail carries totals left from an earlier report or the
            // field defaults.
            SendReportMail(true, "SHIFT", timeOpen, timeClose);
        }

        /// <summary>
        /// Prints the end-of-day report across all stations: there is no station filter, and the
        /// lines are mostly the same as the shift report's. It adds card batch lines and printed
        /// coupons, gets winnings from DBClass.GetPeriodicWinningTotal, takes start and end cash
        /// from shifts marked with DAYCLOSED, and lists every department. The totals stay in the
        /// static fields for the SendReportMail call at the end.
        /// </summary>
        public static void PrintDayReport(string timeOpen, string timeClose, string userId)
        {
            timeOpen = EscapeSql(timeOpen);
            timeClose = EscapeSql(timeClose);
            // A userId of "0" prints "AUTO SETTLE" instead of looking up an employee.
            if (userId == "0")
            {
                empName = "AUTO SETTLE";
            }
            else
            {
                empName = DBClass.GetEmpShortName(userId);
            }
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            timeString = DateTime.Now.ToString("G");

                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            printString = DBClass.getConfig("COMPANY_NAME");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n");
                            printString = DBClass.getConfig("ADDRESS");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n");
                            printString = "DAY REPORT";
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + "\u001b|cA" + printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "PRINT TIME: " + timeString);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|500uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "EMP NAME: " + empName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "DAY OPEN: " + timeOpen + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "DAY CLOSE: " + timeClose + "\n\n");

                            // Sales total for all stations, using the same IsSale department
                            // filter as the shift report.
                            saleTotal = 0;
                            myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                            foundDpmt = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundDpmt.Length; i++)
                            {
                                if (DBClass.IsSale(foundDpmt[i]["DPMTNAME"].ToString()))
                                {
                                    myString = "SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString();
                                    saleTotal = saleTotal + Convert.ToDecimal(DBClass.GetAmount(myString));
                                }
                            }
                            printString = MakePrintString(myPrinter.RecLineChars, "SALES TOTAL:", saleTotal.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            printString = "Excludes WINNING SURCHARGE ATM CKCASH";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Positive cash payments minus the ADD CASH items of department 101
                            // for the whole day; CASH_ADDED is kept for the later line and the
                            // mail.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'CASH' AND AMOUNT > 0";
                            cashSale = DBClass.GetAmountD(myString);
                            myString = "SELECT SUM(PRICE) FROM tblTX WHERE DPMTNUM = 101 AND ITEMNAME = 'ADD CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "'";
                            CASH_ADDED = DBClass.GetAmountD(myString);
                            cashSale -= CASH_ADDED;

                            printString = MakePrintString(myPrinter.RecLineChars, "CASH:", cashSale.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND TROUTD IS NOT NULL";
                            CARD_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "CARD:", CARD_TOTAL.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Batch amounts are split by state: CAPTURED, VOIDED and REFUNDED.
                            // These three lines are printed but not written to the log.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblBATCH WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'CAPTURED'";
                            batch = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "  BATCH SETTLE:", batch.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblBATCH WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'VOIDED'";
                            batchVoid = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "  BATCH VOID:", batchVoid.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblBATCH WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'REFUNDED'";
                            batchRefund = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "  BATCH REFUND:", batchRefund.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            // The EBT amount is printed from the returned string and is not kept
                            // for the mailed summary.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE IN ('EBTFS', 'EBTCB')";
                            printString = MakePrintString(myPrinter.RecLineChars, "EBT:", DBClass.GetAmount(myString));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'T1'";
                            T1_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "T1:", T1_TOTAL.ToString("N2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE IN ('T2FS', 'T2CB')";
                            T2_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "T2:", T2_TOTAL.ToString("N2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'STORE GIFT'";
                            STORE_GIFT = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "STORE GIFT:", STORE_GIFT.ToString("N2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'CHECK'";
                            CK_TOTAL = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "CHECK:", CK_TOTAL.ToString("N2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'COUPON'";
                            COUPON = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "COUPON:", COUPON.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Sums coupons issued during the day from tblCOUPON by DATE, separate
                            // from coupons redeemed as payments above.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblCOUPON WHERE DATE >= '" + timeOpen + "' AND DATE < '" + timeClose + "'";
                            printString = MakePrintString(myPrinter.RecLineChars, "COUPON PRINTED:", DBClass.GetAmount(myString));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT SUM(CASHBACK) AS TOTAL FROM tblPAYMENT WHERE PAYTYPE <> 'CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "'";
                            cashBack = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "CASHBACK:", cashBack.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Only cash-paid payouts enter payOut and the drawer formula; the list
                            // after it shows payouts of every kind.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE DATE >= '" + timeOpen + "' AND DATE < '" + timeClose + "' AND ISPAYOUT = 'Yes' AND PAIDBY = 'CASH'";
                            payOut = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "CASH PAYOUT:", payOut.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT TITLE, AMOUNT, PAIDBY FROM tblEXPENSE WHERE DATE >= '" + timeOpen + "' AND DATE < '" + timeClose + "' AND ISPAYOUT = 'Yes' ORDER BY DATE";
                            dsFoundRows = DBClass.GetDataSet(myString);
                            dtFoundRows = dsFoundRows.Tables[0];
                            foundRows = dtFoundRows.Select();
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                // Title cut or padded to 20 characters so the amount column lines
                                // up.
                                if (foundRows[i][0].ToString().Length > 20)
                                {
                                    printString = "  " + foundRows[i][2].ToString().PadRight(7) + foundRows[i][0].ToString().Remove(20) + Convert.ToDecimal(foundRows[i][1]).ToString("N").PadLeft(10);
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    FormStart.WriteLogFile(printString);
                                }
                                else
                                {
                                    printString = "  " + foundRows[i][2].ToString().PadRight(7) + foundRows[i][0].ToString().PadRight(20) + Convert.ToDecimal(foundRows[i][1]).ToString("N").PadLeft(10);
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    FormStart.WriteLogFile(printString);
                                }
                            }

                            // Void total without tax; each void is then listed with its time, name
                            // and amount, and reason.
                            myString = "SELECT SUM(ABS(PRICE * COUNT)) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'VOID'";
                            voided = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "VOID TOTAL:", voided.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);
                            myString = "SELECT GTXTIME, ITEMNAME, ABS(PRICE * COUNT), REASON FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'VOID'";
                            dsFoundTx = DBClass.GetDataSet(myString);
                            dtFoundTx = dsFoundTx.Tables[0];
                            foundTx = dtFoundTx.Select();
                            for (int i = 0; i < foundTx.Length; i++)
                            {
                                printString = " -" + foundTx[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundTx[i][1].ToString().PadRight(25) + Convert.ToDecimal(foundTx[i][2]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundTx[i][3].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // Refund total includes the absolute tax, unlike the void total.
                            myString = "SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'REFUNDED'";
                            refunded = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "REFUND TOTAL:", refunded.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);
                            myString = "SELECT GTXTIME, ITEMNAME, ABS(PRICE * COUNT) + ABS(TAX), REASON FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND STATE = 'REFUNDED'";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundRows[i][1].ToString().PadRight(25) + Convert.ToDecimal(foundRows[i][2]).ToString("N").PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundRows[i][3].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // The day's safe drops, listed in time order after the total.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'SAFE DROP'";
                            safeDrop = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "SAFE DROP TOTAL:", safeDrop.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, AMOUNT FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'SAFE DROP' ORDER BY GTXTIME";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString() + Convert.ToDecimal(foundRows[i][1]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // The winning total for the period comes from DBClass rather than from
                            // a tblTX sum as in the shift report.
                            winning = DBClass.GetPeriodicWinningTotal(timeOpen, timeClose);
                            printString = MakePrintString(myPrinter.RecLineChars, "WINNING TOTAL:", winning.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Fuel account payments, then each one with the value from the
                            // CARDHOLDER column and its amount.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'FUELACCT'";
                            fuelacct = Convert.ToDecimal(DBClass.GetAmount(myString));
                            printString = MakePrintString(myPrinter.RecLineChars, "FUEL ACCT TOTAL:", fuelacct.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, PAYTYPE, AMOUNT, CARDHOLDER FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'FUELACCT' ORDER BY GTXTIME";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + foundRows[i][3].ToString().PadRight(25) + Convert.ToDecimal(foundRows[i][2]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // ATM total from PRICE alone in the department found by name; this
                            // line is not logged.
                            myString = "SELECT SUM(PRICE) FROM tblTX WHERE DPMTNUM = " + DBClass.getDPMTNUM("ATM") + " AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "'";
                            atm = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "ATM:", atm.ToString("F2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            printString = MakePrintString(myPrinter.RecLineChars, "CASH ADDED TOTAL:", CASH_ADDED.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            myString = "SELECT GTXTIME, PRICE FROM tblTX WHERE DPMTNUM = 101 AND ITEMNAME = 'ADD CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "'";
                            foundRows = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                printString = " -" + foundRows[i][0].ToString();
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                                printString = "  " + Convert.ToDecimal(foundRows[i][1]).ToString().PadLeft(10);
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }

                            // Start cash is STARTCASH of the latest shift with DAYCLOSED set that
                            // opened before this day's open.
                            myString = "SELECT STARTCASH FROM tblSHIFT WHERE (TIMEOPEN = (SELECT MAX(TIMEOPEN) FROM tblSHIFT WHERE (TIMEOPEN < '" + timeOpen + "' AND DAYCLOSED IS NOT NULL)))";
                            startCash = DBClass.GetAmountD(myString);
                            printString = MakePrintString(myPrinter.RecLineChars, "START CASH:", startCash.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // End cash is the float carried out of this day: STARTCASH of the latest
                            // shift with DAYCLOSED set that opened before this day's close.
                            foundRows = DBClass.GetDataRows("SELECT STARTCASH FROM tblSHIFT WHERE (TIMEOPEN = (SELECT MAX(TIMEOPEN) FROM tblSHIFT WHERE (TIMEOPEN < @timeClose AND DAYCLOSED IS NOT NULL)))", new System.Data.SqlClient.SqlParameter("@timeClose", timeClose));
                            // No matching row, or a null STARTCASH, gives 0 for end cash.
                            startCashNext = foundRows.Length > 0 && !DBNull.Value.Equals(foundRows[0][0]) ? Convert.ToDecimal(foundRows[0][0]) : 0;
                            printString = MakePrintString(myPrinter.RecLineChars, "END CASH:", startCashNext.ToString("N"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            // Same drawer formula as the shift report, over all cash payments of
                            // all stations.
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND PAYTYPE = 'CASH'";
                            cashInDrawer = DBClass.GetAmountD(myString);
                            cashInDrawer = cashInDrawer - payOut - cashBack - safeDrop - atm + startCash - startCashNext;
                            printString = MakePrintString(myPrinter.RecLineChars, "CASH FROM DRAWER:", cashInDrawer.ToString("F2"));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n\n");
                            FormStart.WriteLogFile(printString);

                            // Activations counted with a strict lower bound, for all stations.
                            myString = "SELECT COUNT(ID) FROM tblACTIVATION WHERE TIME > '" + timeOpen + "' AND TIME < '" + timeClose + "'";
                            SCRATCH_ACTIVATION = DBClass.GetCounter(myString);
                            printString = "PACKS ACTIVATED: " + SCRATCH_ACTIVATION.ToString();
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            FormStart.WriteLogFile(printString);

                            insideSale = 0;
                            myPrinter.PrintNormal(PrinterStation.Receipt, "DEPARTMENT TOTAL BEFORE TAX\n");
                            // Departments are read again here and every one is printed with its
                            // pre-tax total, unlike the filtered list in the shift report.
                            myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                            foundDpmt = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundDpmt.Length; i++)
                            {
                                myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString();
                                dpmtSale = DBClass.GetAmountD(myString);
                                if (DBClass.IsInside(Convert.ToByte(foundDpmt[i]["DPMTNUM"])))
                                {
                                    insideSale += dpmtSale;
                                }
                                printString = MakePrintString(myPrinter.RecLineChars, "  " + foundDpmt[i]["DPMTNAME"].ToString(), dpmtSale.ToString("N"));
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                FormStart.WriteLogFile(printString);
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            printString = "Inside Before Tax: " + insideSale.ToString("N");
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            printString = " -Excludes: Fuel, Scratch";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            printString = " -Excludes: Online, Winning";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            printString = " -Excludes: ATM, Check Cash";
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch (Exception er)
                        {
                            MessageBox.Show(er.Message, "printer error", MessageBoxButtons.OK);
                        }
                    }
                }
            }
            SendReportMail(true, "DAY", timeOpen, timeClose);
        }

        /// <summary>
        /// Builds a plain-text summary and sends it from and to the configured report address. For
        /// a report it combines the totals left by the last print call with fresh queries. A "DAY"
        /// report adds hourly totals, cigarette sales, and week, month or year sections on the
        /// matching close dates. With isReport false it sends a fixed test message instead.
        /// </summary>
        public static void SendReportMail(bool isReport, string type, string TimeOpen, string TimeClose)
        {
            int daysTotal = 0;
            decimal itemTotal = 0;
            decimal itemCost = 0;
            string smtpHost = null;
            string from = null;
            string body = null;
            string subject = null;
            string password = null;
            DateTime paramTimeOpen;
            // Grade names handed to ClassUtility.GetProjectedGaollons for the fuel inventory
            // lines.
            string[] fuelGrade = { "Unleaded", "MidGrade", "Premium", "Diesel" };

            // Escaped again here, because the method can be called directly and these values are
            // placed in SQL literals.
            TimeOpen = EscapeSql(TimeOpen);
            TimeClose = EscapeSql(TimeClose);
            // SMTP host, sender address and password come from configuration; the sender address
            // also serves as the user name for the credentials.
            smtpHost = DBClass.getConfig("SMTP");
            from = DBClass.getConfig("REPORT_MAIL_ADDRESS");
            subject = DBClass.getConfig("COMPANY_NAME") + " " + DateTime.Now + " " + type + " Report";
            password = DBClass.getConfig("REPORT_MAIL_PASSWORD");
            SmtpClient client = new SmtpClient(smtpHost);
            client.Credentials = new NetworkCredential(from, password);
            // Port and SSL flag are converted from configuration text outside any try, so
            // malformed values throw to the caller before any mail is built.
            client.Port = Convert.ToInt32(DBClass.getConfig("SMTP_PORT"));
            client.EnableSsl = Convert.ToBoolean(DBClass.getConfig("ENABLE_SSL"));

            // Sender and recipient are the same configured address.
            MailMessage message = new MailMessage(from, from);
            message.Subject = subject;
            if (isReport)
            {
                // The hourly loop starts at the whole hour of TimeOpen: the date is kept and
                // minutes and seconds are dropped, so an open at 06:45:10 starts the first slot at
                // 06:00:00.
                paramTimeOpen = Convert.ToDateTime(TimeOpen);
                paramTimeOpen = Convert.ToDateTime(paramTimeOpen.ToShortDateString()).AddHours(Convert.ToDateTime(TimeOpen).Hour);
                // Days in the closing month; a close on that last day triggers the month section.
                daysTotal = DateTime.DaysInMonth(Convert.ToDateTime(TimeClose).Year, Convert.ToDateTime(TimeClose).Month);
                itemTotal = 0;
                body = type + " Report" + Environment.NewLine + Environment.NewLine;
                body = body + "From: " + TimeOpen + " To: " + TimeClose + Environment.NewLine + Environment.NewLine;
                body = body + "Station: " + System.Environment.MachineName + Environment.NewLine;
                // These values come from the static fields set by PrintShiftReport or
                // PrintDayReport just before this call.
                body = body + "Sales Total: " + saleTotal.ToString("N") + Environment.NewLine;
                body = body + "Cash: " + cashSale.ToString("N") + Environment.NewLine;
                body = body + "Card: " + CARD_TOTAL.ToString("N") + Environment.NewLine;
                body = body + "Check: " + CK_TOTAL.ToString("N") + Environment.NewLine;
                body = body + "T1: " + T1_TOTAL.ToString("N") + Environment.NewLine;
                body = body + "T2: " + T2_TOTAL.ToString("N") + Environment.NewLine;
                body = body + "Store Gift: " + STORE_GIFT.ToString("N") + Environment.NewLine;
                body = body + "Coupon: " + COUPON.ToString("N") + Environment.NewLine;
                body = body + "Void: " + voided.ToString("N") + Environment.NewLine;
                body = body + "Refunded: " + refunded.ToString("N") + Environment.NewLine;
                body = body + "Cashback: " + cashBack.ToString("N") + Environment.NewLine;
                body = body + "Payout: " + payOut.ToString("N") + Environment.NewLine;
                body = body + "ATM: " + atm.ToString("N") + Environment.NewLine;
                body = body + "Safe Drop: " + safeDrop.ToString("N") + Environment.NewLine;
                body = body + "Cash Added: " + CASH_ADDED.ToString("N") + Environment.NewLine;
                body = body + "Cash From Drawer: " + cashInDrawer.ToString("N") + Environment.NewLine + Environment.NewLine;

                body = body + "Department Sales Before Tax" + Environment.NewLine;
                myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                foundDpmt = DBClass.GetDataRows(myString);
                // Pre-tax total per department, with inside departments summed into itemTotal,
                // matching the printed inside figure.
                for (int i = 0; i < foundDpmt.Length; i++)
                {
                    myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString();
                    itemCost = DBClass.GetAmountD(myString);
                    if (DBClass.IsInside(Convert.ToByte(foundDpmt[i]["DPMTNUM"])))
                    {
                        itemTotal += itemCost;
                    }
                    body = body + "  " + foundDpmt[i]["DPMTNAME"].ToString().PadRight(15) + itemCost.ToString("N").PadLeft(15);
                    body = body + Environment.NewLine;
                }
                body = body + "Inside Sales Before Tax: " + itemTotal.ToString("N") + Environment.NewLine;
                body = body + "Inside Sales excludes: Fuel, Scratch, Online, Winning, ATM, Check Cash" + Environment.NewLine;
                // Tax for all stations in the window, appended as the string DBClass returns.
                myString = "SELECT SUM(TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "'";
                body = body + "Tax: " + DBClass.GetAmount(myString) + Environment.NewLine;

                body = body + "** Fuel Inventory **" + Environment.NewLine;
                for (int i = 0; i < fuelGrade.Length; i++)
                {
                    // Projected gallons per grade, formatted with no decimals.
                    body = body + fuelGrade[i] + ": " + ClassUtility.GetProjectedGaollons(fuelGrade[i]).ToString("F0") + Environment.NewLine;
                }

                if (type == "DAY")
                {
                    body = body + Environment.NewLine + "Hourly Report with Tax" + Environment.NewLine + "Excludes Winning, Check Cash, ATM, Safe Drop, Add Cash" + Environment.NewLine + Environment.NewLine;

                    do
                    {
                        // Each hourly slot sums price times count plus tax for departments below
                        // 100, excluding winnings, check cash and ATM cash. The do-while always
                        // writes at least one slot and stops once the slot start reaches
                        // TimeClose: slots from 06:00 to a 22:30 close give 17 lines, the last
                        // being 22:00 to 23:00.
                        myString = "SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + paramTimeOpen.ToString() + "' AND GTXTIME < '" + paramTimeOpen.AddHours(1).ToString() + "' AND DPMTNUM < 100 AND ITEMNAME <> 'WINNING' AND ITEMNAME <> 'CHECK CASH' AND ITEMNAME <> 'ATM CASH'";
                        body = body + paramTimeOpen.ToString("T") + " to " + paramTimeOpen.AddHours(1).ToString("T") + ": " + DBClass.GetAmount(myString).PadLeft(10) + Environment.NewLine;
                        paramTimeOpen = paramTimeOpen.AddHours(1);
                    } while (paramTimeOpen.CompareTo(Convert.ToDateTime(TimeClose)) < 0);

                    //send cig count statistic
                    try
                    {
                        byte cigDpmtNum;
                        DataSet dsCigRows;
                        DataTable dtCigRows;
                        DataRow[] cigRows;
                        cigDpmtNum = 0;
                        dsCigRows = new DataSet();
                        dtCigRows = new DataTable();
                        // Cigarette sales for the ten days up to now, not for the report window.
                        // Any failure is swallowed, so the heading can appear with no rows.
                        body += "Last 10 days Cig. Sales\n\n";
                        body += "ITEM NAME                      SOLD  INV\n";
                        body += "----------------------------------------\n";
                        cigDpmtNum = DBClass.getDPMTNUM("CIGARETTES");
                        // Joins sold items to the item table by name within the cigarette
                        // department; the result holds the item name, the units sold, and the
                        // item's COUNT.
                        myString = "SELECT tblITEM.NAME, SUM(tblTX.count) AS SALECOUNT, tblITEM.COUNT FROM tblTX, tblITEM WHERE tblITEM.DPMTNUM = " + cigDpmtNum + " AND tblITEM.NAME = tblTX.ITEMNAME AND tblTX.GTXTIME >= '" + System.DateTime.Now.AddDays(-10).ToString("G") +
                        "' AND tblTX.GTXTIME < '" + System.DateTime.Now.ToString("G") + "' GROUP BY tblITEM.NAME, tblITEM.COUNT ORDER BY tblITEM.NAME";
                        dsCigRows = DBClass.GetDataSet(myString);
                        dtCigRows = dsCigRows.Tables[0];
                        cigRows = dtCigRows.Select();
                        for (int k = 0; k < cigRows.Length; k++)
                        {
                            // Columns of 30, 5 and 5 characters, so each row is 40 characters
                            // wide, matching the dashed rule.
                            body += cigRows[k][0].ToString().PadRight(30) + cigRows[k][1].ToString().PadLeft(5) + cigRows[k][2].ToString().PadLeft(5) + System.Environment.NewLine;
                        }
                    }
                    catch
                    { }

                    // A close on a Sunday adds a week section from six days before the close date,
                    // at midnight, up to TimeClose; TimeOpen is overwritten for it.
                    if (Convert.ToDateTime(TimeClose).DayOfWeek.ToString() == "Sunday")
                    {
                        itemTotal = 0;
                        body = body + System.Environment.NewLine + System.Environment.NewLine;
                        TimeOpen = Convert.ToDateTime(TimeClose).AddDays(-6).ToShortDateString();
                        body = body + "Week Report" + Environment.NewLine + Environment.NewLine;
                        body = body + "From: " + TimeOpen + " To: " + TimeClose + Environment.NewLine + Environment.NewLine;
                        body = body + "Station: " + System.Environment.MachineName + Environment.NewLine;
                        // The week, month and year sales totals use the hourly filter (departments
                        // below 100, winnings, check cash and ATM cash excluded), not the IsSale
                        // department test.
                        myString = "SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM < 100 AND ITEMNAME <> 'WINNING' AND ITEMNAME <> 'CHECK CASH' AND ITEMNAME <> 'ATM CASH'";
                        saleTotal = Convert.ToDecimal(DBClass.GetAmount(myString));
                        body = body + "Sales Total: " + saleTotal.ToString("N") + Environment.NewLine + "Excludes Winning, Check Cash, ATM, Safe Drop, Add Cash" + Environment.NewLine + Environment.NewLine;
                        body = body + "Department Sales Before Tax" + Environment.NewLine;
                        myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                        foundDpmt = DBClass.GetDataRows(myString);
                        for (int i = 0; i < foundDpmt.Length; i++)
                        {
                            myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString();
                            itemCost = DBClass.GetAmountD(myString);
                            if (DBClass.IsInside(Convert.ToByte(foundDpmt[i]["DPMTNUM"])))
                            {
                                itemTotal += itemCost;
                            }
                            body = body + "  " + foundDpmt[i]["DPMTNAME"].ToString().PadRight(15) + itemCost.ToString("N").PadLeft(15);
                            body = body + Environment.NewLine;
                        }
                        body = body + "Inside Sales Before Tax: " + itemTotal.ToString("N") + Environment.NewLine;
                        body = body + "Inside Sales excludes: Fuel, Scratch, Online, Winning, ATM, Check Cash" + Environment.NewLine;
                        myString = "SELECT SUM(TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "'";
                        body = body + "Tax: " + DBClass.GetAmount(myString) + Environment.NewLine;
                    }
                    // A close on the month's last day adds a month section from the first of the
                    // month at midnight to TimeClose.
                    if (daysTotal == Convert.ToDateTime(TimeClose).Day)
                    {
                        itemTotal = 0;
                        body = body + System.Environment.NewLine + System.Environment.NewLine;
                        TimeOpen = new DateTime(Convert.ToDateTime(TimeClose).Year, Convert.ToDateTime(TimeClose).Month, 1).ToShortDateString();
                        body = body + "Month Report" + Environment.NewLine + Environment.NewLine;
                        body = body + "From: " + TimeOpen + " To: " + TimeClose + Environment.NewLine + Environment.NewLine;
                        body = body + "Station: " + System.Environment.MachineName + Environment.NewLine;
                        myString = "SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM < 100 AND ITEMNAME <> 'WINNING' AND ITEMNAME <> 'CHECK CASH' AND ITEMNAME <> 'ATM CASH'";
                        saleTotal = Convert.ToDecimal(DBClass.GetAmount(myString));
                        body = body + "Sales Total: " + saleTotal.ToString("N") + Environment.NewLine + "Excludes Winning, Check Cash, ATM, Safe Drop, Add Cash" + Environment.NewLine + Environment.NewLine;
                        body = body + "Department Sales Before Tax" + Environment.NewLine;
                        myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                        foundDpmt = DBClass.GetDataRows(myString);
                        for (int i = 0; i < foundDpmt.Length; i++)
                        {
                            myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString();
                            itemCost = DBClass.GetAmountD(myString);
                            if (DBClass.IsInside(Convert.ToByte(foundDpmt[i]["DPMTNUM"])))
                            {
                                itemTotal += itemCost;
                            }
                            body = body + "  " + foundDpmt[i]["DPMTNAME"].ToString().PadRight(15) + itemCost.ToString("N").PadLeft(15);
                            body = body + Environment.NewLine;
                        }
                        body = body + "Inside Sales Before Tax: " + itemTotal.ToString("N") + Environment.NewLine;
                        body = body + "Inside Sales excludes: Fuel, Scratch, Online, Winning, ATM, Check Cash" + Environment.NewLine;
                        myString = "SELECT SUM(TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "'";
                        body = body + "Tax: " + DBClass.GetAmount(myString) + Environment.NewLine;
                    }

                    // A close on December 31 adds a year section from January 1.
                    if (Convert.ToDateTime(TimeClose).Month == 12)
                    {
                        if (Convert.ToDateTime(TimeClose).Day == 31)
                        {
                            itemTotal = 0;
                            body = body + System.Environment.NewLine + System.Environment.NewLine;
                            TimeOpen = new DateTime(Convert.ToDateTime(TimeClose).Year, 1, 1).ToShortDateString();
                            body = body + "Year Report" + Environment.NewLine + Environment.NewLine;
                            body = body + "From: " + TimeOpen + " To: " + TimeClose + Environment.NewLine + Environment.NewLine;
                            body = body + "Station: " + System.Environment.MachineName + Environment.NewLine;
                            myString = "SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM < 100 AND ITEMNAME <> 'WINNING' AND ITEMNAME <> 'CHECK CASH' AND ITEMNAME <> 'ATM CASH'";
                            saleTotal = Convert.ToDecimal(DBClass.GetAmount(myString));
                            body = body + "Sales Total: " + saleTotal.ToString("N") + Environment.NewLine + "Excludes Winning, Check Cash, ATM, Safe Drop, Add Cash" + Environment.NewLine + Environment.NewLine;
                            body = body + "Department Sales Before Tax" + Environment.NewLine;
                            myString = "SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNUM";
                            foundDpmt = DBClass.GetDataRows(myString);
                            for (int i = 0; i < foundDpmt.Length; i++)
                            {
                                myString = "SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "' AND DPMTNUM = " + foundDpmt[i]["DPMTNUM"].ToString();
                                itemCost = DBClass.GetAmountD(myString);
                                if (DBClass.IsInside(Convert.ToByte(foundDpmt[i]["DPMTNUM"])))
                                {
                                    itemTotal += itemCost;
                                }
                                body = body + "  " + foundDpmt[i]["DPMTNAME"].ToString().PadRight(15) + itemCost.ToString("N").PadLeft(15);
                                body = body + Environment.NewLine;
                            }
                            body = body + "Inside Sales Before Tax: " + itemTotal.ToString("N") + Environment.NewLine;
                            body = body + "Inside Sales excludes: Fuel, Scratch, Online, Winning, ATM, Check Cash" + Environment.NewLine;
                            myString = "SELECT SUM(TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= '" + TimeOpen + "' AND GTXTIME < '" + TimeClose + "'";
                            body = body + "Tax: " + DBClass.GetAmount(myString) + Environment.NewLine;
                        }
                    }
                }
                message.Body = body;
            }
            else
            {
                // With isReport false the mail is only a fixed test message.
                message.Body = "This is a test message from DORVODOR server.";
            }
            try
            {
                // SendAsync returns before delivery and passes the user token through. Only errors
                // raised by the call itself reach this catch; delivery errors arrive through
                // SendCompleted, and no handler is attached to this local client.
                client.SendAsync(message, type + " Report");
            }
            catch
            { }
        }

        /// <summary>
        /// Prints card batch settlement figures between two day-close times: totals for all, voided
        /// and refunded records, then each batch record on two lines. The queries use strict bounds
        /// at both ends, so records stamped exactly at either close time are left out.
        /// </summary>
        public static void PrintSettlementReport(string dayOpen, string dayClose)
        {
            dayOpen = EscapeSql(dayOpen);
            dayClose = EscapeSql(dayClose);
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            printString = DBClass.getConfig("COMPANY_NAME");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n");
                            printString = DBClass.getConfig("ADDRESS");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + printString + "\n");
                            printString = "SETTLEMENT REPORT";
                            // The title is sent without a newline, so the 2 mm feed that follows
                            // comes straight after it.
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|bC" + "\u001b|2C" + "\u001b|cA" + printString);

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            printString = "PRINT TIME: " + DateTime.Now.ToString();
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            printString = "REVIOUS DAY CLOSE: " + dayOpen;
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            printString = "CURRENT DAY CLOSE: " + dayClose;
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myString = "SELECT COUNT(TROUTD) AS COUNTER FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "'";
                            // The record count is padded to six characters, and MakePrintString
                            // puts the matching amount at the right edge.
                            printString = "TOTAL : " + DBClass.GetDataValue(myString).PadLeft(6);
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "'";
                            printString = MakePrintString(myPrinter.RecLineChars, printString, DBClass.GetAmount(myString));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myString = "SELECT COUNT(TROUTD) AS COUNTER FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "' AND STATE = 'VOIDED'";
                            printString = "VOID  : " + DBClass.GetDataValue(myString).PadLeft(6);
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "' AND STATE = 'VOIDED'";
                            printString = MakePrintString(myPrinter.RecLineChars, printString, DBClass.GetAmount(myString));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myString = "SELECT COUNT(TROUTD) AS COUNTER FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "' AND STATE = 'REFUNDED'";
                            printString = "REFUND: " + DBClass.GetDataValue(myString).PadLeft(6);
                            myString = "SELECT SUM(AMOUNT) AS TOTAL FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "' AND STATE = 'REFUNDED'";
                            printString = MakePrintString(myPrinter.RecLineChars, printString, DBClass.GetAmount(myString));
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");

                            myString = "SELECT * FROM tblBATCH WHERE GTXTIME > '" + dayOpen + "' AND GTXTIME < '" + dayClose + "'  ORDER BY GTXTIME";
                            dsFoundTx = DBClass.GetDataSet(myString);
                            dtFoundTx = dsFoundTx.Tables[0];
                            foundTx = dtFoundTx.Select();
                            for (int i = 0; i < foundTx.Length; i++)
                            {
                                // First line: time on the left, account after two dots and payment
                                // type on the right. Second line: state padded to 10 and the
                                // authorization code, with the amount on the right.
                                printString = MakePrintString(myPrinter.RecLineChars, foundTx[i]["GTXTIME"].ToString(), ".." + foundTx[i]["ACCOUNT"].ToString() + foundTx[i]["PAYTYPE"].ToString().PadLeft(10));
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                printString = MakePrintString(myPrinter.RecLineChars, "  " + foundTx[i]["STATE"].ToString().PadRight(10) + foundTx[i]["AUTHCODE"].ToString(), foundTx[i]["AMOUNT"].ToString());
                                myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            }

                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Lists scratch-ticket items that still have stock, most expensive first, with price, the
        /// serial and a lot figure derived from CASECOUNT and COUNT. The item query runs before the
        /// printer checks.
        /// </summary>
        public static void PrintScratchReport()
        {
            decimal caseTotal = 0;
            scratchDpmtNum = 0;
            fullCount = 0;
            price = 0;
            count = 0;
            serial_1 = 0;
            lots = 0;
            printString = null;

            // Both scratch sets are cleared, then replaced by the new query result.
            dsFoundRows.Clear();
            dtFoundRows.Clear();
            scratchDpmtNum = DBClass.getDPMTNUM("SCRATCH");
            myString = "SELECT NAME, PRICE, COUNT, CASECOUNT FROM tblITEM WHERE DPMTNUM = " + scratchDpmtNum + " ORDER BY PRICE DESC, NAME";
            dsFoundRows = DBClass.GetDataSet(myString);
            dtFoundRows = dsFoundRows.Tables[0];
            foundRows = dtFoundRows.Select();

            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        try
                        {
                            timeString = DateTime.Now.ToString("G");

                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "SCRATCH REPORT\n\n");
                            // With two widths cached, the timestamp prints at the second width and
                            // the station is set back to the first. The cached widths come from an
                            // earlier call, because this method does not refresh them.
                            if (lRecLineCharsCount >= 2)
                            {
                                myPrinter.RecLineChars = RecLineChars[1];
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + timeString + "\n");
                                myPrinter.RecLineChars = RecLineChars[0];
                            }
                            else
                            {
                                myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|cA" + timeString + "\n");
                            }

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|500uF");
                            printString = MakePrintString(myPrinter.RecLineChars, "NAME", "PRICE S#1 LOT");
                            myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                price = Convert.ToDecimal(foundRows[i]["PRICE"]);
                                // Trace: price 5 gives caseTotal 300 / 5 = 60. With CASECOUNT 120
                                // and COUNT 45, serial_1 = 75 and lots = 120 / 60 = 2, printed as
                                // "5  75   2".
                                caseTotal = 300 / price;
                                fullCount = Convert.ToDecimal(foundRows[i]["CASECOUNT"]);
                                count = Convert.ToInt32(foundRows[i]["COUNT"]);
                                // Items with a COUNT of zero or less are skipped.
                                if (count > 0)
                                {
                                    serial_1 = fullCount - count;
                                    lots = fullCount / caseTotal;
                                    LString = foundRows[i]["NAME"].ToString();
                                    // Price, serial and lots are rounded to whole numbers, with
                                    // the last two right-aligned in four columns.
                                    RString = price.ToString("F0") + serial_1.ToString("F0").PadLeft(4) + lots.ToString("F0").PadLeft(4);
                                    printString = MakePrintString(myPrinter.RecLineChars, LString, RString);
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                }
                            }

                            myPrinter.PrintNormal(PrinterStation.Receipt, System.Environment.MachineName + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001b|fP");
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Lists the items of one department with price, margin and stock, using one or two lines
        /// per item depending on the cached widths. A department number that fails to parse leaves
        /// dpmtNumber at 0, so items of department 0 are listed.
        /// </summary>
        public static void PrintItems(string dpmtNum, string dpmtName)
        {
            string fPer = null;
            int dpmtNumber;

            int.TryParse(dpmtNum, out dpmtNumber);
            myString = "SELECT NAME, PRICE, COST, BARCODE, COUNT FROM tblITEM WHERE DPMTNUM = " + dpmtNumber + " ORDER BY NAME";
            foundRows = DBClass.GetDataRows(myString);

            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {

                        try
                        {
                            timeString = DateTime.Now.ToString("G");

                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|200uF");
                            myPrinter.PrintNormal(PrinterStation.Receipt, timeString + "\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "ITEM REPORT\n");
                            myPrinter.PrintNormal(PrinterStation.Receipt, "DEPARTMENT: " + dpmtName + "\n");

                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|500uF");
                            for (int i = 0; i < foundRows.Length; i++)
                            {
                                // Margin is (price - cost) / price as a percentage with two
                                // decimals: price 2.00 and cost 1.50 give 25.00 %. A zero price
                                // prints an empty margin so the division never runs.
                                fPer = Convert.ToDecimal(foundRows[i]["PRICE"]) == 0 ? "" : ((Convert.ToDecimal(foundRows[i]["PRICE"]) - Convert.ToDecimal(foundRows[i]["COST"])) / Convert.ToDecimal(foundRows[i]["PRICE"])).ToString("P2");
                                // With two cached widths, each item fits on one line at the second
                                // width, with the name padded to 25 and the count to 6; otherwise
                                // it takes two lines, the second holding the barcode and count.
                                if (lRecLineCharsCount >= 2)
                                {
                                    myPrinter.RecLineChars = RecLineChars[1];
                                    printString = MakePrintString(myPrinter.RecLineChars, foundRows[i]["NAME"].ToString().PadRight(25) + foundRows[i]["COUNT"].ToString().PadLeft(6), foundRows[i]["PRICE"].ToString() + fPer.PadLeft(8));
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    myPrinter.RecLineChars = RecLineChars[0];
                                }
                                else
                                {
                                    printString = MakePrintString(myPrinter.RecLineChars, foundRows[i]["NAME"].ToString(), foundRows[i]["PRICE"].ToString() + fPer.PadLeft(8));
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                    printString = MakePrintString(myPrinter.RecLineChars, "  " + foundRows[i]["BARCODE"].ToString(), foundRows[i]["COUNT"].ToString().PadLeft(9));
                                    myPrinter.PrintNormal(PrinterStation.Receipt, printString + "\n");
                                }
                            }

                            // The transaction ends without a cut sequence, so this listing is not
                            // cut off.
                            myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                        }
                        catch
                        { }
                    }
                }
            }
        }

        /// <summary>
        /// Prints a name followed by its UPC-A bar code. An 8-digit code is treated as UPC-E and
        /// expanded, a 12-digit code is used as is, and any other length prints only the name. The
        /// name is sent without a newline.
        /// </summary>
        public static void PrintUPC(string name, string upc)
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                        myPrinter.PrintNormal(PrinterStation.Receipt, name);
                        if (upc.Length == 8 || upc.Length == 12)
                        {
                            if (upc.Length == 8)
                            {
                                printString = UPCE2UPCA(upc);
                            }
                            else if (upc.Length == 12)
                            {
                                printString = upc;
                            }
                            try
                            {
                                // UPC-A symbology, 5 mm high and 30 mm wide, left-aligned (-1),
                                // with the digits printed below; a rejected code is ignored so the
                                // cut and transaction end still run.
                                myPrinter.PrintBarCode(PrinterStation.Receipt, printString, BarCodeSymbology.Upca, 500, 3000, -1, BarCodeTextPosition.Below);
                            }
                            catch
                            { }
                        }
                        myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|fP");
                        myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                    }
                }
            }
        }

        /// <summary>
        /// Prints a shopping list of rows with a print time and the caller's total: for each row,
        /// column 5 and "@ " with column 0, then a bar code from column 2 when it has 8 or 12
        /// digits, then a 1 mm gap.
        /// </summary>
        public static void PrintUPCList(DataRow[] list, string total)
        {
            if (myPrinter != null)
            {
                if (myPrinter.DeviceEnabled == true)
                {
                    if (myPrinter.CapRecPresent == true)
                    {
                        myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Transaction);
                        myPrinter.PrintNormal(PrinterStation.Receipt, "PRINT TIME: " + DateTime.Now.ToString("G")+ "\n");
                        myPrinter.PrintNormal(PrinterStation.Receipt, "APX. TOTAL: " + total + "\n");
                        for (int i = 0; i < list.Length; i++)
                        {
                            myPrinter.PrintNormal(PrinterStation.Receipt, list[i][5].ToString() + "@ " + list[i][0].ToString());

                            if (list[i][2].ToString().Length == 8 || list[i][2].ToString().Length == 12)
                            {
                                if (list[i][2].ToString().Length == 8)
                                {
                                    printString = UPCE2UPCA(list[i][2].ToString());
                                }
                                else if (list[i][2].ToString().Length == 12)
                                {
                                    printString = list[i][2].ToString();
                                }
                                try
                                {
                                    // Same UPC-A size as PrintUPC but centered (-2); failures on
                                    // one row do not stop the list.
                                    myPrinter.PrintBarCode(PrinterStation.Receipt, printString, BarCodeSymbology.Upca, 500, 3000, -2, BarCodeTextPosition.Below);
                                }
                                catch
                                { }
                            }
                            myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|100uF");
                        }
                        myPrinter.PrintNormal(PrinterStation.Receipt, "\u001B|fP");
                        myPrinter.TransactionPrint(PrinterStation.Receipt, PrinterTransactionControl.Normal);
                    }
                }
            }
        }
        /// <summary>
        /// Expands an 8-digit UPC-E code into a 12-digit UPC-A string by the standard
        /// zero-suppression rules, keyed on the last of the six middle digits. It returns "invalid"
        /// for input of another length or with a first digit other than 0 or 1.
        /// </summary>
        public static string UPCE2UPCA(string upce)
        {
            string upca = null;
            string prefix = null;
            string suffix = null;
            string mid = null;

            // The first digit is the number system and must be 0 or 1; it is checked before any
            // substring is taken.
            if ((upce.Length != 8) || ((upce.Substring(0, 1) != "0") && (upce.Substring(0, 1) != "1")))
            {
                upca = "invalid";

            }
            else
            {
                // The six compressed digits between the number system and the check digit.
                mid = upce.Substring(1, 6);
                switch (mid.Substring(mid.Length - 1, 1))
                {
                    // Last digit 0, 1 or 2: the first two digits and that digit form the
                    // manufacturer part with "00", and the next three digits are the product,
                    // after "00". "123450" becomes "12000" and "00345".
                    case "0":
                        prefix = mid.Substring(0, 2) + mid.Substring(mid.Length - 1, 1) + "00";
                        suffix = "00" + mid.Substring(2, 3);
                        break;
                    case "1":
                        prefix = mid.Substring(0, 2) + mid.Substring(mid.Length - 1, 1) + "00";
                        suffix = "00" + mid.Substring(2, 3);
                        break;
                    case "2":
                        prefix = mid.Substring(0, 2) + mid.Substring(mid.Length - 1, 1) + "00";
                        suffix = "00" + mid.Substring(2, 3);
                        break;
                    // Last digit 3: three manufacturer digits plus "00", and two product digits
                    // after "000". "123453" becomes "12300" and "00045".
                    case "3":
                        prefix = mid.Substring(0, 3) + "00";
                        suffix = "000" + mid.Substring(3, 2);
                        break;
                    // Last digit 4: four manufacturer digits plus "0", and one product digit after
                    // "0000". "123454" becomes "12340" and "00005".
                    case "4":
                        prefix = mid.Substring(0, 4) + "0";
                        suffix = "0000" + mid.Substring(4, 1);
                        break;
                    // Last digit 5 to 9: five manufacturer digits, and that last digit after
                    // "0000". "123456" becomes "12345" and "00006".
                    default:
                        prefix = mid.Substring(0, 5);
                        suffix = "0000" + mid.Substring(5, 1);
                        break;
                }
                // Number system, then the ten expanded digits, then the UPC-E check digit copied
                // unchanged. "01234565" becomes "012345000065".
                upca = upce.Substring(0, 1) + prefix + suffix + upce.Substring(upce.Length - 1, 1);
            }
            return upca;
        }
    }
}

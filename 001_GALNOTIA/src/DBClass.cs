/*
 * Wraps the SQL Server access of a point-of-sale station: opening and probing the connection,
 * database backup and restore, the product key check, shifts and day close, employee time cards,
 * lookups of items and departments, totals for sales, payments and expenses, and settings for
 * receipt lines and stations. Every database method shares one static connection, data adapter,
 * DataTable and row array, so each query replaces the previous query's SelectCommand and result
 * rows, and callers must use the value a method returns rather than those fields. Many queries
 * limit themselves to the current station by comparing STATION_NAME or STATION with
 * Environment.MachineName. Times travel as strings, mostly produced with the "G" format. Error
 * handling differs from method to method: some show a MessageBox and return false or zero, some
 * swallow the error, and others let ADO.NET exceptions reach the caller.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using FormStart = GALNOTIA.FormSignOff;
using System.IO;

namespace GALNOTIA
{
    /// <summary>
    /// Each database method follows one cycle: it gets con from getConnection, runs a command or a
    /// Fill, and then usually calls con.Close. Because the next getConnection then finds the
    /// connection Closed, OpenDB runs again and rebuilds the connection string from
    /// Program.DB_LOCATION. A change to DB_LOCATION therefore takes effect at the next reopen, with
    /// no restart needed.
    /// </summary>
    internal static class DBClass
    {
        /// <summary>
        /// The single connection used by every database method. The many "con = getConnection()"
        /// assignments store this same object back into the field, so they never put a different
        /// connection in its place.
        /// </summary>
        static SqlConnection con = new SqlConnection();
        /// <summary>
        /// Shared adapter whose SelectCommand each query method replaces before calling Fill, so a
        /// command or parameters set by one method do not carry over into the next.
        /// </summary>
        static SqlDataAdapter da = new SqlDataAdapter();
        /// <summary>
        /// Connection string from the last OpenDB call; it is recomputed and overwritten each time
        /// the connection is opened.
        /// </summary>
        static string cs = null;
        /// <summary>
        /// Table holding the most recent query result. Methods reassign it to ds.Tables[0] after
        /// each Fill, so a reference taken earlier still points at the older table.
        /// </summary>
        static DataTable dt = new DataTable();
        /// <summary>
        /// Rows of the latest query that stores its result here. CheckTimeCards keeps its employee
        /// list in this field while it loops and calls GetTimeStamps, which returns its rows in a
        /// local array for exactly that reason.
        /// </summary>
        static DataRow[] foundRows = null;
        /// <summary>
        /// Root data folder; PerformBackup writes its text dump into the Backup subfolder. BackupDB
        /// and RestoreDB spell out a .bak path under the same folder as literal SQL.
        /// </summary>
        static string data_folder = @"c:\GALNOTIA\Data";
        /// <summary>
        /// Path of the text dump that PerformBackup last appended to.
        /// </summary>
        static string fileName = null;

        /// <summary>
        /// Opens the connection only when its state is Closed, then returns the shared object.
        /// Open, Connecting or Broken connections come back unchanged. When OpenDB fails, the
        /// caller gets the closed connection that OpenDB's catch block left behind.
        /// </summary>
        public static SqlConnection getConnection()
        {
            if (con.State == ConnectionState.Closed)
            {
                OpenDB();    
                return con;
            }
            return con;
        }

        /// <summary>
        /// Returns true when RXPPM.GetRXPP() equals the PID value stored in tblCONFIG, and shows no
        /// UI in that case. On a mismatch it warns the user, shows FormProductKey modally and, only
        /// if the form reports a valid PID, writes GetRXPP() into config as the new PID. Closing
        /// the form without a valid key leaves the result false, and so does a failed setConfig.
        /// </summary>
        public static bool CheckProductKey()
        {
            bool isRegistered = false;
            // getConfig returns null when no PID row exists, and Equals with a null argument is
            // false, so a fresh database also ends up in the registration dialog.
            if (!RXPPM.GetRXPP().Equals(DBClass.getConfig("PID")))
            {
                MessageBox.Show("Invalid product key. Register this product now.", "License Check", MessageBoxButtons.OK);
                FormProductKey f = new FormProductKey();
                f.ShowDialog();
                if (f.IsValidPID())
                {
                    // The key is wrapped in single quotes here because setConfig splices its value
                    // into the SQL text exactly as given. Text values must arrive already quoted.
                    if (DBClass.setConfig("PID", "'" + RXPPM.GetRXPP() + "'"))
                    {
                        isRegistered = true;
                        MessageBox.Show("Registered.", "Station Manager", MessageBoxButtons.OK);
                    }
                    else
                    {
                        isRegistered = false;
                        MessageBox.Show("Failed to register.", "Station Manager", MessageBoxButtons.OK);
                    }
                }
                // A form shown with ShowDialog is not disposed when it closes, so it is disposed
                // explicitly once the PID check is done.
                f.Dispose();
            }
            else
            {
                isRegistered = true;
            }
            return isRegistered;
        }

        /// <summary>
        /// Rebuilds the connection string and opens the connection. Any exception from Open is
        /// swallowed: the connection is closed if needed and disposed, and no error is raised.
        /// CheckConnection reads the resulting state to report whether the open worked.
        /// </summary>
        public static void OpenDB()
        {
            // The location value passes through RXPPM.GetRXPDB, and the result is assigned
            // directly as a SqlClient connection string.
            cs = RXPPM.GetRXPDB(Program.DB_LOCATION);
                
            // SqlConnection throws when ConnectionString is set on an open connection. OpenDB must
            // therefore run only while the connection is closed, which is the condition
            // getConnection and CheckConnection test before calling it.
            con.ConnectionString = cs;
            try
            {
                con.Open();
            }
            catch
            {
                closeConnection();
                try
                {
                    con.Dispose();
                }
                catch { }
            }
           
        }
        /// <summary>
        /// Closes the connection only when it is Open and ignores any error from Close. On a closed
        /// or broken connection it does nothing.
        /// </summary>
        public static void closeConnection()
        {
            if (con.State == ConnectionState.Open)
            {
                try
                {
                    con.Close();
                }
                catch { }
            }

        }
        #region Public Methods

        /// <summary>
        /// Probes the database and returns true if the connection was already open or could be
        /// opened. In both true cases it closes the connection afterwards, so the next database
        /// call reopens it through getConnection. Transitional states such as Connecting or Broken
        /// return false without any attempt to open.
        /// </summary>
        public static bool CheckConnection()
        {
            bool con_ok = false;
            if (con.State == ConnectionState.Open)
            {
                con_ok = true;
                closeConnection();
                return con_ok;
            }
            else if (con.State == ConnectionState.Closed)
            {
                OpenDB();
                if (con.State == ConnectionState.Open)
                {
                    con_ok = true;
                    closeConnection();
                }
                return con_ok;
            }
            else
            {
                return con_ok;
            }
        }

        /// <summary>
        /// Runs a server-side BACKUP DATABASE into a fixed .bak file, returning true on success.
        /// The path is resolved on the machine running SQL Server, not on this client. A failure
        /// closes the connection and returns false without a message.
        /// </summary>
        public static bool BackupDB()
        {
            bool result = false;
            // Only locations whose text lacks this server-and-database marker are backed up; for
            // the marked location the method returns false without contacting the server.
            if (!Program.DB_LOCATION.Contains("dbhost.example;database=galnotia"))//only use this for local host db
            {
                try
                {
                    SqlCommand cmdBackup = new SqlCommand();
                    cmdBackup.CommandType = CommandType.Text;
                    cmdBackup.CommandText = "BACKUP DATABASE galnotia TO DISK = 'C:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak'";
                    con = getConnection();
                    cmdBackup.Connection = con;
                    cmdBackup.ExecuteNonQuery();
                    con.Close();
                    result = true;
                }
                catch
                {
                    con.Close();
                    result = false;
                }
            }
            return result;            
        }

        /// <summary>
        /// Restores the database in two phases on the shared connection. Phase one switches the
        /// session to master, sets galnotia online, makes master the default database of login cxp
        /// and runs RESTORE from the fixed .bak file. Phase two reconnects and sets the login's
        /// default back to galnotia. Steps that already ran are not undone on failure: if RESTORE
        /// throws, the login keeps master as its default. The error is shown in a MessageBox and
        /// false is returned.
        /// </summary>
        public static bool RestoreDB()
        {
            try
            {
                SqlCommand cmdRestore = new SqlCommand();
                cmdRestore.CommandType = CommandType.Text;

                con = getConnection();
                cmdRestore.Connection = con;

                // RESTORE DATABASE needs the target database to be free of users, including the
                // session that issues it, so the session first moves to master.
                cmdRestore.CommandText = "USE master";
                cmdRestore.ExecuteNonQuery();
                cmdRestore.CommandText = "ALTER DATABASE galnotia SET ONLINE";
                cmdRestore.ExecuteNonQuery();
                // With master as the login's default database, new connections made with this
                // login during the restore start in master rather than in the database being
                // replaced.
                cmdRestore.CommandText = "ALTER LOGIN cxp WITH DEFAULT_DATABASE=[master]";
                cmdRestore.ExecuteNonQuery();
                cmdRestore.CommandText = "RESTORE DATABASE galnotia FROM DISK = 'C:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak'";
                cmdRestore.ExecuteNonQuery();
                // Closing here makes the next getConnection run OpenDB and build a fresh
                // connection against the restored database.
                con.Close();

                con = getConnection();
                cmdRestore.Connection = con;

                // The new connection starts in whatever database its connection string or login
                // names, so it switches to master again before changing the login's default.
                cmdRestore.CommandText = "USE master";
                cmdRestore.ExecuteNonQuery();
                cmdRestore.CommandText = "ALTER DATABASE galnotia SET ONLINE";
                cmdRestore.ExecuteNonQuery();
                // Puts the login's default database back to galnotia, the state phase one changed
                // before the restore.
                cmdRestore.CommandText = "ALTER LOGIN cxp WITH DEFAULT_DATABASE=[galnotia]";
                cmdRestore.ExecuteNonQuery();
                con.Close();

                return true;
            }
            catch (Exception ex)
            {
                con.Close();
                MessageBox.Show(ex.Message, "RestoreDB", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false; 
            }
        }

        /// <summary>
        /// Appends a dump of the table tbl+what to a comma-separated text file. The dump is a
        /// header line "#" + what + "*" followed by one line per row, with every value written via
        /// ToString. For example, what "ITEM" writes the header "#ITEM*" and then the item rows.
        /// Returns true on success. On error it closes the writer and the connection, shows the
        /// message and returns false.
        /// </summary>
        private static bool PerformBackup(string what)
        {
            DataRow row;
            string myString;
            DataSet ds = new DataSet();
            con = getConnection();
            StreamWriter sw = null;
            // The writer opens in append mode (second argument true), so successive calls stack
            // blocks for several tables in one file, each starting with its # header. This method
            // never truncates the file.
            fileName = data_folder + @"\Backup\cxp_raw.bak";
            // The table name becomes [tbl<what>] with any ] doubled, which keeps the value inside
            // one bracketed identifier. A null what yields [tbl].
            da.SelectCommand = new SqlCommand("SELECT * FROM [tbl" + (what ?? "").Replace("]", "]]") + "]", con);
            sw = new StreamWriter(fileName, true);
            try
            {
                ds.Clear();
                dt.Clear();
                da.Fill(ds);
                // Fill put the result in the local DataSet, and the shared dt is pointed at that
                // table for the loop below.
                dt = ds.Tables[0];
                sw.WriteLine("#" + what + "*");
                for (int i = 0; i < dt.Rows.Count; i++)
                { 
                    row = dt.Rows[i];
                    myString = null;
                    for (int j = 0; j < dt.Columns.Count; j++)
                    {
                        // A value with a comma or a quote is quoted, so the restore reads it as one field.
                        string field = row.ItemArray[j].ToString();
                        if (field.Contains(",") || field.Contains("\"")) { field = "\"" + field.Replace("\"", "\"\"") + "\""; }
                        myString = myString + field + ",";
                    }
                    //remove last character (COMMA)
                    myString = myString.Remove(myString.Length - 1);
                    sw.WriteLine(myString);
                }
                DBClass.closeConnection();
                sw.Close();
                return true;
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                if (sw != null) { sw.Close(); }
                MessageBox.Show(ex.Message, "Backup Manager", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        }
        /// <summary>
        /// Reads the CANOPENDRAWER flag for one user. A DBNull flag yields false, and any other
        /// value goes through Convert.ToBoolean, so a bit value of 1 yields true. An unknown user
        /// id returns no rows, and indexing foundRows[0] then throws IndexOutOfRangeException, so
        /// callers must pass an existing id.
        /// </summary>
        public static bool CanOpenDrawer(string userId)
        {
            bool canOpenDrawer = false;
            DataSet ds = new DataSet();
            string myString = "SELECT CANOPENDRAWER FROM tblEMPLOYEE WHERE USERID = @userId";
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["CANOPENDRAWER"]))
            {
                canOpenDrawer = Convert.ToBoolean(foundRows[0]["CANOPENDRAWER"]);
            }
            con.Close();
            return canOpenDrawer;
        }
        /// <summary>
        /// Returns true when no shift at this station is open, that is, when no row has TIMEOPEN
        /// set and TIMECLOSE still NULL. COUNT always returns exactly one row, so foundRows[0]
        /// exists even on an empty table.
        /// </summary>
        public static bool CanOpenShift()
        {
            bool result = false;
            DataSet ds = new DataSet();
            string myString = "SELECT COUNT(ID) AS COUNTER FROM tblSHIFT WHERE TIMEOPEN IS NOT NULL AND TIMECLOSE IS NULL AND STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNTER"]) == 0)
            {
                result = true;
            }
            return result;
        }
        /// <summary>
        /// True only when the id belongs to an employee whose EMPSTATE is WORKING; former employees
        /// and unknown ids give false. Several matching rows still give true.
        /// </summary>
        public static bool CheckUserId(string userId)
        {
            DataSet ds = new DataSet();
            string myString = null;
            con = getConnection();
            myString = "SELECT USERID FROM tblEMPLOYEE WHERE USERID = @userId AND EMPSTATE = 'WORKING'";
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 0)
            {  
                con.Close();
                return false;
            }
            con.Close();
            return true;
        }
        /// <summary>
        /// Checks, for every WORKING employee, that the time stamps in [timeFrom, timeTo) alternate
        /// between IN and OUT and that every OUT that fits the pattern has HOURS filled. It returns
        /// false if any employee breaks either rule and true otherwise, including when nobody has
        /// stamps in the window. It keeps scanning after a failure; the result just stays false.
        /// </summary>
        public static bool CheckTimeCards(string timeFrom, string timeTo)
        {
            bool result = true;
            DataSet ds = new DataSet();
            // GetDataRows stores the employee rows in the shared foundRows, and the loop reads
            // them from there. GetTimeStamps hands back a local array, which leaves this list
            // intact during the loop.
            foundRows = GetDataRows("SELECT USERID FROM tblEMPLOYEE WHERE EMPSTATE = 'WORKING'");
            DataRow[] rows;
            string action = null;
            for (int i = 0; i < foundRows.Length; i++)
            {
                rows = GetTimeStamps(foundRows[i]["USERID"].ToString(), timeFrom, timeTo);
                if (rows.Length > 0)
                {
                    // The expected action starts as the first stamp's own action, so a window may
                    // begin with either IN or OUT. It then flips after every row, whether that row
                    // matched or not.
                    action = rows[0]["ACTION"].ToString();
                    for (int j = 0; j < rows.Length; j++)
                    {
                        // Trace: IN, OUT(8.5), IN, OUT(NULL) passes the first three rows, and the
                        // fourth matches the expected OUT but has NULL HOURS, so the result is
                        // false. IN, IN fails at the second row, where OUT was expected.
                        if (rows[j]["ACTION"].ToString().Equals(action))
                        {
                            if (action.Equals("OUT"))
                            {
                                // An OUT that fits the alternation must carry its computed hours.
                                // A NULL here, for example one left by DeleteTimeStamp after its
                                // IN was removed, also fails the check.
                                if (DBNull.Value.Equals(rows[j]["HOURS"]))
                                {
                                    result = false;
                                }
                            }
                        }
                        else
                        {
                            result = false;
                        }
                        if (action.Equals("IN"))
                        {
                            action = "OUT";
                        }
                        else
                        {
                            action = "IN";
                        }
                    }
                }
            }
            return result;
        }      
        /// <summary>
        /// Returns true when ENABLE_PPC is not "true", ignoring case. When it is, the result is
        /// whatever ClassPPC.Settle returns for the day-open time.
        /// </summary>
        public static bool CloseDay(string dayOpenTime)
        {
            bool result = false;
            // The ENABLE_PPC config row must exist. getConfig returns null when it does not, and
            // calling ToLower on null throws NullReferenceException.
            if (getConfig("ENABLE_PPC").ToLower() == "true")
            {
                if (ClassPPC.Settle(dayOpenTime))
                {
                    result = true;
                };
            }
            else
            {
                result = true;
            }

            return result;
        }
        /// <summary>
        /// Copies every row of tblTX into tblTXPOOL, one INSERT per row, built from the row's
        /// values as text. The VALUES list has no column names, so its order must match tblTXPOOL's
        /// column order. On the first error it shows the message and stops; rows inserted before
        /// that stay in tblTXPOOL.
        /// </summary>
        private static void InsertTXPool()
        {
            string txnum = null;
            string gtxtime = null;
            string gid = null;
            string dpmtnum = null;
            string itemname = null;
            string count = null;
            string price = null;
            string tax = null;
            string empid = null;
            string state = null;
            string reason = null;
            string station = null;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;

            try
            {
                con = getConnection();
                cmd.Connection = con;

                DataSet ds = new DataSet();

                da.SelectCommand = new SqlCommand("SELECT * FROM tblTX", con);
                da.Fill(ds);
                dt = ds.Tables[0];
                foundRows = null;
                foundRows = dt.Select();
                for (int i = 0; i < foundRows.Length; i++)
                {
                    txnum = foundRows[i]["TXNUM"].ToString();
                    gtxtime = foundRows[i]["GTXTIME"].ToString();
                    gid = foundRows[i]["GID"].ToString();
                    dpmtnum = foundRows[i]["DPMTNUM"].ToString();
                    itemname = foundRows[i]["ITEMNAME"].ToString();
                    count = foundRows[i]["COUNT"].ToString();
                    price = foundRows[i]["PRICE"].ToString();
                    tax = foundRows[i]["TAX"].ToString();
                    empid = foundRows[i]["EMPID"].ToString();
                    state = foundRows[i]["STATE"].ToString();
                    reason = foundRows[i]["REASON"].ToString();
                    // A DBNull REASON converts to zero-length text through ToString and is written
                    // as SQL NULL. Any other reason is wrapped in single quotes as a text literal.
                    if (reason.Length == 0)
                    {
                        reason = "NULL";
                    }
                    else
                    {
                        reason = "'" + reason + "'";
                    }
                    station = foundRows[i]["STATION_NAME"].ToString();

                    // TXNUM, GID, DPMTNUM, COUNT, PRICE and TAX are spliced unquoted as numbers,
                    // while GTXTIME, ITEMNAME, EMPID, STATE and STATION_NAME are quoted as text.
                    cmd.CommandText = "INSERT INTO tblTXPOOL VALUES (" + txnum +
                        ", '" + gtxtime + "', " + gid + ", " + dpmtnum +
                        ", '" + itemname + "', " + count + ", " + price + ", " + tax + ", '"
                        + empid + "', '" + state + "', " + reason + ", '" + station + "')";
                    cmd.ExecuteNonQuery();
                }
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                MessageBox.Show(ex.Message, "Close Day", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }
        /// <summary>
        /// Stamps TIMECLOSE on the shift that matches the employee, the exact TIMEOPEN string and
        /// this station. It then prints the shift report for that window and writes three log
        /// lines. The method returns true whenever the UPDATE runs without an exception, even if it
        /// matched no row.
        /// </summary>
        public static bool CloseShift(string empId, string timeOpen)
        {
            bool result = false;
            string timeNow;
            // "G" is the culture's general date with long time, the same format OpenShift uses for
            // TIMEOPEN. The same string is both stored and passed to the shift report, so the
            // report ends exactly at the stored close time.
            timeNow = DateTime.Now.ToString("G");
            string myString = null;
            myString = "UPDATE tblSHIFT SET TIMECLOSE = @timeNow WHERE EMPID = @empId" +
                " AND TIMEOPEN = @timeOpen AND STATION_NAME = @stationName";
            bool updated;
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = myString;
                cmd.Parameters.AddWithValue("@timeNow", timeNow);
                cmd.Parameters.AddWithValue("@empId", empId ?? "");
                cmd.Parameters.AddWithValue("@timeOpen", timeOpen ?? "");
                cmd.Parameters.AddWithValue("@stationName", Environment.MachineName);
                con = getConnection();
                cmd.Connection = con;
                cmd.ExecuteNonQuery();
                con.Close();
                updated = true;
            }
            catch
            {
                DBClass.closeConnection();
                updated = false;
            }
            if (updated)
            {
                result = true;
                // Exceptions from printing or logging are swallowed, so a printer problem does not
                // turn a shift that was already closed into a false result.
                try
                {
                    ClassOposPrinter.PrintShiftReport(timeOpen, timeNow, empId);
                    FormStart.WriteLogFile("----------------------------------");
                    FormStart.WriteLogFile("SHIFT CLOSED.");
                    FormStart.WriteLogFile("----------------------------------");
                }
                catch { }
            }
            
            return result;
        }
        /// <summary>
        /// Inserts a new open shift for the employee at this station, with the current time in "G"
        /// format, and returns UpdateData's success flag. Fresh SqlParameter objects are built on
        /// each call, since a parameter can belong to only one command's collection.
        /// </summary>
        public static bool OpenShift(string empId)
        {
            return UpdateData("INSERT INTO tblSHIFT (EMPID, TIMEOPEN, STATION_NAME) VALUES (@empId, @timeOpen, @stationName)",
                new SqlParameter("@empId", empId ?? ""), new SqlParameter("@timeOpen", DateTime.Now.ToString("G")),
                new SqlParameter("@stationName", Environment.MachineName));
        }
        /// <summary>
        /// Finds the start of the current reporting period for this station: the latest DAYCLOSED
        /// earlier than targetTime. If no day has been closed before that time, it falls back to
        /// the earliest TIMEOPEN at the station, so the first period starts at the first shift ever
        /// opened there.
        /// </summary>
        public static string GetLastDayCloseTime(string targetTime)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(DAYCLOSED) AS MAXTIME FROM tblSHIFT WHERE DAYCLOSED IS NOT NULL AND DAYCLOSED < @targetTime AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.SelectCommand.Parameters.AddWithValue("@targetTime", targetTime ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            // MAX over no matching rows still returns one row, holding NULL, so this test and not
            // the row count detects "no earlier day close".
            if (DBNull.Value.Equals(foundRows[0]["MAXTIME"]))
            {
                da.SelectCommand = new SqlCommand("SELECT MIN(TIMEOPEN) AS MINTIME FROM tblSHIFT WHERE STATION_NAME = '" + Environment.MachineName + "'", con);
                // The DataSet and table are cleared before the second Fill, so the MINTIME result
                // does not end up next to the old MAXTIME row.
                ds.Clear();
                dt.Clear();
                da.Fill(ds);
                dt = ds.Tables[0];
                foundRows = null;
                foundRows = dt.Select();
                result = foundRows[0]["MINTIME"].ToString();
            }
            else
            {
                result = foundRows[0]["MAXTIME"].ToString();
            }
            return result;
        }
        /// <summary>
        /// Runs whatever SQL text it receives, despite its name. It returns true when no exception
        /// occurs, whatever the number of affected rows, and shows a MessageBox on error before
        /// returning false.
        /// </summary>
        public static bool DeleteData(string deleteString)
        {
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = deleteString;
                con = getConnection();
                cmd.Connection = con;
                cmd.ExecuteNonQuery();
                con.Close();
                return true;
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                MessageBox.Show(ex.Message, "Delete Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        }
        /// <summary>
        /// Removes one time card stamp, identified by user, action and exact time text. When the
        /// removed stamp is an IN, the OUT that follows it first has its HOURS cleared, because
        /// those hours were measured from this IN. Returns false after showing a message on any
        /// error.
        /// </summary>
        public static bool DeleteTimeStamp(string userId, string action, string timeString)
        {
            DataSet ds = new DataSet();
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            try
            {
                if (action.Equals("IN"))
                {
                    // Looks up the stamp that immediately follows the IN being removed, meaning
                    // the smallest TIME after it for this user.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = (SELECT MIN (TIME) FROM tblTIMECARD WHERE USERID = @userId" +
                        " AND TIME > @timeString)", con);
                    da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
                    da.SelectCommand.Parameters.AddWithValue("@timeString", timeString ?? "");
                    da.Fill(ds);
                    dt = ds.Tables[0];
                    foundRows = null;
                    foundRows = dt.Select();
                    if (foundRows.Length == 1)
                    {
                        // Only an OUT directly after the IN holds hours computed from it. Clearing
                        // them also drops them from GetHours(userId, …) totals, which skip OUT
                        // rows with NULL HOURS.
                        if (foundRows[0]["ACTION"].ToString().Equals("OUT"))
                        {
                            cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = NULL WHERE USERID = @userId" +
                                " AND ACTION = 'OUT' AND TIME = @time";
                            cmd.Parameters.Clear();
                            cmd.Parameters.AddWithValue("@userId", userId ?? "");
                            cmd.Parameters.AddWithValue("@time", foundRows[0]["TIME"].ToString());
                            cmd.ExecuteNonQuery();
                        }
                    }
                }
                // The delete runs for both actions. Removing an OUT touches no other row, because
                // an OUT's hours live on the OUT row itself.
                cmd.CommandText = "DELETE FROM tblTIMECARD WHERE USERID = @userId AND ACTION = @action" +
                    " AND TIME = @timeString";
                cmd.Parameters.Clear();
                cmd.Parameters.AddWithValue("@userId", userId ?? "");
                cmd.Parameters.AddWithValue("@action", action ?? "");
                cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                cmd.ExecuteNonQuery();
                con.Close();
                return true;
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                MessageBox.Show(ex.Message, "Delete Time Stamp", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        }
        /// <summary>
        /// Runs a query and returns its first row's first column as an int. Any conversion failure
        /// returns 0, including no rows, DBNull or non-numeric text. For example, "SELECT COUNT(*)
        /// FROM tblITEM" on a table with 12 rows returns 12.
        /// </summary>
        public static int GetCounter(string myString)
        {
            int result = 0;
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            try
            {
                result = Convert.ToInt32(foundRows[0][0]);
            }
            catch
            {
                result = 0;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Reads the VALUE stored for a config TYPE. It returns null when the row is missing or
        /// VALUE is NULL, and the first match when TYPE occurs more than once.
        /// </summary>
        public static string getConfig(string type)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT VALUE FROM tblCONFIG WHERE TYPE = @type", con);
            da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length > 0 && !DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                result = foundRows[0]["VALUE"].ToString();
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Sums sales lines, PRICE × COUNT + TAX, for the 24 hours starting at targetDay, counting
        /// only departments below 100 and skipping items named WINNING. A line with PRICE 2.50,
        /// COUNT 2 and TAX 0.35 adds 5.35. Errors are shown in a MessageBox and return 0.
        /// </summary>
        public static decimal GetDailySales(string targetDay)
        {
            decimal result = 0;
            string targetString = null; ;
            string targetDayString = null;
            DateTime targetDate;
            DateTime tomorrow;
            DataSet ds;
            // targetDay is parsed with the current culture and moved one day ahead. The upper
            // bound, @nextDay, is that moment as text. A targetDay at midnight covers one calendar
            // day, while one at 08:00 runs to 08:00 the next day.
            targetDate = Convert.ToDateTime(targetDay);
            tomorrow = targetDate.AddDays(1);
            targetDayString = tomorrow.ToString();
            
            targetString = "GTXTIME >= @targetDay AND GTXTIME < @nextDay";
            try
            {
                ds = new DataSet();
                con = getConnection();
                // The same sales filter, DPMTNUM below 100 and ITEMNAME not WINNING, appears in
                // GetHourlySales, GetPeriodicSales, GetMonthlySales and GetYearlySales; change all
                // of them together to keep the totals consistent.
                da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE DPMTNUM < 100 " +
                    "AND ITEMNAME <> 'WINNING' AND " + targetString, con);
                da.SelectCommand.Parameters.AddWithValue("@targetDay", targetDay ?? "");
                da.SelectCommand.Parameters.AddWithValue("@nextDay", targetDayString);
                da.Fill(ds);
                dt = ds.Tables[0];
                foundRows = null;
                foundRows = dt.Select();
                // SUM over no rows returns one row holding NULL, which this test turns into a
                // total of 0.
                if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
                {
                    result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Get Daily Sales", MessageBoxButtons.OK);
            }
            con.Close();

            return result;
        }
        /// <summary>
        /// Runs a query and returns all its rows. The rows are also kept in the shared dt and
        /// foundRows, which CheckTimeCards relies on. dt is cleared first, so anyone still holding
        /// the old table sees it emptied.
        /// </summary>
        public static DataRow[] GetDataRows(string myString)
        {
            DataSet ds = new DataSet();
            dt.Clear();
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            con.Close();
            return foundRows;
        }
        /// <summary>
        /// Parameterized form that touches neither dt nor foundRows. The SqlParameter objects
        /// become part of this command, so callers must pass fresh instances on each call, because
        /// one parameter cannot sit in two collections.
        /// </summary>
        public static DataRow[] GetDataRows(string myString, params SqlParameter[] parameters)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddRange(parameters);
            da.Fill(ds);
            con.Close();
            return ds.Tables[0].Select();
        }
        /// <summary>
        /// Returns the full DataSet of a query. Multiple result sets in the SQL text arrive as
        /// multiple tables.
        /// </summary>
        public static DataSet GetDataSet(string myString)
        {
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Returns the query's first value formatted with "N", which gives grouped thousands and
        /// two decimals in the current culture: 1234.5 becomes "1,234.50" under en-US. A DBNull
        /// value yields "0.00". The query must return at least one row, because foundRows[0] is
        /// read without a check.
        /// </summary>
        public static string GetAmount(string myString)
        {
            string result = "0.00";
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0][0]))
            {
                result = Convert.ToDecimal(foundRows[0][0]).ToString("N");
            }
            
            con.Close();
            return result;
        }
        /// <summary>
        /// Like GetAmount but returns the raw decimal. No rows, DBNull and any query or conversion
        /// error all yield 0, because the whole lookup sits in a catch that swallows everything.
        /// GetCashInDrawer builds on this so that missing activity counts as zero.
        /// </summary>
        public static decimal GetAmountD(string myString)
        {
            decimal result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            try
            {
                da.SelectCommand = new SqlCommand(myString, con);
                da.Fill(ds);
                dt = ds.Tables[0];
                foundRows = null;
                foundRows = dt.Select();
                if (foundRows.Length > 0 && !DBNull.Value.Equals(foundRows[0][0]))
                {
                    result = Convert.ToDecimal(foundRows[0][0]);
                }
            }
            catch { }

            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the query's first value as text, or null when there are no rows or the value is
        /// DBNull.
        /// </summary>
        public static string GetDataValue(string myString)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length > 0 && !DBNull.Value.Equals(foundRows[0][0]))
            {
                result = foundRows[0][0].ToString();
            }
            
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the department's name only when exactly one department has that number, and null
        /// otherwise. IsInside treats a null name as an inside department.
        /// </summary>
        public static string GetDpmtName(byte dpmtNum)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNAME FROM tblDEPARTMENT WHERE DPMTNUM = " + dpmtNum, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = foundRows[0]["DPMTNAME"].ToString();
                con.Close();
                return result;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the number of the department with this name, or 0 when no department or several
        /// share the name. A stored number above 255 makes Convert.ToByte throw OverflowException.
        /// </summary>
        public static byte getDPMTNUM(string dpmtName)
        {
            byte result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNAME = @dpmtName", con);
            da.SelectCommand.Parameters.AddWithValue("@dpmtName", dpmtName ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = Convert.ToByte(foundRows[0]["DPMTNUM"]);
            }          
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the department of the first item with this name, or 0 when no item matches. With
        /// duplicate names, which row comes first is up to the database.
        /// </summary>
        public static byte GetDpmtNumByItemName(string itemName)
        {
            byte result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblITEM WHERE NAME = @itemName", con);
            da.SelectCommand.Parameters.AddWithValue("@itemName", itemName ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length > 0)
            {
                result = Convert.ToByte(foundRows[0]["DPMTNUM"]);
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the department of the first item with this bar code. An unknown bar code gives
        /// no rows, and foundRows[0] then throws.
        /// </summary>
        public static byte GetDpmtNumByBarCode(string barCode)
        {
            byte result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblITEM WHERE BARCODE = @barCode", con);
            da.SelectCommand.Parameters.AddWithValue("@barCode", barCode ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            result = Convert.ToByte(foundRows[0]["DPMTNUM"]);
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns FORPRICE for the item with this bar code, or 0 unless exactly one item carries
        /// the code. A DBNull FORPRICE makes Convert.ToDecimal throw.
        /// </summary>
        public static decimal GetForPrice(string barCode)
        {
            decimal forPrice = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT FORPRICE FROM tblITEM WHERE BARCODE = @barCode", con);
            da.SelectCommand.Parameters.AddWithValue("@barCode", barCode ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                forPrice = Convert.ToDecimal(foundRows[0]["FORPRICE"]);
            }
            con.Close();
            return forPrice;
        }
        /// <summary>
        /// Returns the PRICE of the first item with this bar code. An unknown bar code throws at
        /// foundRows[0].
        /// </summary>
        public static decimal GetPriceByBarCode(string barCode)
        {
            decimal result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT PRICE FROM tblITEM WHERE BARCODE = @barCode", con);
            da.SelectCommand.Parameters.AddWithValue("@barCode", barCode ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            result = Convert.ToDecimal(foundRows[0]["PRICE"]);
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the printer name configured for a department, or null unless exactly one
        /// department row has that number.
        /// </summary>
        public static string getDpmtPrinter(int dpmtNumber)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT PRINTERNAME FROM tblDEPARTMENT WHERE DPMTNUM = " + dpmtNumber, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = foundRows[0]["PRINTERNAME"].ToString();
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns every employee row, ordered by USERID.
        /// </summary>
        public static DataSet GetEmpInfo()
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblEMPLOYEE ORDER BY USERID", con);
            da.Fill(ds);
            con.Close();
            return ds;
        }    

        /// <summary>
        /// Returns the rows whose USERID matches, which for an unknown id is an empty table inside
        /// the DataSet.
        /// </summary>
        public static DataSet GetEmpInfo(string userId)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblEMPLOYEE WHERE USERID = @userId", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Builds the display name as last name, space, first name; for example, LNAME "Yz" and
        /// FNAME "X" give "Yz X". Returns null unless exactly one employee has the id.
        /// </summary>
        public static string GetEmpName(string userId)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT FNAME, LNAME FROM tblEMPLOYEE WHERE USERID = @userId", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = foundRows[0]["LNAME"].ToString() + " " + foundRows[0]["FNAME"].ToString();
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Builds the first name plus the initial of the last name; for example, FNAME "X" and
        /// LNAME "Yz" give "X Y". An empty LNAME makes Substring(0, 1) throw
        /// ArgumentOutOfRangeException.
        /// </summary>
        public static string GetEmpShortName(string userId)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT FNAME, LNAME FROM tblEMPLOYEE WHERE USERID = @userId", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = foundRows[0]["FNAME"].ToString() + " " + foundRows[0]["LNAME"].ToString().Substring(0,1);
            }
            con.Close();
            return result;
        }
        
        /// <summary>
        /// Returns the ENDREASON of the first matching employee as text. An unknown id throws at
        /// foundRows[0].
        /// </summary>
        public static string GetEndReason(string userId)
        {
            string endReason;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT ENDREASON FROM tblEMPLOYEE WHERE USERID = @userId", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            endReason = foundRows[0]["ENDREASON"].ToString();
            con.Close();
            return endReason;
        }
        /// <summary>
        /// Returns the next group id for tblTX: the highest GID across all stations plus one. MAX
        /// 41 gives 42, and an empty table, where MAX is NULL, gives 1.
        /// </summary>
        public static int GetGID()
        {
            int result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GID) AS MAXGID FROM tblTX", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["MAXGID"]))
            {
                result = Convert.ToInt32(foundRows[0]["MAXGID"].ToString());
            }
            return result + 1;
        }
        /// <summary>
        /// Returns all receipt line rows that updateReceiptLine maintains.
        /// </summary>
        public static DataSet getHeaderLines()
        {
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT * FROM tblRECEIPTLINE", con);
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Computes the hours between two time strings as a decimal: 09:00 to 17:30 is 510 minutes,
        /// and 510 / 60 = 8.5. The strings are parsed with the current culture, and an OUT earlier
        /// than its IN gives a negative number.
        /// </summary>
        private static decimal GetHours(string timeInString, string timeOutString)
        {
            decimal hours = 0;
            DateTime timeIn;
            timeIn = Convert.ToDateTime(timeInString);
            hours = Convert.ToDecimal(Convert.ToDateTime(timeOutString).Subtract(timeIn).TotalMinutes) / 60;
            return hours;
        }
        /// <summary>
        /// Adds up the HOURS of this user's OUT stamps in [timeFrom, timeTo). OUT rows with NULL
        /// hours, such as those cleared by DeleteTimeStamp, are not counted; for example, 8.5 plus
        /// 4.25 gives 12.75.
        /// </summary>
        public static decimal GetHours(string userId, string timeFrom, string timeTo)
        {
            decimal result = 0;
            int i;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT HOURS FROM tblTIMECARD WHERE USERID = @userId" +
                " AND TIME >= @timeFrom AND TIME < @timeTo" +
                " AND ACTION = 'OUT' AND HOURS IS NOT NULL", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.SelectCommand.Parameters.AddWithValue("@timeFrom", timeFrom ?? "");
            da.SelectCommand.Parameters.AddWithValue("@timeTo", timeTo ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            for (i = 0; i < foundRows.Length; i++)
            { 
                result = result + Convert.ToDecimal(foundRows[i]["HOURS"]);
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Sums sales lines under the same filter as GetDailySales for a two-hour window starting
        /// at time. 14:00 covers 14:00 up to, but not including, 16:00. Both bounds are spliced in
        /// as "G" text.
        /// </summary>
        public static decimal GetHourlySales(DateTime time)
        {
            decimal total = 0;
            string targetString = null;
            DataSet ds;
            targetString = "GTXTIME >= '" + time.ToString("G") + "' AND GTXTIME < '" + time.AddHours(2).ToString("G") + "'";

            ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE DPMTNUM < 100 " +
                "AND ITEMNAME <> 'WINNING' AND " + targetString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = total + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();

            return total;
        }
        /// <summary>
        /// Returns the highest GID that has an OPEN line, across all stations, or 0 when none
        /// exists.
        /// </summary>
        public static int GetOpenGID()
        {
            int result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GID) AS MAXGID FROM tblTX WHERE STATE = 'OPEN'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["MAXGID"]))
            {
                result = Convert.ToInt32(foundRows[0]["MAXGID"].ToString());
            }
            return result;
        }
        /// <summary>
        /// Returns the highest GID with a REFUND line at this station, or 0 when none exists.
        /// </summary>
        public static int GetRefundGID()
        {
            int result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GID) AS MAXGID FROM tblTX WHERE STATE = 'REFUND' " +
                "AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["MAXGID"]))
            {
                result = Convert.ToInt32(foundRows[0]["MAXGID"].ToString());
            }
            return result;
        }
        /// <summary>
        /// Returns the items of one department, ordered by name.
        /// </summary>
        public static DataSet getItems(int dpmtNum)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblITEM WHERE DPMTNUM = " + dpmtNum + "ORDER BY NAME", con);
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Returns the next invoice number as text: the highest INVOICE in tblBATCH plus one, or
        /// "1" when the table has no invoice yet. MAX 99 gives "100".
        /// </summary>
        public static string GetInvoiceNumber()
        {
            string result = null;
            DataSet ds = new DataSet();
            string myString = null;
            myString = "SELECT MAX(INVOICE) AS MAXINVOICE FROM tblBATCH";
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["MAXINVOICE"]))
            {
                result = (Convert.ToInt32(foundRows[0]["MAXINVOICE"]) + 1).ToString();
            }
            else
            {
                result = "1";
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the item name for a bar code, or null unless exactly one item carries the code.
        /// </summary>
        public static string GetItemNameByBarCode(string barCode)
        {
            string result = null;
            DataSet ds = new DataSet();
            string myString = null;
            myString = "SELECT NAME FROM tblITEM WHERE BARCODE = @barCode";
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddWithValue("@barCode", barCode ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = Convert.ToString(foundRows[0]["NAME"]);
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the PRICE of the first item with this name. An unknown name throws at
        /// foundRows[0].
        /// </summary>
        public static decimal GetItemPrice(string name)
        {
            decimal result = 0;
            DataSet ds = new DataSet();
            string myString = null;
            myString = "SELECT PRICE FROM tblITEM WHERE NAME = @name";
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddWithValue("@name", name ?? "");
            
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            result = Convert.ToDecimal(foundRows[0]["PRICE"]);
            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT for one category within a calendar month. Year and month are spliced
        /// in as integers, so month 3 matches only rows whose DATE falls in March of that year. A
        /// DBNull sum returns 0.
        /// </summary>
        public static decimal GetMonthlyCategoryExpense(int year, int month, string category)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (MONTH, DATE) = " + month.ToString() + " AND DATEPART (YEAR, DATE) = " + year.ToString();
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE CATEGORY = @category" +
                                              " AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@category", category ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT for one TITLE within a month. Year and month arrive as text
        /// parameters compared against DATEPART's integer, so they must hold plain digits such as
        /// "3", which SQL Server converts for the comparison.
        /// </summary>
        public static decimal GetMonthlyTitleExpense(string year, string month, string title)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, DATE) = @year AND DATEPART (MONTH, DATE) = @month";
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE TITLE = @title" +
                                              " AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@title", title ?? "");
            da.SelectCommand.Parameters.AddWithValue("@year", year ?? "");
            da.SelectCommand.Parameters.AddWithValue("@month", month ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums every tblEXPENSE row in the month, with no category, type, title or payer filter.
        /// Year and month must be digit strings, as in GetMonthlyTitleExpense.
        /// </summary>
        public static decimal GetMonthlyPayoutTotal(string year, string month)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, DATE) = @year AND DATEPART (MONTH, DATE) = @month";
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@year", year ?? "");
            da.SelectCommand.Parameters.AddWithValue("@month", month ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT in the month for one PAIDBY value, such as the CASH value
        /// GetCashInDrawer also uses.
        /// </summary>
        public static decimal GetMonthlyPaidbyExpense(string year, string month, string paidby)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, DATE) = @year AND DATEPART (MONTH, DATE) = @month";
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE PAIDBY = @paidby" +
                                              " AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@paidby", paidby ?? "");
            da.SelectCommand.Parameters.AddWithValue("@year", year ?? "");
            da.SelectCommand.Parameters.AddWithValue("@month", month ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT for one TYPE within a month given as integers; a DBNull sum returns
        /// 0.
        /// </summary>
        public static decimal GetMonthlyTypeExpense(int year, int month, string type)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, DATE) = " + year.ToString() + " AND DATEPART (MONTH, DATE) = " + month.ToString();
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE TYPE = @type" +
                                              " AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT for one category over a whole calendar year.
        /// </summary>
        public static decimal GetYearlyCategoryExpense(int year, string category)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, DATE) = " + year.ToString();
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE CATEGORY = @category" +
                                              " AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@category", category ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT for one TYPE over a whole calendar year.
        /// </summary>
        public static decimal GetYearlyTypeExpense(int year, string type)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, DATE) = " + year.ToString();
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE TYPE = @type" +
                                              " AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums sales lines for a calendar month with the same department and WINNING filter as
        /// GetDailySales. Errors are shown in a MessageBox and return 0.
        /// </summary>
        public static decimal GetMonthlySales(int year, int month)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString() + " AND DATEPART (MONTH, GTXTIME) = " + month.ToString();
            try
            {
                DataSet ds = new DataSet();
                con = getConnection();
                da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE DPMTNUM < 100 " +
                    "AND ITEMNAME <> 'WINNING' AND " + targetString, con);
                da.Fill(ds);
                dt = ds.Tables[0];
                foundRows = null;
                foundRows = dt.Select();
                if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
                {
                    result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Get Monthly Sales", MessageBoxButtons.OK);
            }
            con.Close();

            return result;
        }
        /// <summary>
        /// Sums refunded or voided value rung up by one employee in a month. Type "BOTH" covers
        /// STATE REFUNDED and VOIDED; any other type must equal STATE exactly. ABS is applied to
        /// the price part and the tax part separately, so a line with PRICE -3.00, COUNT 2 and TAX
        /// -0.42 adds 6.00 + 0.42 = 6.42.
        /// </summary>
        public static decimal GetMonthlySalesReturn(string type, int year, int month, string userId)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString() + " AND DATEPART (MONTH, GTXTIME) = " + month.ToString() +
                           " AND EMPID = @userId";
            DataSet ds = new DataSet();
            con = getConnection();
            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + targetString, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE = @type" +
                                              " AND " + targetString, con);
                da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            }
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();
            return result;
        }
        /// <summary>
        /// Same as GetMonthlySalesReturn but across all employees: "BOTH" means REFUNDED plus
        /// VOIDED, and other types match STATE exactly.
        /// </summary>
        public static decimal GetMonthlySalesReturnTotal(string type, int year, int month)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString() + " AND DATEPART (MONTH, GTXTIME) = " + month.ToString();
            DataSet ds = new DataSet();
            con = getConnection();
            if (type == "BOTH")
            {                
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + targetString, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE = @type" +
                                              " AND " + targetString, con);
                da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            }           
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();
            return result;
        }
        /// <summary>
        /// Sums refunded or voided value for one employee over a calendar year, using the same
        /// "BOTH" rule and per-part ABS as the monthly version.
        /// </summary>
        public static decimal GetYearlySalesReturn(string type, int year, string userId)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString() + " AND EMPID = @userId";
            DataSet ds = new DataSet();
            con = getConnection();
            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + targetString, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE = @type" +
                                              " AND " + targetString, con);
                da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            }
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums refunded or voided value for all employees over a calendar year.
        /// </summary>
        public static decimal GetYearlySalesReturn(string type, int year)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString();
            DataSet ds = new DataSet();
            con = getConnection();
            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + targetString, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS TOTAL FROM tblTX WHERE STATE = @type" +
                                              " AND " + targetString, con);
                da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            }
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums payments of one PAYTYPE in [from, to). CASH counts the full AMOUNT. Every other
        /// type subtracts CASHBACK, so a card payment of 50.00 with 20.00 cash back counts 30.00.
        /// </summary>
        public static decimal GetPeriodicTypePayment(string type, string from, string to)
        {
            decimal payment = 0;
            string targetAmount = null;
            DataSet ds = new DataSet();
            con = getConnection();

            if (type == "CASH")
            {
                targetAmount = "AMOUNT";
            }
            else
            {
                targetAmount = "AMOUNT - CASHBACK";
            }
            da.SelectCommand = new SqlCommand("SELECT SUM(" + targetAmount + ") AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= @from" +
                                              " AND GTXTIME < @to AND PAYTYPE = @type", con);
            da.SelectCommand.Parameters.AddWithValue("@from", from ?? "");
            da.SelectCommand.Parameters.AddWithValue("@to", to ?? "");
            da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                payment = payment + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();
            return payment;
        }
        /// <summary>
        /// Sums sales lines in [from, to) with the same department and WINNING filter as
        /// GetDailySales; a DBNull sum returns 0.
        /// </summary>
        public static decimal GetPeriodicSales(string from, string to)
        {
            decimal total = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GTXTIME >= @from" +
                                              " AND GTXTIME < @to AND DPMTNUM < 100 AND ITEMNAME <> 'WINNING'", con);
            da.SelectCommand.Parameters.AddWithValue("@from", from ?? "");
            da.SelectCommand.Parameters.AddWithValue("@to", to ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = total + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return total;
        }
        /// <summary>
        /// Sums PRICE × COUNT, without tax, for one department in [from, to), and returns the
        /// absolute value of the total. A department whose lines net to -12.00 reports 12.00.
        /// dpmtNum travels as a text parameter.
        /// </summary>
        public static decimal GetPeriodicDpmtSales(string dpmtNum, string from, string to)
        {
            decimal total = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= @from" +
                                              " AND GTXTIME < @to AND DPMTNUM = @dpmtNum", con);
            da.SelectCommand.Parameters.AddWithValue("@from", from ?? "");
            da.SelectCommand.Parameters.AddWithValue("@to", to ?? "");
            da.SelectCommand.Parameters.AddWithValue("@dpmtNum", dpmtNum ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Math.Abs(Convert.ToDecimal(foundRows[0]["TOTAL"]));
            }

            con.Close();
            return total;
        }
        /// <summary>
        /// Sums PRICE × COUNT of WINNING lines in [from, to) and keeps the sign as stored.
        /// </summary>
        public static decimal GetPeriodicWinningTotal(string from, string to)
        {
            decimal total = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX WHERE GTXTIME >= @from" +
                                              " AND GTXTIME < @to AND ITEMNAME = 'WINNING'", con);
            da.SelectCommand.Parameters.AddWithValue("@from", from ?? "");
            da.SelectCommand.Parameters.AddWithValue("@to", to ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return total;
        }
        /// <summary>
        /// Sums one department's lines, tax included, for a month. ABS is applied after summing, so
        /// sales of 10.00 and refunds of -4.00 report 6.00, not 14.00.
        /// </summary>
        public static decimal GetMonthlyDpmtSales(int year, int month, int dpmtNum)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString() + " AND DATEPART (MONTH, GTXTIME) = " + month.ToString();
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT ABS(SUM((PRICE * COUNT) + TAX)) AS TOTAL FROM tblTX WHERE DPMTNUM = " +
                dpmtNum + " AND " + targetString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Yearly version of GetMonthlyDpmtSales: the sum is tax-inclusive, with ABS applied to the
        /// net total.
        /// </summary>
        public static decimal GetYearlyDpmtSales(int year, int dpmtNum)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString();
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT ABS(SUM((PRICE * COUNT) + TAX)) AS TOTAL FROM tblTX WHERE DPMTNUM = " +
                dpmtNum + " AND " + targetString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Sums one item's lines within one department for a month, tax included, as the absolute
        /// value of the net total.
        /// </summary>
        public static decimal GetMonthlyItemSales(int year, int month, int dpmtNum, string itemName)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (MONTH, GTXTIME) = " + month.ToString() + " AND DATEPART (YEAR, GTXTIME) = " + year.ToString();
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT ABS(SUM((PRICE * COUNT) + TAX)) AS TOTAL FROM tblTX WHERE DPMTNUM = " +
                dpmtNum.ToString() + " AND ITEMNAME = @itemName AND " + targetString, con);
            da.SelectCommand.Parameters.AddWithValue("@itemName", itemName ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = result + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Sums sales lines for a calendar year with the shared sales filter. Errors are shown in a
        /// MessageBox and return 0.
        /// </summary>
        public static decimal GetYearlySales(int year)
        {
            decimal result = 0;
            string targetString = null;
            targetString = "DATEPART (YEAR, GTXTIME) = " + year.ToString();
            try
            {
                DataSet ds = new DataSet();
                con = getConnection();
                da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE DPMTNUM < 100 " +
                    "AND ITEMNAME <> 'WINNING' AND " + targetString, con);
                da.Fill(ds);
                dt = ds.Tables[0];
                foundRows = null;
                foundRows = dt.Select();
                if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
                {
                    result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Get Yearly Sales", MessageBoxButtons.OK);
            }
            con.Close();

            return result;
        }
        /// <summary>
        /// Returns the lines of one transaction group for printing, in TXNUM order. Lines with
        /// DPMTNUM 0 or below are left out.
        /// </summary>
        public static DataSet GetReceipt(int Gid)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblTX WHERE GID = " + Gid + " AND DPMTNUM > 0 ORDER BY TXNUM", con);
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Returns the payments of a group, PAYTYPE and AMOUNT, in the order they were taken.
        /// </summary>
        public static DataSet GetTender(int gid)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT PAYTYPE, AMOUNT FROM tblPAYMENT WHERE GID = " + gid.ToString() + " ORDER BY GTXTIME", con);
            da.Fill(ds);
            con.Close();
            return ds;
        }        
        /// <summary>
        /// Returns the total paid so far for a group across all payment types, or 0 when there are
        /// no payments.
        /// </summary>
        public static decimal GetPaidTotal(int gid)
        {
            decimal tenderAmount = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GID = " + gid.ToString(), con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                tenderAmount = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return tenderAmount;
        }
        /// <summary>
        /// Returns what a group still owes on its OPEN lines, PRICE × COUNT + TAX, or 0 when no
        /// open lines remain. Compared with GetPaidTotal, it gives the balance due.
        /// </summary>
        public static decimal GetTotalAmount(int gid)
        {
            decimal totalAmount = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE GID = " + gid.ToString() +
                                              " AND STATE = 'OPEN'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                totalAmount = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return totalAmount;
        }
        /// <summary>
        /// Sums payments of type EBTFS or T2FS for a group. GetNonEbtPaidAmount covers the
        /// complementary types.
        /// </summary>
        public static decimal GetEbtPaidAmount(int gid)
        {
            decimal paidAmount = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE PAYTYPE IN('EBTFS', 'T2FS') AND GID = " + gid.ToString(), con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                paidAmount = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return paidAmount;
        }
        /// <summary>
        /// Sums payments of type FUELACCT for a group.
        /// </summary>
        public static decimal GetFuelAccountPaidAmount(int gid)
        {
            decimal paidAmount = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE PAYTYPE = 'FUELACCT' AND GID = " + gid.ToString(), con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                paidAmount = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return paidAmount;
        }
        /// <summary>
        /// Sums payments for a group whose PAYTYPE is neither EBTFS nor T2FS. Under SQL semantics,
        /// a row with a NULL PAYTYPE matches neither this query nor GetEbtPaidAmount.
        /// </summary>
        public static decimal GetNonEbtPaidAmount(int gid)
        {
            decimal paidAmount = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE PAYTYPE NOT IN('EBTFS', 'T2FS') AND GID = " + gid.ToString(), con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                paidAmount = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return paidAmount;
        }
        /// <summary>
        /// Returns the tblSTATION rows for a station name, with every column.
        /// </summary>
        public static DataRow[] getStation(string station_name)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblSTATION WHERE STATION_NAME = @stationName", con);
            da.SelectCommand.Parameters.AddWithValue("@stationName", station_name ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            con.Close();
            return foundRows;
        }
        /// <summary>
        /// Returns every station row.
        /// </summary>
        public static DataSet getStations()
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblSTATION", con);
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Upserts a station's PPC_CLIENT_ID and PPC_USER_PW. The UPDATE runs first; if it touched
        /// no row, the same command, with the same parameters, is reused as an INSERT. Any error
        /// closes the connection and returns false.
        /// </summary>
        public static bool SetStation(string stationName, string clientId, string password)
        {
            bool result = false;
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = "UPDATE tblSTATION SET PPC_CLIENT_ID = @clientId, PPC_USER_PW = @password WHERE STATION_NAME = @stationName";
                cmd.Parameters.AddWithValue("@stationName", stationName ?? "");
                cmd.Parameters.AddWithValue("@clientId", clientId ?? "");
                cmd.Parameters.AddWithValue("@password", password ?? "");
                con = getConnection();
                cmd.Connection = con;
                if (cmd.ExecuteNonQuery() == 0)
                {
                    cmd.CommandText = "INSERT INTO tblSTATION (STATION_NAME, PPC_CLIENT_ID, PPC_USER_PW) VALUES (@stationName, @clientId, @password)";
                    cmd.ExecuteNonQuery();
                }
                con.Close();
                result = true;
            }
            catch
            {
                DBClass.closeConnection();
            }
            return result;
        }
        /// <summary>
        /// Reads one column, named by type, for a station. The name is bracketed with ] doubled and
        /// is also used as the DataRow column key, so it must match the column's name. Returns null
        /// unless exactly one station row exists and the value is not DBNull.
        /// </summary>
        public static string getStationValue(string station_name, string type)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT [" + type.Replace("]", "]]") + "] FROM tblSTATION WHERE STATION_NAME = @stationName", con);
            da.SelectCommand.Parameters.AddWithValue("@stationName", station_name ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1 && !DBNull.Value.Equals(foundRows[0][type]))
            {
                result = foundRows[0][type].ToString();
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns a suspended group id at this station. No suspended group gives no rows, and
        /// foundRows[0] then throws; HasSuspendTX reports whether one exists.
        /// </summary>
        public static int GetSuspendGid()
        {
            int result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DISTINCT GID FROM tblTX WHERE STATE = 'SUSPEND' " +
                "AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            result = Convert.ToInt32(foundRows[0]["GID"]);
            con.Close();
            return result;
        }
        /// <summary>
        /// Returns the latest TIMEOPEN among this station's shifts that have no DAYCLOSED yet, or
        /// null when every shift has been day-closed.
        /// </summary>
        public static string GetLastShiftOpenTime()
        {
            string result = null;
            DataSet ds = new DataSet();
            string myString = null;
            myString = "SELECT MAX(TIMEOPEN) AS MAXOPEN FROM tblSHIFT WHERE DAYCLOSED IS NULL AND STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["MAXOPEN"]))
            {
                result = foundRows[0]["MAXOPEN"].ToString();
            }
            return result;
        }
        /// <summary>
        /// Returns the TIMEOPEN of this user's open shift at this station. Without an open shift,
        /// foundRows[0] throws. GetCashInDrawer depends on it.
        /// </summary>
        public static string GetTargetShift(string userId)
        {
            string result = null;
            DataSet ds = new DataSet();
            string myString = null;
            myString = "SELECT TIMEOPEN FROM tblSHIFT WHERE EMPID = @userId AND TIMECLOSE IS NULL" +
                " AND STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            result = foundRows[0]["TIMEOPEN"].ToString();
            return result;
        }
        /// <summary>
        /// Converts the department's percentage rate to a fraction: TAXRATE 7.25 returns 0.0725.
        /// DISTINCT merges duplicate rows that share a rate. If several different rates exist, or
        /// the rate is NULL, the result is 0.
        /// </summary>
        public static decimal getTaxRate(int dpmtNum)
        {
            decimal taxRate = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DISTINCT TAXRATE FROM tblDEPARTMENT WHERE DPMTNUM = " + dpmtNum, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1 && !DBNull.Value.Equals(foundRows[0]["TAXRATE"]))
            {
                taxRate = Convert.ToDecimal(foundRows[0]["TAXRATE"]) / 100;
            }
            con.Close();
            return taxRate;
        }
        /// <summary>
        /// Returns this user's time card rows from the last 30 days, counted back from now, in time
        /// order.
        /// </summary>
        public static DataSet GetTimeCard(string userId)
        {
            string myDate;
            DataSet ds;
            myDate = DateTime.Now.AddDays(-30).ToString("G");
            ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE USERID = @userId AND TIME > '" + myDate + "' ORDER BY TIME", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            con.Close();
            return ds;
        }
        /// <summary>
        /// Returns a user's stamps in [timeFrom, timeTo), ordered by time. The rows stay in a local
        /// array and foundRows is not touched, so CheckTimeCards can call this while looping over
        /// its employee list in foundRows.
        /// </summary>
        private static DataRow[] GetTimeStamps(string userId, string timeFrom, string timeTo)
        {
            DataRow[] rows;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME >= @timeFrom" +
                " AND TIME < @timeTo AND USERID = @userId ORDER BY TIME", con);
            da.SelectCommand.Parameters.AddWithValue("@timeFrom", timeFrom ?? "");
            da.SelectCommand.Parameters.AddWithValue("@timeTo", timeTo ?? "");
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            rows = dt.Select();
            con.Close();
            return rows;
        }
        /// <summary>
        /// Returns the latest transaction time recorded at this station. When the station has none,
        /// MAX yields DBNull, and its text form comes back.
        /// </summary>
        public static string GetTXTime()
        {
            string result = null;
            DataSet ds = new DataSet();
            string myString = null;
            myString = "SELECT MAX(GTXTIME) AS MAXTIME FROM tblTX WHERE STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();          
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            result = foundRows[0]["MAXTIME"].ToString();
            return result;
        }
        /// <summary>
        /// Returns GTXTIME of the first row found for the group. An unknown GID throws at
        /// foundRows[0].
        /// </summary>
        public static string GetTXTime(int gid)
        {
            string result = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT GTXTIME FROM tblTX WHERE GID = " + gid, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            result = foundRows[0]["GTXTIME"].ToString();
            return result;
        }
        /// <summary>
        /// True only when exactly one department has this number.
        /// </summary>
        public static bool hasDpmtNumber(int dpmtNumber)
        {
            DataSet ds = new DataSet();
            con = getConnection();          
            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNUM = " + dpmtNumber, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                con.Close();
                return true;
            }
            else
            {
                con.Close();
                return false;
            }
        }
        /// <summary>
        /// True when exactly one other department, one with a different number, already uses the
        /// name. The number to exclude is the department being edited, so keeping its own name does
        /// not count as a clash.
        /// </summary>
        public static bool hasDpmtName(int dpmtNum, string dpmtName)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNAME FROM tblDEPARTMENT WHERE DPMTNUM <> " + dpmtNum + 
                                              " AND DPMTNAME = @dpmtName", con);
            da.SelectCommand.Parameters.AddWithValue("@dpmtName", dpmtName ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                con.Close();
                return true;
            }
            else
            {
                con.Close();
                return false;
            }
        }
        /// <summary>
        /// True only when the count of open shifts for the employee at this station is exactly one;
        /// two open shifts give false.
        /// </summary>
        public static bool UserHasOpenShift(string empId)
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(ID) AS COUNTER FROM tblSHIFT WHERE EMPID = @empId" +
                " AND TIMEOPEN IS NOT NULL AND TIMECLOSE IS NULL AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.SelectCommand.Parameters.AddWithValue("@empId", empId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNTER"]) == 1)
            {
                result = true;
            }
            return result;
        }
        /// <summary>
        /// Estimates the cash in this station's drawer since the employee's open shift began: cash
        /// taken in minus cash payouts, cash back handed out on non-cash payments, and safe drops.
        /// With 500.00 in, 40.00 paid out, 20.00 cash back and 200.00 dropped, the result is
        /// 240.00. GetAmountD turns each missing or failing total into 0.
        /// </summary>
        public static decimal GetCashInDrawer(string empId)
        {
            decimal result;
            decimal payin;
            decimal payout;
            decimal cashback;
            decimal safeDrops;
            // The shift start must exist. GetTargetShift throws when the employee has no open
            // shift at this station.
            string timeOpen = DBClass.GetTargetShift(empId);
            string timeNow;
            timeNow = DateTime.Now.ToString("G");
            payin = GetAmountD("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeNow + "' AND PAYTYPE = 'CASH' AND STATION = '" + Environment.MachineName + "'");
            // Only expenses flagged ISPAYOUT 'Yes' and paid by CASH leave the drawer. The expense
            // window uses the DATE column, while payments use GTXTIME.
            payout = GetAmountD("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE DATE >= '" + timeOpen + "' AND DATE < '" + timeNow + "' AND ISPAYOUT = 'Yes' AND PAIDBY = 'CASH' AND STATION = '" +
                Environment.MachineName + "'");
            cashback = GetAmountD("SELECT SUM(CASHBACK) AS TOTAL FROM tblPAYMENT WHERE PAYTYPE <> 'CASH' AND GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeNow + "' AND STATION = '" +
                Environment.MachineName + "'");
            safeDrops = GetAmountD("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT WHERE GTXTIME >= '" + timeOpen + "' AND GTXTIME < '" + timeNow + "' AND PAYTYPE = 'SAFE DROP' AND STATION = '" +
                Environment.MachineName + "'");
            result = payin - payout - cashback - safeDrops;
            return result;
        }
        /// <summary>
        /// True when any OPEN transaction line exists at this station.
        /// </summary>
        public static bool HasOpenTX()
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(STATE) AS COUNTER FROM tblTX WHERE STATE = 'OPEN' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNTER"]) > 0)
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// True when any REFUND line exists at this station.
        /// </summary>
        public static bool HasRefundTX()
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(STATE) AS COUNTER FROM tblTX WHERE STATE = 'REFUND' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNTER"]) > 0)
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// True only when exactly one receipt line has this name. updateReceiptLine uses it to
        /// choose between UPDATE and INSERT.
        /// </summary>
        private static bool hasReceiptLine(string lineName)
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT LINENAME FROM tblRECEIPTLINE WHERE LINENAME = @lineName", con);
            da.SelectCommand.Parameters.AddWithValue("@lineName", lineName ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Checks an item's stock: true when its COUNT column is at least howMany. A stock of 5
        /// with howMany 3 gives true, and a stock of 2 gives false. An item that does not match
        /// department, bar code and name together throws at foundRows[0].
        /// </summary>
        public static bool HasScratchInventory(byte dpmtNum, string name, string barCode, int howMany)
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT FROM tblITEM WHERE DPMTNUM = " + dpmtNum +
                                              " AND BARCODE = @barCode AND NAME = @name", con);
            da.SelectCommand.Parameters.AddWithValue("@barCode", barCode ?? "");
            da.SelectCommand.Parameters.AddWithValue("@name", name ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNT"]) >= howMany)
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// True when any SUSPEND line exists at this station. A true result means GetSuspendGid has
        /// a row to read.
        /// </summary>
        public static bool HasSuspendTX()
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(STATE) AS COUNTER FROM tblTX WHERE STATE = 'SUSPEND' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNTER"]) > 0)
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Inserts a time card stamp and pairs it with its neighbour so that every closed IN/OUT
        /// pair keeps its hours on the OUT row. Returns false after showing a message on any error.
        /// Rows written before a failing command stay in the table.
        /// </summary>
        public static bool ImprintTime(string userId, string action, string timeString)
        {
            string timeIn, timeOut;
            decimal hours;
            SqlCommand cmd = new SqlCommand();
            DataSet ds = new DataSet();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            try
            {
                if (action.Equals("IN"))
                {
                    // For a new IN, the neighbour is this user's first stamp later than the new
                    // time.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = (SELECT MIN (TIME) FROM tblTIMECARD WHERE TIME > @timeString" +
                       " AND USERID = @userId) AND USERID = @userId", con);
                    da.SelectCommand.Parameters.AddWithValue("@timeString", timeString ?? "");
                    da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
                    da.Fill(ds);
                    dt = ds.Tables[0];
                    foundRows = null;
                    foundRows = dt.Select();
                    if (foundRows.Length == 1)
                    {
                        // A later OUT becomes this IN's partner: the IN is inserted with NULL
                        // hours, and the OUT gets the span. Example: a new IN at 09:00 before an
                        // existing OUT at 17:30 sets that OUT's HOURS to 8.5.
                        if (foundRows[0]["ACTION"].ToString().Equals("OUT"))
                        {
                            timeIn = timeString;
                            timeOut = foundRows[0]["TIME"].ToString();
                            hours = GetHours(timeIn, timeOut);
                            cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                            cmd.Parameters.Clear();
                            cmd.Parameters.AddWithValue("@userId", userId ?? "");
                            cmd.Parameters.AddWithValue("@action", action ?? "");
                            cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                            cmd.ExecuteNonQuery();
                            // The hours value is spliced into the SQL as a number, while the user
                            // and the OUT's exact time text are passed as parameters to find that
                            // row.
                            cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = " + hours + " WHERE USERID = @userId" +
                                " AND ACTION = 'OUT' AND TIME = @timeOut";
                            cmd.Parameters.Clear();
                            cmd.Parameters.AddWithValue("@userId", userId ?? "");
                            cmd.Parameters.AddWithValue("@timeOut", timeOut);
                            cmd.ExecuteNonQuery();
                        }
                        else
                        {
                            cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                            cmd.Parameters.Clear();
                            cmd.Parameters.AddWithValue("@userId", userId ?? "");
                            cmd.Parameters.AddWithValue("@action", action ?? "");
                            cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                            cmd.ExecuteNonQuery();
                        } 
                    }
                    else
                    {
                        // With no later stamp, or a later IN, there is nothing to close, so the IN
                        // is stored with NULL hours.
                        cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                        cmd.Parameters.Clear();
                        cmd.Parameters.AddWithValue("@userId", userId ?? "");
                        cmd.Parameters.AddWithValue("@action", action ?? "");
                        cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                        cmd.ExecuteNonQuery(); 
                    }
                }
                else
                {
                    // For a new OUT, the neighbour is this user's last stamp earlier than the new
                    // time.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = (SELECT MAX (TIME) FROM tblTIMECARD WHERE TIME < @timeString" +
                       " AND USERID = @userId) AND USERID = @userId", con);
                    da.SelectCommand.Parameters.AddWithValue("@timeString", timeString ?? "");
                    da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
                    da.Fill(ds);
                    dt = ds.Tables[0];
                    foundRows = null;
                    foundRows = dt.Select();
                    if (foundRows.Length == 1)
                    {
                        if (foundRows[0]["ACTION"].ToString().Equals("IN"))
                        {
                            timeIn = foundRows[0]["TIME"].ToString() ;
                            timeOut = timeString;
                            hours = GetHours(timeIn, timeOut);
                            // An earlier IN closes the pair, and the OUT is inserted with its
                            // hours directly. Example: IN at 09:00 and OUT at 13:15 give 255
                            // minutes, and 255 / 60 = 4.25.
                            cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, " + hours + ")";
                            cmd.Parameters.Clear();
                            cmd.Parameters.AddWithValue("@userId", userId ?? "");
                            cmd.Parameters.AddWithValue("@action", action ?? "");
                            cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                            cmd.ExecuteNonQuery();
                        }
                        else
                        {
                            // An earlier OUT, or no earlier stamp at all, leaves this OUT unpaired
                            // with NULL hours, which CheckTimeCards later treats as a failure.
                            cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                            cmd.Parameters.Clear();
                            cmd.Parameters.AddWithValue("@userId", userId ?? "");
                            cmd.Parameters.AddWithValue("@action", action ?? "");
                            cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                            cmd.ExecuteNonQuery();
                        }
                    }
                    else
                    {
                       
                        cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                        cmd.Parameters.Clear();
                        cmd.Parameters.AddWithValue("@userId", userId ?? "");
                        cmd.Parameters.AddWithValue("@action", action ?? "");
                        cmd.Parameters.AddWithValue("@timeString", timeString ?? "");
                        cmd.ExecuteNonQuery();
                       
                    }

                }
                con.Close();
                return true;
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                MessageBox.Show(ex.Message, "Imprint Time", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        }
        /// <summary>
        /// Runs SQL text and returns true only when exactly one row was affected. Any other count,
        /// or an exception, gives false; setConfig relies on this for its insert fallback.
        /// </summary>
        public static bool InsertData(string myString)
        {
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = myString;
                con = getConnection();
                cmd.Connection = con;
                if (cmd.ExecuteNonQuery() == 1)
                {
                    con.Close();
                    return true;
                }
                return false;
            }
            catch
            {
                con.Close();
                return false;
            }
        }
        /// <summary>
        /// Inserts a receipt line; called by updateReceiptLine when the name does not exist yet.
        /// </summary>
        private static void insertReceiptLine(string lineName, string message)
        {
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            cmd.CommandText = "INSERT INTO tblRECEIPTLINE VALUES (@lineName, @message)";
            cmd.Parameters.AddWithValue("@lineName", lineName ?? "");
            cmd.Parameters.AddWithValue("@message", message ?? "");
            con = getConnection();
            cmd.Connection = con;
            cmd.ExecuteNonQuery();
            con.Close();
        }
        /// <summary>
        /// Tests whether a value's text parses as a double under the invariant culture with
        /// NumberStyles.Any. This accepts signs, exponents, surrounding spaces and comma thousands
        /// separators, so " -1,234.5e2 " is true and "abc" is false.
        /// </summary>
        public static bool IsNumeric(object Expression)
        {
            bool isNum;
            double retNum;

            isNum = Double.TryParse(Convert.ToString(Expression),
                                    System.Globalization.NumberStyles.Any,
                                    System.Globalization.NumberFormatInfo.InvariantInfo,
                                    out retNum);
            return isNum;
        }
        /// <summary>
        /// Upserts a config row: UPDATE first and, if no row matched, INSERT through InsertData.
        /// The value is spliced into both statements as-is, so text must be passed already wrapped
        /// in single quotes, as CheckProductKey does, and numbers passed bare. An exception from
        /// the UPDATE is not caught here.
        /// </summary>
        public static bool setConfig(string type, string value)
        {
            bool result = false;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            cmd.CommandText = "UPDATE tblCONFIG SET VALUE = " + value + " WHERE TYPE = '" + type + "'";
            if (cmd.ExecuteNonQuery() == 0)
            {
                if (InsertData("INSERT INTO tblCONFIG VALUES('" + type + "', " + value + ")"))
                {
                    result = true;
                }
            }
            else
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Empties the table [tbl&lt;what&gt;], with any ] in what doubled; "TX" targets [tblTX].
        /// Errors are shown in a MessageBox, and the method has no return value to signal them.
        /// </summary>
        public static void TruncateTable(string what)
        {
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            try
            {
                cmd.CommandText = "TRUNCATE TABLE [tbl" + (what ?? "").Replace("]", "]]") + "]";
                cmd.ExecuteNonQuery();
                con.Close();
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                MessageBox.Show(ex.Message, "Truncate Table", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }
        /// <summary>
        /// Runs SQL text and returns true whenever no exception occurs, even if no row was
        /// affected; failures close the connection and return false silently.
        /// </summary>
        public static bool UpdateData(string myString)
        {
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = myString;
                con = getConnection();
                cmd.Connection = con;
                cmd.ExecuteNonQuery();                
                con.Close();
                return true;
            }
            catch 
            {
                DBClass.closeConnection();
                return false;
            }
        }
        /// <summary>
        /// Parameterized form; the command is built on getConnection(), which returns the shared
        /// con, so con.Close closes the same connection. Pass fresh SqlParameter objects on each
        /// call.
        /// </summary>
        public static bool UpdateData(string myString, params SqlParameter[] parameters)
        {
            try
            {
                SqlCommand cmd = new SqlCommand(myString, getConnection());
                cmd.Parameters.AddRange(parameters);
                cmd.ExecuteNonQuery();
                con.Close();
                return true;
            }
            catch
            {
                DBClass.closeConnection();
                return false;
            }
        }
        /// <summary>
        /// Writes RXPPM.GetRXPP() into STATION_PID for this machine's station row. It returns true
        /// when UpdateData succeeds, even if no station row matched.
        /// </summary>
        private static bool UpdateProductKey()
        {
            bool result = false;
            string myString = null;
            myString = "UPDATE tblSTATION SET STATION_PID = '" + RXPPM.GetRXPP() +
                       "' WHERE STATION_NAME = '" + Environment.MachineName + "'";
            if (UpdateData(myString))
            {
                result = true;
            }
            return result;
        }
        /// <summary>
        /// Upserts a receipt line by name: an existing line gets its MESSAGE replaced, and a
        /// missing one is inserted with insertReceiptLine.
        /// </summary>
        public static void updateReceiptLine(string lineName, string message)
        {
            if (hasReceiptLine(lineName))
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = "UPDATE tblRECEIPTLINE SET MESSAGE = @message WHERE LINENAME = @lineName";
                cmd.Parameters.AddWithValue("@message", message ?? "");
                cmd.Parameters.AddWithValue("@lineName", lineName ?? "");
                con = getConnection();
                cmd.Connection = con;
                cmd.ExecuteNonQuery();
                DBClass.closeConnection();
            }
            else
            {
                insertReceiptLine(lineName, message);
            }
        }
        /// <summary>
        /// Moves a stamp from targetTimeString to newTimeString and sets its action, recomputing
        /// hours the same way ImprintTime pairs stamps. Returns false after showing a message on
        /// error; earlier updates stay applied.
        /// </summary>
        public static bool UpdateTimeStamp(string userId, string action, string targetTimeString, string newTimeString)
        {
            string timeIn, timeOut;
            decimal hours;
            SqlCommand cmd = new SqlCommand();
            DataSet ds = new DataSet();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            try
            {
                if (action.Equals("IN"))
                {
                    // Moving an IN: find the first OUT after the new time, since the subquery
                    // filters on ACTION 'OUT'.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = (SELECT MIN (TIME) FROM tblTIMECARD WHERE USERID = @userId"
                           + " AND TIME > @newTime AND ACTION = 'OUT') AND USERID = @userId", con);
                    da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
                    da.SelectCommand.Parameters.AddWithValue("@newTime", newTimeString ?? "");
                    da.Fill(ds);
                    dt = ds.Tables[0];
                    foundRows = null;
                    foundRows = dt.Select();
                    if (foundRows.Length == 1)
                    {
                        timeIn = newTimeString;
                        timeOut = foundRows[0]["TIME"].ToString();
                        hours = GetHours(timeIn, timeOut);
                        // That OUT's hours are recomputed from the new IN time. For example, an IN
                        // moved to 08:30 with the next OUT at 17:30 gives 9.0.
                        cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = " + hours + " WHERE USERID = @userId" +
                            " AND ACTION = 'OUT' AND TIME = @timeOut";
                        cmd.Parameters.Clear();
                        cmd.Parameters.AddWithValue("@userId", userId ?? "");
                        cmd.Parameters.AddWithValue("@timeOut", timeOut);
                        cmd.ExecuteNonQuery();
                    }
                    // The moved row itself gets NULL hours, because IN rows never carry hours.
                    cmd.CommandText = "UPDATE tblTIMECARD SET TIME = @newTime, ACTION = @action" +
                        ", HOURS = NULL WHERE USERID = @userId AND TIME = @targetTime";
                    cmd.Parameters.Clear();
                    cmd.Parameters.AddWithValue("@newTime", newTimeString ?? "");
                    cmd.Parameters.AddWithValue("@action", action ?? "");
                    cmd.Parameters.AddWithValue("@userId", userId ?? "");
                    cmd.Parameters.AddWithValue("@targetTime", targetTimeString ?? "");
                    cmd.ExecuteNonQuery();
                }
                else
                {
                    // Moving an OUT: find the last IN before the new time.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = (SELECT MAX (TIME) FROM tblTIMECARD WHERE USERID = @userId" +
                       " AND TIME < @newTime AND ACTION = 'IN') AND USERID = @userId", con);
                    da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
                    da.SelectCommand.Parameters.AddWithValue("@newTime", newTimeString ?? "");
                    da.Fill(ds);
                    dt = ds.Tables[0];
                    foundRows = null;
                    foundRows = dt.Select();
                    if (foundRows.Length == 1)
                    {
                        timeIn = foundRows[0]["TIME"].ToString();
                        timeOut = newTimeString;
                        hours = GetHours(timeIn, timeOut);
                        // With a partner IN, the moved OUT gets its new time and the recomputed
                        // span in one UPDATE; for example, IN 09:00 with OUT moved to 16:45 gives
                        // 7.75.
                        cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = " + hours + ", TIME = @timeOut" +
                            ", ACTION = @action WHERE USERID = @userId AND TIME = @targetTime";
                        cmd.Parameters.Clear();
                        cmd.Parameters.AddWithValue("@timeOut", timeOut ?? "");
                        cmd.Parameters.AddWithValue("@action", action ?? "");
                        cmd.Parameters.AddWithValue("@userId", userId ?? "");
                        cmd.Parameters.AddWithValue("@targetTime", targetTimeString ?? "");
                        cmd.ExecuteNonQuery(); 
                    }
                    else
                    {
                        // Without an earlier IN, the moved OUT is stored with NULL hours.
                        cmd.CommandText = "UPDATE tblTIMECARD SET TIME = @newTime, HOURS = NULL, ACTION = @action" +
                        " WHERE USERID = @userId AND TIME = @targetTime";
                        cmd.Parameters.Clear();
                        cmd.Parameters.AddWithValue("@newTime", newTimeString ?? "");
                        cmd.Parameters.AddWithValue("@action", action ?? "");
                        cmd.Parameters.AddWithValue("@userId", userId ?? "");
                        cmd.Parameters.AddWithValue("@targetTime", targetTimeString ?? "");
                        cmd.ExecuteNonQuery();
                    }
                }
                con.Close();
                return true;
            }
            catch (Exception ex)
            {
                DBClass.closeConnection();
                MessageBox.Show(ex.Message, "Update Time Stamp", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        }
        /// <summary>
        /// True when this employee closed the day at this station today. The check looks for any
        /// DAYCLOSED from midnight today up to, but not including, midnight tomorrow.
        /// </summary>
        public static bool IsDayClosedByThisEmp(string empId)
        {
            bool result = false;
            string myStartDay, myNextDay;           
            SqlCommand cmd;
            DataSet ds;
            // The "u" format starts with the date as year-month-day in invariant form, so its
            // first 10 characters are the date alone, which serves as the midnight bound.
            myStartDay = DateTime.Today.ToString("u").Substring(0, 10);
            myNextDay = DateTime.Today.AddDays(1).ToString("u").Substring(0, 10);
            cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DAYCLOSED FROM tblSHIFT WHERE DAYCLOSED >= '" + myStartDay +
                                              "' AND DAYCLOSED < '" + myNextDay + "' AND DAYCLOSED IS NOT NULL AND EMPID = @empId" +
                                              " AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.SelectCommand.Parameters.AddWithValue("@empId", empId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length > 0)
            {
                result =  true;
            }
            return result;
        }
        /// <summary>
        /// Returns the department's EBT value as a byte, or 0 unless exactly one department has the
        /// number.
        /// </summary>
        public static byte IsEBT(byte dpmtNum)
        {
            byte ebt = 0;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT EBT FROM tblDEPARTMENT WHERE DPMTNUM = " + dpmtNum, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                ebt = Convert.ToByte(foundRows[0]["EBT"]);    
            }
            return ebt;
        }
        /// <summary>
        /// Classifies a department number by its name. FUEL, SCRATCH, ON LINE, WINNING, SURCHARGE,
        /// ATM and CK CASH, seven names in all, give false. Every other name gives true, and so
        /// does a number with no unique department, where GetDpmtName returns null.
        /// </summary>
        public static bool IsInside(byte dpmtNum)
        {
            bool result = true;
            string dpmtName = null;
            dpmtName = GetDpmtName(dpmtNum);
            if (dpmtName != null)
            {
                switch (dpmtName)
                {
                    case "FUEL":
                        result = false;
                        break;
                    case "SCRATCH":
                        result = false;
                        break;
                    case "ON LINE":
                        result = false;
                        break;
                    case "WINNING":
                        result = false;
                        break;
                    case "SURCHARGE":
                        result = false;
                        break;
                    case "ATM":
                        result = false;
                        break;
                    case "CK CASH":
                        result = false;
                        break;
                } 
            }            
            return result;
        }
        /// <summary>
        /// Classifies a department name directly. WINNING, SURCHARGE, ATM and CK CASH give false,
        /// and everything else gives true. Unlike IsInside, FUEL, SCRATCH and ON LINE count as true
        /// here.
        /// </summary>
        public static bool IsSale(string department)
        {
            bool result = true;
            switch (department)
            {
                case "WINNING":
                    result = false;
                    break;
                case "SURCHARGE":
                    result = false;
                    break;
                case "ATM":
                    result = false;
                    break;
                case "CK CASH":
                    result = false;
                    break;
            }
            return result;
        }
        /// <summary>
        /// True only when exactly one WORKING employee with this id has POSITION MANAGER.
        /// </summary>
        public static bool IsManager(string userId)
        {
            bool result = false;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT POSITION FROM tblEMPLOYEE WHERE USERID = @userId" +
                                              " AND POSITION = 'MANAGER' AND EMPSTATE = 'WORKING'", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = true;
            }
            return result;
        }
        /// <summary>
        /// True only when this user has exactly one shift at this station with TIMEOPEN set and
        /// TIMECLOSE NULL; UserHasOpenShift applies the same test.
        /// </summary>
        public static bool IsShiftOpen(string userId)
        {
            bool result = false;
            DataSet ds = new DataSet();
            string myString;
            myString = "SELECT COUNT(EMPID) AS COUNTER FROM tblSHIFT WHERE EMPID = @userId AND TIMEOPEN IS NOT NULL AND TIMECLOSE IS NULL"
                       + " AND STATION_NAME = '" + Environment.MachineName + "'"; 
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.SelectCommand.Parameters.AddWithValue("@userId", userId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (Convert.ToInt32(foundRows[0]["COUNTER"]) == 1)
            {
                result = true;
            }
            return result;
        }
        /// <summary>
        /// True only when exactly one tblSTATION row has this name.
        /// </summary>
        public static bool IsStationRegistered(string stationName)
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT STATION_NAME FROM tblSTATION WHERE STATION_NAME = @stationName", con);
            da.SelectCommand.Parameters.AddWithValue("@stationName", stationName ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 1)
            {
                result = true;
            }
            con.Close();
            return result;
        }
        /// <summary>
        /// Reports whether the user's latest stamp is something other than OUT. No stamps, or a
        /// last stamp of OUT, gives false; a last stamp of IN gives true.
        /// </summary>
        public static bool IsWorkingNow(string UserId)
        {
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT ACTION FROM tblTIMECARD WHERE TIME = (SELECT MAX(TIME) FROM tblTIMECARD WHERE USERID = @userId)", con);
            da.SelectCommand.Parameters.AddWithValue("@userId", UserId ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (foundRows.Length == 0)
            {
                con.Close();
                return false;
            }
            else
            {
                if (foundRows[0]["ACTION"].ToString().Equals("OUT"))
                {
                    con.Close();
                    return false;
                }
            }
            con.Close();
            return true;
        }
        /// <summary>
        /// Sums expense AMOUNT for one category in [from, to), with the bounds as text parameters;
        /// a DBNull sum returns 0.
        /// </summary>
        public static decimal GetPeriodicCategoryExpense(string category, string from, string to)
        {
            decimal result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE CATEGORY = @category" +
                                              " AND DATE >= @from AND DATE < @to", con);
            da.SelectCommand.Parameters.AddWithValue("@category", category ?? "");
            da.SelectCommand.Parameters.AddWithValue("@from", from ?? "");
            da.SelectCommand.Parameters.AddWithValue("@to", to ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        /// <summary>
        /// Sums expense AMOUNT for one TYPE in [from, to); a DBNull sum returns 0.
        /// </summary>
        public static decimal GetPeriodicTypeExpense(string type, string from, string to)
        {
            decimal result = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE WHERE TYPE = @type" +
                                              " AND DATE >= @from AND DATE < @to", con);
            da.SelectCommand.Parameters.AddWithValue("@type", type ?? "");
            da.SelectCommand.Parameters.AddWithValue("@from", from ?? "");
            da.SelectCommand.Parameters.AddWithValue("@to", to ?? "");
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = null;
            foundRows = dt.Select();
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                result = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();
            return result;
        }
        #endregion
    }
}

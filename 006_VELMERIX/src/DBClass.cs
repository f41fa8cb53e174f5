/*
 * Static data-access layer for a point-of-sale and back-office program on SQL Server. Every method
 * works through one shared connection, one shared adapter, and the shared dt and foundRows fields.
 * The usual pattern is: getConnection opens the connection if needed, a SqlCommand is built, the
 * adapter fills a fresh DataSet, the rows are copied into dt and foundRows, the first row is read,
 * and the connection is closed. Backup writes every listed table into a comma-separated raw file,
 * encrypts it with a newly generated key and deletes the raw file; Restore reverses those steps.
 * The time-card methods keep IN and OUT stamps paired and store worked hours on the OUT row.
 * Because the fields are shared, each query replaces whatever dt and foundRows held from the
 * previous one.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.IO;
using Microsoft.VisualBasic.FileIO;
using GALNOTIA;

namespace VELMERIX
{
    /// <summary>
    /// All members are static, so the connection, adapter, table and row array below are shared by
    /// every caller in the process. A method should read what it needs from dt or foundRows before
    /// it calls another method here.
    /// </summary>
    static class DBClass
    {
        // shared SqlConnection object used by all queries
        private static SqlConnection con = new SqlConnection();

        // SqlDataAdapter is the GO-BETWEEN to DataSet
        // and Data Source
        private static SqlDataAdapter da = new SqlDataAdapter();

        // keep a reference for the Connection String
        private static string cs = null;

        // dataset returning objects are of DataTable type
        private static DataTable dt = new DataTable();

        // array of DataRow, required for some function calls
        // in the code
        private static DataRow[] foundRows;

        /// <summary>
        /// Root data folder. Backup and Restore use its Backup subfolder for three files:
        /// cxp_raw.bak (plain rows), cxp.bak (the encrypted copy) and key.sec (the key line).
        /// </summary>
        private static string data_folder = @"c:\GALNOTIA\Data";
        /// <summary>
        /// Set to the raw backup path by PerformBackup and PerformRestore just before they open
        /// that file.
        /// </summary>
        private static string fileName = null;

        /// <summary>
        /// Returns the shared connection and opens it first only when its state is Closed; any
        /// other state is returned unchanged. If OpenDB fails, the returned object is closed or
        /// disposed, so the caller's next command throws and lands in that caller's own error
        /// handling.
        /// </summary>
        public static SqlConnection getConnection()
        {
            // Callers assign the result back to con, but it is the same object; the check only
            // decides whether OpenDB runs.
            if (con.State == ConnectionState.Closed)
            {
                OpenDB();
                return con;
            }
            else
            {
                return con;
            }
        }

        /// <summary>
        /// Probes whether the database can be reached and leaves the connection closed either way.
        /// A connection that was already open counts as success and is closed as a side effect. A
        /// closed one is opened once, and success is reported only if the open worked.
        /// </summary>
        public static bool CheckConnection()
        {
            bool connect = false;

            if (con.State == ConnectionState.Open)
            {
                connect = true;
                // Closing here means a caller that expected the connection to stay open gets it
                // again only through the next getConnection.
                closeConnection();
            }
            else if (con.State == ConnectionState.Closed)
            {
                OpenDB();
                // OpenDB swallows its own exceptions, so the state is the only sign of whether the
                // open succeeded.
                if (con.State == ConnectionState.Open)
                {
                    connect = true;
                    closeConnection();
                }
            }

            return connect;
        }

        /// <summary>
        /// Builds the connection string and opens the connection. A failed open is not rethrown:
        /// the connection is closed and disposed, and callers find out through the state they see
        /// afterwards.
        /// </summary>
        private static void OpenDB()
        {
            // The connection string is fetched again on every open, so a change behind DB_LOCATION
            // takes effect at the next open, not while the connection is open.
            cs = RXPPM.GetRXPDB(VELMERIX.Program.DB_LOCATION);

            // SqlConnection allows ConnectionString to be set only while closed; getConnection
            // calls this method only in the Closed state.
            con.ConnectionString = cs;
            try
            {
                con.Open();
            }
            catch
            {
                // Close on a connection that never opened is harmless, so the cleanup runs before
                // Dispose whatever the open failed on.
                closeConnection();

                try
                {
                    // Dispose errors are ignored so that the failure path never throws back into
                    // getConnection.
                    con.Dispose();
                }
                catch { }
            }
        }

        /// <summary>
        /// Used by the error paths; SqlConnection.Close on an already closed connection does
        /// nothing, so it can be called whatever the current state.
        /// </summary>
        public static void closeConnection()
        {
            if (con != null)
            {
                con.Close();
            }
        }

        // add a query parameter; a null value is sent as an empty string
        private static void AddParameter(SqlCommand command, string name, object value)
        {
            // AddWithValue infers the SQL type from the .NET value. String arguments therefore go
            // as nvarchar, and SQL Server converts them to the column type (datetime, int and so
            // on). To store a real NULL, a caller must add DBNull.Value itself, as InsertTXPool
            // does for the reason column.
            command.Parameters.AddWithValue(name, value ?? string.Empty);
        }

        // quoted name of the table "tbl" + what
        private static string TableName(string what)
        {
            using (SqlCommandBuilder builder = new SqlCommandBuilder())
            {
                // QuoteIdentifier wraps the name in square brackets and doubles any closing
                // bracket, so what = ITEM yields [tblITEM]; PerformRestore relies on this when it
                // builds DELETE, TRUNCATE and INSERT text from a header read from the file.
                return builder.QuoteIdentifier("tbl" + what);
            }
        }

        /// <summary>
        /// Runs a full backup and returns false if any stage failed. Later stages still run after a
        /// failed table, so the encrypted file can be produced even though status is false. Returns
        /// false at once when the old backup files could not be removed.
        /// </summary>
        public static bool Backup()
        {
            bool status = true;

            StreamWriter swk = null;

            // Delete all backup files.
            try
            {
                // File.Delete does not throw for a missing file; it throws for a file that is
                // locked or denied, and that case makes the Exists check below skip the whole
                // backup.
                File.Delete(data_folder + @"\Backup\cxp.bak");
                File.Delete(data_folder + @"\Backup\key.sec");
            }
            catch (Exception x)
            {
                MessageBox.Show(x.Message, "Backup Manager", MessageBoxButtons.OK);
                status = false;
            }

            // Runs only when both old files are gone, so a new key is never paired with an older
            // encrypted file.
            if (File.Exists(data_folder + @"\Backup\cxp.bak") == false
                && File.Exists(data_folder + @"\Backup\key.sec") == false)
            {
                // The order of these calls is the order of the sections in the raw file, and
                // PerformRestore replays the sections in that same order. Each call appends one
                // section headed by a line such as #CONFIG*.
                if (!PerformBackup("CONFIG")) { status = false; }
                if (!PerformBackup("DEPARTMENT")) { status = false; }
                if (!PerformBackup("EMPLOYEE")) { status = false; }
                if (!PerformBackup("EXPENSE")) { status = false; }
                if (!PerformBackup("EXPENSECATEGORY")) { status = false; }
                if (!PerformBackup("FUELACCOUNT")) { status = false; }
                if (!PerformBackup("ITEM")) { status = false; }
                if (!PerformBackup("PAYMENT")) { status = false; }
                if (!PerformBackup("PAYROLL")) { status = false; }
                if (!PerformBackup("REASON")) { status = false; }
                if (!PerformBackup("RECEIPTLINE")) { status = false; }
                if (!PerformBackup("SHIFT")) { status = false; }
                if (!PerformBackup("STATION")) { status = false; }
                if (!PerformBackup("TIMECARD")) { status = false; }
                if (!PerformBackup("TX")) { status = false; }

                try
                {
                    #region Write crypto key

                    string key = null;

                    key = Encrypt.GenerateKey();

                    // The second argument false overwrites key.sec, so the key file holds only the
                    // key generated by this run.
                    swk = new StreamWriter(data_folder + @"\Backup\key.sec", false);

                    swk.WriteLine(key);

                    swk.Close();

                    #endregion

                    #region Zero-out temporary key.

                    // Pinning stops the garbage collector from moving the string, so the address
                    // passed to ZeroMemory still points at the key characters after EncryptFile
                    // returns.
                    GCHandle gch = GCHandle.Alloc(key, GCHandleType.Pinned);

                    // Encrypts the raw file written by the PerformBackup calls into cxp.bak with
                    // the key just saved, so key.sec and cxp.bak always come from the same run.
                    Encrypt.EncryptFile(data_folder + @"\Backup\cxp_raw.bak", data_folder + @"\Backup\cxp.bak", key);
                    
                    // Strings are UTF-16, so the byte count is twice the character count; a
                    // 32-character key clears 64 bytes.
                    Encrypt.ZeroMemory(gch.AddrOfPinnedObject(), key.Length * 2);
            
                    gch.Free();
            
                    // The plain raw file is removed only after encryption succeeded; if an earlier
                    // step throws, control jumps to the catch and this delete does not run.
                    File.Delete(data_folder + @"\Backup\cxp_raw.bak");

                    #endregion
                }
                catch (Exception x)
                {
                    // The writer is closed here in case the exception came from writing key.sec,
                    // so the file handle is not left open.
                    if (swk != null) { swk.Close(); }

                    MessageBox.Show(x.Message, "Backup Manager", MessageBoxButtons.OK);
                    status = false;
                }
                return status;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Appends one table to cxp_raw.bak as a header line #NAME* followed by one comma-separated
        /// line per row, in column order. Returns false and shows the error if the query or the
        /// write fails.
        /// </summary>
        private static bool PerformBackup(string what)
        {
            DataRow dr;
            string line;
            DataSet dts = new DataSet();
            
            // The reassignment keeps the shared field and the returned connection the same object;
            // the adapter command below needs it open.
            con = getConnection();                     
            
            StreamWriter writes = null;

            fileName = data_folder + @"\Backup\cxp_raw.bak";

            // what comes only from the fixed list in Backup, and tbl is prefixed to form the table
            // name.
            da.SelectCommand = new SqlCommand("SELECT * FROM tbl" + what, con);

            // Opened in append mode, so each table's section is added after the previous one
            // within the same run's file.
            writes = new StreamWriter(fileName, true);

            try
            {
                dts.Clear();
                // The old shared table is emptied before dt is pointed at the new result.
                dt.Clear();
                da.Fill(dts);
                dt = dts.Tables[0];

                writes.WriteLine("#" + what + "*");
                
                for (int n = 0; n < dt.Rows.Count; n++)
                {
                    dr = dt.Rows[n];
                    line = null;
                    
                    for (int j = 0; j < dt.Columns.Count; j++)
                    {
                        // A value with a comma or a quote is quoted, so the restore reads it as one field.
                        string field = dr.ItemArray[j].ToString();
                        // CSV quoting: a value He said "hi", ok becomes "He said ""hi"", ok",
                        // which TextFieldParser in PerformRestore reads back as the original
                        // single field.
                        if (field.Contains(",") || field.Contains("\"")) { field = "\"" + field.Replace("\"", "\"\"") + "\""; }
                        line = line + field + ",";
                    }
                    // remove the extra comma (,) at the end
                    line = line.Remove(line.Length - 1);
                    writes.WriteLine(line);
                }

                // On success both the connection and the writer are closed here; the catch below
                // does the same on failure, so neither is left open whichever way the method ends.
                closeConnection();
                writes.Close();

                return true;
            }
            catch (Exception ex)
            {
                closeConnection();

                if (writes != null) { writes.Close(); }

                MessageBox.Show(ex.Message, "Backup Manager", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);

                return false;
            }
        }

        /// <summary>
        /// Returns the CANOPENDRAWER flag for the user, with NULL read as false. The user must
        /// exist: with no matching row, indexing foundRows[0] throws IndexOutOfRangeException,
        /// which is not caught here.
        /// </summary>
        public static bool CanOpenDrawer(string userId)
        {
            bool result = false;
            DataSet ds = new DataSet();
            string sql = "SELECT CANOPENDRAWER FROM tblEMPLOYEE WHERE USERID = @userId";

            con = getConnection();

            da.SelectCommand = new SqlCommand(sql, con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            // DBNull is tested first because Convert.ToBoolean on a DBNull value throws.
            if (!DBNull.Value.Equals(foundRows[0]["CANOPENDRAWER"]))
            {
                result = Convert.ToBoolean(foundRows[0]["CANOPENDRAWER"]);
            }
            con.Close();

            return result;
        }

        // check if there is an open shift.
        public static bool CanOpenShift()
        {
            // True only when this machine has no shift with an open time and no close time. COUNT
            // returns one row even when nothing matches, so foundRows[0] always exists here.
            bool result = false;
            DataSet ds = new DataSet();
            // Stations are identified by Environment.MachineName, which is inserted directly as
            // the STATION_NAME value.
            string str = "SELECT COUNT(ID) AS COUNTER FROM tblSHIFT " +
                "WHERE TIMEOPEN IS NOT NULL AND TIMECLOSE IS NULL " +
                "AND STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();

            da.SelectCommand = new SqlCommand(str, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if ((Convert.ToInt32(foundRows[0]["COUNTER"])) == 0)
            {
                result = true;
            }
            return result;
        }

        /// <summary>
        /// Compares the key from RXPPM.GetRXPP with the STATION_PID stored for this machine. On a
        /// mismatch it shows a dialog; if the dialog reports a valid key, UpdateProductKey stores
        /// that key. It returns true only when the keys already matched or the update succeeded.
        /// </summary>
        public static bool CheckProductKey()
        {
            bool result = false;
            
            // getStationValue returns null for an unregistered station or a NULL PID, and
            // Equals(null) is false, so both cases go to the registration dialog.
            if (RXPPM.GetRXPP().Equals(getStationValue(Environment.MachineName, "STATION_PID")))
            {
                result = true;
            }
            else
            {
                MessageBox.Show("Invalid product key. Register this product now.", 
                    "License Check", MessageBoxButtons.OK);
                               
                FormProductKey form = new FormProductKey();            
                form.ShowDialog();
                // If the dialog is closed without a valid key, result stays false and no further
                // message is shown.
                if (form.IsValidPID())
                {
                    if (UpdateProductKey())
                    {
                        result = true;
                        MessageBox.Show("Registered.", "Station Manager", MessageBoxButtons.OK);
                    }
                    else
                    {
                        result = false;
                        MessageBox.Show("Failed to register.", "Station Manager", MessageBoxButtons.OK);
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// True when at least one employee with this USERID has EMPSTATE WORKING; duplicates also
        /// count as true because only an empty result returns false.
        /// </summary>
        public static bool CheckUserId(string userId)
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT USERID FROM tblEMPLOYEE WHERE USERID = @userId AND EMPSTATE = 'WORKING'", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 0)
            {
                con.Close();
                return false;
            }
            else
            {
                con.Close();
                return true;
            }
        }

        // check if there is missing/mis-midsed time stamp in employees' time cards.
        public static bool CheckTimeCards(string timeFrom, string timeTo)
        {
            bool status = true;
            DataSet dts = new DataSet();
            // select the user ids of all working employees
            foundRows = GetDataRows("SELECT USERID FROM tblEMPLOYEE WHERE EMPSTATE = 'WORKING'");
            // GetTimeStamps returns its rows through this local array and does not assign
            // foundRows, so the employee list held in foundRows stays intact throughout the loop.
            DataRow[] timeStamps;

            string action = null;
            for (int i = 0; i < foundRows.Length; i++)
            {
                timeStamps = GetTimeStamps(foundRows[i]["USERID"].ToString(), timeFrom, timeTo);
                if (timeStamps.Length > 0)
                {
                    // The first stamp sets the expectation. A period that starts with an OUT is
                    // checked as OUT, IN, OUT and so on.
                    action = timeStamps[0]["ACTION"].ToString();
                                        
                    for (int j = 0; j < timeStamps.Length; j++)
                    {
                        // Check missing time stamp
                        if (timeStamps[j]["ACTION"].ToString().Equals(action))
                        {
                            // Check mismatched time stamp
                            if (action.Equals("OUT"))
                            {
                                // An OUT with NULL HOURS is one that ImprintTime or
                                // UpdateTimeStamp could not pair with a preceding IN, so it counts
                                // as a problem.
                                if (DBNull.Value.Equals(timeStamps[j]["HOURS"]))
                                {
                                    status = false;
                                }
                            }
                        }
                        else
                        {
                            status = false;
                        }

                        // The expectation flips from the expected action, not the actual one.
                        // Trace: IN, IN, OUT gives expected IN, OUT, IN, so both the second and
                        // the third stamp are reported.
                        if (action.Equals("IN"))
                        {
                            action = "OUT";
                        }
                        else
                        {
                            action = "IN"; // default
                        }
                    }                    
                }
            }

            return status;
        }

        // insert into tx pool
        private static void InsertTXPool()
        {
            string txNum = null;
            string gtxTime = null;
            string gId = null;
            string dpmtNumber = null;
            string itemName = null;
            string count = null;
            string price = null;
            string tax = null;
            string empId = null;
            string state = null;
            string reason = null;
            string stationName = null;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;

            try
            {
                con = getConnection();
                cmd.Connection = con;
                DataSet dts = new DataSet();
                da.SelectCommand = new SqlCommand("SELECT * FROM tblTX", con);
                da.Fill(dts);
                dt = dts.Tables[0];
                // The whole table is loaded before any insert, so rows added to tblTX while the
                // loop runs are not copied.
                foundRows = dt.Select();

                for (int m = 0; m < foundRows.Length; m++)
                {
                    // Every column is read as text; NULL columns become empty strings here and
                    // reach SQL Server as '' through AddParameter.
                    txNum = foundRows[m]["TXNUM"].ToString();
                    gtxTime = foundRows[m]["GTXTIME"].ToString();
                    gId = foundRows[m]["GID"].ToString();
                    dpmtNumber = foundRows[m]["DPMTNUM"].ToString();
                    itemName = foundRows[m]["ITEMNAME"].ToString();
                    count = foundRows[m]["COUNT"].ToString();
                    price = foundRows[m]["PRICE"].ToString();
                    tax = foundRows[m]["TAX"].ToString();
                    empId = foundRows[m]["EMPID"].ToString();
                    state = foundRows[m]["STATE"].ToString();
                    reason = foundRows[m]["REASON"].ToString();
                    stationName = foundRows[m]["STATION_NAME"].ToString();

                    cmd.CommandText = "INSERT INTO tblTXPOOL VALUES (" +
                        "@txNum, @gtxTime, @gId, @dpmtNumber, @itemName, @count, @price, " +
                        "@tax, @empId, @state, @reason, @stationName)";
                    // The same command object is reused for every row, so the previous row's
                    // parameters must be cleared before new ones are added.
                    cmd.Parameters.Clear();
                    AddParameter(cmd, "@txNum", txNum);
                    AddParameter(cmd, "@gtxTime", gtxTime);
                    AddParameter(cmd, "@gId", gId);
                    AddParameter(cmd, "@dpmtNumber", dpmtNumber);
                    AddParameter(cmd, "@itemName", itemName);
                    AddParameter(cmd, "@count", count);
                    AddParameter(cmd, "@price", price);
                    AddParameter(cmd, "@tax", tax);
                    AddParameter(cmd, "@empId", empId);
                    AddParameter(cmd, "@state", state);
                    // REASON alone is mapped back to a real NULL when it is empty, because
                    // AddParameter would send an empty string.
                    if (reason.Length == 0)
                    {
                        cmd.Parameters.AddWithValue("@reason", DBNull.Value);
                    }
                    else
                    {
                        AddParameter(cmd, "@reason", reason);
                    }
                    AddParameter(cmd, "@stationName", stationName);

                    cmd.ExecuteNonQuery();
                }
            }
            catch (Exception ex)
            {
                closeConnection();
                MessageBox.Show(ex.Message, "Close Day", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Returns, as text, the latest day-close time before targetTime for this station. If there
        /// is none, it returns the station's earliest shift open time. If the station has no
        /// shifts, it returns an empty string, because DBNull.ToString is empty. Example: closes at
        /// 23:00 on two days and a target the next morning give the second 23:00 close.
        /// </summary>
        public static string GetLastDayCloseTime(string targetTime)
        {
            string result = null;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT MAX(DAYCLOSED) AS MAXTIME FROM tblSHIFT " +
                "WHERE DAYCLOSED IS NOT NULL AND DAYCLOSED < @targetTime AND " +
                "STATION_NAME = '" + Environment.MachineName + "'", con);
            AddParameter(da.SelectCommand, "@targetTime", targetTime);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            // MAX over no rows gives one row holding NULL, so this test detects that no day close
            // exists yet.
            if (DBNull.Value.Equals(foundRows[0]["MAXTIME"]))
            {
                // there is no day close record yet.
                da.SelectCommand = new SqlCommand("SELECT MIN(TIMEOPEN) AS MINTIME FROM tblSHIFT " +
                    "WHERE STATION_NAME = '" + Environment.MachineName + "'", con);
                // The DataSet is reused for the second query, so it is cleared first and the
                // MINTIME result is its only table.
                dts.Clear();
                dt.Clear();
                da.Fill(dts);
                dt = dts.Tables[0];
                foundRows = dt.Select();

                result = foundRows[0]["MINTIME"].ToString();
            }
            else
            {
                result = foundRows[0]["MAXTIME"].ToString();
            }

            return result;
        }

        // DELETE data from database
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

                return (true); // return the result
            }
            catch (Exception x)
            {
                closeConnection();
                MessageBox.Show(x.Message, "Delete Data", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);

                return (false);
            }
        }

        /// <summary>
        /// Deletes one stamp of a user. When the deleted stamp is an IN and the next stamp after it
        /// is an OUT, that OUT loses its pair, so its HOURS is cleared first. CheckTimeCards then
        /// reports that OUT as unpaired.
        /// </summary>
        public static bool DeleteTimeStamp(string userId, string action, string timeString)
        {
            DataSet dts = new DataSet();
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;

            try
            {
                // Only an IN removal changes another row; removing an OUT affects no other stamp's
                // hours, so it goes straight to the delete.
                if (action.Equals("IN"))
                {
                    // Check if the next stamp is missing.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = " +
                        "(SELECT MIN (TIME) FROM tblTIMECARD WHERE USERID = @userId " +
                        "AND TIME > @timeString)", con);
                    AddParameter(da.SelectCommand, "@userId", userId);
                    AddParameter(da.SelectCommand, "@timeString", timeString);
                    da.Fill(dts);
                    dt = dts.Tables[0];
                    foundRows = dt.Select();

                    // Clear the hours and update the second IN.
                    if (foundRows.Length == 1 && foundRows[0]["ACTION"].ToString().Equals("OUT"))
                    {
                        cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = NULL WHERE USERID = @userId " +
                            "AND ACTION = 'OUT' AND TIME = @outTime";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        // The OUT row's time is read back as text and matched as a parameter, so
                        // it must round-trip through the current culture's date format to match.
                        AddParameter(cmd, "@outTime", foundRows[0]["TIME"].ToString());
                        cmd.ExecuteNonQuery();
                    }
                }
                // The row is matched on user, action and time together, so a stamp is removed only
                // when all three agree.
                cmd.CommandText = "DELETE FROM tblTIMECARD WHERE USERID = @userId AND " +
                    "ACTION = @action AND TIME = @timeString";
                cmd.Parameters.Clear();
                AddParameter(cmd, "@userId", userId);
                AddParameter(cmd, "@action", action);
                AddParameter(cmd, "@timeString", timeString);
                cmd.ExecuteNonQuery();

                con.Close();

                return true;
            }
            catch (Exception xs)
            {
                closeConnection();
                MessageBox.Show(xs.Message, "Delete Time Stamp", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);

                return false;
            }
        }

        /// GET number based on the select statement passed as the parameter
        public static int GetCounter(string selectString)
        {
            int counter = 0;
            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand(selectString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            
            try
            {
                counter = Convert.ToInt32(foundRows[0][0]);
            }
            catch
            {
                counter = 0;
            }
            con.Close();

            return counter;
        }

        /// <summary>
        /// Returns the VALUE stored for a config TYPE, or null when that value is NULL. A TYPE with
        /// no row is not handled: indexing foundRows[0] throws. setConfig is the matching writer.
        /// </summary>
        public static string getConfig(string type)
        {
            string value = null;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT VALUE FROM tblCONFIG WHERE TYPE = @type", con);
            AddParameter(da.SelectCommand, "@type", type);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            
            if (!DBNull.Value.Equals(foundRows[0]["VALUE"]))
            {
                value = foundRows[0]["VALUE"].ToString();
            }

            con.Close();

            return value;
        }

        /// GET the daily sales for graph function
        public static decimal GetDailySales(string targetDay)
        {            
            decimal target = 0;
            string whereClause = null;
            string nextDay;
            // targetDay is parsed with the current culture, and the next day is written back with
            // the default DateTime.ToString. That string is placed in the SQL text, while the
            // start bound goes as a parameter.
            DateTime date = Convert.ToDateTime(targetDay);
            date = date.AddDays(1);
            nextDay = date.ToString();

            // Half-open window: midnight of the target day is included and midnight of the next
            // day is not, so adjacent days never count a sale twice.
            whereClause = "GTXTIME >= @targetDay AND GTXTIME < '" + nextDay + "'";

            try
            {
                DataSet dts = new DataSet();
                con = getConnection();

                da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX " +
                    "WHERE STATE <> 'SAFE' AND ITEMNAME <> 'WINNING' AND " + whereClause, con);
                AddParameter(da.SelectCommand, "@targetDay", targetDay);

                da.Fill(dts);
                dt = dts.Tables[0];
                foundRows = dt.Select();

                if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
                {
                    target = Convert.ToDecimal(foundRows[0]["TOTAL"]);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Get Daily Sales", MessageBoxButtons.OK);
            }
            con.Close();

            return target;
        }

        /// get the datarow of the string passed as parameter
        public static DataRow[] GetDataRows(string selectString)
        {
            DataSet ds = new DataSet();
            // Empties the table that the previous query left in dt before dt is pointed at this
            // query's table.
            dt.Clear();
            con = getConnection();
            da.SelectCommand = new SqlCommand(selectString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            con.Close();

            return foundRows;
        }

        /// <summary>
        /// Returns the whole DataSet and leaves dt and foundRows untouched, unlike most readers
        /// here.
        /// </summary>
        public static DataSet GetDataSet(string selectString)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(selectString, con);
            da.Fill(ds);
            con.Close();

            return ds;
        }

        // get display amount
        public static string GetAmount(string selectString)
        {
            string amount = "0.00";
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand(selectString, con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0][0]))
            {
                amount = Convert.ToDecimal(foundRows[0][0]).ToString("N");
            }
            con.Close();

            return amount;
        }

        /// <summary>
        /// Decimal form of GetAmount: NULL becomes 0. GetCashInDrawer builds its four totals with
        /// this method.
        /// </summary>
        public static decimal GetAmountD(string selectString)
        {
            decimal amount = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand(selectString, con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0][0]))
            {
                amount = Convert.ToDecimal(foundRows[0][0]);
            }
            con.Close();
            
            return amount;
        }

        // Get data from database
        public static string GetDataValue(string selectString)
        {
            string value = null;
            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand(selectString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length > 0)
            {
                if (!DBNull.Value.Equals(foundRows[0][0]))
                {
                    value = foundRows[0][0].ToString();
                }
            }
            con.Close();
            
            return value;
        }

        // Get department name
        public static string GetDpmtName(byte dpmtNum)
        {
            string dpmtName = null;
            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT DPMTNAME FROM tblDEPARTMENT " +
                "WHERE DPMTNUM = " + dpmtNum, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            dpmtName = foundRows[0]["DPMTNAME"].ToString();

            con.Close();

            return dpmtName;
        }

        // Lookup function
        public static byte getDPMTNUM(string dpmtName)
        {
            byte dpmtNum;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNAME = @dpmtName", con);
            AddParameter(da.SelectCommand, "@dpmtName", dpmtName);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            dpmtNum = Convert.ToByte(foundRows[0]["DPMTNUM"]);

            con.Close();

            return dpmtNum;
        }

        /// <summary>
        /// Department of the item with this NAME, read from tblITEM. The same byte-conversion and
        /// missing-row rules apply as in getDPMTNUM.
        /// </summary>
        public static byte GetDpmtNumByItemName(string itemName)
        {
            byte dpmtNum;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblITEM WHERE NAME = @itemName", con);
            AddParameter(da.SelectCommand, "@itemName", itemName);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            dpmtNum = Convert.ToByte(foundRows[0]["DPMTNUM"]);

            con.Close();

            return dpmtNum;
        }

        /// <summary>
        /// Department of the item with this BARCODE. An unknown bar code leaves no row and
        /// foundRows[0] throws, so callers need to check the code first, for example with
        /// GetItemNameByBarCode.
        /// </summary>
        public static byte GetDpmtNumByBarCode(string barCode)
        {

            byte dpmtNum = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblITEM WHERE BARCODE = @barCode", con);
            AddParameter(da.SelectCommand, "@barCode", barCode);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            dpmtNum = Convert.ToByte(foundRows[0]["DPMTNUM"]);


            con.Close();

            return dpmtNum;
        }

        /// <summary>
        /// Price of the item with this BARCODE. An unknown code throws at foundRows[0], and a NULL
        /// PRICE throws in Convert.ToDecimal.
        /// </summary>
        public static decimal GetPriceByBarCode(string barCode)
        {
            decimal price = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT PRICE FROM tblITEM WHERE BARCODE = @barCode", con);
            AddParameter(da.SelectCommand, "@barCode", barCode);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            price = Convert.ToDecimal(foundRows[0]["PRICE"]);

            con.Close();

            return price;
        }

        // Lookup function
        public static string getDpmtPrinter(int dpmtNumber)
        {
            string dpmtPrinter = null;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT PRINTERNAME FROM tblDEPARTMENT WHERE DPMTNUM = " +
                dpmtNumber, con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                dpmtPrinter = foundRows[0]["PRINTERNAME"].ToString();
            }
            
            con.Close();

            return dpmtPrinter;
        }

        /// <summary>
        /// All employees ordered by USERID, returned as a DataSet; the shared dt is not touched.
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
        /// Rows of one employee, with the id passed as a parameter; an unknown id gives an empty
        /// table rather than an error.
        /// </summary>
        public static DataSet GetEmpInfo(string userId)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblEMPLOYEE WHERE USERID = @userId", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(ds);
            con.Close();

            return ds;
        }

        /// retrieves employee name 
        public static string GetEmpName(string userId)
        {
            string name = null;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT FNAME, LNAME FROM tblEMPLOYEE WHERE USERID = @userId", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                name = foundRows[0]["LNAME"].ToString() + " " + foundRows[0]["FNAME"].ToString();
            }

            con.Close();

            return name;
        }

        // Get employee first name and last name initial.
        public static string GetEmpShortName(string userId)
        {
            string name = null;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT FNAME, LNAME FROM tblEMPLOYEE WHERE USERID = @userId", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                name = foundRows[0]["FNAME"].ToString() + " " +
                    foundRows[0]["LNAME"].ToString().Substring(0, 1);
            }

            con.Close();

            return name;
        }

        /// <summary>
        /// ENDREASON of the employee as text; NULL yields an empty string, and an unknown user
        /// makes foundRows[0] throw.
        /// </summary>
        public static string GetEndReason(string userId)
        {
            string reason;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT ENDREASON FROM tblEMPLOYEE " +
                "WHERE USERID = @userId", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            reason = foundRows[0]["ENDREASON"].ToString();

            con.Close();

            return reason;
        }

        /// get new gid (group id)
        public static int GetGID()
        {
            int gId = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GID) AS MAXGID FROM tblTX", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["MAXGID"]))
            {
                gId = Convert.ToInt32(foundRows[0]["MAXGID"].ToString());
            }

            return (gId + 1);
        }

        // get reciept header
        public static DataSet getHeaderLines()
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblRECEIPTLINE", con);
            da.Fill(dts);
            con.Close();
            return dts;
        }

        /// GET Hours between timeIn and timeOut.
        private static decimal GetHours(string timeInString, string timeOutString)
        {
            decimal hours = 0;
            DateTime timeIn = Convert.ToDateTime(timeInString);

            hours = Convert.ToDecimal(
                Convert.ToDateTime(timeOutString).Subtract(timeIn).TotalMinutes) / 60;

            return hours;
        }

        // get total time(hour) employee worked
        public static decimal GetHours(string userId, string timeFrom, string timeTo)
        {
            decimal totalHours = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT HOURS FROM tblTIMECARD " +
                "WHERE USERID = @userId AND TIME >= @timeFrom AND " +
                "TIME < @timeTo AND ACTION = 'OUT' AND HOURS IS NOT NULL", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            AddParameter(da.SelectCommand, "@timeFrom", timeFrom);
            AddParameter(da.SelectCommand, "@timeTo", timeTo);
            
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            
            for (int i = 0; i < foundRows.Length; i++)
            {
                totalHours = totalHours + Convert.ToDecimal(foundRows[i]["HOURS"]);
            }
            con.Close();

            return totalHours;
        }
        /// GET hourly sales for graph function
        public static decimal GetHourlySales(DateTime time)
        {            
            decimal sales = 0;
            string whereClause = null;
            // Both bounds are formatted with the G pattern of the current culture and written into
            // the SQL as literals, so SQL Server must read that format.
            whereClause = "GTXTIME >= '" + time.ToString("G") + "' AND GTXTIME < '" + time.AddHours(2).ToString("G") + "'";
            
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX " +
                "WHERE STATE <> 'SAFE' AND ITEMNAME <> 'WINNING' AND " + whereClause, con);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                sales = sales + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();

            return sales;
        }

        // get open group id (GID)
        public static int GetOpenGID()
        {
            int gId = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GID) AS MAXGID FROM tblTX WHERE STATE = 'OPEN'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["MAXGID"]))
            {
                gId = Convert.ToInt32(foundRows[0]["MAXGID"].ToString());
            }

            return gId;
        }

        // get refund gid
        public static int GetRefundGID()
        {
            int gId = 0;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GID) AS MAXGID FROM tblTX WHERE " +
                "STATE = 'REFUND' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["MAXGID"]))
            {
                gId = Convert.ToInt32(foundRows[0]["MAXGID"].ToString());
            }

            return gId;
        }

        // Get item in department
        public static DataSet getItems(int dpmtNum)
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblITEM WHERE DPMTNUM = " +
                dpmtNum + "ORDER BY NAME", con);
            da.Fill(dts);
            con.Close();

            return dts;
        }

        // GET invoice number.
        public static string GetInvoiceNumber()
        {
            string invoiceNumber = null;
            DataSet dts = new DataSet();
            string sql = "SELECT MAX(INVOICE) AS MAXINVOICE FROM tblBATCH";
            con = getConnection();
            // if there is no record; returns null
            da.SelectCommand = new SqlCommand(sql, con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["MAXINVOICE"]))
            {
                invoiceNumber = (Convert.ToInt32(foundRows[0]["MAXINVOICE"]) + 1).ToString();
            }
            else
            {
                invoiceNumber = "1";
            }
            
            con.Close();

            return invoiceNumber;
        }

        /// <summary>
        /// Name of the item with this bar code, or null unless exactly one item has it; a null
        /// result is a usable check that the bar code exists.
        /// </summary>
        public static string GetItemNameByBarCode(string barCode)
        {
            string itemName = null;
            DataSet dts = new DataSet();
            string sql = "SELECT NAME FROM tblITEM WHERE BARCODE = @barCode";
            con = getConnection();
            
            da.SelectCommand = new SqlCommand(sql, con);
            AddParameter(da.SelectCommand, "@barCode", barCode);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                itemName = foundRows[0]["NAME"].ToString();
            }
            
            con.Close();

            return itemName;
        }

        /// <summary>
        /// PRICE of the item with this NAME; a missing item makes foundRows[0] throw.
        /// </summary>
        public static decimal GetItemPrice(string name)
        {
            decimal price = 0;
            DataSet dts = new DataSet();
            string sql = "SELECT PRICE FROM tblITEM WHERE NAME = @name";
            con = getConnection();

            da.SelectCommand = new SqlCommand(sql, con);
            AddParameter(da.SelectCommand, "@name", name);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            price = Convert.ToDecimal(foundRows[0]["PRICE"]);

            con.Close();

            return price;
        }

        /// <summary>
        /// Total AMOUNT of one CATEGORY in one calendar month. Year and month are written as
        /// integers; SUM over no rows gives NULL, which becomes 0.
        /// </summary>
        public static decimal GetMonthlyCategoryExpense(int year, int month, string category)
        {
            decimal expenseTotal = 0;
            string whereClause = null;

            whereClause = "DATEPART (MONTH, DATE) = " + month.ToString() +
                " AND DATEPART (YEAR, DATE) = " + year.ToString();

            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE CATEGORY = @category AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@category", category);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();

            return expenseTotal;
        }

        /// GET periodic category expense value
        public static decimal GetPeriodicCategoryExpense(string category, string from, string to)
        {
            decimal expenseTotal = 0;
            DataSet dts = new DataSet();
            con = getConnection();
            
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE CATEGORY = @category " +
                "AND DATE >= @from AND DATE < @to", con);
            AddParameter(da.SelectCommand, "@category", category);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET monthly title expense value
        public static decimal GetMonthlyTitleExpense(string year, string month, string title)
        {
            decimal expenseTotal = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, DATE) = @year AND " +
                    "DATEPART (MONTH, DATE) = @month";

            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE TITLE = @title AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@title", title);
            AddParameter(da.SelectCommand, "@year", year);
            AddParameter(da.SelectCommand, "@month", month);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET monthly payout total
        public static decimal GetMonthlyPayoutTotal(string year, string month)
        {
            decimal expenseTotal = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, DATE) = @year AND " +
                "DATEPART (MONTH, DATE) = @month";

            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE " + whereClause, con);
            AddParameter(da.SelectCommand, "@year", year);
            AddParameter(da.SelectCommand, "@month", month);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET monthly paid-by expense value
        public static decimal GetMonthlyPaidbyExpense(string year, string month, string paidby)
        {
            decimal expenseTotal = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, DATE) = @year AND " +
                "DATEPART (MONTH, DATE) = @month";

            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE PAIDBY = @paidby AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@paidby", paidby);
            AddParameter(da.SelectCommand, "@year", year);
            AddParameter(da.SelectCommand, "@month", month);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET monthly type expense value
        public static decimal GetMonthlyTypeExpense(int year, int month, string type)
        {
            decimal expenseTotal = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, DATE) = " + year.ToString() +
                " AND DATEPART (MONTH, DATE) = " + month.ToString();

            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " + 
                "WHERE TYPE = @type AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@type", type);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET periodic type expense value
        public static decimal GetPeriodicTypeExpense(string type, string from, string to)
        {
            decimal expenseTotal = 0;
            DataSet dts = new DataSet();
            con = getConnection();
            
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE TYPE = @type AND DATE >= @from AND DATE < @to", con);
            AddParameter(da.SelectCommand, "@type", type);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET yearly category expense value
        public static decimal GetYearlyCategoryExpense(int year, string category)
        {
            decimal expenseTotal = 0;
            string whereClause = null;
            
            whereClause = "DATEPART (YEAR, DATE) = " + year.ToString();

            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
               "WHERE CATEGORY = @category AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@category", category);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();

            return expenseTotal;
        }

        /// GET yearly type expense value
        public static decimal GetYearlyTypeExpense(int year, string type)
        {
            decimal expenseTotal = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, DATE) = " + year.ToString();

            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE TYPE = @type AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@type", type);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            
            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
           
            con.Close();

            return expenseTotal;
        }

        /// GET the monthly sales
        public static decimal GetMonthlySales(int year, int month)
        {
            decimal sales = 0;
            string whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString() + " AND " +
                    "DATEPART (MONTH, GTXTIME) = " + month.ToString();

            try
            {
                DataSet dts = new DataSet();
                con = getConnection();

                da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL " +
                    "FROM tblTX WHERE DPMTNUM < 100 " +
                    "AND ITEMNAME <> 'WINNING' AND " + whereClause, con);

                da.Fill(dts);
                dt = dts.Tables[0];
                foundRows = dt.Select();

                if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
                {
                    sales = Convert.ToDecimal(foundRows[0]["TOTAL"]);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Get Monthly Sales", MessageBoxButtons.OK);
            }
            con.Close();

            return sales;
        }

        /// <summary>
        /// Returned amount of one employee in a month. type BOTH covers states REFUNDED and VOIDED;
        /// any other value is matched against STATE. ABS is applied per row before summing, so a
        /// row with price -2.50, count 2 and tax -0.40 adds 5.40.
        /// </summary>
        public static decimal GetMonthlySalesReturn(string type, int year, int month, string userId)
        {
            decimal monthlyReturn = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString() +
                " AND DATEPART (MONTH, GTXTIME) = " + month.ToString() +
                " AND EMPID = @userId";

            DataSet dts = new DataSet();
            con = getConnection();

            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) " +
                    "AS TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + 
                    whereClause, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) " +
                    "AS TOTAL FROM tblTX WHERE STATE = @type AND " + 
                    whereClause, con);
                AddParameter(da.SelectCommand, "@type", type);
            }
            AddParameter(da.SelectCommand, "@userId", userId);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                monthlyReturn = monthlyReturn + 
                    Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();

            return monthlyReturn;
        }

        /// <summary>
        /// Same as GetMonthlySalesReturn but for all employees; BOTH again means REFUNDED plus
        /// VOIDED.
        /// </summary>
        public static decimal GetMonthlySalesReturnTotal(string type, int year, int month)
        {
            decimal monthlyReturn = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString() +
                " AND DATEPART (MONTH, GTXTIME) = " + month.ToString();

            DataSet dts = new DataSet();

            con = getConnection();

            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) " +
                     "AS TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + whereClause, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) " +
                    "AS TOTAL FROM tblTX WHERE STATE = @type AND " + whereClause, con);
                AddParameter(da.SelectCommand, "@type", type);
            }

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                monthlyReturn = monthlyReturn +
                    Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return monthlyReturn;
        }

        /// <summary>
        /// Yearly returned amount of one employee, with the per-row ABS sum and the BOTH rule of
        /// the monthly version.
        /// </summary>
        public static decimal GetYearlySalesReturn(string type, int year, string userId)
        {
            decimal yearlyReturn = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString() +
                " AND EMPID = @userId";

            DataSet dts = new DataSet();
            con = getConnection();

            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS " +
                    "TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + whereClause, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS " +
                    "TOTAL FROM tblTX WHERE STATE = @type AND " + whereClause, con);
                AddParameter(da.SelectCommand, "@type", type);
            }
            AddParameter(da.SelectCommand, "@userId", userId);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                yearlyReturn = yearlyReturn +
                    Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();

            return yearlyReturn;
        }

        /// <summary>
        /// Yearly returned amount over all employees.
        /// </summary>
        public static decimal GetYearlySalesReturn(string type, int year)
        {
            decimal yearlyReturn = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString();

            DataSet dts = new DataSet();
            con = getConnection();

            if (type == "BOTH")
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS " +
                    "TOTAL FROM tblTX WHERE STATE IN ('REFUNDED', 'VOIDED') AND " + whereClause, con);
            }
            else
            {
                da.SelectCommand = new SqlCommand("SELECT SUM(ABS(PRICE * COUNT) + ABS(TAX)) AS " +
                    "TOTAL FROM tblTX WHERE STATE = @type AND " + whereClause, con);
                AddParameter(da.SelectCommand, "@type", type);
            }

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                yearlyReturn = yearlyReturn +
                    Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();

            return yearlyReturn;
        }

        /// GET type periodic cash in/cash out
        public static decimal GetPeriodicTypePayment(string type, string from, string to)
        {
            decimal amount = 0;
            string whereClause = null;
            DataSet dts = new DataSet();
            con = getConnection();

            // Only this choice of expression is put into the SQL text; the type value itself goes
            // as a parameter.
            if (type == "CASH")
            {
                whereClause = "AMOUNT";
            }
            else
            {
                whereClause = "AMOUNT - CASHBACK";
            }

            da.SelectCommand = new SqlCommand("SELECT SUM(" + whereClause + ") AS TOTAL " +
                "FROM tblPAYMENT WHERE GTXTIME >= @from AND GTXTIME < @to " +
                "AND PAYTYPE = @type", con);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);
            AddParameter(da.SelectCommand, "@type", type);
            
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                amount = amount + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();

            return amount;
        }

        /// GET periodic sales for report
        public static decimal GetPeriodicSales(string from, string to)
        {
            decimal sales = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL " +
                "FROM tblTX WHERE GTXTIME >= @from AND GTXTIME < @to " +
                "AND DPMTNUM < 100 AND ITEMNAME <> 'WINNING'", con);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                sales = sales + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();

            return sales;
        }

        /// GET periodic department sales for report
        public static decimal GetPeriodicDpmtSales(string dpmtNum, string from, string to)
        {
            decimal sales = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(PRICE * COUNT) AS TOTAL " +
                "FROM tblTX WHERE GTXTIME >= @from AND GTXTIME < @to " +
                "AND DPMTNUM = @dpmtNum", con);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);
            AddParameter(da.SelectCommand, "@dpmtNum", dpmtNum);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                sales = Math.Abs(Convert.ToDecimal(foundRows[0]["TOTAL"]));
            }
            con.Close();

            return sales;
        }

        /// GET periodic title expense value
        public static decimal GetPeriodicCGS(string title, string from, string to)
        {
            decimal expenseTotal = 0;
            DataSet dts = new DataSet();
            con = getConnection();
                        
            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE DATE >= @from AND DATE < @to AND TITLE = @title", con);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);
            AddParameter(da.SelectCommand, "@title", title);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                expenseTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return expenseTotal;
        }

        /// GET periodic winning total
        public static decimal GetPeriodicWinningTotal(string from, string to)
        {
            decimal winningTotal = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(PRICE * COUNT) AS TOTAL FROM tblTX " +
                "WHERE GTXTIME >= @from AND GTXTIME < @to " +
                "AND ITEMNAME = 'WINNING'", con);
            AddParameter(da.SelectCommand, "@from", from);
            AddParameter(da.SelectCommand, "@to", to);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                winningTotal = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            con.Close();

            return winningTotal;
        }

        /// Monthly department sales for report
        public static decimal GetMonthlyDpmtSales(int year, int month, int dpmtNum)
        {
            decimal sales = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString() +
                " AND DATEPART (MONTH, GTXTIME) = " + month.ToString();

            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT ABS(SUM((PRICE * COUNT) + TAX)) AS TOTAL " +
                "FROM tblTX WHERE DPMTNUM = " + dpmtNum + " AND " + whereClause, con);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                sales = sales +
                    (Convert.ToDecimal(foundRows[0]["TOTAL"]));
            }
            
            con.Close();

            return sales;
        }

        /// <summary>
        /// Yearly department sales with the same ABS-after-SUM rule as GetMonthlyDpmtSales.
        /// </summary>
        public static decimal GetYearlyDpmtSales(int year, int dpmtNum)
        {
            decimal sales = 0;
            string whereClause = null;

            whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString();

            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT ABS(SUM((PRICE * COUNT) + TAX)) AS TOTAL " +
                "FROM tblTX WHERE DPMTNUM = " + dpmtNum + " AND " + whereClause, con);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                sales = sales + Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }
            
            con.Close();

            return sales;
        }

        /// <summary>
        /// Monthly sales of one item in one department, with ABS applied to the summed total.
        /// </summary>
        public static decimal GetMonthlyItemSales(int year, int month, int dpmtNum, string itemName)
        {
            decimal sales = 0;
            string whereClause = null;

            whereClause = "DATEPART (MONTH, GTXTIME) = " + month.ToString() +
                " AND DATEPART (YEAR, GTXTIME) = " + year.ToString();

            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT ABS(SUM((PRICE * COUNT) + TAX)) AS TOTAL " +
                "FROM tblTX WHERE DPMTNUM = " + dpmtNum.ToString() + " AND " + 
                "ITEMNAME = @itemName AND " + whereClause, con);
            AddParameter(da.SelectCommand, "@itemName", itemName);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                sales = sales +
                    (Convert.ToDecimal(foundRows[0]["TOTAL"]));
            }
            con.Close();

            return sales;
        }

        /// <summary>
        /// Sales of a calendar year with the filters of GetMonthlySales; errors are shown and give
        /// 0.
        /// </summary>
        public static decimal GetYearlySales(int year)
        {
            decimal sales = 0;
            string whereClause = "DATEPART (YEAR, GTXTIME) = " + year.ToString();

            try
            {
                DataSet dts = new DataSet();
                con = getConnection();

                da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL " +
                    "FROM tblTX WHERE DPMTNUM < 100 " +
                    "AND ITEMNAME <> 'WINNING' AND " + whereClause, con);

                da.Fill(dts);
                dt = dts.Tables[0];
                foundRows = dt.Select();

                if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
                {
                    sales = Convert.ToDecimal(foundRows[0]["TOTAL"]);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Get Yearly Sales", MessageBoxButtons.OK);
            }
            con.Close();
            
            return sales;
        }

        /// get receipt
        public static DataSet GetReceipt(int Gid)
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblTX WHERE GID = "
                + Gid + " AND DPMTNUM > 0 ORDER BY TXNUM", con);
            da.Fill(dts);
            con.Close();

            return dts;
        }

        /// GET tender
        public static DataSet GetTender(int gid, string gtxTime)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT PAYTYPE, AMOUNT FROM tblPAYMENT " +
                "WHERE GID = " + gid + " AND GTXTIME = @gtxTime", con);
            AddParameter(da.SelectCommand, "@gtxTime", gtxTime);
            da.Fill(ds);
            con.Close();

            return ds;
        }

        /// GET paid total
        public static decimal GetPaidTotal(int gid, string gtxTime)
        {
            decimal total = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT " +
                "WHERE GID = " + gid + " AND GTXTIME = @gtxTime", con);
            AddParameter(da.SelectCommand, "@gtxTime", gtxTime);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return total;
        }

        /// <summary>
        /// Amount due of a group: PRICE*COUNT+TAX over its rows still in state OPEN at that time.
        /// </summary>
        public static decimal GetTotalAmount(int gid, string gtxTime)
        {
            decimal total = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM((PRICE * COUNT) + TAX) AS TOTAL " +
                "FROM tblTX WHERE GID = " + gid + " AND GTXTIME = @gtxTime AND " +
                "STATE = 'OPEN'", con);
            AddParameter(da.SelectCommand, "@gtxTime", gtxTime);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return total;
        }

        /// <summary>
        /// Paid amount of the group with PAYTYPE EBTFS or T2.
        /// </summary>
        public static decimal GetEbtPaidAmount(int gid, string gtxTime)
        {
            decimal total = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT " +
                "WHERE PAYTYPE IN('EBTFS', 'T2') AND GID = " + gid +
                " AND GTXTIME = @gtxTime", con);
            AddParameter(da.SelectCommand, "@gtxTime", gtxTime);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return total;
        }

        /// <summary>
        /// Paid amount of the group with PAYTYPE FUELACCT.
        /// </summary>
        public static decimal GetFuelAccountPaidAmount(int gid, string gtxTime)
        {
            decimal total = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT " +
                "WHERE PAYTYPE = 'FUELACCT' AND GID = " + gid +
                " AND GTXTIME = @gtxTime", con);
            AddParameter(da.SelectCommand, "@gtxTime", gtxTime);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return total;
        }

        /// <summary>
        /// Complement of GetEbtPaidAmount. Together the two equal GetPaidTotal, except for rows
        /// with a NULL PAYTYPE, which SQL leaves out of both IN and NOT IN.
        /// </summary>
        public static decimal GetNonEbtPaidAmount(int gid, string gtxTime)
        {
            decimal total = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT " +
                "WHERE PAYTYPE NOT IN('EBTFS', 'T2') AND GID = " + gid +
                " AND GTXTIME = @gtxTime", con);
            AddParameter(da.SelectCommand, "@gtxTime", gtxTime);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["TOTAL"]))
            {
                total = Convert.ToDecimal(foundRows[0]["TOTAL"]);
            }

            con.Close();

            return total;
        }

        /// get specfic station information        
        public static DataRow[] getStation(string station_name)
        {
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT * FROM tblSTATION WHERE STATION_NAME = @stationName", con);
            AddParameter(da.SelectCommand, "@stationName", station_name);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();
            con.Close();

            return foundRows;
        }

        // get all station from the database
        public static DataSet getStations()
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblSTATION", con);
            da.Fill(dts);
            con.Close();

            return dts;
        }

        // get station value from database
        public static string getStationValue(string station_name, string type)
        {
            string value = null;
            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT " + type + " FROM tblSTATION " +
                "WHERE STATION_NAME = @stationName", con);
            AddParameter(da.SelectCommand, "@stationName", station_name);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                if (!DBNull.Value.Equals(foundRows[0][type]))
                {
                    value = foundRows[0][type].ToString();
                }
            }

            con.Close();

            return value;
        }

        // Get suspend gid
        public static int GetSuspendGid()
        {
            // this is called when HasSuspendTX is true only.            
            int gId = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DISTINCT GID FROM tblTX WHERE " +
                "STATE = 'SUSPEND' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            gId = Convert.ToInt32(foundRows[0]["GID"]);
            con.Close();

            return gId;
        }

        // Get the latest shift open time since the last day close.
        public static string GetLastShiftOpenTime()
        {
            string value = null;
            DataSet dts = new DataSet();
            string sql = "SELECT MAX(TIMEOPEN) AS MAXOPEN FROM tblSHIFT " +
                "WHERE DAYCLOSED IS NULL AND STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();
            da.SelectCommand = new SqlCommand(sql, con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (!DBNull.Value.Equals(foundRows[0]["MAXOPEN"]))
            {
                value = foundRows[0]["MAXOPEN"].ToString();
            }

            return value;
        }

        // historical shift
        public static string GetTargetShift(string userId)
        {
            string value = null;
            DataSet dts = new DataSet();
            string sql = "SELECT TIMEOPEN FROM tblSHIFT WHERE EMPID = @userId " +
                "AND TIMECLOSE IS NULL AND STATION_NAME = '" + Environment.MachineName + "'";
            con = getConnection();
            da.SelectCommand = new SqlCommand(sql, con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            value = foundRows[0]["TIMEOPEN"].ToString();

            return value;
        }

        // Get tax rate
        public static decimal getTaxRate(int dpmtNum)
        {
            decimal taxRate = 0;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT DISTINCT TAXRATE FROM tblDEPARTMENT " +
                "WHERE DPMTNUM = " + dpmtNum, con);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                if (!DBNull.Value.Equals(foundRows[0]["TAXRATE"]))
                {
                    taxRate = (Convert.ToDecimal(foundRows[0]["TAXRATE"])) / 100;
                }
            }

            con.Close();

            return taxRate;
        }

        // GET dataset of time stamps of target user within the last 30 days.
        public static DataSet GetTimeCard(string userId)
        {
            string before_a_month;
            DataSet dts;
            // The cutoff is now minus 30 days, formatted with the current culture's G pattern and
            // written into the SQL as a literal.
            DateTime time = DateTime.Now;
            time = time.AddDays(-30);
            before_a_month = time.ToString("G");

            dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE USERID = @userId " +
                "AND TIME > '" + before_a_month + "' ORDER BY TIME", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            con.Close();

            return dts;
        }

        // GET all time stamps of target user between timeFrom and timeTo
        private static DataRow[] GetTimeStamps(string userId, string timeFrom, string timeTo)
        {
            DataRow[] timeStamps;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME >= @timeFrom " +
                "AND TIME < @timeTo AND USERID = @userId ORDER BY TIME", con);
            AddParameter(da.SelectCommand, "@timeFrom", timeFrom);
            AddParameter(da.SelectCommand, "@timeTo", timeTo);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            timeStamps = dt.Select();
            con.Close();

            return timeStamps;
        }

        // Get the time of last sales transaction.
        public static string GetTXTime()
        {
            string tXTime = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT MAX(GTXTIME) AS MAXTIME FROM tblTX WHERE " +
                "STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            tXTime = foundRows[0]["MAXTIME"].ToString();

            return tXTime;
        }

        // GET transaction time
        public static string GetTXTime(int gid)
        {
            string gTXTime = null;
            DataSet ds = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT GTXTIME FROM tblTX WHERE GID = " +
                gid, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            gTXTime = foundRows[0]["GTXTIME"].ToString();

            return gTXTime;
        }

        // check for existance of DPMT by number
        public static bool hasDpmtNumber(int dpmtNumber)
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNUM FROM tblDEPARTMENT WHERE DPMTNUM = " +
                dpmtNumber, con);
            da.Fill(dts);
            dt = dts.Tables[0];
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

        // check for existance of DPMT by name
        public static bool hasDpmtName(int dpmtNum, string dpmtName)
        {
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DPMTNAME FROM tblDEPARTMENT " +
                "WHERE DPMTNUM <> " + dpmtNum + " AND DPMTNAME = @dpmtName", con);
            AddParameter(da.SelectCommand, "@dpmtName", dpmtName);
            da.Fill(dts);
            dt = dts.Tables[0];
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

        // Check employee's open shift
        public static bool UserHasOpenShift(string empId)
        {
            bool result = false;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT COUNT(ID) AS COUNTER FROM tblSHIFT WHERE EMPID = @empId " +
                "AND TIMEOPEN IS NOT NULL AND TIMECLOSE IS NULL AND STATION_NAME = '" + Environment.MachineName + "'", con);
            AddParameter(da.SelectCommand, "@empId", empId);

            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (Convert.ToInt32(foundRows[0]["COUNTER"]) == 1)
            {
                result = true;
            }
            return result;
        }

        /// <summary>
        /// Cash expected in the drawer for the user's open shift, from its open time to now. Cash
        /// payments minus cash payouts, minus cash back given on non-cash payments, minus safe
        /// drops: 500 - 40 - 20 - 200 gives 240. GetTargetShift throws when the user has no open
        /// shift.
        /// </summary>
        public static decimal GetCashInDrawer(string empId)
        {
            decimal drawerCash = 0;
            decimal cashPay = 0;
            decimal cashPaid = 0;
            decimal cashback = 0;
            decimal housecheck = 0;

            string timeFrom = GetTargetShift(empId);
            // The end bound is the current time in the G format; each total below is a half-open
            // range from the shift open time up to it.
            string timeTo = DateTime.Now.ToString("G");

            // select cash sale amount
            cashPay = GetAmountD("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT " +
                "WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME < '" + timeTo + "' " +
                "AND PAYTYPE = 'CASH' AND STATION = '" + Environment.MachineName + "'");
            // Select cash pay out
            cashPaid = GetAmountD("SELECT SUM(AMOUNT) AS TOTAL FROM tblEXPENSE " +
                "WHERE DATE >= '" + timeFrom + "' AND DATE < '" + timeTo + "' " +
                "AND ISPAYOUT = 'Yes' AND PAIDBY = 'CASH' AND STATION = '" + Environment.MachineName + "'");
            // select cashback
            cashback = GetAmountD("SELECT SUM(CASHBACK) AS TOTAL FROM tblPAYMENT " +
                "WHERE PAYTYPE <> 'CASH' AND GTXTIME >= '" + timeFrom + "' " +
                "AND GTXTIME < '" + timeTo + "' AND STATION = '" + Environment.MachineName + "'");
            // select safe drop
            housecheck = GetAmountD("SELECT SUM(AMOUNT) AS TOTAL FROM tblPAYMENT " +
                "WHERE GTXTIME >= '" + timeFrom + "' AND GTXTIME < '" + timeTo + "' " +
                "AND PAYTYPE = 'SAFE DROP' AND STATION = '" + Environment.MachineName + "'");

            // Any of the four totals that matched nothing is 0 through GetAmountD, so a shift with
            // no payouts just skips that term.
            drawerCash = cashPay - cashPaid - cashback - housecheck;
            return drawerCash;
        }

        /// <summary>
        /// True when this station has at least one transaction row in state OPEN.
        /// </summary>
        public static bool HasOpenTX()
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(STATE) AS COUNTER FROM tblTX " +
                "WHERE STATE = 'OPEN' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if ((Convert.ToInt32(foundRows[0]["COUNTER"])) > 0)
            {
                result = true;
            }
            con.Close();

            return result;
        }

        /// <summary>
        /// True when this station has at least one row in state REFUND, matching the rows
        /// GetRefundGID reads.
        /// </summary>
        public static bool HasRefundTX()
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(STATE) AS COUNTER FROM tblTX " +
                "WHERE STATE = 'REFUND' AND STATION_NAME = '" + Environment.MachineName + "'", con);

            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if ((Convert.ToInt32(foundRows[0]["COUNTER"])) > 0)
            {
                result = true;
            }
            con.Close();

            return result;
        }

        // check receipt line exists
        private static bool hasReceiptLine(string lineName)
        {
            bool result = false;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT LINENAME FROM tblRECEIPTLINE " +
                "WHERE LINENAME = @lineName", con);
            AddParameter(da.SelectCommand, "@lineName", lineName);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                result = true;
            }
            con.Close();

            return result;

        }

        /// <summary>
        /// True when the item's stock COUNT is at least howMany: 5 in stock with 3 requested gives
        /// true, 2 gives false. A missing item throws at foundRows[0].
        /// </summary>
        public static bool HasScratchInventory(byte dpmtNum, string name, int howMany)
        {
            bool result = false;
            DataSet dts = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT FROM tblITEM WHERE DPMTNUM = " + 
                dpmtNum + " AND NAME = @name", con);
            AddParameter(da.SelectCommand, "@name", name);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if ((Convert.ToInt32(foundRows[0]["COUNT"])) >= howMany)
            {
                result = true;
            }
            con.Close();

            return result;
        }
        
        // check if there is a suspended list.
        public static bool HasSuspendTX()
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT COUNT(STATE) AS COUNTER FROM tblTX " +
                "WHERE STATE = 'SUSPEND' AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if ((Convert.ToInt32(foundRows[0]["COUNTER"])) > 0)
            {
                result = true;
            }
            con.Close();

            return result;
        }

        // Time Clock In/Out
        public static bool ImprintTime(string userId, string action, string timeString)
        {
            string timeIn, timeOut;
            decimal hours;
            SqlCommand cmd = new SqlCommand();
            DataSet dts = new DataSet();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            try
            {
                // Any action other than IN is handled as an OUT in the else branch.
                if (action.Equals("IN"))
                {
                    // Check if the second IN is missing.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = " +
                        "(SELECT MIN (TIME) FROM tblTIMECARD WHERE TIME > @timeString " +
                        "AND USERID = @userId) AND USERID = @userId", con);
                    AddParameter(da.SelectCommand, "@timeString", timeString);
                    AddParameter(da.SelectCommand, "@userId", userId);
                    da.Fill(dts);
                    dt = dts.Tables[0];
                    foundRows = dt.Select();

                    // Update the hours if the second IN is missing.
                    if (foundRows.Length == 1 && foundRows[0]["ACTION"].ToString().Equals("OUT"))
                    {
                        timeIn = timeString;
                        timeOut = foundRows[0]["TIME"].ToString();

                        hours = GetHours(timeIn, timeOut);
                        // Imprint IN, then update previous OUT with working hours.
                        cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@action", action);
                        AddParameter(cmd, "@timeString", timeString);
                        cmd.ExecuteNonQuery();
                        // Hours are written into the SQL text as the decimal's string, while the
                        // row is matched by parameters.
                        cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = " + hours +
                            " WHERE USERID = @userId AND ACTION = 'OUT' AND TIME = @timeOut";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@timeOut", timeOut);
                        cmd.ExecuteNonQuery();
                    }
                    else
                    {
                        // Imprint IN
                        cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@action", action);
                        AddParameter(cmd, "@timeString", timeString);
                        cmd.ExecuteNonQuery();
                    }
                }
                else
                {
                    // Check if the first IN is missing.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = " +
                        "(SELECT MAX (TIME) FROM tblTIMECARD WHERE TIME < @timeString " +
                        "AND USERID = @userId) AND USERID = @userId", con);
                    AddParameter(da.SelectCommand, "@timeString", timeString);
                    AddParameter(da.SelectCommand, "@userId", userId);
                    da.Fill(dts);
                    dt = dts.Tables[0];
                    foundRows = dt.Select();

                    // Imprint OUT with hours if the first IN is missing.
                    if (foundRows.Length == 1 && foundRows[0]["ACTION"].ToString().Equals("IN"))
                    {
                        timeIn = foundRows[0]["TIME"].ToString();
                        timeOut = timeString;

                        hours = GetHours(timeIn, timeOut);

                        cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, " +
                            hours + ")";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@action", action);
                        AddParameter(cmd, "@timeString", timeString);
                        cmd.ExecuteNonQuery();
                    }
                    else
                    {
                        // Imprint OUT
                        cmd.CommandText = "INSERT INTO tblTIMECARD VALUES (@userId, @action, @timeString, NULL)";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@action", action);
                        AddParameter(cmd, "@timeString", timeString);
                        cmd.ExecuteNonQuery();
                    }
                }
                con.Close();

                return true; // return the result
            }
            catch (Exception ex)
            {
                closeConnection();
                MessageBox.Show(ex.Message, "Imprint Time", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);
                return false;
            }
        }

        // INSERT data into database
        public static bool InsertData(string insertString)
        {
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = insertString;
                con = getConnection();
                cmd.Connection = con;
                cmd.ExecuteNonQuery();
                con.Close();

                return true;
            }
            catch (Exception ex)
            {
                con.Close();
                MessageBox.Show(ex.Message, "Insert Data", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);

                return false;
            }
        }

        // Insert receipt line
        private static void insertReceiptLine(string lineName, string message)
        {
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            cmd.CommandText = "INSERT INTO tblRECEIPTLINE VALUES (@lineName, @message)";
            AddParameter(cmd, "@lineName", lineName);
            AddParameter(cmd, "@message", message);
            con = getConnection();
            cmd.Connection = con;
            cmd.ExecuteNonQuery();
            con.Close();
        }

        /// Is the expression value numeric
        public static bool IsNumeric(object Expression)
        {
            bool isNum;
            double retNum;

            isNum = Double.TryParse(Convert.ToString(Expression), System.Globalization.NumberStyles.Any,
                System.Globalization.NumberFormatInfo.InvariantInfo, out retNum);
            return isNum;
        }
        // Restore database from the backup file.
        public static bool Restore()
        {
            StreamReader sr = null;
            bool status = false;

            // Check file existance.
            if (File.Exists(data_folder + @"\Backup\cxp.bak") == true)
            {
                if (File.Exists(data_folder + @"\Backup\key.sec") == true)
                {
                    try
                    {
                        string key = null;
                        sr = new StreamReader(data_folder + @"\Backup\key.sec");
                        key = sr.ReadLine();

                        sr.Close();

                        if (Encrypt.DecryptFile(data_folder + @"\Backup\cxp.bak",
                            data_folder + @"\Backup\cxp_raw.bak", key))
                        {
                            if (PerformRestore())
                            {
                                status = true;
                            }

                            // The plain raw file is removed after the replay whether or not the
                            // replay succeeded; the catch removes it too if anything threw.
                            File.Delete(data_folder + @"\Backup\cxp_raw.bak");
                        }
                    }
                    catch (Exception x)
                    {
                        if (sr != null) { sr.Close(); }
                        if (File.Exists(data_folder + @"\Backup\cxp_raw.bak"))
                        {
                            File.Delete(data_folder + @"\Backup\cxp_raw.bak");
                        }
                        MessageBox.Show(x.Message, "Restore Manager", MessageBoxButtons.OK);
                    }
                }
                else
                {
                    MessageBox.Show("Security key is missing.", "Restore Manager", MessageBoxButtons.OK);
                }
            }
            else
            {
                MessageBox.Show("Backup file not found.", "Restore Manager",
                    MessageBoxButtons.OK);
            }
            return status;
        }

        // RESTORE
        private static bool PerformRestore()
        {
            string what = "";
            string line;
            string[] strSplit;
            string values = null;
            StreamReader sr = null;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;

            try
            {
                fileName = data_folder + @"\Backup\cxp_raw.bak";
                sr = new StreamReader(fileName);

                while ((line = sr.ReadLine()) != null)
                {
                    // If the first char is # and the last char is * then it's the filename.
                    if (line.StartsWith("#") && line.EndsWith("*") && !line.Contains(',') && !line.Contains(' '))
                    {
                        // Drops the # and the *, so #TIMECARD* yields TIMECARD.
                        what = line.Substring(1, line.Length - 2);
                        // DEPARTMENT is cleared with DELETE and other tables with TRUNCATE. ITEM
                        // is not cleared at all, so restored items are added to the rows already
                        // in it.
                        if (what.Equals("DEPARTMENT"))
                        {
                            DeleteData("DELETE FROM " + TableName(what));
                        }
                        else if (!what.Equals("ITEM"))
                        {
                            DeleteData("TRUNCATE TABLE " + TableName(what));
                        }
                    }
                    else
                    {
                        int startPoint = 0;

                        // For these four tables the first field of each line is skipped, so the
                        // VALUES list starts at the second column.
                        if (what.Equals("ITEM") || what.Equals("SHIFT") ||
                            what.Equals("EXPENSE") || what.Equals("TX"))
                        {
                            startPoint = 1;
                        }

                        // SPlit string by delimiter comma (,); a quoted field keeps its commas
                        using (TextFieldParser fields = new TextFieldParser(new StringReader(line)))
                        {
                            // TextFieldParser undoes the quoting written by PerformBackup, so
                            // "a,b" arrives as one field a,b and a doubled quote as a single
                            // quote.
                            fields.SetDelimiters(",");
                            fields.TrimWhiteSpace = false;
                            strSplit = fields.ReadFields();
                        }
                        // The command is reused for every line, so the previous line's parameters
                        // are removed first.
                        cmd.Parameters.Clear();

                        // REcreate string to generate SQL query
                        for (int i = startPoint; i < strSplit.Length; i++)
                        {
                            if (strSplit[i].Length == 0)
                            {
                                values = values + "NULL" + ", ";
                            }
                            else
                            {
                                // Parameter names use the field index, so skipped first fields and
                                // NULL gaps leave holes in the numbering without clashing.
                                string paramName = "@p" + i;
                                AddParameter(cmd, paramName, strSplit[i]);
                                values = values + paramName + ", ";
                            }
                        }
                        // remove the extra two chars (, ) at the end
                        values = values.Remove(values.Length - 2);

                        con = getConnection();
                        cmd.Connection = con;
                        // As in InsertTXPool, VALUES is positional, so the field order of the file
                        // must match the table's column order.
                        cmd.CommandText = "INSERT INTO " + TableName(what) + " VALUES (" + values + ")";
                        cmd.ExecuteNonQuery();                        
                        // reset the string
                        values = null;
                    }
                }

                closeConnection();

                if (sr != null) { sr.Close(); }

                return true;
            }
            catch (Exception ex)
            {
                closeConnection();
                if (sr != null) { sr.Close(); }

                MessageBox.Show(ex.Message, "Restore Manager", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);

                return false;
            }
        }

        // UPDATE or INSERT config value.
        public static bool setConfig(string type, string value)
        {
            bool status = false;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            cmd.CommandText = "UPDATE tblCONFIG SET VALUE = @value WHERE TYPE = @type";
            AddParameter(cmd, "@value", value);
            AddParameter(cmd, "@type", type);

            // If there is no row, insert a new row.
            if (cmd.ExecuteNonQuery() == 0)
            {
                try
                {
                    cmd.CommandText = "INSERT INTO tblCONFIG VALUES(@type, @value)";
                    cmd.ExecuteNonQuery();
                    status = true;
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message, "Insert Data", MessageBoxButtons.OK,
                        MessageBoxIcon.Error);
                }
            }
            else
            {
                status = true;
            }

            con.Close();

            return status;
        }

        // Truncate tables
        public static void TruncateTable(string what)
        {
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;

            try
            {
                cmd.CommandText = "TRUNCATE TABLE tbl" + what;
                cmd.ExecuteNonQuery();
                con.Close();
            }
            catch (Exception ex)
            {
                closeConnection();
                MessageBox.Show(ex.Message, "Truncate Table", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);
            }
        }

        // update data in database
        public static bool UpdateData(string updateString)
        {
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = updateString;
                con = getConnection();
                cmd.Connection = con;
                cmd.ExecuteNonQuery();
                con.Close();

                return (true); // return the result
            }
            catch (Exception)
            {
                closeConnection();
                return (false);
            }
        }

        /// <summary>
        /// Stores the current RXPPM.GetRXPP value as this machine's STATION_PID. Returns true
        /// whenever the statement ran, including when no station row matched.
        /// </summary>
        private static bool UpdateProductKey()
        {
            bool status = false;
            string sql = null;

            sql = "UPDATE tblSTATION SET STATION_PID = '" + RXPPM.GetRXPP() + "' " +
                "WHERE STATION_NAME = '" + Environment.MachineName + "'";

            if (UpdateData(sql))
            {
                status = true;
            }

            return status;
        }

        // Insert / Update
        public static void updateReceiptLine(string lineName, string message)
        {
            if (hasReceiptLine(lineName)) // if the receipt line name exists;
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                con = getConnection();
                cmd.Connection = con;
                cmd.CommandText = "UPDATE tblRECEIPTLINE SET MESSAGE = @message WHERE LINENAME = @lineName";
                AddParameter(cmd, "@message", message);
                AddParameter(cmd, "@lineName", lineName);
                cmd.ExecuteNonQuery();
                closeConnection();
            }
            else
            {
                insertReceiptLine(lineName, message);
            }
        }

        // Update employee's time card
        public static bool UpdateTimeStamp(string userId, string action, string targetTimeString, string newTimeString)
        {
            string timeIn, timeOut;
            decimal hours;
            SqlCommand cmd = new SqlCommand();
            DataSet dts = new DataSet();
            cmd.CommandType = CommandType.Text;
            con = getConnection();
            cmd.Connection = con;
            try
            {
                if (action.Equals("IN"))
                {
                    // Check if the second IN is missing.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = " +
                        "(SELECT MIN (TIME) FROM tblTIMECARD WHERE USERID = @userId " +
                        "AND TIME > @newTime AND ACTION = 'OUT') AND USERID = @userId", con);
                    AddParameter(da.SelectCommand, "@userId", userId);
                    AddParameter(da.SelectCommand, "@newTime", newTimeString);
                    da.Fill(dts);
                    dt = dts.Tables[0];
                    foundRows = dt.Select();

                    if (foundRows.Length == 1)
                    {
                        timeIn = newTimeString;
                        timeOut = foundRows[0]["TIME"].ToString();
                        hours = GetHours(timeIn, timeOut);

                        cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = " + hours + " WHERE USERID = @userId " +
                            "AND ACTION = 'OUT' AND TIME = @timeOut";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@timeOut", timeOut);
                        cmd.ExecuteNonQuery();
                    }
                    // A moved IN never carries hours, so HOURS is reset to NULL along with the new
                    // time and action.
                    cmd.CommandText = "UPDATE tblTIMECARD SET TIME = @newTime, " +
                        "ACTION = @action, HOURS = NULL WHERE USERID = @userId " +
                        "AND TIME = @targetTime";
                    cmd.Parameters.Clear();
                    AddParameter(cmd, "@newTime", newTimeString);
                    AddParameter(cmd, "@action", action);
                    AddParameter(cmd, "@userId", userId);
                    AddParameter(cmd, "@targetTime", targetTimeString);
                    cmd.ExecuteNonQuery();
                }
                else
                {
                    // Check if the first IN is missing.
                    da.SelectCommand = new SqlCommand("SELECT * FROM tblTIMECARD WHERE TIME = " +
                        "(SELECT MAX (TIME) FROM tblTIMECARD WHERE USERID = @userId " +
                        "AND TIME < @newTime AND ACTION = 'IN') AND USERID = @userId", con);
                    AddParameter(da.SelectCommand, "@userId", userId);
                    AddParameter(da.SelectCommand, "@newTime", newTimeString);
                    da.Fill(dts);
                    dt = dts.Tables[0];
                    foundRows = dt.Select();

                    // With a partner, the moved OUT gets its hours; without one, the else branch
                    // stores NULL hours and CheckTimeCards later flags it.
                    if (foundRows.Length == 1)
                    {
                        timeIn = foundRows[0]["TIME"].ToString();
                        timeOut = newTimeString;
                        hours = GetHours(timeIn, timeOut);

                        cmd.CommandText = "UPDATE tblTIMECARD SET HOURS = " + hours + ", TIME = @timeOut, " +
                            "ACTION = @action WHERE USERID = @userId AND TIME = @targetTime";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@timeOut", timeOut);
                        AddParameter(cmd, "@action", action);
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@targetTime", targetTimeString);
                        cmd.ExecuteNonQuery();
                    }
                    else
                    {
                        cmd.CommandText = "UPDATE tblTIMECARD SET TIME = @newTime, HOURS = NULL, " +
                            "ACTION = @action WHERE USERID = @userId AND TIME = @targetTime";
                        cmd.Parameters.Clear();
                        AddParameter(cmd, "@newTime", newTimeString);
                        AddParameter(cmd, "@action", action);
                        AddParameter(cmd, "@userId", userId);
                        AddParameter(cmd, "@targetTime", targetTimeString);
                        cmd.ExecuteNonQuery();
                    }
                }
                con.Close();
                return true; // return the result
            }
            catch (Exception ex)
            {
                closeConnection();
                MessageBox.Show(ex.Message, "Update Time Stamp", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);
                return false;
            }
        }

        // Check if the day is closed.
        public static bool IsDayClosed()
        {
            bool result = false;
            string timeFrom, timeTo;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet dts = new DataSet();

            // The u pattern begins with year-month-day, so its first ten characters give today's
            // date without the time, and tomorrow's date gives the half-open upper bound.
            timeFrom = DateTime.Today.ToString("u").Substring(0, 10);
            timeTo = DateTime.Today.AddDays(1).ToString("u").Substring(0, 10);

            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DAYCLOSED FROM tblSHIFT WHERE DAYCLOSED >= '" +
                timeFrom + "' AND DAYCLOSED < '" + timeTo + "' AND DAYCLOSED IS NOT NULL " +
                "AND STATION_NAME = '" + Environment.MachineName + "'", con);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length > 0)
            {
                result = true;
            }
            return result;
        }

        /// <summary>
        /// Like IsDayClosed, but only counts a day close recorded under this employee on this
        /// station.
        /// </summary>
        public static bool IsDayClosedByThisEmp(string empId)
        {
            bool result = false;
            string timeFrom, timeTo;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet dts = new DataSet();

            timeFrom = DateTime.Today.ToString("u").Substring(0, 10);
            timeTo = DateTime.Today.AddDays(1).ToString("u").Substring(0, 10);

            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT DAYCLOSED FROM tblSHIFT WHERE DAYCLOSED >= '" +
                timeFrom + "' AND DAYCLOSED < '" + timeTo + "' AND DAYCLOSED IS NOT NULL " +
                "AND EMPID = @empId AND STATION_NAME = '" + Environment.MachineName + "'", con);
            AddParameter(da.SelectCommand, "@empId", empId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length > 0)
            {
                result = true;
            }
            return result;
        }

        // Check day close.
        public static bool IsDayCloseNeeded()
        {
            bool result = false;
            string time = null;

            time = getConfig("DAY_CLOSE_TIME");

            if (time != null)
            {
                // DAY_CLOSE_TIME is an HHMM integer: 2300 stays 2300, 930 becomes 0930 after
                // padding and then 09:30, and 2400 wraps to 0000, which becomes 00:00.
                time = (Convert.ToInt32(time) % 2400).ToString();
                time = time.PadLeft(4, '0').Insert(2, ":");
                // A time-only string parses to that time on today's date, so the window is always
                // built around today; with a close at 00:30, the window runs from 23:30 of the
                // previous day to 01:30.
                DateTime closeTime = Convert.ToDateTime(time);

                if (IsDayClosed() == false) // if day is not closed.
                {
                    // close time +/- 1 hour
                    if (DateTime.Now <= closeTime.AddHours(1) && DateTime.Now > closeTime.AddHours(-1))
                    {
                        result = true;
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// EBT flag of a department as a byte, or 0 unless exactly one department row matches.
        /// </summary>
        public static byte IsEBT(byte dpmtNum)
        {
            byte result = 0;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT EBT FROM tblDEPARTMENT WHERE DPMTNUM = " + dpmtNum, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                result = Convert.ToByte(foundRows[0]["EBT"]);
            }

            return result;
        }

        // Check if the user has MANAGER privilege.
        public static bool IsManager(string userId)
        {
            bool result = false;
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet dts = new DataSet();
            con = getConnection();

            da.SelectCommand = new SqlCommand("SELECT POSITION FROM tblEMPLOYEE " +
                "WHERE USERID = @userId AND POSITION = 'MANAGER' "
                + "AND EMPSTATE = 'WORKING'", con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                result = true;
            }
            return result;
        }

        // Check a shift has open (TIMOPEN where TIMECLOSE is null)
        public static bool IsShiftOpen(string userId)
        {
            bool result = false;
            DataSet dts = new DataSet();
            string sql = "SELECT COUNT(EMPID) AS COUNTER FROM tblSHIFT WHERE EMPID = @userId " +
                "AND TIMEOPEN IS NOT NULL AND TIMECLOSE IS NULL AND STATION_NAME = '" +
                Environment.MachineName + "'";
            con = getConnection();
            
            da.SelectCommand = new SqlCommand(sql, con);
            AddParameter(da.SelectCommand, "@userId", userId);
            da.Fill(dts);
            dt = dts.Tables[0];
            foundRows = dt.Select();

            if ((Convert.ToInt32(foundRows[0]["COUNTER"])) == 1)
            {
                result = true;
            }
            return result;
        }

        // Cheeck station is already registered or not.
        public static bool IsStationRegistered(string stationName)
        {
            bool result = false;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT STATION_NAME FROM tblSTATION " +
                "WHERE STATION_NAME = @stationName", con);
            AddParameter(da.SelectCommand, "@stationName", stationName);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 1)
            {
                result = true;
            }
            con.Close();

            return result;
        }

        // Check if the user is working right now.
        public static bool IsWorkingNow(string UserId)
        {
            SqlCommand cmd = new SqlCommand();
            cmd.CommandType = CommandType.Text;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand("SELECT ACTION FROM tblTIMECARD WHERE " +
                "TIME = (SELECT MAX(TIME) FROM tblTIMECARD WHERE USERID = @userId)", con);
            AddParameter(da.SelectCommand, "@userId", UserId);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length == 0) // not found
            {
                con.Close();
                return false;
            }
            else if (foundRows[0]["ACTION"].ToString().Equals("OUT"))
            {
                con.Close();
                return false;
            }
            else
            {
                con.Close();
                return true;
            }
        }
    }
}

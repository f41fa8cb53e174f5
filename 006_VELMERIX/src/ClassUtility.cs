/*
 * Static helpers for sending mail, testing numeric strings, deriving a store id, and running SQL
 * through one shared connection. Both mail methods read their SMTP server, port, SSL flag and
 * sender account from configuration. The data methods share a single static SqlConnection and
 * SqlDataAdapter. getConnection opens the connection through OpenDB when it is Closed, each query
 * runs on it, and the caller closes it afterwards. GetStoreId turns the digits of the configured
 * address into a four-character id.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Net.Mail;
using System.Net;
using System.Net.Sockets;

namespace VELMERIX
{
    //Class used for objects that will be manipulated in the application background, messages, database and errors management.
    static class ClassUtility
    {
        /// <summary>
        /// Shared by every data method and replaced only through getConnection.
        /// </summary>
        static SqlConnection con = new SqlConnection();
        static SqlDataAdapter da = new SqlDataAdapter();
        static string cs = null;
        static DataTable dt = new DataTable();
        static DataRow[] foundRows;

        /// <summary>
        /// Sends the message to the configured report address from that same address; returns true
        /// only when the body is non-empty and Send returns without error.
        /// </summary>
        public static bool SendMail(string mBody, string empName, string title)
        {
            bool flag = false;
            string emailAddress = null;  //database email address 
            string stsmtp = null;  //smtp account
            string mytitle = null; //title for email message
            string empPass = null; //email account password
            // check email address from the database
            stsmtp = DBClass.getConfig("SMTP");
            emailAddress = DBClass.getConfig("REPORT_MAIL_ADDRESS");
            mytitle = "Message From " + DBClass.getConfig("COMPANY_NAME") + " " + DateTime.Now + ": " + title;
            empPass = DBClass.getConfig("REPORT_MAIL_PASSWORD");
            //SEND FROM VELMERIX ************************************************************************
            SmtpClient client = new SmtpClient(stsmtp); //"smtp.gmail.com"
            client.Credentials = new NetworkCredential(emailAddress, empPass);
            // These conversions run outside the try, so a missing or malformed port or SSL setting
            // throws to the caller.
            client.Port = Convert.ToInt32(DBClass.getConfig("SMTP_PORT")); //587
            client.EnableSsl = Convert.ToBoolean(DBClass.getConfig("ENABLE_SSL")); //true

            try
            {
                //arguments for mail message object (account from, account to)
                MailMessage msg = new MailMessage(emailAddress,emailAddress);

                msg.Subject = mytitle;
                msg.Body = mBody;
                // An empty or null body sends nothing and returns false.
                if (msg.Body != null && msg.Body.Length > 0)
                {
                    msg.Body += System.Environment.NewLine;
                    msg.Body += "Sent by: " + empName;
                    client.Send(msg);
                    flag = true;
                }
            }
            catch
            {
            }
            finally
            {
                // The SMTP client is disposed whether or not sending succeeded.
                client.Dispose(); 
            }
            return flag;
        }

        /// <summary>
        /// Starts an asynchronous send and returns immediately, so delivery failures reported after
        /// the call are not seen by the catch below.
        /// </summary>
        public static void SendMailTo(string mBody, string mailTo)
        {
            string emailAddress = null; //account from
            string stsmtp = null;      //smtp address
            string mytitle = null;     //message title
            string myempName = null;   //mail from
            string Password = null;    //password to send mail

            myempName = DBClass.getConfig("COMPANY_NAME");
            stsmtp = DBClass.getConfig("SMTP");
            emailAddress = DBClass.getConfig("REPORT_MAIL_ADDRESS");
            mytitle = "Message From " + myempName;
            Password = DBClass.getConfig("REPORT_MAIL_PASSWORD");
            //SEND FROM VELMERIX ************************************************************************
            SmtpClient client = new SmtpClient(stsmtp); //"smtp.gmail.com"
            client.Credentials = new NetworkCredential(emailAddress, Password);
            client.Port = Convert.ToInt32(DBClass.getConfig("SMTP_PORT")); //587
            client.EnableSsl = Convert.ToBoolean(DBClass.getConfig("ENABLE_SSL")); //true

            // Built outside the try, so an invalid or empty mailTo address throws to the caller.
            MailMessage msg = new MailMessage(emailAddress, mailTo);
            msg.Subject = mytitle;
            msg.Body = mBody;
            try
            {
                if (msg.Body != null && msg.Body.Length > 0)
                {
                    msg.Body += System.Environment.NewLine;
                    msg.Body += "Sent by: " + myempName;
                    // The company name is passed as the user token that identifies this send in
                    // the completion event.
                    client.SendAsync(msg,myempName);
                }
            }
            //ERROR IN PROCESS
            catch
            {
            }
        }

        //check a string is it a number or not
        public static bool IsNumber(string target) // add using Microsoft.VisualBasic;
        {
            bool flag = false;
            if (target != null)
            {
                if (!target.Contains(','))
                {
                    if (Information.IsNumeric(target))
                        flag = true;
                }
            }
            return flag;
        }

        public static void OpenDB()
        {
            // The connection string is re-read on every open.
            cs = RXPPM.GetRXPDBP();
            con.ConnectionString = cs;
            try
            {
                con.Open();
            }
            catch
            {
                // On a failed open the connection is closed and disposed, so the caller sees it as
                // not Open.
                closeConnection();
                try { con.Dispose(); }
                catch { }
            }
        }

        public static void closeConnection()
        {
            if (con.State == ConnectionState.Open)
            {
                try { con.Close(); }
                catch { }
            }
        }

        /// <summary>
        /// Returns true when the connection is, or can be, opened, and leaves it closed afterwards;
        /// states other than Open or Closed return false.
        /// </summary>
        public static bool CheckConnection()
        {
            bool _ret = false;
            if (con.State == System.Data.ConnectionState.Open) { _ret = true; closeConnection(); }
            else if (con.State == System.Data.ConnectionState.Closed)
            {
                OpenDB();
                if (con.State == System.Data.ConnectionState.Open)
                {
                    _ret = true;
                    closeConnection();
                }
            }
            return _ret;
        }
        public static bool InsertData(string myString)
        {
            try
            {
                SqlCommand cmd = new SqlCommand();
                cmd.CommandType = CommandType.Text;
                cmd.CommandText = myString;
                con = getConnection();
                cmd.Connection = con;
                // Only exactly one affected row counts as success; any other count returns false
                // without closing the connection here.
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
        private static SqlConnection getConnection()
        {
            // Only the Closed state triggers OpenDB; any other state is returned as it is.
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
        public static DataSet GetDataSet(string myString)
        {
            DataSet objDs = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(objDs);
            con.Close();
            return objDs;
        }
        /// <summary>
        /// Returns the first column of the first row as text, or null when there are no rows or the
        /// value is DBNull.
        /// </summary>
        public static string GetDataValue(string myString)
        {
            string myvalue = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            if (foundRows.Length > 0)
            {
                if (!DBNull.Value.Equals(foundRows[0][0]))
                    myvalue = foundRows[0][0].ToString();
            }
            con.Close();
            return myvalue;
        }
        public static int GetCounter(string myString)
        {
            int cnt = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            dt = ds.Tables[0];
            foundRows = dt.Select();
            // No rows throws IndexOutOfRangeException, and a DBNull count throws
            // InvalidCastException.
            cnt = Convert.ToInt32(foundRows[0][0]);
            con.Close();
            return cnt;
        }
        /// <summary>
        /// Address "12 Main St" gives digits "12" and length 10: 12+10=22, 22*(2+1)=66, 66+66%3=66,
        /// and padding yields "6699".
        /// </summary>
        public static string GetStoreId()
        {
            string _storeid = null;
            string _tempvalue = null;
            string _tempaddress = null;
            _tempaddress = DBClass.getConfig("ADDRESS");
            try
            {
                // Characters are tested one at a time, so only single digits are collected.
                for (int i = 0; i < _tempaddress.Length; i++)
                {
                    if (ClassUtility.IsNumber(_tempaddress[i].ToString()))
                    {
                        _tempvalue += _tempaddress[i];
                    }
                }

                // An address with no digits leaves _tempvalue null; Convert.ToInt32 then returns
                // 0, but the Length call throws and the catch returns "9999".
                _storeid = ((Convert.ToInt32(_tempvalue) + _tempaddress.Length)).ToString();
                // checked makes an overflowing product throw, which the catch turns into "9999".
                _storeid = checked(Convert.ToInt32(_storeid) * (_tempvalue.Length + 1)).ToString();

                _storeid = (Convert.ToInt32(_storeid) + (Convert.ToInt32(_storeid) % (_tempvalue.Length + 1))).ToString();

                if (_storeid.Length > 4)
                {
                    // Longer ids keep only their first four characters.
                    _storeid = _storeid.Remove(4);
                }
                else if (_storeid.Length < 4)
                {
                    _storeid = _storeid.PadRight(4, '9');
                }

            }
            catch
            {
                _storeid = "9999";
            }
            return _storeid;
        }
    //end of class
    }
}

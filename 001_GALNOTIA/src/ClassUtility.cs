using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Linq;
using System.Data;
using Microsoft.VisualBasic;
using System.Net.Mail;

namespace GALNOTIA
{    
    internal static class ClassUtility
    {
        private static SqlConnection con = new SqlConnection();
        private static SqlDataAdapter da = new SqlDataAdapter();
        private static string cs = null;
        private static DataTable dt = new DataTable();
        private static DataRow[] foundRows;


        public static bool IsGiftCard(string cardNum)
        {
            bool ret = false;

            if (cardNum.StartsWith(GALNOTIA.ClassUtility.GetStoreId()))
                ret = true;

            return ret;
        }

        public static string GetStoreId()
        {
            string retVal = null;
            string checksum = null;
            string _hospW = null;

            _hospW = DBClass.getConfig("ADDRESS");

            try
            {
                for (int i = 0; i < _hospW.Length; i++)
                {
                    if (IsNumber(_hospW[i].ToString()))
                    {
                        checksum += _hospW[i];
                    }
                }

                checksum = ((Convert.ToInt32(checksum) + _hospW.Length)).ToString();
                retVal = checked((Convert.ToInt32(checksum)) * (checksum.Length + 1)).ToString();
                retVal = ((Convert.ToInt32(retVal) + (Convert.ToInt32(retVal) % (checksum.Length + 1)))).ToString();
                if (retVal.Length > 4)
                {
                    retVal = retVal.Remove(4);
                }
                else
                    if (retVal.Length < 4)
                    {
                        retVal = retVal.PadRight(4, '9');
                    }
            }
            catch
            {
                retVal = "9999";
            }

            return retVal;
        }

        public static bool SendMail(string mBody, string empName)
        {
            bool _sent = false;
            string _from = null;
            string _host = null;
            string _subject = null;
            string _password = null;

            _host = DBClass.getConfig("SMTP");
            _from = DBClass.getConfig("REPORT_MAIL_ADDRESS");
            _subject = "Message From " + DBClass.getConfig("COMPANY_NAME") + " " + DateTime.Now;
            _password = DBClass.getConfig("REPORT_MAIL_PASSWORD");

            SmtpClient smtp = new SmtpClient(_host);
            smtp.Credentials = new System.Net.NetworkCredential(_from, _password);
            smtp.Port = Convert.ToInt32(DBClass.getConfig("SMTP_PORT"));
            smtp.EnableSsl = Convert.ToBoolean(DBClass.getConfig("ENABLE_SSL"));

            MailMessage msg = new MailMessage(_from, _from);
            msg.Subject = _subject;
            msg.Body = mBody;

            try
            {
                if (msg.Body != null && msg.Body.Length > 0)
                {
                    msg.Body = msg.Body + Environment.NewLine;
                    msg.Body = msg.Body + @"Sent by: " + empName;

                    smtp.SendAsync(msg, empName);
                    _sent = true;
                }
            }
            catch
            {
            }

            return _sent;
        }
     
        public static void SendMailTo(string mBody, string mailTo)
        {
            string _from = null;
            string _host = null;
            string _subject = null;
            string _password = null;
            string _companyName = null;

            _companyName = DBClass.getConfig("COMPANY_NAME");
            _host = DBClass.getConfig("SMTP");
            _from = DBClass.getConfig("REPORT_MAIL_ADDRESS");
            _subject = "Message From " + _companyName;
            _password = DBClass.getConfig("REPORT_MAIL_PASSWORD");
            
            SmtpClient smtp = new SmtpClient(_host);
            smtp.Credentials = new System.Net.NetworkCredential(_from, _password);
            smtp.Port = Convert.ToInt32(DBClass.getConfig("SMTP_PORT"));
            smtp.EnableSsl = Convert.ToBoolean(DBClass.getConfig("ENABLE_SSL"));

            MailMessage msg = new MailMessage(_from, mailTo);
            msg.Subject = _subject;
            msg.Body = mBody;
            try
            {
                if (msg.Body != null && msg.Body.Length > 0)
                {
                    msg.Body = msg.Body + Environment.NewLine;
                    msg.Body = msg.Body + @"Sent by: " + _companyName;

                    smtp.SendAsync(msg, _companyName);
                }
            }
            catch
            {

            }
        }

        public static bool PerformImport()
        {
            bool done = false;
            DialogResult _dlg = DialogResult.None;
            string sourcePath = null;
            string importPath = "c:\\GALNOTIA\\Data\\Backup";

            _dlg = MessageBox.Show("CXP will import Backup data from removable device or any other directory. Click OK to perform.", "Import", MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
            if (_dlg == DialogResult.OK)
            {
                FolderBrowserDialog fbd = new FolderBrowserDialog();

                fbd.Description = "Select source folder which contains CXP Backup data ('galnotia_backup.bak' file).";
                fbd.RootFolder = Environment.SpecialFolder.MyComputer;
                fbd.ShowNewFolderButton = false;

                _dlg = fbd.ShowDialog();
                if (_dlg == DialogResult.OK)
                {
                    sourcePath = fbd.SelectedPath;

                    if (File.Exists(Path.Combine(sourcePath, "galnotia_backup.bak")))
                    {
                        try
                        {
                            File.Copy(Path.Combine(sourcePath, "galnotia_backup.bak"), importPath + "\\" + "galnotia_backup.bak", true);

                            done = true;
                            MessageBox.Show("Import completed.", "Import", MessageBoxButtons.OK);
                        }
                        catch
                        {
                            MessageBox.Show("Failed to import Backup data.", "Import", MessageBoxButtons.OK);
                        }
                    }
                    else
                    {
                        MessageBox.Show("Backup file not found.", "Import", MessageBoxButtons.OK);
                    }
                }
            }
            
            return done;
        }

        public static void OpenDB()
        {
            cs = RXPPM.GetRXPDBP();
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
                catch
                {
                }
            }
        }

        private static void closeConnection()
        {
            if (con.State == ConnectionState.Open)
            {
                try
                {
                    con.Close();
                }
                catch
                {
                }
            }
        }

        public static bool CheckConnection()
        {
            bool checkConnection = false;
            if (con.State == ConnectionState.Open)
            {
                checkConnection = true;
                closeConnection();
            }
            else if (con.State == ConnectionState.Closed)
            {
                OpenDB();
                if (con.State == ConnectionState.Open)
                {
                    checkConnection = true;
                    closeConnection();
                }
            }

            return checkConnection;
        }

        public static bool InsertData(String myString)
        {
            try
            {
                SqlCommand command = new SqlCommand();
                command.CommandType = CommandType.Text;
                command.CommandText = myString;
                con = getConnection();
                command.Connection = con;

                if (command.ExecuteNonQuery() == 1)
                {
                    con.Close();
                    return true;
                }
                else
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

        public static DataSet GetDataSet(String myString)
        {
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);
            con.Close();
            return ds;
        }

        public static string GetDataValue(String myString)
        {
            String myData = null;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);

            dt = ds.Tables[0];
            foundRows = dt.Select();

            if (foundRows.Length > 0)
            {
                if (!System.DBNull.Value.Equals(foundRows[0][0]))
                {
                    myData = foundRows[0][0].ToString();
                }
            }
            con.Close();
            return myData;
        }

        public static int GetCounter(String myString)
        {
            int myData = 0;
            DataSet ds = new DataSet();
            con = getConnection();
            da.SelectCommand = new SqlCommand(myString, con);
            da.Fill(ds);

            dt = ds.Tables[0];
            foundRows = dt.Select();
            myData = Convert.ToInt32(foundRows[0][0]);

            con.Close();
            return myData;
        }

        public static Boolean IsNumber(System.String target) 
        { 
            Boolean isNumeric = false; 
            if (target != null) 
            { 
                if (!(target.Contains(',')))
                { 
                    if (Information.IsNumeric(target)) 
                    { 
                                isNumeric = true; 
                    } 
                } 
            } 
            return isNumeric; 
        } 

        public static decimal GetProjectedGaollons(string FuelType)
        {
            string sql = null;
            decimal actualGallon = 0;
            decimal totalGallons = 0;
            byte numFuelGrade = 0;
            decimal projGallon = 0;
            string grade = null;
            int sPos = 0;

            numFuelGrade = DBClass.getDPMTNUM("FUEL");

            grade = '%' + FuelType.First().ToString();

            sql = "SELECT SUM(GALLON) FROM tblFUEL WHERE GRADE = '" + FuelType.Replace("'", "''") + "' AND DATE >= '2012-10-16' AND DATE < '" + DateTime.Now + "'";
            actualGallon = DBClass.GetAmountD(sql);
            
            sql = "SELECT ITEMNAME FROM tblTX WHERE DPMTNUM = " + numFuelGrade + " AND ITEMNAME LIKE '" + grade.Replace("'", "''") + "' " + "AND GTXTIME >= '2012-10-16' AND GTXTIME < '" + DateTime.Now + "'";

            DataSet dsGross = new DataSet();
            DataTable dtGross = new DataTable();

            dsGross = DBClass.GetDataSet(sql);
            dtGross = dsGross.Tables[0];

            foreach (DataRow dRow in dtGross.Select())
            {
                sPos = dRow["itemname"].ToString().IndexOf("@");
                if (sPos > 0)
                {
                    totalGallons = totalGallons + Convert.ToDecimal(dRow["itemname"].ToString().Substring(0, sPos));
                }
            }

            projGallon = actualGallon - totalGallons;

            return projGallon;
        }
    }
}

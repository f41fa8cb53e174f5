using System;
using System.Data;
using System.Data.SqlClient;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace Tests
{
    // Round trips through Mono's SqlClient to the SQL Server stand-in, on databases made from the shipped scripts.
    public class SqlServerTests
    {
        static readonly string Galnotia = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");

        static SqlConnection Open(string db)
        {
            var con = new SqlConnection(TestDatabase.ConnectionString(db));
            con.Open();
            return con;
        }

        static object Scalar(SqlConnection con, string sql, params object[] pars)
        {
            var cmd = new SqlCommand(sql, con);
            for (int i = 0; i < pars.Length; i++) cmd.Parameters.AddWithValue("@p" + i, pars[i]);
            return cmd.ExecuteScalar();
        }

        // The POS's own DBClass (internal) reaches the stand-in by this machine's SQLEXPRESS instance, and its
        // Environment form loads the settings of a fresh galnotia (it indexes each row without a check).
        [Fact]
        public void PosConnectsAndEnvironmentFormLoadsFreshGalnotia()
        {
            var pos = typeof(GALNOTIA.FormEnvironment).Assembly;
            var location = pos.GetType("GALNOTIA.Program").GetField("DB_LOCATION");
            var check = pos.GetType("GALNOTIA.DBClass").GetMethod("CheckConnection");
            location.SetValue(null, "Server=" + TestDatabase.Server + ";database=nosuchdb;ConnectRetryCount=0");
            Assert.False((bool)check.Invoke(null, null));
            location.SetValue(null, "Server=" + TestDatabase.Server + ";database=" + Galnotia);
            Assert.True((bool)check.Invoke(null, null));
            using (var form = new GALNOTIA.FormEnvironment())
            {
                typeof(GALNOTIA.FormEnvironment).GetMethod("InitializeTabPageGeneral", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, null);
                var unit = (ComboBox)typeof(GALNOTIA.FormEnvironment).GetField("comboBoxUnit", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
                Assert.Equal(0, unit.SelectedIndex);
            }
        }

        [Fact]
        public void LoginFailuresAndUnknownDatabaseAreSqlExceptions()
        {
            Assert.Equal(18456, Assert.Throws<SqlException>(() => new SqlConnection(TestDatabase.ConnectionString(Galnotia, "cxp", "wrong")).Open()).Number);
            Assert.Equal(4060, Assert.Throws<SqlException>(() => new SqlConnection(TestDatabase.ConnectionString("nosuchdb") + ";ConnectRetryCount=0").Open()).Number);
            using (var con = Open(Galnotia))
                Assert.Equal(208, Assert.Throws<SqlException>(() => Scalar(con, "SELECT * FROM tblNONE")).Number);
        }

        [Fact]
        public void DatesWrittenInUsCultureCompareOrderAndComeBackAsDateTime()
        {
            using (var con = Open(Galnotia))
            {
                Scalar(con, "INSERT INTO tblTIMECARD VALUES (@p0, 'IN', @p1, NULL)", "7", "12/15/2026 8:14:10 AM");
                Scalar(con, "INSERT INTO tblTIMECARD VALUES ('7', 'OUT', '2026-12-15 16:30:00', 8.25)");
                Assert.Equal(new DateTime(2026, 12, 15, 8, 14, 10), Scalar(con, "SELECT TIME FROM tblTIMECARD WHERE USERID = 7 AND TIME = (SELECT MIN (TIME) FROM tblTIMECARD WHERE TIME >= @p0)", "12/15/2026"));
                Assert.Equal("OUT", Scalar(con, "SELECT TOP(1) ACTION FROM tblTIMECARD WHERE TIME < '12/16/2026' ORDER BY TIME DESC"));
                Assert.Equal(8.25m, Scalar(con, "SELECT HOURS FROM tblTIMECARD WHERE TIME > @p0", new DateTime(2026, 12, 15, 12, 0, 0)));
            }
        }

        [Fact]
        public void SalesGroupByDatePart()
        {
            using (var con = Open(Galnotia))
            {
                foreach (var day in new[] { "1/5/2026 10:00:00 AM", "1/20/2026 3:00:00 PM", "2/1/2026 9:00:00 AM", "2/1/2025 9:00:00 AM" })
                    Scalar(con, "INSERT INTO tblTX (GTXTIME, GID, DPMTNUM, ITEMNAME, COUNT, PRICE, TAX) VALUES (@p0, 1, 3, 'SODA', 2, 1.50, 0.25)", day);
                var dt = new DataTable();
                new SqlDataAdapter("SELECT DATEPART (MONTH, GTXTIME) AS M, SUM((PRICE * COUNT) + TAX) AS TOTAL FROM tblTX WHERE DPMTNUM < 100 " +
                    "AND DATEPART(YEAR, GTXTIME) = '2026' GROUP BY DATEPART (MONTH, GTXTIME) ORDER BY M", con).Fill(dt);
                Assert.Equal(2, dt.Rows.Count);
                Assert.Equal(6.50m, dt.Rows[0]["TOTAL"]);
                Assert.Equal(2, dt.Rows[1]["M"]);
            }
        }

        [Fact]
        public void PositionalInsertsSkipTheIdentity()
        {
            string pool = TestDatabase.Create("001_GALNOTIA/src/Database/pool.sql");
            using (var con = Open(pool))
            {
                Assert.Equal(1, new SqlCommand("INSERT INTO tblDEPARTMENT VALUES('GROCERY', -1, 0.00, 0)", con).ExecuteNonQuery());
                int dpmt = Convert.ToInt32(Scalar(con, "SELECT MAX(DPMTNUM) FROM tblDEPARTMENT"));
                Scalar(con, "INSERT INTO tblITEM VALUES ('CHIPS', 1.99, 0.00, " + dpmt + ", 0.75, '012345', NULL, 10, 0, 0)");
                Assert.Equal("CHIPS", Scalar(con, "SELECT NAME FROM tblITEM WHERE DPMTNUM = " + dpmt + "ORDER BY NAME"));
                Assert.Equal(1.99m, Scalar(con, "SELECT PRICE FROM tblITEM WHERE ID = 1"));
            }
        }

        [Fact]
        public void TypedParametersOfTheTableAdapters()
        {
            string db = TestDatabase.Create("004_IxdaraPAYwarePC/src/Database/PAYwarePC.sql");
            var id = Guid.NewGuid();
            using (var con = Open(db))
            {
                var cmd = new SqlCommand("INSERT INTO [dbo].[Tasks] ([AllProperties], [StartDateTime], [EndDateTime], [Name], [NextExecute], [AssemblyPath], " +
                    "[Parameters], [Status], [Expires], [RecurrenceID]) VALUES (@a, @d, @d, @n, @d, @n, @n, @n, @d, @g); SELECT TaskID, Name, RecurrenceID, AllProperties FROM dbo.Tasks", con);
                cmd.Parameters.Add("@a", SqlDbType.VarBinary, -1).Value = new byte[] { 1, 2, 3 };
                cmd.Parameters.Add("@d", SqlDbType.DateTime).Value = new DateTime(2026, 12, 15);
                cmd.Parameters.Add("@n", SqlDbType.Char, 25).Value = "job";
                cmd.Parameters.Add("@g", SqlDbType.UniqueIdentifier).Value = id;
                using (var r = cmd.ExecuteReader())
                {
                    Assert.Equal(1, r.RecordsAffected);
                    Assert.True(r.Read());
                    Assert.Equal(1, r.GetInt32(0));
                    Assert.Equal("job".PadRight(200), r.GetString(1));
                    Assert.Equal(id, r.GetGuid(2));
                    Assert.Equal(new byte[] { 1, 2, 3 }, (byte[])r[3]);
                }
            }
        }

        [Fact]
        public void BackupAndRestoreDatabase()
        {
            string db = TestDatabase.Create("001_GALNOTIA/src/Database/pool.sql");
            using (var con = Open(db))
            {
                Scalar(con, "INSERT INTO tblDEPARTMENT VALUES('FUEL', -1, 0.00, 0)");
                Scalar(con, "BACKUP DATABASE " + db + " TO DISK = 'C:\\GALNOTIA\\Data\\Backup\\" + db + ".bak'");
                Scalar(con, "TRUNCATE TABLE [tblDEPARTMENT]");
                Scalar(con, "USE master");
                Scalar(con, "RESTORE DATABASE " + db + " FROM DISK = 'C:\\GALNOTIA\\Data\\Backup\\" + db + ".bak'");
                Scalar(con, "USE " + db);
                Assert.Equal("FUEL", Scalar(con, "SELECT DPMTNAME FROM tblDEPARTMENT"));
            }
        }
    }
}

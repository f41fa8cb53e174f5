// The POS devices through 001's own ClassOposPrinter, ClassDrawer, ClassDisplay and DBClass, on a
// fresh galnotia database; what the devices did is read back from the stand-ins' journal (POS_JOURNAL).
using System;
using System.Data.SqlClient;
using System.IO;
using GALNOTIA;
using Xunit;

namespace Tests
{
    public class PosDevicesTests
    {
        /// <summary>A fresh galnotia database that the POS's DBClass uses from now on.</summary>
        internal static string UseNewDatabase()
        {
            string db = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + db;
            return db;
        }

        internal static void Sql(string db, string sql, params object[] values)
        {
            using (var con = new SqlConnection(TestDatabase.ConnectionString(db)))
            {
                con.Open();
                var cmd = new SqlCommand(sql, con);
                for (int i = 0; i < values.Length; i++) cmd.Parameters.AddWithValue("@p" + i, values[i] ?? DBNull.Value);
                cmd.ExecuteNonQuery();
            }
        }

        internal static void Sale(string db, DateTime time, int gid, int dpmt, string item, int count, decimal price, decimal tax, string state = "OPEN") =>
            Sql(db, "INSERT INTO tblTX VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, '1', @p7, NULL, @p8, NULL)",
                time, gid, dpmt, item, count, price, tax, state, Environment.MachineName);

        static string NewJournal()
        {
            string journal = Path.GetTempFileName();
            Environment.SetEnvironmentVariable("POS_JOURNAL", journal);
            return journal;
        }

        [Fact]
        public void ReceiptPrintsLogoSaleLinesVoidTendersAndGidBarcode()
        {
            string db = UseNewDatabase(), journal = NewJournal();
            // The shipped blank logo in the data folder the POS reads it from.
            File.Copy(Path.Combine(TestDatabase.Root, "001_GALNOTIA/src/Data/Image/Logo/logo.bmp"), "c:\\GALNOTIA\\Data\\Image\\Logo\\logo.bmp", true);
            Sql(db, "UPDATE tblCONFIG SET VALUE = 'logo.bmp' WHERE TYPE = 'LOGO_FILE'");
            Sql(db, "UPDATE tblRECEIPTLINE SET MESSAGE = 'THANK YOU' WHERE LINENAME = 'F1'");
            DateTime time = new DateTime(2026, 12, 15, 9, 30, 0);
            Sale(db, time, 41, 1, "COKE", 1, 1.50m, 0.11m);
            Sale(db, time, 41, 1, "CHIPS", 2, 0.99m, 0.14m);
            Sale(db, time, 41, 1, "CANDY", -1, 1.25m, -0.09m, "VOID");
            Sql(db, "INSERT INTO tblPAYMENT VALUES (@p0, @p1, 41, 'CASH', 1.00, NULL, NULL, NULL, NULL, NULL, 0, NULL, NULL)", time, Environment.MachineName);
            Sql(db, "INSERT INTO tblPAYMENT VALUES (@p0, @p1, 41, 'VISA', 1.39, 5551, NULL, '4242', 'JANE DOE', 'A1B2', 0, NULL, NULL)", time, Environment.MachineName);

            ClassOposPrinter.Initialize();
            ClassOposPrinter.PrintReceipt(41, "RECEIPT", "ALICE", false);
            ClassOposPrinter.Dispose();

            string[] lines = File.ReadAllLines(journal);
            Assert.Equal("[bitmap 1: logo.bmp]", lines[0]);
            string text = string.Join("\n", lines);
            Assert.Contains("\n             Customer Receipt\n", text);
            Assert.Matches(@"\nCOKE {30,}1\.50\d*\n", text);
            Assert.Matches(@"\n2@0\.99\d* CHIPS {20,}1\.98\d*\n", text);
            Assert.Matches(@"\nCANDY {30,}1\.25\d*\n", text);
            Assert.Contains("SUB TOTAL:      2.23\n", text);
            Assert.Contains("TAX      :      0.16\n", text);
            Assert.Matches(@"\[bold\]\[wide\]TOTAL: +\$2\.39\n", text);
            Assert.Matches(@"\n +CASH +1\.00\d*\n\n +VISA +1\.39\d*\nXXXXXXXXXXXX4242 +Auth:A1B2\n +JANE DOE\n", text);
            Assert.Contains("card, according to card issuer agreement.\n", text);
            Assert.Contains("\nTHANK YOU\nGID:41\n", text);
            Assert.EndsWith("[barcode Codabar: A41A]\n---- cut ----", text);

            // a card payment stored without a cashback still prints its whole receipt
            Sale(db, time, 42, 1, "COKE", 1, 1.50m, 0.11m);
            Sql(db, "INSERT INTO tblPAYMENT VALUES (@p0, @p1, 42, 'VISA', 1.61, 5552, NULL, '4242', NULL, 'A1B3', NULL, NULL, NULL)", time, Environment.MachineName);
            ClassOposPrinter.Initialize();
            ClassOposPrinter.PrintReceipt(42, "RECEIPT", "ALICE", false);
            ClassOposPrinter.Dispose();
            Assert.EndsWith("[barcode Codabar: A42A]\n---- cut ----", string.Join("\n", File.ReadAllLines(journal)));
        }

        [Fact]
        public void OpenDrawerOpensAndWaitsForCloseAndDisplayShowsBothLines()
        {
            string journal = NewJournal();
            ClassDrawer.Initialize();
            ClassDisplay.Initialize();
            ClassDrawer.OpenDrawer();
            ClassDisplay.PrintMessages("VERIFYING ID", "PLEASE WAIT");
            ClassDisplay.Dispose();
            ClassDrawer.Dispose();
            Assert.Equal(new[] { "[CashDrawer opened]", "[CashDrawer closed]", "[LineDisplay line 1] VERIFYING ID", "[LineDisplay line 2] PLEASE WAIT" },
                File.ReadAllLines(journal));
        }

        [Fact]
        public void ItemListPrintsEachItemOfTheDepartmentOnTheWideLineThenCuts()
        {
            string db = UseNewDatabase(), journal = NewJournal();
            Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '-1', 0.00, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('COKE', 2.00, 0, 1, 1.50, '049000000443', NULL, 24, 0, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('CHIPS', 1.00, 0, 1, 0.40, NULL, NULL, 40, 0, 0)");

            ClassOposPrinter.Initialize();
            ClassOposPrinter.PrintItems("1", "GROCERY");
            ClassOposPrinter.CutPaper();
            ClassOposPrinter.Dispose();

            string text = File.ReadAllText(journal);
            Assert.Contains("\nITEM REPORT\nDEPARTMENT: GROCERY\n\n", text);
            Assert.Matches(@"\nCHIPS {20}    40 +1\.00 60\.00 %\nCOKE {21}    24 +2\.00 25\.00 %\n" + Environment.MachineName + "\n---- cut ----\n$", text);
            Assert.All(text.Split('\n'), line => Assert.True(line.Length <= 56));
        }

        [Fact]
        public void SettlementReportCountsAndListsTheDaysCardBatch()
        {
            string db = UseNewDatabase(), journal = NewJournal();
            DateTime open = new DateTime(2026, 12, 14, 6, 0, 0);
            Sql(db, "INSERT INTO tblBATCH VALUES (5551, 'VISA', '4242', 10.00, 'A1B2', @p0, 'CAPTURED', @p1)", open.AddHours(2), Environment.MachineName);
            Sql(db, "INSERT INTO tblBATCH VALUES (5552, 'AMEX', '0005', 3.00, 'C3D4', @p0, 'VOIDED', @p1)", open.AddHours(3), Environment.MachineName);
            Sql(db, "INSERT INTO tblBATCH VALUES (5550, 'VISA', '1111', 7.00, 'OLD1', @p0, 'CAPTURED', @p1)", open.AddHours(-1), Environment.MachineName);

            ClassOposPrinter.Initialize();
            ClassOposPrinter.PrintSettlementReport(open.ToString("G"), open.AddDays(1).ToString("G"));
            ClassOposPrinter.Dispose();

            string text = File.ReadAllText(journal);
            Assert.Contains("[bold][wide]SETTLEMENT REPORT\n", text);
            Assert.Matches(@"\nTOTAL :      2 +13\.00\d*\nVOID  :      1 +3\.00\d*\nREFUND:      0 +0?\.?0*\n", text);
            Assert.Matches(@"\.\.4242      VISA\n  CAPTURED  A1B2 +10\.00\d*\n.*\.\.0005      AMEX\n  VOIDED    C3D4 +3\.00\d*\n", text);
            Assert.DoesNotContain("1111", text);
        }

        [Fact]
        public void ClosingAShiftPrintsItsReportWithTheShiftsTotals()
        {
            string db = UseNewDatabase(), journal = NewJournal();
            DateTime open = DateTime.Now.AddHours(-2);
            string timeOpen = open.ToString("G");
            Sql(db, "INSERT INTO tblEMPLOYEE (USERID, FNAME, LNAME, POSITION, CANOPENDRAWER, EMPSTATE) VALUES ('7', 'BOB', 'SMITH', 'CASHIER', 'true', 'WORKING')");
            Sql(db, "INSERT INTO tblSHIFT (EMPID, TIMEOPEN, STATION_NAME) VALUES ('7', @p0, @p1)", timeOpen, Environment.MachineName);
            Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '-1', 0.00, 0)");
            Sale(db, open.AddMinutes(5), 1, 1, "COKE", 2, 1.50m, 0.21m);
            Sql(db, "INSERT INTO tblPAYMENT VALUES (@p0, @p1, 1, 'CASH', 3.21, NULL, NULL, NULL, NULL, NULL, 0, NULL, NULL)", open.AddMinutes(5), Environment.MachineName);

            ClassOposPrinter.Initialize();
            Assert.True(DBClass.CloseShift("7", timeOpen));
            ClassOposPrinter.Dispose();

            string text = File.ReadAllText(journal);
            Assert.Contains("[bold][wide]SHIFT REPORT\n", text);
            Assert.Contains("SHIFT OPEN: " + timeOpen + "\n", text);
            Assert.Matches(@"\nSALES TOTAL: +3\.21\n", text);
            Assert.Matches(@"\nCASH: +3\.21\n", text);
            Assert.EndsWith("---- cut ----\n", text);
        }
    }
}

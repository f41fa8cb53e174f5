// The back office's report forms (006) on a fresh galnotia database holding sales over two days
// and three departments, a void, a refund, cash and check payments, an ADD CASH line, expenses and shifts.
using System;
using System.Data.SqlClient;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace Tests
{
    [Collection("GALNOTIA")]
    public class BackOfficeReportTests
    {
        static readonly int Year = DateTime.Now.Year;
        static readonly DateTime Day1 = new DateTime(Year, 3, 10), Day2 = new DateTime(Year, 3, 11);
        static readonly Lazy<string> Db = new Lazy<string>(Seed);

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

        static string Seed()
        {
            string db = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");
            string me = Environment.MachineName;
            foreach (string dpmt in new[] { "GROCERY", "BEER", "FUEL" })
                Sql(db, "INSERT INTO tblDEPARTMENT VALUES (@p0, '', 0, 0)", dpmt);
            Sql(db, "INSERT INTO tblEMPLOYEE (USERID, FNAME, LNAME) VALUES ('11', 'ANN', 'LEE')");
            Sql(db, "INSERT INTO tblEMPLOYEE (USERID, FNAME, LNAME) VALUES ('22', 'BOB', 'KIM')");
            Sql(db, "INSERT INTO tblITEM VALUES ('CHIPS', 1.50, 0, 1, 0.75, '012345678905', NULL, 10, 0, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('FREEBIE', 0, 0, 1, 0, NULL, NULL, 0, 0, 0)");
            object[][] tx = {
                new object[] { Day1.AddHours(10), 1, 1, "CHIPS", 2, 1.50m, 0.21m, "11", "CLOSED" },
                new object[] { Day2.AddHours(14), 2, 2, "COLA", 1, 2.00m, 0.18m, "22", "CLOSED" },
                new object[] { Day2.AddHours(14.2), 3, 2, "COLA", 1, 2.00m, 0.18m, "22", "VOIDED" },
                new object[] { Day2.AddHours(15), 4, 1, "CHIPS", 1, -1.50m, -0.11m, "11", "REFUNDED" },
                new object[] { Day2.AddHours(15.2), 5, 3, "10.000@3.199U", 1, 31.99m, 0m, "11", "CLOSED" },
                new object[] { Day1.AddHours(8.1), 6, 101, "ADD CASH", 1, 50.00m, 0m, "11", "CLOSED" } };
            foreach (object[] t in tx)
                Sql(db, "INSERT INTO tblTX VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, NULL, @p9, NULL)", t.Concat(new object[] { me }).ToArray());
            Sql(db, "INSERT INTO tblPAYMENT (GTXTIME, STATION, GID, PAYTYPE, AMOUNT, CASHBACK) VALUES (@p0, @p1, 1, 'CASH', 3.21, 0)", Day1.AddHours(10), me);
            Sql(db, "INSERT INTO tblPAYMENT (GTXTIME, STATION, GID, PAYTYPE, AMOUNT, CASHBACK) VALUES (@p0, @p1, 2, 'CHECK', 12.18, 10.00)", Day2.AddHours(14), me);
            Sql(db, "INSERT INTO tblPAYMENT (GTXTIME, STATION, GID, PAYTYPE, AMOUNT, CASHBACK) VALUES (@p0, @p1, 5, 'CASH', 31.99, 0)", Day2.AddHours(15.2), me);
            Sql(db, "INSERT INTO tblEXPENSE (TYPE, CATEGORY, TITLE, DATE, AMOUNT, PAIDBY, STATION, ISPAYOUT) VALUES ('EXPENSES', 'SUPPLIES', 'BAGS', @p0, 20.00, 'CASH', @p1, 'Yes')", Day1.AddHours(11), me);
            Sql(db, "INSERT INTO tblEXPENSE (TYPE, CATEGORY, TITLE, DATE, AMOUNT, PAIDBY, STATION, ISPAYOUT) VALUES ('COST OF GOODS SOLD', 'PURCHASE', 'SNACKS', @p0, 100.00, 'CHECK', @p1, 'No')", Day2.AddHours(9), me);
            Sql(db, "INSERT INTO tblSHIFT (EMPID, TIMEOPEN, TIMECLOSE, STATION_NAME) VALUES ('11', @p0, @p1, @p2)", Day1.AddHours(8), Day1.AddHours(16), me);
            Sql(db, "INSERT INTO tblSHIFT (EMPID, TIMEOPEN, TIMECLOSE, STATION_NAME) VALUES ('22', @p0, NULL, @p1)", Day2.AddHours(8), me);
            return db;
        }

        /// <summary>Opens the form on the seeded database, sets its inputs, and returns the report's rows.</summary>
        internal static string[][] Report(Form form, Action<Form> set = null)
        {
            VELMERIX.Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + Db.Value;
            form.Show();
            set?.Invoke(form);
            var list = Get<ListView>(form, "listViewReport");
            string[][] rows = list.Items.Cast<ListViewItem>().Select(i => i.SubItems.Cast<ListViewItem.ListViewSubItem>().Select(s => s.Text).ToArray()).ToArray();
            form.Dispose();
            return rows;
        }

        internal static T Get<T>(object form, string name) =>
            (T)form.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(form);

        static Action<Form> March(bool month = true) => f =>
        {
            Get<ComboBox>(f, "cBoxYear").SelectedIndex = 0;
            if (month) Get<ComboBox>(f, "cBoxMonth").SelectedIndex = 2;
        };

        static Action<Form> Days(DateTime from, DateTime to) => f =>
        {
            Get<DateTimePicker>(f, "dtpFrom").Value = from;
            if (to != default(DateTime)) Get<DateTimePicker>(f, "dtpTo").Value = to;
        };

        static string[] Row(string[][] rows, string first) => rows.Single(r => r[0] == first);

        [Fact]
        public void DepartmentPeriodicSalesWithoutTaxBetweenTwoDays()
        {
            string[][] rows = Report(new VELMERIX.FormDpmtPeriodic(), Days(Day1, Day1));
            Assert.Equal(new[] { "1 GROCERY", "3.00" }, Row(rows, "1 GROCERY"));
            Assert.Equal("0.00", Row(rows, "2 BEER")[1]);
            rows = Report(new VELMERIX.FormDpmtPeriodic(), Days(Day1, Day2));
            Assert.Equal(new[] { "1.50", "4.00", "31.99", "37.49" }, rows.Select(r => r[1]).ToArray());
        }

        [Fact]
        public void ItemSalesOfADepartmentInAMonth()
        {
            string[][] rows = Report(new VELMERIX.FormItemPeriodic(), f => { March()(f); Get<ComboBox>(f, "cBoxDpmt").SelectedItem = "GROCERY"; });
            Assert.Equal(new[] { new[] { "CHIPS", "1.60" }, new[] { "FREEBIE", "0.00" }, new[] { "TOTAL", "1.60" } }, rows);
        }

        [Fact]
        public void WeeklySalesPerDay()
        {
            string[][] rows = Report(new VELMERIX.FormReportWeeklySales(), Days(Day1.AddDays(-1), default(DateTime)));
            // The ADD CASH paid in on Day1 is no sale, as on the Month chart.
            Assert.Equal(new[] { "0.00", "3.21", "34.74", "0.00", "0.00", "0.00", "0.00", "37.95" }, rows.Select(r => r[1]).ToArray());
        }

        [Fact]
        public void SalesByDepartmentInTheMonthAndTheYear()
        {
            string[][] rows = Report(new VELMERIX.FormReportSaleByDepartment(), March());
            Assert.Equal(new[] { "2 BEER", "4.36", "4.36" }, Row(rows, "2 BEER"));
            Assert.Equal(new[] { "TOTAL", "37.95", "37.95" }, Row(rows, "TOTAL"));
        }

        [Fact]
        public void PayTypesLessCashBack()
        {
            string[][] rows = Report(new VELMERIX.FormReportPayment(), Days(Day1, Day2));
            Assert.Equal(new[] { new[] { "CASH", "35.20" }, new[] { "CHECK", "2.18" } }, rows);
        }

        [Fact]
        public void ShiftSalesAndTheOpenShiftsCashInDrawer()
        {
            string[] closed = Report(new VELMERIX.FormReportShift(), Days(Day1, default(DateTime))).Single();
            Assert.Equal(new[] { "LEE ANN", "3.21", "" }, new[] { closed[0], closed[3], closed[4] });
            string[] open = Report(new VELMERIX.FormReportShift(), Days(Day2, default(DateTime))).Single();
            Assert.Equal(new[] { "KIM BOB", "", "34.74", "21.99" }, new[] { open[0], open[2], open[3], open[4] });
        }

        [Fact]
        public void VoidsAndRefundsPerEmployee()
        {
            string[][] rows = Report(new VELMERIX.FormReportsVoidReturn(), March());
            Assert.Equal(new[] { "LEE ANN", "0.00", "1.61", "1.61", "1.61" }, Row(rows, "LEE ANN"));
            Assert.Equal(new[] { "KIM BOB", "2.18", "0.00", "2.18", "2.18" }, Row(rows, "KIM BOB"));
            Assert.Equal(new[] { "TOTAL", "2.18", "1.61", "3.79", "3.79" }, Row(rows, "TOTAL"));
        }

        [Fact]
        public void PaidInPaidOutAndChecksPerMonth()
        {
            string march = new DateTime(Year, 3, 1).ToString("MMMM");
            Assert.Equal("50.00", Row(Report(new VELMERIX.FormReportsPaidIn(), March(false)), march)[1]);
            Assert.Equal(new[] { march, "20.00", "120.00" }, Row(Report(new VELMERIX.FormReportsPaidOut(), March(false)), march));
            Assert.Equal(new[] { "TOTAL", "2.18", "100.00" }, Row(Report(new VELMERIX.FormReportCheck(), March(false)), "TOTAL"));
        }
    }
}

// The POS manager menu: FormManager and the forms it opens, driven as a user would through
// their buttons, on a fresh galnotia database; printed text is read from the POS devices' journal.
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    /// <summary>Drives the POS's forms: clicks their buttons and answers the dialogs they open.</summary>
    internal static class Ui
    {
        public static readonly List<string> Messages = new List<string>();
        static readonly HashSet<Form> Known = new HashSet<Form>();

        /// <summary>A fresh galnotia database that the POS's DBClass uses from now on; the receipt printer
        /// writes to a fresh journal.</summary>
        public static string NewDatabase()
        {
            string db = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + db;
            Environment.SetEnvironmentVariable("POS_JOURNAL", Path.GetTempFileName());
            ClassOposPrinter.Initialize();
            Messages.Clear();
            return db;
        }

        public static string Journal => File.ReadAllText(Environment.GetEnvironmentVariable("POS_JOURNAL"));

        public static object Sql(string db, string sql, params object[] values)
        {
            using (var con = new SqlConnection(TestDatabase.ConnectionString(db)))
            {
                con.Open();
                var cmd = new SqlCommand(sql, con);
                for (int i = 0; i < values.Length; i++) cmd.Parameters.AddWithValue("@p" + i, values[i] ?? DBNull.Value);
                return cmd.ExecuteScalar();
            }
        }

        public static int Int(string db, string sql, params object[] values) => Convert.ToInt32(Sql(db, sql, values));

        public static decimal Dec(string db, string sql, params object[] values) => Convert.ToDecimal(Sql(db, sql, values));

        /// <summary>Leaves the click sound that a start loads unplayed: Mono's SoundPlayer plays on a thread-pool
        /// thread, spins for ever where there is no sound device and fails when plays overlap, as the tests' clicks do.</summary>
        public static void NoClickSound() =>
            typeof(ClassSound).GetField("_default", BindingFlags.NonPublic | BindingFlags.Static).SetValue(null, null);

        public static T Show<T>(T form) where T : Form
        {
            form.Show();
            Application.DoEvents();
            return form;
        }

        public static T Get<T>(Form form, string name) where T : Control => (T)form.Controls.Find(name, true)[0];

        public static void Select(Form form, string listView, int index)
        {
            Get<ListView>(form, listView).Items[index].Selected = true;
            Application.DoEvents();
        }

        /// <summary>Clicks a button (or calls a handler of the form, e.g. "lblPriceUnleaded_Click"). Each
        /// dialog that opens meanwhile takes the next answer: a number pad gets it typed and Enter, any
        /// other form is given to an Action&lt;Form&gt; answer, and a message box is noted and answered OK, or
        /// with the DialogResult that is next in line.</summary>
        public static void Click(Form form, string control, params object[] answers)
        {
            var queue = new Queue<object>(answers);
            Known.UnionWith(Application.OpenForms.Cast<Form>());
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().ToArray())
                {
                    var text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                    // A dialog that a nested click opened is left to that click's answers.
                    if (Known.Contains(f) || !f.Visible || (text == null && queue.Count == 0)) continue;
                    Known.Add(f);
                    if (text != null)
                    {
                        Messages.Add((string)text.GetValue(f));
                        f.DialogResult = queue.Count > 0 && queue.Peek() is DialogResult ? (DialogResult)queue.Dequeue() : DialogResult.OK;
                    }
                    else if (f is FormNumberPad)
                    {
                        Get<TextBox>(f, "txtInput").Text = (string)queue.Dequeue();
                        Get<Button>(f, "btnEnter").PerformClick();
                    }
                    else
                    {
                        ((Action<Form>)queue.Dequeue())(f);
                    }
                }
            };
            timer.Start();
            try
            {
                var found = form.Controls.Find(control, true);
                if (found.Length > 0) ((Button)found[0]).PerformClick();
                else form.GetType().GetMethod(control, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, new object[] { form, EventArgs.Empty });
                Application.DoEvents();
            }
            finally
            {
                timer.Dispose();
            }
        }
    }

    [Collection("GALNOTIA")]
    public class ManagerTests
    {
        static string Grocery(string db)
        {
            Ui.Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '-1', 8.25, 0)");
            Ui.Sql(db, "INSERT INTO tblITEM VALUES ('CHIPS', 2.49, 0, 1, 1.50, '02841600', NULL, 10, 12, 0)");
            Ui.Sql(db, "INSERT INTO tblITEM VALUES ('COLA', 1.99, 0, 1, 1.10, '012000001291', NULL, 24, 24, 0)");
            Ui.Sql(db, "INSERT INTO tblITEM VALUES ('FREE BAG', 0, 0, 1, 0, '99999999', NULL, 5, 5, 0)");
            return db;
        }

        [Fact]
        public void InventoryCountIsStoredAndTheItemReportPrintsAnItemPricedZero()
        {
            string db = Grocery(Ui.NewDatabase());
            using (var form = Ui.Show(new FormInventory("1")))
            {
                Ui.Select(form, "listViewItems", 1);
                Ui.Click(form, "btnCount", "30");
                Assert.Equal(30, Ui.Int(db, "SELECT COUNT FROM tblITEM WHERE NAME = 'COLA'"));
                Assert.Equal("30", Ui.Get<ListView>(form, "listViewItems").Items[1].SubItems[3].Text);
                Ui.Click(form, "btnPrint");
            }
            Assert.Contains("ITEM REPORT", Ui.Journal);
            Assert.Contains("FREE BAG", Ui.Journal);
        }

        [Fact]
        public void ScratchPackIsActivatedOnlyWhileAWholePackIsLeftAndReportsPrint()
        {
            string db = Ui.NewDatabase();
            Ui.Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('SCRATCH', '-1', 0, 0)");
            Ui.Sql(db, "INSERT INTO tblITEM VALUES ('LUCKY 7', 5.00, 0, 1, 0, '7777', '7777', 60, 60, 0)");
            using (var form = Ui.Show(new FormScratch(true, "1")))
            {
                Ui.Select(form, "listViewScratch", 0);
                Ui.Click(form, "btnActivate");
                Ui.Sql(db, "UPDATE tblITEM SET COUNT = 59");
                Ui.Select(form, "listViewScratch", 0);
                Ui.Click(form, "btnActivate");
                Assert.Equal(1, Ui.Int(db, "SELECT COUNT(ID) FROM tblACTIVATION WHERE NAME = 'LUCKY 7'"));
                Assert.Equal(new[] { "Pack activated.", "No pack left in inventory." }, Ui.Messages);

                Ui.Select(form, "listViewScratch", 0);
                Ui.Click(form, "btnReceive", "2");
                Assert.Equal(179, Ui.Int(db, "SELECT COUNT FROM tblITEM"));
                Assert.Equal(180, Ui.Int(db, "SELECT CASECOUNT FROM tblITEM"));
                Ui.Click(form, "btnWeekly");
                Ui.Click(form, "btnReport");
            }
            Assert.Contains("WEEKLY PACK ACTIVATIONS", Ui.Journal);
            Assert.Matches(@"LUCKY 7 +\d+/\d+/\d{4}", Ui.Journal);
            Assert.Matches(@"LUCKY 7 +5 +1 +3", Ui.Journal);
            using (var cashier = Ui.Show(new FormScratch(false)))
                Assert.False(Ui.Get<Button>(cashier, "btnReceive").Enabled);
        }

        static string Employee(string db)
        {
            Ui.Sql(db, "INSERT INTO tblEMPLOYEE VALUES ('2', 'BOB', 'CASH', 'CASHIER', 'false', '', '', '', '', '', NULL, 'SINGLE', 0, 1, 'YES', 12.00, NULL, NULL, 'WORKING', NULL)");
            Ui.Sql(db, "INSERT INTO tblTIMECARD VALUES ('2', 'IN', @p0, NULL)", DateTime.Today.AddDays(-1).AddHours(8).ToString("G"));
            return db;
        }

        [Fact]
        public void PayrollFromTheTimeCardsWritesThePayrollAndItsExpense()
        {
            string db = Employee(Ui.NewDatabase());
            Ui.Sql(db, "INSERT INTO tblTIMECARD VALUES ('2', 'OUT', @p0, 8.00)", DateTime.Today.AddDays(-1).AddHours(16).ToString("G"));
            using (var form = Ui.Show(new FormPayroll()))
            {
                Ui.Get<TextBox>(form, "txtIncomeTax").Text = "10";
                Ui.Get<TextBox>(form, "txtCheckNumber").Text = "1001";
                Ui.Click(form, "btnCalculate");
                Ui.Click(form, "btnSave");
            }
            // 8 h x 12.00 = 96.00, less 10.00 income tax, 6.2 % social (5.95) and 1.45 % medicare (1.39)
            Assert.Equal(96.00m, Ui.Dec(db, "SELECT WAGE FROM tblPAYROLL WHERE EMPID = '2'"));
            Assert.Equal(78.66m, Ui.Dec(db, "SELECT NETPAY FROM tblPAYROLL WHERE EMPID = '2'"));
            Assert.Equal(78.66m, Ui.Dec(db, "SELECT AMOUNT FROM tblEXPENSE WHERE CATEGORY = 'PAYROLL EXPENSES' AND TITLE = 'BOB CASH' AND CHECKNUM = '1001'"));
        }

        [Fact]
        public void IncompleteTimeCardsStopThePayroll()
        {
            string db = Employee(Ui.NewDatabase());
            Ui.Sql(db, "INSERT INTO tblTIMECARD VALUES ('2', 'OUT', @p0, NULL)", DateTime.Today.AddDays(-1).AddHours(16).ToString("G"));
            using (var form = Ui.Show(new FormPayroll()))
            {
                Ui.Click(form, "btnCalculate");
                Ui.Click(form, "btnSave");
            }
            Assert.StartsWith("Time cards of this period are not complete.", Ui.Messages[0]);
            Assert.Equal("Calculate the payroll first.", Ui.Messages[1]);
            Assert.Equal(0, Ui.Int(db, "SELECT COUNT(EMPID) FROM tblPAYROLL"));
        }

        [Fact]
        public void ExpenseIsAddedWithACategorySeededInTheNewDatabaseAndTheSelectedOneIsDeleted()
        {
            string db = Ui.NewDatabase();
            using (var form = Ui.Show(new FormExpense()))
            {
                Ui.Get<ComboBox>(form, "comboBoxType").SelectedItem = "COST OF GOODS SOLD";
                Ui.Get<ComboBox>(form, "comboBoxCategory").SelectedIndex = 0;
                Ui.Get<ComboBox>(form, "comboBoxTitle").Text = "SNACKS";
                Ui.Get<TextBox>(form, "txtAmount").Text = "100";
                Ui.Get<ComboBox>(form, "comboBoxPaidBy").SelectedItem = "CASH";
                Ui.Click(form, "btnAddNew");
                Assert.Equal(new[] { "A new expense record added." }, Ui.Messages);
                Assert.Equal(100m, Ui.Dec(db, "SELECT AMOUNT FROM tblEXPENSE WHERE TYPE = 'COST OF GOODS SOLD' AND CATEGORY = 'PURCHASES' AND TITLE = 'SNACKS'"));
                Ui.Get<ComboBox>(form, "comboBoxTitle").Text = "DRINKS";
                Ui.Click(form, "btnAddNew");
                // One record clicked, then another selected with the keyboard: Delete removes the selected one.
                var list = Ui.Get<ListView>(form, "listViewExpense");
                Ui.Select(form, "listViewExpense", 0);
                Ui.Click(form, "listViewExpense_Click");
                list.Items[0].Selected = false;
                Ui.Select(form, "listViewExpense", 1);
                Ui.Click(form, "btnDelete", DialogResult.Yes);
            }
            Assert.Equal(1, Ui.Int(db, "SELECT COUNT(*) FROM tblEXPENSE"));
            Assert.Equal("SNACKS", Ui.Sql(db, "SELECT TITLE FROM tblEXPENSE"));
        }

        [Fact]
        public void NavigatorShowsTheNewestSaleOfADayWithFewerSalesPickedAfterChangeFuelGrade()
        {
            string db = Ui.NewDatabase();
            DateTime day = DateTime.Today.AddDays(-1);
            PosDevicesTests.Sale(db, day.AddHours(9), 1, 1, "CHIPS", 1, 2.49m, 0.21m);
            PosDevicesTests.Sale(db, day.AddHours(10), 2, 1, "COLA", 1, 1.99m, 0.16m);
            PosDevicesTests.Sale(db, DateTime.Today.AddHours(9), 3, 1, "CHIPS", 1, 2.49m, 0.21m);
            using (var form = Ui.Show(new FormNavigator(day)))
            {
                Assert.Equal("Gid: 2", Ui.Get<Label>(form, "lblGid").Text);
                Ui.Click(form, "btnChangeGrade");
                // Mono's picker raises no TextChanged when its value is set, so the handler wired to it is called.
                Ui.Get<DateTimePicker>(form, "dateTimePicker1").Value = DateTime.Today;
                Ui.Click(form, "dateTimePicker1_TextChanged");
                Assert.Equal("Gid: 3", Ui.Get<Label>(form, "lblGid").Text);
            }
        }

        [Fact]
        public void UpcLabelsPrintTheUpcAOfAUpcECodeAndTheListWithItsTotal()
        {
            Grocery(Ui.NewDatabase());
            using (var form = Ui.Show(new FormUpc()))
            {
                Ui.Select(form, "listViewItems", 0);
                Ui.Click(form, "btnPrint");
                Ui.Click(form, "btnPrintList");
            }
            Assert.Contains("CHIPS\n[barcode Upca: 028000004160]", Ui.Journal);
            // at cost: 10 x 1.50 + 24 x 1.10 + 5 x 0
            Assert.Contains("APX. TOTAL: 41.40", Ui.Journal);
            Assert.Contains("24@ COLA", Ui.Journal);
        }

        [Fact]
        public void ReportWindowOpensEachReportForm()
        {
            Ui.NewDatabase();
            var opened = new List<string>();
            Action<Form> close = f => { opened.Add(f.GetType().Name); f.Close(); };
            using (var form = Ui.Show(new FormReport()))
                foreach (string button in new[] { "btnIncome", "btnQuarterlyIncome", "btnPayroll", "btnSalesByDay", "btnSalesByHour", "btnTankMonitor" })
                    Ui.Click(form, button, close);
            Assert.Equal(new[] { "FormChartIncome", "FormChartQuarterlyIncome", "FormChartPayroll", "FormChartSalesByDay", "FormChartSalesByHour", "FormTankMonitor" }, opened);
        }
    }
}

// The back office's start and item jobs (006) through its own forms on a fresh galnotia database.
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using static Tests.BackOfficeReportTests;

namespace Tests
{
    [Collection("GALNOTIA")]
    public class BackOfficeTests
    {
        static string NewDatabase()
        {
            string db = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");
            VELMERIX.Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + db;
            return db;
        }

        static void Call(object form, string method, params object[] args) =>
            form.GetType().GetMethod(method, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(form, args);

        /// <summary>Starts the back office on the database saved as its location, and runs use on it.</summary>
        static void Start(string db, Action<VELMERIX.FormStart> use)
        {
            VELMERIX.Program.DB_LOCATION = null;
            // The data folder's file: under Mono a file of that literal name in the current folder.
            File.WriteAllText("C:\\GALNOTIA\\Data\\CXP-SERVER.dat", "Server=" + TestDatabase.Server + ";database=" + db + Environment.NewLine);
            try
            {
                using (var start = new VELMERIX.FormStart())
                {
                    start.Show();
                    Ui.NoClickSound();
                    use(start);
                }
            }
            finally
            {
                File.Delete("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
            }
        }

        [Fact]
        public void StartReadsTheSavedLocationAndTheCompany()
        {
            string db = NewDatabase();
            Sql(db, "UPDATE tblCONFIG SET VALUE = 'CORNER GAS' WHERE TYPE = 'COMPANY_NAME'");
            Start(db, start =>
            {
                Assert.Equal("CORNER GAS", RXPPM.LICENSED_ENTITY);
                Assert.Equal(1, RXPPM.NUM_LICENSE);
            });
        }

        [Fact]
        public void ItemMenuPrintsInventoryAndScratchReportsToThePrinterTheStartOpens()
        {
            string db = Ui.NewDatabase();
            // The POS's start is not run: no printer is open until the back office's start opens it.
            GALNOTIA.ClassOposPrinter.Dispose();
            Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('SCRATCH', '', 0, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('LUCKY 7', 5.00, 0, 1, 0, '7777', '7777', 60, 60, 0)");
            Start(db, start =>
            {
                Ui.Click(start, "inventoryToolStripMenuItem_Click", (Action<Form>)(f => { Ui.Click(f, "btnPrint"); f.Close(); }));
                Ui.Click(start, "scratchToolStripMenuItem_Click", (Action<Form>)(f => { Ui.Click(f, "btnReport"); f.Close(); }));
            });
            Assert.Contains("ITEM REPORT", Ui.Journal);
            Assert.Contains("SCRATCH REPORT", Ui.Journal);
        }

        [Fact]
        public void PriceMakerInsertsNothingWhenTheItemNameIsCancelled()
        {
            string db = NewDatabase();
            Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '', 0, 0)");
            using (var form = Ui.Show(new VELMERIX.FormPriceMaker()))
            {
                Get<ComboBox>(form, "cboxDpmt").SelectedIndex = 0;
                Get<TextBox>(form, "txtCaseCost").Text = "12.00";
                Get<TextBox>(form, "txtCaseCount").Text = "12";
                Get<TextBox>(form, "txtBarcode").Text = "012345678905\n";
                // The name keyboard is cancelled (CLR); the case code and count pads would take 777 and 6.
                Ui.Click(form, "CHANGE_GAP_TIMER_Tick", (Action<Form>)(k => Ui.Get<Button>(k, "b_CLEAR").PerformClick()), "777", "6");
            }
            Assert.Equal(0, Ui.Int(db, "SELECT COUNT(ID) FROM tblITEM"));
        }

        [Fact]
        public void FuelPricesSavedAreReadBack()
        {
            string db = NewDatabase();
            using (var form = new VELMERIX.FormFuelPrice("11"))
            {
                form.Show();
                Get<Label>(form, "lblPriceUnleaded").Text = "3.199";
                Call(form, "SaveFuelPrices");
            }
            using (var form = new VELMERIX.FormFuelPrice("11"))
            {
                form.Show();
                Assert.Equal("3.199", Get<Label>(form, "lblPriceUnleaded").Text);
            }
        }

        [Fact]
        public void ItemCheckShowsTheScannedItem()
        {
            string db = NewDatabase();
            Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '', 0, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('CHIPS', 1.50, 0, 1, 0.75, '012345678905', NULL, 10, 0, 0)");
            using (var form = new VELMERIX.FormItemCheck())
            {
                form.Show();
                foreach (string code in new[] { "012345678905", "999" })
                {
                    Get<TextBox>(form, "txtBarcode").Text = code;
                    Call(form, "txtBarcode_KeyDown", null, new KeyEventArgs(Keys.Enter));
                    string shown = string.Join("|", new[] { "lblName", "lblPrice", "lblDpmt" }.Select(l => Get<Label>(form, l).Text));
                    Assert.Equal(code == "999" ? "Item not found.||" : "CHIPS|$1.50|GROCERY", shown);
                }
            }
        }

        [Fact]
        public void ItemListShowsAnItemPricedZero()
        {
            string db = NewDatabase();
            Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '', 0, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('CHIPS', 2.00, 0, 1, 1.50, NULL, NULL, 0, 0, 0)");
            Sql(db, "INSERT INTO tblITEM VALUES ('FREEBIE', 0, 0, 1, 0, NULL, NULL, 0, 0, 0)");
            using (var form = new VELMERIX.FormItem())
            {
                form.Show();
                var items = Get<ListView>(form, "listViewItem").Items.Cast<ListViewItem>();
                Assert.Equal(new[] { "CHIPS 25.00 %", "FREEBIE " }, items.Select(i => i.SubItems[1].Text + " " + i.SubItems[4].Text));
            }
        }
    }
}

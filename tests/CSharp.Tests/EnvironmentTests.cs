// The POS Environment window and the forms it opens, driven through their buttons on a fresh
// galnotia database; mails are read from the SMTP stand-in's folder (MIVITIA_MAIL_DIR, run-tests.sh).
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    [Collection("GALNOTIA")]
    public class EnvironmentTests
    {
        [Fact]
        public void DepartmentsAreAddedUpdatedAndDeletedUnderUniqueNames()
        {
            string db = Ui.NewDatabase();
            using (var form = Ui.Show(new FormDpmt()))
            {
                Ui.Get<TextBox>(form, "txtName").Text = "dairy";
                Ui.Get<TextBox>(form, "txtTaxRate").Text = "2.5";
                Ui.Get<CheckBox>(form, "checkBoxEbt").Checked = true;
                Ui.Click(form, "btnAdd");
                Ui.Get<TextBox>(form, "txtName").Text = "Dairy";
                Ui.Click(form, "btnAdd");
                Assert.Equal(new[] { "Department name already exists." }, Ui.Messages);
                Assert.Equal(1, Ui.Int(db, "SELECT COUNT(DPMTNUM) FROM tblDEPARTMENT"));
                Assert.Equal(1, Ui.Int(db, "SELECT EBT FROM tblDEPARTMENT WHERE DPMTNAME = 'DAIRY' AND TAXRATE = 2.5"));

                Ui.Select(form, "listViewDpmt", 0);
                Ui.Get<TextBox>(form, "txtTaxRate").Text = "7";
                Ui.Click(form, "btnUpdate");
                Assert.Equal(7m, Ui.Dec(db, "SELECT TAXRATE FROM tblDEPARTMENT WHERE DPMTNAME = 'DAIRY'"));
                Ui.Select(form, "listViewDpmt", 0);
                Ui.Click(form, "btnDelete");
                Assert.Equal(0, Ui.Int(db, "SELECT COUNT(DPMTNUM) FROM tblDEPARTMENT"));
            }
        }

        [Fact]
        public void ReasonsAreAddedOnceAndDeleted()
        {
            string db = Ui.NewDatabase();
            using (var form = Ui.Show(new FormReasonSetup()))
            {
                foreach (string reason in new[] { "damaged", "DAMAGED", "wrong item" })
                {
                    Ui.Get<TextBox>(form, "txtReason").Text = reason;
                    Ui.Click(form, "btnAdd");
                }
                Assert.Equal(new[] { "Reason already exists." }, Ui.Messages);
                Ui.Get<ListBox>(form, "listBoxReason").SelectedIndex = 0;
                Ui.Click(form, "btnDelete");
            }
            Assert.Equal("WRONG ITEM", Ui.Sql(db, "SELECT REASON FROM tblREASON"));
            Assert.Equal(1, Ui.Int(db, "SELECT COUNT(REASON) FROM tblREASON"));
        }

        [Fact]
        public void FuelAccountListsItsChargesWithTheirTotal()
        {
            string db = Ui.NewDatabase();
            Ui.Sql(db, "INSERT INTO tblPAYMENT VALUES ('12/14/2026 10:15:00 AM', 'ST1', 7, 'FUELACCT', 40.00, NULL, NULL, NULL, 'ACME', NULL, 0, 0, 0)");
            Ui.Sql(db, "INSERT INTO tblPAYMENT VALUES ('12/15/2026 7:45:00 AM', 'ST1', 9, 'FUELACCT', 55.50, NULL, NULL, NULL, 'ACME', NULL, 0, 0, 0)");
            Ui.Sql(db, "INSERT INTO tblPAYMENT VALUES ('12/15/2026 7:45:00 AM', 'ST1', 9, 'CASH', 5.00, NULL, NULL, NULL, NULL, NULL, 0, 0, 0)");
            using (var form = Ui.Show(new FormFuelAccountSetup()))
            {
                Ui.Get<TextBox>(form, "txtName").Text = "acme";
                Ui.Click(form, "btnAdd");
                Ui.Get<ListBox>(form, "listBoxAccount").SelectedIndex = 0;
                Application.DoEvents();
                var charges = Ui.Get<ListView>(form, "listViewCharge").Items;
                Assert.Equal(new[] { "7", "9" }, charges.Cast<ListViewItem>().Select(i => i.SubItems[1].Text));
                Assert.Equal("55.50", charges[1].SubItems[2].Text);
                Assert.Equal("Total: 95.50", Ui.Get<Label>(form, "labelTotal").Text);
            }
            Assert.Equal("ACME", Ui.Sql(db, "SELECT NAME FROM tblFUELACCOUNT"));
        }

        [Fact]
        public void MessageManagerSavesTheSelectedReceiptLineUnlessItHasAComma()
        {
            string db = Ui.NewDatabase();
            using (var form = Ui.Show(new FormMessageManager()))
            {
                Assert.Equal("F1", Ui.Get<ListView>(form, "listViewLines").Items[6].Text);
                Ui.Select(form, "listViewLines", 6);
                Ui.Get<TextBox>(form, "txtMessage").Text = "THANK YOU";
                Ui.Click(form, "btnSave");
                Ui.Get<TextBox>(form, "txtMessage").Text = "THANK YOU, COME AGAIN";
                Ui.Click(form, "btnSave");
            }
            Assert.Equal(new[] { "User input may not contain comma." }, Ui.Messages);
            Assert.Equal("THANK YOU", Ui.Sql(db, "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'F1'"));
        }

        /// <summary>Points the mail settings at the configured server of Environment > Apply.</summary>
        static DateTime MailSettings(string db)
        {
            Ui.Sql(db, "UPDATE tblCONFIG SET VALUE = 'smtp.live.com' WHERE TYPE = 'SMTP'");
            Ui.Sql(db, "UPDATE tblCONFIG SET VALUE = '587' WHERE TYPE = 'SMTP_PORT'");
            Ui.Sql(db, "UPDATE tblCONFIG SET VALUE = 'true' WHERE TYPE = 'ENABLE_SSL'");
            Ui.Sql(db, "UPDATE tblCONFIG SET VALUE = 'shop@example.com' WHERE TYPE = 'REPORT_MAIL_ADDRESS'");
            Ui.Sql(db, "UPDATE tblCONFIG SET VALUE = 'TEST SHOP' WHERE TYPE = 'COMPANY_NAME'");
            return DateTime.Now.AddSeconds(-1);
        }

        /// <summary>The mail that lands in the SMTP stand-in for this recipient (sent asynchronously).</summary>
        static string Mail(DateTime since, string to, string text)
        {
            string dir = Environment.GetEnvironmentVariable("MIVITIA_MAIL_DIR");
            for (int i = 0; i < 100; i++)
            {
                string mail = Directory.GetFiles(dir, "*.eml").Where(f => File.GetLastWriteTime(f) >= since).Select(File.ReadAllText)
                    .FirstOrDefault(m => m.Contains("X-Envelope-To: " + to) && m.Contains(text));
                if (mail != null) return mail;
                Application.DoEvents();
                Thread.Sleep(100);
            }
            return "";
        }

        [Fact]
        public void FuelPriceFromEnvironmentStoresThePriceAndMailsIt()
        {
            string db = Ui.NewDatabase();
            DateTime since = MailSettings(db);
            Action<Form> fuelPrice = f =>
            {
                Ui.Click(f, "lblPriceUnleaded_Click", "3.199");
                Ui.Click(f, "btnClose");
            };
            using (var form = Ui.Show(new FormEnvironment()))
                Ui.Click(form, "btnGeneralFuelPrice", fuelPrice);
            Assert.Equal("3.199", Ui.Sql(db, "SELECT VALUE FROM tblCONFIG WHERE TYPE = 'UNLEADED'"));
            string mail = Mail(since, "shop@example.com", "Unleaded: $     3.199");
            Assert.Contains("X-TLS: yes", mail);
            Assert.Contains("Sent by: Manager", mail);
        }

        [Fact]
        public void FuelPriceClosesAndStoresThePriceWhenNoReportMailIsSet()
        {
            string db = Ui.NewDatabase();
            bool open = true;
            Action<Form> fuelPrice = f =>
            {
                Ui.Click(f, "lblPriceUnleaded_Click", "3.199");
                Ui.Click(f, "btnClose");
                open = f.Visible;
            };
            using (var form = Ui.Show(new FormEnvironment()))
                Ui.Click(form, "btnGeneralFuelPrice", fuelPrice);
            Assert.False(open);
            Assert.Equal("3.199", Ui.Sql(db, "SELECT VALUE FROM tblCONFIG WHERE TYPE = 'UNLEADED'"));
        }

        [Fact]
        public void GeneralApplyStoresTheSettingsAndMailsSupportButRefusesANonNumber()
        {
            string db = Ui.NewDatabase();
            DateTime since = MailSettings(db);
            using (var form = Ui.Show(new FormEnvironment()))
            {
                Ui.Get<TextBox>(form, "txtGeneralSocial").Text = "six";
                Ui.Click(form, "btnGeneralApply");
                Ui.Get<TextBox>(form, "txtGeneralSocial").Text = "6.2";
                Ui.Get<TextBox>(form, "txtGeneralCompanyName").Text = "Test Fuel";
                Ui.Get<TextBox>(form, "txtGeneralAddress").Text = "1 Main St";
                Ui.Click(form, "btnGeneralApply");
            }
            Assert.Equal(new[] { "Invalid number format.", "Apply all changes?", "Updated." }, Ui.Messages);
            Assert.Equal("Test Fuel", Ui.Sql(db, "SELECT VALUE FROM tblCONFIG WHERE TYPE = 'COMPANY_NAME'"));
            Assert.Equal("1 Main St", Ui.Sql(db, "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'H2'"));
            Assert.Contains("Test Fuel", Mail(since, "support@vendorhost.example", "Environment updated"));
        }

        [Fact]
        public void HeaderApplyStoresTheReceiptLinesUnlessOneHasAComma()
        {
            string db = Ui.NewDatabase();
            using (var form = Ui.Show(new FormEnvironment()))
            {
                Ui.Get<TabControl>(form, "tabControl").SelectedIndex = 2;
                Ui.Get<TextBox>(form, "txtHeaderLine_3").Text = "OPEN 24 HOURS";
                Ui.Get<TextBox>(form, "txtFooterLine_1").Text = "THANK YOU";
                Ui.Click(form, "btnHeaderApply");
                Ui.Get<TextBox>(form, "txtFooterLine_1").Text = "THANK YOU, COME AGAIN";
                Ui.Click(form, "btnHeaderApply");
            }
            Assert.Equal(new[] { "Updated.", "User input may not contain comma." }, Ui.Messages);
            Assert.Equal("OPEN 24 HOURS", Ui.Sql(db, "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'H3'"));
            Assert.Equal("THANK YOU", Ui.Sql(db, "SELECT MESSAGE FROM tblRECEIPTLINE WHERE LINENAME = 'F1'"));
        }

        [Fact]
        public void GiftCardMailGoesToTheCardHolder()
        {
            string db = Ui.NewDatabase();
            DateTime since = MailSettings(db);
            Ui.Sql(db, "INSERT INTO tblGIFT VALUES ('9999000000000001', 25.00, 'holder@example.com')");
            Action<Form> write = f =>
            {
                Assert.Equal("To: holder@example.com", Ui.Get<Label>(f, "labelTo").Text);
                Ui.Get<TextBox>(f, "txtBody").Text = "25.00 left on your card";
                Ui.Click(f, "btnSend");
            };
            using (var form = Ui.Show(new FormGiftCard()))
            {
                Ui.Select(form, "listViewCards", 0);
                Ui.Click(form, "btnSendMail", write);
            }
            Assert.Contains("Subject: Message From TEST SHOP", Mail(since, "holder@example.com", "25.00 left on your card"));
        }

        [Fact]
        public void EmployeeWageStepsFromTheStoredWageOfTheEmployeeShownFirstAndFromClear()
        {
            string db = Ui.NewDatabase();
            Ui.Sql(db, "INSERT INTO tblEMPLOYEE VALUES ('1', 'ANN', 'LEE', 'MANAGER', 'true', 'S', 'C', 'ST', '0', '0', NULL, 'SINGLE', 0, 0, 'YES', 8.00, NULL, NULL, 'WORKING', NULL)");
            using (var form = Ui.Show(new FormEmployee()))
            {
                var wage = Ui.Get<DomainUpDown>(form, "domainUpDownWage");
                wage.DownButton();
                Ui.Click(form, "btnUpdate");
                Ui.Click(form, "btnClear");
                wage.DownButton();
                Assert.Equal("4.99", wage.Text);
            }
            Assert.Equal(new[] { "Updated" }, Ui.Messages);
            Assert.Equal(7.99m, Ui.Dec(db, "SELECT HOURWAGE FROM tblEMPLOYEE WHERE USERID = '1'"));
        }

        [Fact]
        public void EmployeeDeleteRemovesOnlyTheSelectedUserId()
        {
            string db = Ui.NewDatabase();
            foreach (string id in new[] { "007", "7", "A7" })
                Ui.Sql(db, "INSERT INTO tblEMPLOYEE VALUES (@p0, 'ANN', 'LEE', 'CASHIER', 'true', 'S', 'C', 'ST', '0', '0', NULL, 'SINGLE', 0, 0, 'YES', 8.00, NULL, NULL, 'WORKING', NULL)", id);
            using (var form = Ui.Show(new FormEmployee()))
            {
                var userId = Ui.Get<ComboBox>(form, "comboBoxUserId");
                foreach (string id in new[] { "A7", "007" })
                {
                    userId.SelectedIndex = userId.Items.IndexOf(id);
                    Ui.Click(form, "btnDelete", DialogResult.Yes);
                }
            }
            Assert.Equal(new[] { "Removed A7.", "Removed 007." }, Ui.Messages.Where(m => m.StartsWith("Removed")));
            Assert.Equal(1, Ui.Int(db, "SELECT COUNT(USERID) FROM tblEMPLOYEE"));
            Assert.Equal("7", Ui.Sql(db, "SELECT USERID FROM tblEMPLOYEE"));
        }

        [Fact]
        public void DataTransferCopiesThePoolItemsWhoseBarcodeIsNew()
        {
            string db = Ui.NewDatabase();
            // The pool's database name is fixed ("pool" at POOL_LOCATION); only this test makes it.
            string pool = TestDatabase.Create("001_GALNOTIA/src/Database/pool.sql", "pool");
            Ui.Sql(pool, "INSERT INTO tblDEPARTMENT VALUES ('SNACKS', '-1', 8.25, 0)");
            Ui.Sql(pool, "INSERT INTO tblITEM VALUES ('CHIPS', 1.99, 0, 1, 1.1, '028400090858', NULL, 0, 12, 0)");
            Ui.Sql(pool, "INSERT INTO tblITEM VALUES ('PRETZEL', 2.49, 0, 1, 1.5, '028400090859', '10028400090859', 0, 24, 0)");
            Ui.Sql(pool, "INSERT INTO tblITEM VALUES ('LOOSE', 1, 0, 1, 0.5, NULL, NULL, 0, 1, 0)");
            Ui.Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '-1', 8.25, 0)");
            Ui.Sql(db, "INSERT INTO tblITEM VALUES ('CHIPS OLD', 1.79, 0, 1, 1, '028400090858', NULL, 5, 12, 0)");
            using (var form = Ui.Show(new FormDataTransfer()))
            {
                Ui.Get<ComboBox>(form, "cboxFrom").SelectedIndex = 0;
                Ui.Get<ComboBox>(form, "cboxTo").SelectedIndex = 0;
                Ui.Click(form, "btnTransfer");
            }
            Assert.Contains("Transfered: 1", Ui.Messages.Last());
            Assert.Equal(2, Ui.Int(db, "SELECT COUNT(ID) FROM tblITEM"));
            Assert.Equal(24, Ui.Int(db, "SELECT CASECOUNT FROM tblITEM WHERE NAME = 'PRETZEL' AND DPMTNUM = 1 AND CASECODE = '10028400090859'"));
        }

        [Fact]
        public void ItemAndExpenseListsTakeAPriceOfZeroAndAStoredDate()
        {
            string db = Ui.NewDatabase();
            Ui.Sql(db, "INSERT INTO tblDEPARTMENT VALUES ('GROCERY', '-1', 8.25, 0)");
            Ui.Sql(db, "INSERT INTO tblITEM VALUES ('FREE BAG', 0, 0, 1, 0, '99999999', NULL, 5, 5, 0)");
            using (var form = Ui.Show(new FormItem()))
                Assert.Equal("", Ui.Get<ListView>(form, "listViewItem").Items[0].SubItems[4].Text);
            Ui.Sql(db, "INSERT INTO tblEXPENSE VALUES ('EXPENSES', 'RENT', 'RENT', @p0, 900, 'CHECK', 'ST1', 'No', NULL, NULL, NULL)", DateTime.Today.AddDays(-DateTime.Today.Day + 1).ToString("d"));
            using (var form = Ui.Show(new FormExpense()))
            {
                Ui.Select(form, "listViewExpense", 0);
                Ui.Click(form, "listViewExpense_Click");
                Assert.Equal(DateTime.Today.AddDays(-DateTime.Today.Day + 1), Ui.Get<DateTimePicker>(form, "dateTimePicker1").Value);
            }
        }

        [Fact]
        public void AboutSysInfoStartsSystemInformationAndTheFormStaysOpen()
        {
            Ui.NewDatabase();
            // Mono starts msinfo32.exe from the current folder, where the README's POS start puts the stand-in
            string folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName;
            File.Copy(Path.Combine(TestDatabase.Root, "out", "msinfo32.exe"), Path.Combine(folder, "msinfo32.exe"));
            var before = Process.GetProcesses().Select(p => p.Id).ToList();
            string current = Environment.CurrentDirectory;
            Environment.CurrentDirectory = folder;
            try
            {
                using (var form = Ui.Show(new FormEnvironment()))
                {
                    Ui.Get<TabControl>(form, "tabControl").SelectedTab = Ui.Get<TabPage>(form, "tabPageAbout");
                    Ui.Click(form, "btnAboutSysInfo");
                    Assert.True(form.Visible);
                }
            }
            finally
            {
                Environment.CurrentDirectory = current;
            }
            string CommandLine(int id)
            {
                try { return File.ReadAllText("/proc/" + id + "/cmdline"); }
                catch (IOException) { return ""; }
            }
            var started = Process.GetProcesses().Where(p => !before.Contains(p.Id) && CommandLine(p.Id).Contains("msinfo32.exe")).ToList();
            Assert.Single(started);
            started[0].Kill();
            Directory.Delete(folder, true);
        }
    }
}

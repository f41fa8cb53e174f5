using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    /// <summary>The payment jobs of the POS (001's ClassPPC) against the payment server stand-in
    /// (out/PaymentServer.exe), one fresh server and one fresh POS database per test.</summary>
    [Collection("GALNOTIA")]
    public class PaymentTests : IDisposable
    {
        const string AdminPassword = "Adm1n-pw";
        readonly string db = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");
        readonly string journal = Path.GetTempFileName();
        Process server;

        public PaymentTests()
        {
            DBClass.closeConnection();
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + db;
            DBClass.setConfig("ENABLE_PPC", "'true'");
            DBClass.setConfig("PAYWARE_ADMIN_PASS", "'" + AdminPassword + "'");
            StartServer(AdminPassword);
        }

        /// <summary>Starts the stand-in on a free port and points PAYWARE_END_POINT at it (this machine).</summary>
        void StartServer(string admin)
        {
            Stop();
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            server = Process.Start(new ProcessStartInfo("mono", "\"" + Path.Combine(TestDatabase.Root, "out", "PaymentServer.exe") + "\" --port " + port + " --admin " + admin + " --journal \"" + journal + "\"") { UseShellExecute = false });
            for (int i = 0; i < 100; i++)
            {
                try { new TcpClient(Environment.MachineName, port).Close(); break; }
                catch (SocketException) { Thread.Sleep(200); }
            }
            DBClass.setConfig("PAYWARE_END_POINT", "'net.tcp://" + Environment.MachineName + ":" + port + "/PAYwarePC'");
        }

        void Stop()
        {
            if (server != null && !server.HasExited) server.Kill();
            server?.WaitForExit();
        }

        public void Dispose()
        {
            Stop();
            File.Delete(journal);
        }

        string Journal(string operation, string part) =>
            File.ReadAllLines(journal).LastOrDefault(l => l.Contains(" " + operation + " ") && l.Contains(part));

        string Register(string clientId)
        {
            using (var form = new FormStation())
            {
                return form.Register(clientId);
            }
        }

        [Fact]
        public void RegisteringAStationCreatesItsCashierAndReRegisteringChangesItsPassword()
        {
            Assert.Equal("Registered.", Register("100010002"));
            string first = ClassPPC.GetStrongPassword();
            Assert.Equal(first, DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW"));
            Assert.Contains("RESPONSE_TEXT=0 CASHIER " + Environment.MachineName + " ADDED", Journal("ProcessSystemCommand", "COMMAND=ADD_USER"));

            Assert.Equal("Registered.", Register("100010002"));
            Assert.NotEqual(first, ClassPPC.GetStrongPassword());
            Assert.Equal(ClassPPC.GetStrongPassword(), DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW"));
            Assert.Contains("RESPONSE_TEXT=PASSWORD CHANGED", Journal("ProcessSystemCommand", "COMMAND=CHANGE_PW"));
        }

        /// <summary>The start opens the payment channel (FormSignOff), then Environment > PAYwarePC > Apply
        /// runs the admin check on a new one; the messages after "Are you sure..." and "Updated.".</summary>
        string[] ApplyRightAfterAStart()
        {
            var endPoint = new Uri(DBClass.getConfig("PAYWARE_END_POINT"));
            ClassPPC.InitializeConnection();
            Ui.Messages.Clear();
            // a call the server never answers fails when the server is stopped, instead of blocking the run
            using (new System.Threading.Timer(_ => Stop(), null, 30000, Timeout.Infinite))
            using (var form = Ui.Show(new FormEnvironment()))
            {
                Ui.Get<TabControl>(form, "tabControl").SelectedIndex = 3;
                Ui.Get<TextBox>(form, "txtPPCEndPoint").Text = endPoint.Host;
                Ui.Get<TextBox>(form, "txtPPCPort").Text = endPoint.Port.ToString();
                Ui.Click(form, "btnPPCApply");
            }
            return Ui.Messages.Skip(2).ToArray();
        }

        [Fact]
        public void PAYwarePCApplyRightAfterAStartIsAnsweredAndAfterAStartWithTheServerDownReportsTheFailureUntilTheServerIsUp()
        {
            Register("100010002");
            Assert.Equal(new[] { "Information updated." }, ApplyRightAfterAStart());

            Stop();
            Assert.Equal(new[] { "Connection refused", "Information updated." + Environment.NewLine + "However, PAYware admin passwod is not correct." }, ApplyRightAfterAStart());

            // the server started after the POS: Force Settle, with no Apply before it, reaches it; the new
            // server does not know the station's cashier, so its FAILED answers fail the settle
            StartServer(AdminPassword);
            Ui.Messages.Clear();
            using (var form = Ui.Show(new FormEnvironment()))
            {
                Ui.Get<TabControl>(form, "tabControl").SelectedIndex = 3;
                Ui.Click(form, "btnForceSettle", DialogResult.OK);
            }
            Assert.Contains("FAILED: INVALID USER_ID OR PASSWORD", Ui.Messages);
            Assert.Equal("Force settle failed.", Ui.Messages.Last());
            Assert.Contains("RESULT=FAILED", Journal("ProcessBatch", "COMMAND=CLOSE PAYMENT_TYPE=CREDIT "));
        }

        [Fact]
        public void AdminPasswordCheckIsTrueOnlyForTheRightPasswordThatHasNotExpired()
        {
            Assert.True(ClassPPC.CheckAdminPassword());
            Assert.Contains("COMMAND=PW_EXP", Journal("ProcessSystemCommand", "USER_ID=Admin"));

            DBClass.setConfig("PAYWARE_ADMIN_PASS", "'wrong'");
            Assert.False(ClassPPC.CheckAdminPassword());
            Assert.Contains("INVALID", Journal("ProcessSystemCommand", "COMMAND=PW_EXP"));

            DBClass.setConfig("PAYWARE_ADMIN_PASS", "'" + AdminPassword + "'");
            StartServer(AdminPassword + ":" + DateTime.Today.AddDays(-1).ToString("MMddyy"));
            Assert.False(ClassPPC.CheckAdminPassword());
            Assert.Contains("RESPONSE_TEXT=PASSWORD EXPIRED", Journal("ProcessSystemCommand", "COMMAND=PW_EXP"));
        }

        [Fact]
        public void ForceSettleClosesEachPaymentTypeOfTheStation()
        {
            Register("100010002");
            Assert.True(ClassPPC.ForceSettle());
            string[] types = { "CREDIT", "DEBIT", "AMXACRED", "CHECK", "GIFT", "UNKNOWN" };
            foreach (string type in types)
            {
                Assert.NotNull(Journal("ProcessBatch", "COMMAND=INQUIRY PAYMENT_TYPE=" + type + " "));
                Assert.NotNull(Journal("ProcessBatch", "COMMAND=CLOSE PAYMENT_TYPE=" + type + " "));
            }
            Assert.Contains("RESULT=SETTLED", Journal("ProcessBatch", "COMMAND=CLOSE PAYMENT_TYPE=CREDIT "));
            Assert.Contains("SALES_COUNT=0", Journal("ProcessBatch", "COMMAND=CLOSE PAYMENT_TYPE=CREDIT "));
        }

        [Fact]
        public void ForceSettleGoesOnPastAStationWithoutAClientId()
        {
            Ui.Sql(db, "INSERT INTO tblSTATION VALUES ('AAA', NULL, NULL)");
            Register("100010002");
            Assert.False(ClassPPC.ForceSettle());
            Assert.Contains("RESULT=SETTLED", Journal("ProcessBatch", "COMMAND=CLOSE PAYMENT_TYPE=CREDIT "));
        }
    }
}

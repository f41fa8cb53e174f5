using System.Data.SqlClient;
using System.Reflection;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    // The POS's own database jobs through Mono's SqlClient on the SQL Server stand-in, on databases made from the
    // shipped script.
    [Collection("GALNOTIA")]
    public class SqlServerTests
    {
        static readonly string Galnotia = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");

        // The POS's own DBClass (internal) reaches the stand-in by this machine's SQLEXPRESS instance, and its
        // Environment form loads the settings of a fresh galnotia (it indexes each row without a check).
        [Fact]
        public void PosConnectsAndEnvironmentFormLoadsFreshGalnotia()
        {
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=nosuchdb;ConnectRetryCount=0";
            Assert.False(DBClass.CheckConnection());
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + Galnotia;
            Assert.True(DBClass.CheckConnection());
            using (var form = new GALNOTIA.FormEnvironment())
            {
                typeof(GALNOTIA.FormEnvironment).GetMethod("InitializeTabPageGeneral", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, null);
                var unit = (ComboBox)typeof(GALNOTIA.FormEnvironment).GetField("comboBoxUnit", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
                Assert.Equal(0, unit.SelectedIndex);
            }
        }

        // Manager → Back Up, then Restore, on the database the POS names galnotia in its BACKUP and RESTORE.
        [Fact]
        public void ManagerBackUpThenRestoreBringsBackTheBackedUpData()
        {
            TestDatabase.Drop("galnotia");    // the installer's test and the start-up restore make one too
            TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql", "galnotia");
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=galnotia";
            Ui.Sql("galnotia", "INSERT INTO tblDEPARTMENT VALUES(@p0, -1, 0.00, 0)", "FUEL");
            using (var form = Ui.Show(new FormManager("1")))
                Ui.Click(form, "btnBackup");
            Assert.Equal("Backup succeeded.", Ui.Messages[Ui.Messages.Count - 1]);
            Ui.Sql("galnotia", "TRUNCATE TABLE [tblDEPARTMENT]");
            // The Restore button first looks for the backup file in the POS's own folder, which here is not
            // the stand-in's data folder: the test runs what the button runs once that file is found.
            Assert.True(DBClass.RestoreDB());
            Assert.Equal("FUEL", Ui.Sql("galnotia", "SELECT DPMTNAME FROM tblDEPARTMENT"));
        }
    }
}

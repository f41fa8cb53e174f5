using System;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    /// <summary>The POS's DBClass keeps one static connection: the tests that use it run one at a time.</summary>
    [CollectionDefinition("GALNOTIA", DisableParallelization = true)]
    public class GalnotiaCollection { }

    /// <summary>A fresh POS database that DBClass opens through Program.DB_LOCATION.</summary>
    public class PosDatabase
    {
        public readonly string Name = TestDatabase.Create("001_GALNOTIA/src/Database/galnotia.sql");

        public PosDatabase()
        {
            DBClass.closeConnection();
            Program.DB_LOCATION = "Server=" + TestDatabase.Server + ";database=" + Name;
        }

        public object Scalar(string sql, string value = "")
        {
            using (var con = new SqlConnection(TestDatabase.ConnectionString(Name)))
            {
                con.Open();
                var cmd = new SqlCommand(sql, con);
                cmd.Parameters.AddWithValue("@v", value);
                return cmd.ExecuteScalar();
            }
        }

        public void Employee(string id, string position) =>
            Ui.Sql(Name, "INSERT INTO tblEMPLOYEE VALUES(@p0, @p1, @p2, @p3, 'true', 'S', 'C', 'ST', '0', '0', NULL, 'SINGLE', 0, 0, 'YES', 8.00, NULL, NULL, 'WORKING', NULL)", id, "F" + id, "L" + id, position);
    }

    [Collection("GALNOTIA")]
    public class PosStartTests
    {
        [Fact]
        public void StationFormRegistersThisMachineAndUpdatesItsClientId()
        {
            var db = new PosDatabase();
            using (var form = new FormStation())
            {
                Assert.Equal("Enter the PAYware client ID.", form.Register(""));
                Assert.False(form.GetRegistered());
                Assert.Equal("Registered.", form.Register("100010001"));
                Assert.True(form.GetRegistered());
                Assert.Equal("Registered.", form.Register("100010002"));
            }
            Assert.True(DBClass.IsStationRegistered(Environment.MachineName));
            Assert.Equal(1, Convert.ToInt32(db.Scalar("SELECT COUNT(*) FROM tblSTATION")));
            Assert.Equal("100010002", db.Scalar("SELECT PPC_CLIENT_ID FROM tblSTATION WHERE STATION_NAME = @v", Environment.MachineName));
        }

        /// <summary>The main window as Program starts it on this database, with a working manager '1'; the
        /// location comes from the data folder's file (under Mono a file of that literal name here).</summary>
        static FormSignOff Start(string db)
        {
            Ui.Sql(db, "INSERT INTO tblEMPLOYEE VALUES ('1', 'ANN', 'LEE', 'MANAGER', 'true', 'S', 'C', 'ST', '0', '0', NULL, 'SINGLE', 0, 0, 'YES', 8.00, NULL, NULL, 'WORKING', NULL)");
            File.WriteAllText("C:\\GALNOTIA\\Data\\CXP-SERVER.dat", "Server=" + TestDatabase.Server + ";database=" + db + Environment.NewLine);
            var form = new FormSignOff();
            form.Load += (sender, e) => Ui.NoClickSound();
            return form;
        }

        [Fact]
        public void MainWindowAndTheManagerMenuCoverTheScreen()
        {
            string db = Ui.NewDatabase();
            Ui.Sql(db, "INSERT INTO tblSTATION VALUES (@p0, '100010001', NULL)", Environment.MachineName);
            Ui.Sql(db, "INSERT INTO tblTIMECARD VALUES ('1', 'IN', @p0, NULL)", DateTime.Now.AddHours(-1).ToString("G"));
            Rectangle screen = Screen.PrimaryScreen.Bounds, manager = Rectangle.Empty, panel = Rectangle.Empty;
            try
            {
                using (var form = Ui.Show(Start(db)))
                {
                    Assert.Equal(screen, form.Bounds);
                    Ui.Click(form, "btnManager", "1", (Action<Form>)(f =>
                    {
                        manager = f.Bounds;
                        panel = Ui.Get<Panel>(f, "panelMain").Bounds;
                        f.Close();
                    }));
                }
            }
            finally
            {
                File.Delete("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
            }
            Assert.Equal(screen, manager);
            Assert.Equal(new Point((screen.Width - panel.Width) / 2, (screen.Height - panel.Height) / 2), panel.Location);
        }

        [Fact]
        public void StartOfAnUnregisteredStationImportsTheBackupFromTheChosenFolder()
        {
            string db = Ui.NewDatabase();
            string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, "galnotia_backup.bak"), "backup " + db);
            // The splash stays open behind the first message; Environment is closed unchanged.
            Action<Form> splash = f => { }, closeEnvironment = f => f.Close();
            Action<Form> chooseFolder = f =>
            {
                ((FolderBrowserDialog)f.GetType().GetField("owner", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f)).SelectedPath = folder;
                ((Button)f.AcceptButton).PerformClick();
            };
            try
            {
                using (var form = Start(db))
                    Ui.Click(form, "FormSignOff_Load", splash, closeEnvironment, DialogResult.Yes, chooseFolder);
                Ui.NoClickSound();
                Assert.Contains("Import completed.", Ui.Messages);
                Assert.Equal("backup " + db, File.ReadAllText("c:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak"));
            }
            finally
            {
                File.Delete("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
                File.Delete("c:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak");
                Directory.Delete(folder, true);
            }
        }
    }
}

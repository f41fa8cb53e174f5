using System;
using System.Data.SqlClient;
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
    }
}

using System;
using System.Data.SqlClient;
using System.IO;
using Installer.Database;
using Xunit;

namespace Tests
{
    [Collection("RXPPM")]
    public class InstallerTests
    {
        // The install config that DatabaseSetup reads, under the name the wizard writes it.
        const string Config = "3760";

        [Fact]
        public void DatabaseStepMakesTheGalnotiaDatabaseWithTheCompanyThatThePosReads()
        {
            File.Delete(Config);
            TestDatabase.Drop("galnotia");
            RXPPM.LICENSED_ENTITY = "Test Fuel Co";
            RXPPM.STREET_ADDRESS = "1 O'Hare Rd";
            RXPPM.NUM_LICENSE = 3;
            Assert.True(DatabaseSetup.LoadScript() && DatabaseSetup.CheckRegistryVersion());
            Assert.True(DatabaseSetup.ApplyLicenseTokens() && DatabaseSetup.ExecuteScript());
            using (var con = new SqlConnection(RXPPM.GetRXPDB("Server=" + Environment.MachineName + "\\SQLEXPRESS;database=galnotia")))
            {
                con.Open();
                var cmd = new SqlCommand("SELECT VALUE FROM tblCONFIG WHERE TYPE = @t", con);
                cmd.Parameters.AddWithValue("@t", "ADDRESS");
                Assert.Equal("1 O'Hare Rd", cmd.ExecuteScalar());
                cmd.Parameters["@t"].Value = "NUMBER_OF_LICENSES";
                Assert.Equal("3", cmd.ExecuteScalar());
            }
        }

        [Fact]
        public void DatabaseStepStopsWithoutServerOrCompany()
        {
            File.WriteAllText(Config, "Server=localhost,1;database=galnotia" + Environment.NewLine);
            try
            {
                Assert.False(DatabaseSetup.CheckRegistryVersion());
                RXPPM.LICENSED_ENTITY = null;
                Assert.True(DatabaseSetup.LoadScript());
                Assert.False(DatabaseSetup.ApplyLicenseTokens());
            }
            finally
            {
                File.Delete(Config);
            }
        }
    }
}

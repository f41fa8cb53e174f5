using System;
using System.Data.SqlClient;
using System.IO;
using Xunit;

namespace Tests
{
    public class RxppmTests
    {
        [Fact]
        public void DatabaseLoginComesFromTheMachineSettingAndAnUnreachableLocationFailsToOpen()
        {
            string conf = Path.GetTempFileName();
            File.WriteAllText(conf, "DB_PASSWORD=pw1\nPOOL_LOCATION=poolhost\\SQLEXPRESS\n");
            Environment.SetEnvironmentVariable("RXPPM_CONF", conf);
            try
            {
                var cs = new SqlConnectionStringBuilder(RXPPM.GetRXPDB("Server=127.0.0.1,1;database=galnotia"));
                Assert.Equal(new[] { "127.0.0.1,1", "galnotia", RXPPM.USER }, new[] { cs.DataSource, cs.InitialCatalog, cs.UserID });
                Assert.Equal("pw1", cs.Password);
                Assert.Equal("pool", new SqlConnectionStringBuilder(RXPPM.GetRXPDBP()).InitialCatalog);
                using (var con = new SqlConnection(cs.ConnectionString + ";Connect Timeout=2"))
                {
                    Assert.ThrowsAny<Exception>(() => con.Open());
                }
            }
            finally
            {
                Environment.SetEnvironmentVariable("RXPPM_CONF", null);
                File.Delete(conf);
            }
        }
    }
}

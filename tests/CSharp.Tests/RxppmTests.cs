using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    [Collection("RXPPM")]
    public class RxppmTests
    {
        [Fact]
        public void ProductKeyIsRefused()
        {
            using (var form = new FormProductKey())
            {
                form.Show();
                form.Controls.Find("txtKey", true)[0].Text = "ABCDE-12345-FGHIJ-67890";
                ((Button)form.Controls.Find("btnOK", true)[0]).PerformClick();
                Assert.False(form.IsValidPID());
                Assert.Equal("Invalid product key.", form.Controls.Find("lblStatus", true)[0].Text);
            }
        }

        [Fact]
        public void DatabaseLoginComesFromTheMachineSettingAndAnUnreachableLocationFailsToOpen()
        {
            var cs = new SqlConnectionStringBuilder(RXPPM.GetRXPDB("Server=localhost,1;database=galnotia"));
            Assert.Equal(new[] { "localhost,1", "galnotia", RXPPM.USER, TestDatabase.Password },
                new[] { cs.DataSource, cs.InitialCatalog, cs.UserID, cs.Password });
            Assert.Equal("pool", new SqlConnectionStringBuilder(RXPPM.GetRXPDBP()).InitialCatalog);
            using (var con = new SqlConnection(cs.ConnectionString + ";Connect Timeout=2"))
            {
                Assert.ThrowsAny<Exception>(() => con.Open());
            }
        }
    }
}

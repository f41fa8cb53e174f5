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
    }
}

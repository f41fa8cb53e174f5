using System.IO;
using Xunit;

namespace Tests
{
    // 002 (Interop.Device) driven as examples/DeviceExample drives it: the OCX made by its ProgId
    // (stubs/OCXDevice), its events heard through 002's event provider and sink helpers.
    public class DeviceTests
    {
        [Fact]
        public void SwipeGivesCardNameAndExpiry()
        {
            string output = Run("%B4111111111111111^DOE/JOHN^25121010000000000000?;4111111111111111=25121010000000000000?", 0);
            Assert.Contains("Card: 4111111111111111", output);
            Assert.Contains("Name: DOE/JOHN", output);
            Assert.Contains("Expiry: 2512", output);
        }

        private static string Run(string swipe, int exitCode)
        {
            string port = Path.GetTempFileName();
            File.WriteAllText(port, swipe + "\n");
            var output = new StringWriter();
            Assert.Equal(exitCode, DeviceExample.Program.Run(port, output));
            File.Delete(port);
            return output.ToString();
        }
    }
}

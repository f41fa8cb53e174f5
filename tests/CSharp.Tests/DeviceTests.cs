using System;
using System.IO;
using System.Runtime.InteropServices;
using Device;
using Xunit;

namespace Tests
{
    // 002 (Interop.Device) driven as examples/DeviceExample drives it: the OCX made by its ProgId
    // (stubs/OCXDevice), its events heard through 002's event provider and sink helpers.
    public class DeviceTests
    {
        [Fact]
        public void SwipeGivesCardNameAndExpiryThenPinEntryAndReceipt()
        {
            string output = Run("%B4111111111111111^DOE/JOHN^25121010000000000000?;4111111111111111=25121010000000000000?\n4321", "Thank you");
            Assert.Contains("Card: 4111111111111111", output);
            Assert.Contains("Name: DOE/JOHN", output);
            Assert.Contains("Expiry: 2512", output);
            Assert.Contains("PIN: 4321", output);
            Assert.Contains("Receipt written to ", output);
        }

        [Fact]
        public void RemovedHandlersAreNotCalled()
        {
            string port = Path.GetTempFileName();
            File.WriteAllText(port, "%B4111111111111111^DOE/JOHN^25121010000000000000?\n");
            var ocx = (_OCXDevice)DeviceExample.Program.CreateByProgId("Device.OCXDevice");
            var cei = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(__OCXDevice_Event), typeof(ComEventInterfaceAttribute));
            var events = (__OCXDevice_Event)Activator.CreateInstance(cei.EventProvider, ocx);
            int calls = 0;
            __OCXDevice_CardSwipeEventHandler onSwipe = () => calls++;
            __OCXDevice_ErrorEventHandler onError = () => calls++;
            events.CardSwipe += onSwipe;
            events.CardSwipe -= onSwipe;
            events.Error += onError;
            events.Error -= onError;
            ocx.Port = port;
            Assert.True(ocx.Initialize(true) && ocx.GetCardSwipe());
            Assert.False(ocx.GetCardSwipe());
            ocx.ShutdownApp();
            File.Delete(port);
            Assert.Equal(0, calls);
        }

        private static string Run(string swipe, string receipt)
        {
            string port = Path.GetTempFileName();
            File.WriteAllText(port, swipe + "\n");
            var output = new StringWriter();
            Assert.Equal(0, DeviceExample.Program.Run(port, new StringReader(receipt), output));
            string receiptFile = Path.ChangeExtension(port, ".receipt");
            Assert.Equal(receipt + "\n", File.ReadAllText(receiptFile));
            File.Delete(receiptFile);
            File.Delete(port);
            return output.ToString();
        }
    }
}

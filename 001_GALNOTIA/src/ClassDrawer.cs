/*
 * Wraps one POS for .NET cash drawer in static state shared by all callers. Initialize finds,
 * opens, claims and enables the device, and OpenDrawer and Dispose both act on that same instance,
 * so Initialize must run first.
 */
namespace GALNOTIA {
    using System;
    using System.Windows.Forms;
    using Microsoft.PointOfService;
    using System.Threading;

    internal static class ClassDrawer {

        static PosExplorer posExplorer;
        static DeviceInfo deviceInfo = null;
        private static string DRAWER_NAME = "CashDrawer";
        static CashDrawer myDrawer;

        public static void Initialize() {
            try {
                posExplorer = new PosExplorer();
                deviceInfo = posExplorer.GetDevice("CashDrawer", DRAWER_NAME);
                myDrawer = (CashDrawer)posExplorer.CreateInstance(deviceInfo);
                myDrawer.Open();
                // Waits up to 1000 ms for exclusive access; the device has to be claimed before it
                // can be enabled.
                myDrawer.Claim(1000);
                myDrawer.DeviceEnabled = true;
            } catch {

                MessageBox.Show("Cash drawer device is not available.", "Initialize Drawer", MessageBoxButtons.OK);
            }
        }

        public static void Dispose() {
            if (myDrawer != null) {
                // Close sits in its own finally block, so it still runs when disabling or
                // releasing throws; all errors here are ignored.
                try {
                    try {
                        myDrawer.DeviceEnabled = false;
                        myDrawer.Release();
                    } catch {
                    }
                } finally {
                    try {
                        myDrawer.Close();
                    } catch {
                    }
                }
            }
        }

        public static void OpenDrawer() {
            try {
                // If Initialize failed, myDrawer is null, and the exception this raises is shown
                // by the handler below.
                myDrawer.OpenDrawer();
                // Polls every 100 ms, for at most 20 s, until the device reports open, so the close
                // wait starts on an open drawer.
                int waited = 0;
                while (!myDrawer.DrawerOpened) {
                    if (waited >= 20000) {
                        // A drawer never reported open returns without waiting for it to close.
                        return;
                    }
                    Thread.Sleep(100);
                    waited += 100;
                }
                // After 20 s open, it beeps at 2000 Hz for 100 ms every 1000 ms until closed.
                myDrawer.WaitForDrawerClose(20000, 2000, 100, 1000);
            } catch (Exception ex) {
                MessageBox.Show(ex.Message, "Drawer Error", MessageBoxButtons.OK);
            }
        }
    }
}

namespace GALNOTIA {
    using System;
    using System.Windows.Forms;
    using Microsoft.PointOfService;

    /// <summary>
    /// The customer pole display (logical name "LineDisplay"): two lines of text.
    /// </summary>
    internal static class ClassDisplay {

        static PosExplorer posExplorer;
        static DeviceInfo deviceInfo = null;
        private static string DISPLAY_NAME = "LineDisplay";
        static LineDisplay myDisplay;

        public static void Initialize() {
            try {
                posExplorer = new PosExplorer();
                deviceInfo = posExplorer.GetDevice("LineDisplay", DISPLAY_NAME);
                myDisplay = (LineDisplay)posExplorer.CreateInstance(deviceInfo);
                myDisplay.Open();
                myDisplay.Claim(1000);
                myDisplay.DeviceEnabled = true;
            } catch {

                MessageBox.Show("Line display device is not available.", "Initialize Display", MessageBoxButtons.OK);
            }
        }

        public static void Dispose() {
            if (myDisplay != null) {
                try {
                    try {
                        myDisplay.DeviceEnabled = false;
                        myDisplay.Release();
                    } catch {
                    }
                } finally {
                    try {
                        myDisplay.Close();
                    } catch {
                    }
                }
            }
        }

        // Shows line1 on the top row and line2 on the bottom row.
        public static void PrintMessages(string line1, string line2) {
            try {
                myDisplay.ClearText();
                myDisplay.DisplayTextAt(0, 0, line1);
                myDisplay.DisplayTextAt(1, 0, line2);
            } catch (Exception ex) {
                MessageBox.Show(ex.Message, "Display Error", MessageBoxButtons.OK);
            }
        }
    }
}

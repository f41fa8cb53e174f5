using System;
using System.Windows.Forms;

namespace VELMERIX
{
    public static class Program
    {
        /// <summary>
        /// The station database location: one setting with the POS's (line 1 of CXP-SERVER.dat).
        /// </summary>
        public static string DB_LOCATION
        {
            get { return GALNOTIA.Program.DB_LOCATION; }
            set { GALNOTIA.Program.DB_LOCATION = value; }
        }

        /// <summary>
        /// The main entry point of the back office (VELMERIX.exe calls it).
        /// </summary>
        [STAThread]
        public static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);

            // The menu window is the first window, and the application exits when it closes.
            Application.Run(new FormStart());
        }
    }
}

/*
 * Starts the application: enables visual styles and default text rendering, then runs the message
 * loop with FormSignOff as the main form until it closes.
 */
using System;
using System.Windows.Forms;
using System.Security.Principal;

namespace GALNOTIA
{
    static class Program
    {
        public static string DB_LOCATION;

        public static string NAME = "MIVITIA";
        public static string VERSION = "1.1.0.0";
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);

            Application.Run(new FormSignOff());
        }
    }
}

using System;
using System.Windows.Forms;

namespace MiviTia_Installer
{
    static class Program
    {
        /// <summary>
        /// The setup wizard's start: runs FormInstaller.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new FormInstaller());
        }
    }
}

using System;

namespace VELMERIX.Start
{
    // The back office's exe: its classes live in GALNOTIA.exe with the POS's, so this only starts them.
    static class Start
    {
        [STAThread]
        static void Main()
        {
            VELMERIX.Program.Main();
        }
    }
}

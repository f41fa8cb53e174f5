// Stand-in for Windows' System Information (msinfo32.exe), which 001's Environment > About > SysInfo
// starts: one window that lists this machine's facts as read at its start, closed with its window or
// its Close button.
using System;
using System.Windows.Forms;

namespace MsInfo32
{
    public static class Program
    {
        [STAThread]
        public static void Main()
        {
            var list = new ListView { Dock = DockStyle.Fill, View = View.Details, FullRowSelect = true };
            list.Columns.Add("Item", 160);
            list.Columns.Add("Value", 420);
            string[,] facts =
            {
                { "OS Name", Environment.OSVersion.Platform.ToString() },
                { "Version", Environment.OSVersion.VersionString },
                { "System Name", Environment.MachineName },
                { "Processors", Environment.ProcessorCount.ToString() },
                { "64-bit Operating System", Environment.Is64BitOperatingSystem ? "Yes" : "No" },
                { "User Name", Environment.UserName },
                { "Runtime Version", Environment.Version.ToString() },
                { "Time Zone", TimeZoneInfo.Local.StandardName },
            };
            for (int i = 0; i < facts.GetLength(0); i++)
            {
                list.Items.Add(new ListViewItem(new[] { facts[i, 0], facts[i, 1] }));
            }
            var form = new Form { Text = "System Information", Width = 620, Height = 300 };
            // a Close button (and Esc), as no title bar is there without a window manager
            var close = new Button { Text = "Close", Dock = DockStyle.Bottom };
            close.Click += (sender, e) => form.Close();
            form.CancelButton = close;
            form.Controls.Add(list);
            form.Controls.Add(close);
            Application.Run(form);
        }
    }
}

// Stand-in for POS for .NET (Microsoft.PointOfService): the journal file that the stand-in devices
// write to in place of paper, a drawer and a display.
namespace Microsoft.PointOfService
{
    using System;
    using System.IO;

    internal static class Journal
    {
        /// <summary>
        /// The file named by the environment variable POS_JOURNAL, else pos-journal.txt in the
        /// current folder (the data folder the programs start from).
        /// </summary>
        internal static string Path
        {
            get { return Environment.GetEnvironmentVariable("POS_JOURNAL") ?? "pos-journal.txt"; }
        }

        internal static void Write(string text)
        {
            lock (typeof(Journal))
            {
                File.AppendAllText(Path, text);
            }
        }
    }
}

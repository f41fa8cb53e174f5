// Stand-in for POS for .NET (Microsoft.PointOfService): a two-line customer display that writes
// what it shows to the journal.
namespace Microsoft.PointOfService
{
    public class LineDisplay : PosCommon
    {
        internal LineDisplay(string logicalName) : base(logicalName) { }

        public void ClearText()
        {
            CheckEnabled();
        }

        /// <summary>Shows data on row 0 or 1 from column on; the journal gets the row as shown.</summary>
        public void DisplayTextAt(int row, int column, string data)
        {
            CheckEnabled();
            if (row < 0 || row > 1 || column < 0)
                throw new PosControlException("Row or column is out of the display.");
            Journal.Write("[" + LogicalName + " line " + (row + 1) + "] " + new string(' ', column) + data + "\n");
        }
    }
}

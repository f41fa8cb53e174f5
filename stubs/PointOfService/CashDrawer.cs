// Stand-in for POS for .NET (Microsoft.PointOfService): a cash drawer that records in the journal
// when it is opened and closed.
namespace Microsoft.PointOfService
{
    public class CashDrawer : PosCommon
    {
        internal CashDrawer(string logicalName) : base(logicalName) { }

        public bool DrawerOpened { get; private set; }

        public void OpenDrawer()
        {
            CheckEnabled();
            DrawerOpened = true;
            Journal.Write("[" + LogicalName + " opened]\n");
        }

        /// <summary>
        /// Nobody stands at this drawer to push it shut, so it is closed at once; a real drawer
        /// beeps (beepFrequency Hz) while it stays open past beepTimeout ms.
        /// </summary>
        public void WaitForDrawerClose(int beepTimeout, int beepFrequency, int beepDuration, int beepDelay)
        {
            CheckEnabled();
            if (DrawerOpened)
            {
                DrawerOpened = false;
                Journal.Write("[" + LogicalName + " closed]\n");
            }
        }
    }
}

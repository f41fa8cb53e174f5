using System.Collections;
using Microsoft.VisualBasic;

namespace GALNOTIA
{
    public class ListViewItemComparer : IComparer
    {
        private int col;
        public ListViewItemComparer()
        {
            col = 0;
        }
        public ListViewItemComparer(int column)
        {
            col = column;
        }
        public int Compare(object x, object y)
        {
            if (Information.IsNumeric(((System.Windows.Forms.ListViewItem)x).SubItems[col].Text) == true && Information.IsNumeric(((System.Windows.Forms.ListViewItem)y).SubItems[col].Text) == true)
                return decimal.Compare(decimal.Parse(((System.Windows.Forms.ListViewItem)x).SubItems[col].Text), decimal.Parse(((System.Windows.Forms.ListViewItem)y).SubItems[col].Text));
            else            
                return string.Compare(((System.Windows.Forms.ListViewItem)x).SubItems[col].Text, ((System.Windows.Forms.ListViewItem)y).SubItems[col].Text);
        }
    }
}

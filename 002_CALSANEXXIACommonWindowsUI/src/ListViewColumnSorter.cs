using System;
using System.Collections;
using System.Windows.Forms;

namespace CALSANEX.XIA.Common.Windows.UI
{
    /// <summary>
    /// Orders the rows of a ListView by the text of one column; a second click on the same column
    /// reverses the order.
    /// </summary>
    public class ListViewColumnSorter : IComparer
    {
        private int SortColumn = 0;
        private SortOrder Order = SortOrder.None;

        public void Sort(ListView List, int Column)
        {
            if (Column == SortColumn && Order == SortOrder.Ascending)
            {
                Order = SortOrder.Descending;
            }
            else
            {
                Order = SortOrder.Ascending;
            }
            SortColumn = Column;
            List.Sort();
        }

        public int Compare(object x, object y)
        {
            if (Order == SortOrder.None)
            {
                return 0;
            }
            int result = string.Compare(ColumnText((ListViewItem)x), ColumnText((ListViewItem)y), StringComparison.CurrentCultureIgnoreCase);
            return Order == SortOrder.Descending ? -result : result;
        }

        private string ColumnText(ListViewItem Item)
        {
            return SortColumn < Item.SubItems.Count ? Item.SubItems[SortColumn].Text : "";
        }
    }
}

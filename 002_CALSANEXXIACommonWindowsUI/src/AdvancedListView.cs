/*
 * A details-view, full-row-select list that sends each column-header click to one sorter, which is
 * also installed as the list's item comparer.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace CALSANEX.XIA.Common.Windows.UI
{
	[ToolboxBitmap(typeof(ListView))]
	public class AdvancedListView : ListView
	{
		#region Private Properties

		#region ColumnSorter
		private ListViewColumnSorter ColumnSorter = new ListViewColumnSorter();
		#endregion
		
		#endregion
		
		#region Constructors
		public AdvancedListView()
		{
			View = View.Details;
			FullRowSelect = true;
			ListViewItemSorter = ColumnSorter;
			ColumnClick += new ColumnClickEventHandler(AdvancedListView_ColumnClick);
		}
		#endregion

		#region Events

		#region AdvancedListView_ColumnClick
		private void AdvancedListView_ColumnClick(object sender, ColumnClickEventArgs e)
		{
			// Passes this view and the clicked column index to the same sorter object that was set
			// as ListViewItemSorter.
			ColumnSorter.Sort(this, e.Column);
		}
		#endregion

		#endregion
	}
}

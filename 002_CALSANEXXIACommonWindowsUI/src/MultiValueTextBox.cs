/*
 * A vertically scrolling multiline text box that reads and writes a list of strings, one per line,
 * and also accepts semicolons as separators; Ctrl+A selects all of its text.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace CALSANEX.XIA.Common.Windows.UI
{
	[ToolboxBitmap(typeof(TextBox))]
	public class MultiValueTextBox : TextBox
	{
		#region Constructors
		public MultiValueTextBox()
		{
			Multiline = true;
			AcceptsReturn = true;
			ScrollBars = ScrollBars.Vertical;
		}
		#endregion

		#region Properties

		#region HasValues
		public bool HasValues
		{
			get
			{
				return Values.Count > 0;
			}
		}
		#endregion

		#region Values
		public List<String> Values
		{
			get
			{
				List<String> _items = new List<string>();

				// Reading Values rewrites Text itself by turning each semicolon into a line break,
				// so calling HasValues changes the displayed text too.
				Text = Text.Replace(";", Environment.NewLine);
				foreach( String _item in Text.Split(new String[]{Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries) )
				{
					// Entries are trimmed and kept once, in first-seen order, and compared
					// case-sensitively; for example, "a; b", a newline and then "a" gives ["a",
					// "b"].
					if( !_items.Contains(_item.Trim()) )
					{
						_items.Add(_item.Trim());
					}
				}

				return _items;
			}
			set
			{
				Clear();

				foreach( String _item in value )
				{
					AppendText(_item.Trim() + Environment.NewLine);
				}

				// Moves the caret to the end, after the last appended line break.
				SelectionStart = TextLength;
			}
		}
		#endregion
		
		#endregion
		
		#region Events
		
		#region OnKeyDown

		protected override void OnKeyDown(KeyEventArgs e)
		{
			if( e.Control && e.KeyCode == Keys.A )
			{
				SelectionStart = 0;
				SelectionLength = TextLength;
				// The key is marked handled and the base handler is skipped.
				e.Handled = true;
			}
			else
			{
				base.OnKeyDown(e);
			}
		}
		
		#endregion
		
		#endregion
	}
}

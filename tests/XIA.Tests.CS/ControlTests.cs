using System;
using System.Linq;
using System.Windows.Forms;
using CALSANEX.XIA.Common.Windows.UI;
using Xunit;

namespace XIA.Tests.CS
{
    public class ControlTests
    {
        [Fact]
        public void IPAddressFieldRendersAndRefusesBadOctet()
        {
            var field = new IPAddressField();
            field.RenderAddress("192.168.10.20");
            Assert.True(field.IsValid);
            Assert.Equal("192.168.10.20", field.Address);
            Assert.Throws<FormatException>(() => field.RenderAddress("300.1.1.1"));
            Assert.Equal("192.168.10.20", field.Address);
            field.Controls.Find("txtFirstOctet", true).Single().Text = "1a2";
            Assert.False(field.IsValid);
        }

        [Fact]
        public void IPAddressRangeNeedsEndAfterStart()
        {
            var range = new IPAddressRange();
            range.RenderAddressRange("10.0.1.5", "10.0.2.1");
            Assert.True(range.IsValid);
            range.RenderAddressRange("10.0.2.1", "10.0.1.5");
            Assert.False(range.IsValid);
            range.RenderAddressRange("10.0.1.5", "10.0.1.5");
            Assert.False(range.IsValid);
        }

        [Fact]
        public void MultiValueTextBoxSplitsAndRemovesDuplicates()
        {
            var box = new MultiValueTextBox();
            box.Text = "alpha;beta" + Environment.NewLine + " alpha" + Environment.NewLine + Environment.NewLine + "gamma";
            Assert.Equal(new[] { "alpha", "beta", "gamma" }, box.Values.ToArray());
            Assert.True(box.HasValues);
        }

        private class KeyedNumericTextBox : NumericTextBox
        {
            public bool Type(Keys key, char c)
            {
                OnKeyDown(new KeyEventArgs(key));
                var press = new KeyPressEventArgs(c);
                OnKeyPress(press);
                return !press.Handled;
            }
        }

        [Fact]
        public void NumericTextBoxKeepsOnlyDigits()
        {
            var box = new KeyedNumericTextBox();
            Assert.True(box.Type(Keys.D7, '7'));
            Assert.True(box.Type(Keys.NumPad3, '3'));
            Assert.False(box.Type(Keys.A, 'a'));
            Assert.False(box.Type(Keys.OemPeriod, '.'));
            Assert.False(box.Type(Keys.D5 | Keys.Shift, '%'));
            int raised = 0;
            box.KeyDown += (s, e) => raised++;
            box.KeyPress += (s, e) => raised++;
            box.Type(Keys.D1, '1');
            Assert.Equal(2, raised);
            box.Text = "12x";
            Assert.Equal(0, box.Value);
            box.Text = "3000000000";
            Assert.Equal(3000000000L, box.LongValue);
        }

        private class ClickableListView : AdvancedListView
        {
            public void ClickColumn(int column) { OnColumnClick(new ColumnClickEventArgs(column)); }
        }

        [Fact]
        public void AdvancedListViewSortsByClickedColumn()
        {
            var list = new ClickableListView();
            Assert.NotEqual(IntPtr.Zero, list.Handle); // a list on screen: Mono sorts only then
            list.Columns.Add("Name"); list.Columns.Add("Kind");
            list.Items.Add(new ListViewItem(new[] { "b", "2" }));
            list.Items.Add(new ListViewItem(new[] { "a", "3" }));
            list.Items.Add(new ListViewItem(new[] { "c", "1" }));
            Func<string> names = () => string.Concat(list.Items.Cast<ListViewItem>().Select(i => i.Text));
            list.ClickColumn(1);
            Assert.Equal("cba", names());
            list.ClickColumn(1);
            Assert.Equal("abc", names());
            list.ClickColumn(0);
            Assert.Equal("abc", names());
        }

        private class ClickableActionPoint : ActionPoint
        {
            public void ClickLink() { InvokeOnClick(Controls.OfType<LinkLabel>().Single(), EventArgs.Empty); }
        }

        [Fact]
        public void ActionPointRaisesItsClick()
        {
            var point = new ClickableActionPoint();
            point.ImageType = ActionPointImageType.Copy;
            int clicks = 0;
            point.Click += (s, e) => clicks++;
            point.ClickLink();
            Assert.Equal(1, clicks);
            point.Enabled = false;
            Assert.Equal(ActionPointImageType.Copy, point.ImageType);
        }
    }
}

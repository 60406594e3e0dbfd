/*
 * A TextBox that admits only digit keys, Backspace and Delete, and pastes whose clipboard text
 * parses as an int. OnKeyDown classifies each key and stores the verdict, OnKeyPress cancels the
 * character when the verdict is false, and WndProc drops unfit paste messages. Value and LongValue
 * read the text back as numbers, giving 0 for text that does not parse.
 */
using System;
using System.Drawing;
using System.Windows;
using System.Windows.Forms;


namespace CALSANEX.XIA.Common.Windows.UI
{
    [ToolboxBitmap(typeof(MaskedTextBox))]
    public class NumericTextBox : TextBox
    {
        /// <summary>
        /// Set in OnKeyDown and read in OnKeyPress, which runs after KeyDown for the same key.
        /// </summary>
        private bool ValidKeyPress = false;

        /// <summary>
        /// TryParse leaves i at 0 when it fails, so empty text, or text too long for an int, reads
        /// as 0.
        /// </summary>
        public int Value
        {
            get
            {
                int i;
                int.TryParse(this.Text, out i);
                return i;
            }
            set
            {
                this.Text = value.ToString();
            }
        }

        /// <summary>
        /// Same rule as Value, but text beyond the int range still reads correctly here.
        /// </summary>
        public long LongValue
        {
            get
            {
                long i;
                long.TryParse(this.Text, out i);
                return i;
            }
            set 
            { 
                this.Text = value.ToString();
            }
        }

        protected override void OnKeyPress(System.Windows.Forms.KeyPressEventArgs e)
        {
            //if the keypress is not valid then cancel it
            if (!ValidKeyPress)
            {
                e.Handled = true;
            }
            base.OnKeyPress(e);
        }

        protected override void OnKeyDown(System.Windows.Forms.KeyEventArgs e)
        {
            ValidKeyPress = ValidateKeyPress(e);
            base.OnKeyDown(e);
        }

        private bool ValidateKeyPress(System.Windows.Forms.KeyEventArgs e)
        {
            // Ctrl+V passes the key check so that the paste message reaches WndProc, which makes
            // the decision.
            if (e.Modifiers == Keys.Control && e.KeyCode == Keys.V)
            {
                return true;
            }

            if (e.KeyCode == System.Windows.Forms.Keys.Back || e.KeyCode == System.Windows.Forms.Keys.Delete)
            {
                return true;
            }

            //allow only 0-9's; with Shift the top-row keys type symbols
            if (!e.Shift && e.KeyCode >= System.Windows.Forms.Keys.D0 && e.KeyCode <= System.Windows.Forms.Keys.D9)
            {
                return true;
            }

            if (e.KeyCode >= System.Windows.Forms.Keys.NumPad0 && e.KeyCode <= System.Windows.Forms.Keys.NumPad9)
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// WM_PASTE is dropped unless the clipboard text parses as an int, and an exception from
        /// reading the clipboard drops it too. A signed value such as -5 parses, so it is pasted.
        /// </summary>
        protected override void WndProc(ref Message m)
        {
            const int WM_PASTE = 0x302;
            bool isInteger = false;
            if (m.Msg == WM_PASTE)
            {
                try
                {
                    int test = 0;
                    isInteger = int.TryParse(Clipboard.GetText(), out test);
                   

                    if (!isInteger) //testing whether it's an integer 
                    {
                        return;
                    }
                }
                catch (Exception)
                {
                    return;
                }
                
            }
            base.WndProc(ref m);
        }

    }
}

/*
 * Files: IPAddressField.cs
 * Description: User interface component for displaying an IP Address using a series of text boxes.
 * Created On: 20th March 2006
 */

using System;
using System.Windows.Forms;
using System.Net;

namespace CALSANEX.XIA.Common.Windows.UI
{
    public partial class IPAddressField : UserControl
    {
        private bool _AllowSubnetMasks = false;
        private bool ValidKeyPress = false;

        public IPAddressField()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Retrieves / Sets whether the IP address is allowed to be a subnet mask address or not
        /// </summary>
        public bool AllowSubnetMasks
        {
            get { return _AllowSubnetMasks; }
            set { _AllowSubnetMasks = value; }
        }


        /// <summary>
        /// Octets above this are clamped while typing: 255 only when subnet masks are allowed,
        /// otherwise 254.
        /// </summary>
        public int MaxOctet
        {
            get
            {
                if (AllowSubnetMasks == true)
                {
                    return 255;
                }
                else
                {
                    return 254;
                }
            }
        }

        public int MinOctet
        {
            get
            {
                return 0;
            }
        }


        public void RenderAddress(IPAddress Address)
        {
            this.RenderAddress(Address.ToString());
        }

        /// <summary>
        /// Parse throws on unparsable text, and an IPv6 address throws FormatException, before any
        /// octet box is touched, so a bad address leaves the fields unchanged.
        /// </summary>
        public void RenderAddress(string Address)
        {
            //make sure address is valid
            IPAddress validAddress = IPAddress.Parse(Address);
            if (validAddress.AddressFamily != System.Net.Sockets.AddressFamily.InterNetwork)
            {
                throw new FormatException(Address + " is not an IPv4 address");
            }

            //split the parsed address using ".", so a short form such as "10.1" fills all four boxes
            string[] address = validAddress.ToString().Split('.');

            //configure the label.text's
            this.txtFirstOctet.Text = address[0];
            this.txtSecondOctet.Text = address[1];
            this.txtThirdOctet.Text = address[2];
            this.txtFourthOctet.Text = address[3];
        }

        /// <summary>
        /// Retrieves whether or not the IP Address is valid.
        /// </summary>
        public bool IsValid
        {
            get
            {
                IPAddress parsedAddress;
                string address = "{0}.{1}.{2}.{3}";
                address = string.Format(address, this.txtFirstOctet.Text, this.txtSecondOctet.Text, this.txtThirdOctet.Text, this.txtFourthOctet.Text);
                // An empty box produces text like "10..1.2", which fails to parse, so the address
                // counts as invalid until every box is filled.
                return IPAddress.TryParse(address, out parsedAddress);
            }
        }

        /// <summary>
        /// Retrieves the address as a string.
        /// This must be validate with a call to IsValid prior to accessing this valid.
        /// </summary>
        public string Address
        {
            get 
            {
                string address = "{0}.{1}.{2}.{3}";
                address = string.Format(address, this.txtFirstOctet.Text, this.txtSecondOctet.Text, this.txtThirdOctet.Text, this.txtFourthOctet.Text);
                // Throws FormatException when the octets do not form an address, so callers check
                // IsValid first.
                IPAddress.Parse(address);  //validates the string is valid
                return address;
            }
        }

        /// <summary>
        /// Retrieves the address as an IPAddress object
        /// </summary>
        public IPAddress IPAddress
        {
            get
            {
                return IPAddress.Parse(this.Address);
            }
        }
        #region " KeyDown, KeyPress, TextChanged Handlers "
        private void Field_KeyDown(object sender, KeyEventArgs e)
        {
            TextBox TargetField = (TextBox) sender;
            // The decision is stored for Field_KeyPress, which runs after KeyDown for the same
            // key.
            this.ValidKeyPress = this.ValidateKeyPress(e);

            //check for backspaces
            //move back a text box
            if (e.KeyCode == Keys.Back && TargetField.SelectionStart == 0)
            {
                this.MoveToPreviousField(TargetField);
            }
        }

        private bool ValidateKeyPress(System.Windows.Forms.KeyEventArgs e)
        {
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

        private void Field_KeyPress(object sender, KeyPressEventArgs e)
        {
            TextBox TargetField = (TextBox) sender;

            //if the keypress is not valid then cancel it
            if (!this.ValidKeyPress)
            {
                e.Handled = true;
            }

            //if the target field is filled and "." is pressed - move to the next control
            if (e.KeyChar == '.' && TargetField.SelectionLength == 0 && TargetField.Text.Length != 0)
            {
                if (TargetField.Text == "")
                {
                    TargetField.Text = this.MinOctet.ToString();
                }
                this.MoveToNextField(TargetField);
            }
        }

        private void Field_TextChanged(object sender, EventArgs e)
        {
            TextBox TargetField = (TextBox) sender;
            
            // Three digits complete an octet. A value over MaxOctet, for example 300 with masks
            // off, becomes 254, and an octet within range advances focus. Three characters that
            // are no number (pasted text) stay as they are, and IsValid refuses them.
            int octet;
            if (TargetField.Text.Length == 3 && int.TryParse(TargetField.Text, out octet))
            {
                if (octet > this.MaxOctet)
                {
                    // Setting Text re-enters this handler with a three-digit value in range, which
                    // moves focus forward. The Focus call below brings focus back to this box, and
                    // Changed is raised twice.
                    TargetField.Text = this.MaxOctet.ToString();
                    TargetField.Focus();
                    TargetField.SelectionStart = 0;

                    MessageBox.Show(string.Format(Resources.IPAddressField.InvalidOctet, octet, this.MinOctet, this.MaxOctet), "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                else
                {
                    this.MoveToNextField(TargetField);
                }
            }

            this.OnChanged();
        }
        #endregion

        private void MoveToNextField(TextBox CurrentField)
        {
            // The fourth box has no next box, so focus stays on it.
            TextBox NextField = this.txtFourthOctet; // last textbox is default

            if (CurrentField == this.txtFirstOctet)
            {
                NextField = this.txtSecondOctet;
            }

            if (CurrentField == this.txtSecondOctet)
            {
                NextField = this.txtThirdOctet;
            }

            if (CurrentField == this.txtThirdOctet)
            {
                NextField = this.txtFourthOctet;
            }

            NextField.Focus();
            NextField.SelectionStart = 0;
            // The whole text is selected so that the next digit typed replaces the octet instead
            // of appending to it.
            NextField.SelectionLength = NextField.Text.Length;
        }

        protected virtual void OnChanged()
        {
            if (this.Changed != null)
            {
                // Raised after every text change in any octet box, with null EventArgs.
                // IPAddressRange relies on it to refresh its error icon.
                this.Changed(this, null);
            }
        }

        public event EventHandler Changed;

        private void MoveToPreviousField(TextBox CurrentField)
        {
            // The first box has no previous box, so focus stays on it.
            TextBox PreviousField = this.txtFirstOctet; // first textbox is default

            if (CurrentField == this.txtFourthOctet)
            {
                PreviousField = this.txtThirdOctet;
            }

            if (CurrentField == this.txtThirdOctet)
            {
                PreviousField = this.txtSecondOctet;
            }

            if (CurrentField == this.txtSecondOctet)
            {
                PreviousField = this.txtFirstOctet;
            }

            PreviousField.Focus();
            PreviousField.SelectionStart = 0;
            PreviousField.SelectionLength = PreviousField.Text.Length;
        }
    }
}

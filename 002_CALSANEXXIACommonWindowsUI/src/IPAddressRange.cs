/*
 * Files: IPAddressRange.cs
 * Description: User interface component that presents an IP address range using two IP Address Field items. The component validates the values entered.
 * Created On: 25th May 2006
 */

using System;
using System.Windows.Forms;
using System.Net;


namespace CALSANEX.XIA.Common.Windows.UI
{
    public partial class IPAddressRange : UserControl
    {
        /// <summary>
        /// Backs only the getter; the setter also pushes the value into both child fields.
        /// </summary>
        private bool _AllowSubnetMasks = false;

        public IPAddressRange()
        {
            InitializeComponent();
        }


        /// <summary>
        /// Setting this changes each child field's MaxOctet, 255 when true and 254 when false, so
        /// an octet typed above that limit is clamped.
        /// </summary>
        public bool AllowSubnetMasks
        {
            get { return _AllowSubnetMasks; }
            set 
            {
                this.StartAddressField.AllowSubnetMasks = value;
                this.EndAddressField.AllowSubnetMasks = value;
                _AllowSubnetMasks = value;
            }
        }

        /// <summary>
        /// These getters go through IPAddressField.Address, which calls IPAddress.Parse, so they
        /// throw while a field holds an unparsable address; check IsValid first.
        /// </summary>
        public IPAddress StartIPAddress
        {
            get { return this.StartAddressField.IPAddress; }
        }

        public IPAddress EndIPAddress
        {
            get { return this.EndAddressField.IPAddress; }
        }

        public string StartAddress
        {
            get { return this.StartAddressField.Address; }
        }

        public string EndAddress
        {
            get { return this.EndAddressField.Address; }
        }

        /// <summary>
        /// Start is rendered before End, so if End throws, the start field has already changed.
        /// </summary>
        public void RenderAddressRange(IPAddress Start, IPAddress End)
        {
            this.StartAddressField.RenderAddress(Start);
            this.EndAddressField.RenderAddress(End);
        }

        public void RenderAddressRange(string Start, string End)
        {
            this.StartAddressField.RenderAddress(Start);
            this.EndAddressField.RenderAddress(End);
        }

        /// <summary>
        /// Wired to the Changed event of both fields, so each edit to either field re-evaluates the
        /// range and shows or hides the error image.
        /// </summary>
        private void Address_Changed(object sender, EventArgs e)
        {
            this.AddressErrorImage.Visible = !this.IsValid;  
        }

        public bool IsValid
        {
            get
            {
                if (this.StartAddressField.IsValid == false)
                {
                    return false;
                }

                if (this.EndAddressField.IsValid == false)
                {
                    return false;
                }

                //check to make sure that end is greater than start
                if (this.EndAddressField.IPAddress.GetAddressBytes()[0] > this.StartAddressField.IPAddress.GetAddressBytes()[0])
                {
                    return true;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[0] < this.StartAddressField.IPAddress.GetAddressBytes()[0])
                {
                    return false;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[1] > this.StartAddressField.IPAddress.GetAddressBytes()[1])
                {
                    return true;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[1] < this.StartAddressField.IPAddress.GetAddressBytes()[1])
                {
                    return false;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[2] > this.StartAddressField.IPAddress.GetAddressBytes()[2])
                {
                    return true;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[2] < this.StartAddressField.IPAddress.GetAddressBytes()[2])
                {
                    return false;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[3] > this.StartAddressField.IPAddress.GetAddressBytes()[3])
                {
                    return true;
                }
                else if (this.EndAddressField.IPAddress.GetAddressBytes()[3] < this.StartAddressField.IPAddress.GetAddressBytes()[3])
                {
                    return false;
                }
                else
                {
                    return false;
                }
            }
        }
    }
}

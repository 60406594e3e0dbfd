/* 
 * Files: ActionPoint.cs
 * 
 * Description: Actionpoint is presented as a slimline hyperlink with a minimal icon next to it.
 *      The intention is that the actionpoint will provide an equivelent clickable affordance. 
 *      The size and composition of the actionpoint is that it can replace a command button.
 * 
 * Created On: 21st March 2006
 */

using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace CALSANEX.XIA.Common.Windows.UI
{
    [
    DefaultEvent("Click")
    ]
    public partial class ActionPoint : UserControl
    {
        private string _Text = Resources.ActionPoint.DefaultText;
        private ActionPointImageType _ImageType;
        /// <summary>
        /// Every Click subscription is stored here instead of on the base Control.Click, so only
        /// clicks on the icon or the link reach handlers.
        /// </summary>
        private event EventHandler ClickArbitrator;

        /// <summary>
        /// Retrieves / Sets the image that is bound to the control
        /// </summary>
        public ActionPointImageType ImageType
        {
            get { return _ImageType; }
            // The image is re-rendered immediately, so the greyscale state matches Enabled at the
            // moment the type is set.
            set 
            {
                this._ImageType = value;
                this.RenderImage();   
            }
        }

        public ActionPoint() : base()
        {
            InitializeComponent();
            this.SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, true);
        }

        /// <summary>
        /// Retrieves / Sets the text that is associated with th actionpoint.
        /// </summary>
        [
        Browsable(true),
        DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)
        ]
        public override string Text
        {
            get
            {
                return _Text;
            }
            // The value is kept in _Text and copied to the link, so the designer-serialized Text
            // is what the link shows.
            set
            {
                this._Text = value;
                this.ActionPointLink.Text = value;
            }
        }

        private void ActionPointImage_Click(object sender, EventArgs e)
        {
            this.OnClick();
        }

        private void ActionPointLink_Click(object sender, EventArgs e)
        {
            this.OnClick();
        }

        /// <summary>
        /// Fires whenever the actionpoint is clicked.
        /// 
        /// Ensures that a handler is added prior to the event being fired. 
        /// If no event handler can be found then a warning is presented to the user.
        /// </summary>
        private void OnClick()
        {
            //show an error if the hanlder has not been provided
            if (ClickArbitrator == null)
            {
                // With no handler attached, a click shows a warning to the user instead of doing
                // nothing.
                MessageBox.Show(Resources.ActionPoint.ClickEventHandlerNotSet, Resources.ActionPoint.HandlerError, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            //call the event handler
            this.ClickArbitrator(this, null);
        }

        /// <summary>
        /// Event that fires when the anchor or text items are clicked 
        /// </summary>
        public new event EventHandler Click
        {
            // This hides Control.Click, so handlers attached through a Control reference do not
            // see these clicks.
            add { this.ClickArbitrator += value; }
            remove { this.ClickArbitrator -= value; }
        }

        /// <summary>
        /// Any time that the enabled property changes the associated image must be reconfigured
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void ActionPoint_EnabledChanged(object sender, EventArgs e)
        {
            this.RenderImage();
        }

        /// <summary>
        /// Reconfigures the image so that the correct assumption is provided wrt to enabled / disabled state.
        /// </summary>
        private void RenderImage()
        {
            // The enum member name is used as the ImageList key, so ImageType names must match the
            // keys set in the designer ("Help", "Arrow", "Collapse", "Expand", "Copy").
            Image img = (Image)this.ActionPointImages.Images[this.ImageType.ToString()].Clone();
            if (this.Enabled == false)
            {
                Image colour = img;
                img = CALSANEX.XIA.Support.ImageSupport.ConvertToGreyScale(colour);
                colour.Dispose();
            }
            // The image shown before is this control's own copy, so it is released here.
            Image previous = this.ActionPointImage.Image;
            this.ActionPointImage.Image = img;
            if (previous != null)
            {
                previous.Dispose();
            }
        }


    }
}

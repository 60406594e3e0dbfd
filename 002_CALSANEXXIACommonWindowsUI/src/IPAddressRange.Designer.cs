namespace CALSANEX.XIA.Common.Windows.UI
{
    partial class IPAddressRange
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;


        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(IPAddressRange));
            this.AddressErrorImage = new System.Windows.Forms.PictureBox();
            this.EndAddressField = new CALSANEX.XIA.Common.Windows.UI.IPAddressField();
            this.StartAddressField = new CALSANEX.XIA.Common.Windows.UI.IPAddressField();
            this.ToolTip = new System.Windows.Forms.ToolTip(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.AddressErrorImage)).BeginInit();
            this.SuspendLayout();
            // 
            // AddressErrorImage
            // 
            this.AddressErrorImage.Image = ((System.Drawing.Image)(resources.GetObject("AddressErrorImage.Image")));
            this.AddressErrorImage.Location = new System.Drawing.Point(127, 4);
            this.AddressErrorImage.Name = "AddressErrorImage";
            this.AddressErrorImage.Size = new System.Drawing.Size(16, 16);
            this.AddressErrorImage.TabIndex = 3;
            this.AddressErrorImage.TabStop = false;
            this.ToolTip.SetToolTip(this.AddressErrorImage, "Please enter a valid IP address range.");
            this.AddressErrorImage.Visible = false;
            // 
            // EndAddressField
            // 
            this.EndAddressField.AllowSubnetMasks = false;
            this.EndAddressField.BackColor = System.Drawing.Color.White;
            this.EndAddressField.ForeColor = System.Drawing.Color.Black;
            this.EndAddressField.Location = new System.Drawing.Point(0, 28);
            this.EndAddressField.MaximumSize = new System.Drawing.Size(125, 21);
            this.EndAddressField.MinimumSize = new System.Drawing.Size(125, 21);
            this.EndAddressField.Name = "EndAddressField";
            this.EndAddressField.Size = new System.Drawing.Size(125, 21);
            this.EndAddressField.TabIndex = 2;
            this.EndAddressField.Changed += new System.EventHandler(this.Address_Changed);
            // 
            // StartAddressField
            // 
            this.StartAddressField.AllowSubnetMasks = false;
            this.StartAddressField.BackColor = System.Drawing.Color.White;
            this.StartAddressField.ForeColor = System.Drawing.Color.Black;
            this.StartAddressField.Location = new System.Drawing.Point(0, 1);
            this.StartAddressField.MaximumSize = new System.Drawing.Size(125, 21);
            this.StartAddressField.MinimumSize = new System.Drawing.Size(125, 21);
            this.StartAddressField.Name = "StartAddressField";
            this.StartAddressField.Size = new System.Drawing.Size(125, 21);
            this.StartAddressField.TabIndex = 0;
            this.StartAddressField.Changed += new System.EventHandler(this.Address_Changed);
            // 
            // ToolTip
            // 
            this.ToolTip.IsBalloon = true;
            this.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Error;
            this.ToolTip.ToolTipTitle = "Validation Error";
            // 
            // IPAddressRange
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.AddressErrorImage);
            this.Controls.Add(this.EndAddressField);
            this.Controls.Add(this.StartAddressField);
            this.MaximumSize = new System.Drawing.Size(145, 50);
            this.MinimumSize = new System.Drawing.Size(145, 50);
            this.Name = "IPAddressRange";
            this.Size = new System.Drawing.Size(145, 50);
            ((System.ComponentModel.ISupportInitialize)(this.AddressErrorImage)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private IPAddressField StartAddressField;
        private IPAddressField EndAddressField;
        private System.Windows.Forms.PictureBox AddressErrorImage;
        private System.Windows.Forms.ToolTip ToolTip;
    }
}

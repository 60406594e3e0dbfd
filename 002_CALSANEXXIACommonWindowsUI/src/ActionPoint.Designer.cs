namespace CALSANEX.XIA.Common.Windows.UI
{
    partial class ActionPoint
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ActionPoint));
            this.ActionPointImages = new System.Windows.Forms.ImageList(this.components);
            this.ActionPointImage = new System.Windows.Forms.PictureBox();
            this.ActionPointLink = new System.Windows.Forms.LinkLabel();
            ((System.ComponentModel.ISupportInitialize)(this.ActionPointImage)).BeginInit();
            this.SuspendLayout();
            // 
            // ActionPointImages
            // 
            this.ActionPointImages.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("ActionPointImages.ImageStream")));
            this.ActionPointImages.TransparentColor = System.Drawing.Color.Transparent;
            this.ActionPointImages.Images.SetKeyName(0, "Help");
            this.ActionPointImages.Images.SetKeyName(1, "Arrow");
            this.ActionPointImages.Images.SetKeyName(2, "Collapse");
            this.ActionPointImages.Images.SetKeyName(3, "Expand");
            this.ActionPointImages.Images.SetKeyName(4, "Copy");
            // 
            // ActionPointImage
            // 
            this.ActionPointImage.Cursor = System.Windows.Forms.Cursors.Hand;
            this.ActionPointImage.Image = ((System.Drawing.Image)(resources.GetObject("ActionPointImage.Image")));
            this.ActionPointImage.Location = new System.Drawing.Point(0, 0);
            this.ActionPointImage.Name = "ActionPointImage";
            this.ActionPointImage.Size = new System.Drawing.Size(20, 16);
            this.ActionPointImage.TabIndex = 0;
            this.ActionPointImage.TabStop = false;
            this.ActionPointImage.Click += new System.EventHandler(this.ActionPointImage_Click);
            // 
            // ActionPointLink
            // 
            this.ActionPointLink.AutoSize = true;
            this.ActionPointLink.Cursor = System.Windows.Forms.Cursors.Hand;
            this.ActionPointLink.Location = new System.Drawing.Point(21, 1);
            this.ActionPointLink.Name = "ActionPointLink";
            this.ActionPointLink.Size = new System.Drawing.Size(64, 13);
            this.ActionPointLink.TabIndex = 1;
            this.ActionPointLink.TabStop = true;
            this.ActionPointLink.Text = "Action Point";
            this.ActionPointLink.Click += new System.EventHandler(this.ActionPointLink_Click);
            // 
            // ActionPoint
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.Transparent;
            this.Controls.Add(this.ActionPointLink);
            this.Controls.Add(this.ActionPointImage);
            this.MaximumSize = new System.Drawing.Size(400, 16);
            this.MinimumSize = new System.Drawing.Size(20, 16);
            this.Name = "ActionPoint";
            this.Size = new System.Drawing.Size(200, 16);
            this.EnabledChanged += new System.EventHandler(this.ActionPoint_EnabledChanged);
            ((System.ComponentModel.ISupportInitialize)(this.ActionPointImage)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.ImageList ActionPointImages;
        private System.Windows.Forms.PictureBox ActionPointImage;
        private System.Windows.Forms.LinkLabel ActionPointLink;
    }
}

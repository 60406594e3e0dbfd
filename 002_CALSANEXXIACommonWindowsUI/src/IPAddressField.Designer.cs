namespace CALSANEX.XIA.Common.Windows.UI
{
    partial class IPAddressField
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
            this.txtFieldWrapper = new System.Windows.Forms.TextBox();
            this.txtFirstOctet = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.txtSecondOctet = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.txtThirdOctet = new System.Windows.Forms.TextBox();
            this.txtFourthOctet = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // txtFieldWrapper
            // 
            this.txtFieldWrapper.BackColor = System.Drawing.Color.White;
            this.txtFieldWrapper.Enabled = false;
            this.txtFieldWrapper.Location = new System.Drawing.Point(0, 0);
            this.txtFieldWrapper.Multiline = true;
            this.txtFieldWrapper.Name = "txtFieldWrapper";
            this.txtFieldWrapper.ReadOnly = true;
            this.txtFieldWrapper.Size = new System.Drawing.Size(125, 21);
            this.txtFieldWrapper.TabIndex = 1;
            // 
            // txtFirstOctet
            // 
            this.txtFirstOctet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtFirstOctet.Location = new System.Drawing.Point(9, 4);
            this.txtFirstOctet.MaxLength = 3;
            this.txtFirstOctet.Name = "txtFirstOctet";
            this.txtFirstOctet.Size = new System.Drawing.Size(22, 13);
            this.txtFirstOctet.TabIndex = 2;
            this.txtFirstOctet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.txtFirstOctet.TextChanged += new System.EventHandler(this.Field_TextChanged);
            this.txtFirstOctet.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Field_KeyPress);
            this.txtFirstOctet.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Field_KeyDown);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Font = new System.Drawing.Font("Arial Narrow", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(29, 2);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(11, 16);
            this.label2.TabIndex = 5;
            this.label2.Text = ".";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Arial Narrow", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(56, 2);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(11, 16);
            this.label1.TabIndex = 7;
            this.label1.Text = ".";
            // 
            // txtSecondOctet
            // 
            this.txtSecondOctet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtSecondOctet.Location = new System.Drawing.Point(36, 4);
            this.txtSecondOctet.MaxLength = 3;
            this.txtSecondOctet.Name = "txtSecondOctet";
            this.txtSecondOctet.Size = new System.Drawing.Size(22, 13);
            this.txtSecondOctet.TabIndex = 6;
            this.txtSecondOctet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.txtSecondOctet.TextChanged += new System.EventHandler(this.Field_TextChanged);
            this.txtSecondOctet.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Field_KeyPress);
            this.txtSecondOctet.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Field_KeyDown);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.BackColor = System.Drawing.Color.Transparent;
            this.label3.Font = new System.Drawing.Font("Arial Narrow", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(83, 2);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(11, 16);
            this.label3.TabIndex = 9;
            this.label3.Text = ".";
            // 
            // txtThirdOctet
            // 
            this.txtThirdOctet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtThirdOctet.Location = new System.Drawing.Point(63, 4);
            this.txtThirdOctet.MaxLength = 3;
            this.txtThirdOctet.Name = "txtThirdOctet";
            this.txtThirdOctet.Size = new System.Drawing.Size(22, 13);
            this.txtThirdOctet.TabIndex = 8;
            this.txtThirdOctet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.txtThirdOctet.TextChanged += new System.EventHandler(this.Field_TextChanged);
            this.txtThirdOctet.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Field_KeyPress);
            this.txtThirdOctet.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Field_KeyDown);
            // 
            // txtFourthOctet
            // 
            this.txtFourthOctet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtFourthOctet.Location = new System.Drawing.Point(90, 4);
            this.txtFourthOctet.MaxLength = 3;
            this.txtFourthOctet.Name = "txtFourthOctet";
            this.txtFourthOctet.Size = new System.Drawing.Size(21, 13);
            this.txtFourthOctet.TabIndex = 10;
            this.txtFourthOctet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.txtFourthOctet.TextChanged += new System.EventHandler(this.Field_TextChanged);
            this.txtFourthOctet.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Field_KeyPress);
            this.txtFourthOctet.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Field_KeyDown);
            // 
            // IPAddressField
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.White;
            this.Controls.Add(this.txtSecondOctet);
            this.Controls.Add(this.txtThirdOctet);
            this.Controls.Add(this.txtFirstOctet);
            this.Controls.Add(this.txtFourthOctet);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtFieldWrapper);
            this.ForeColor = System.Drawing.Color.Black;
            this.MaximumSize = new System.Drawing.Size(125, 21);
            this.MinimumSize = new System.Drawing.Size(125, 21);
            this.Name = "IPAddressField";
            this.Size = new System.Drawing.Size(125, 21);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.TextBox txtFieldWrapper;
        private System.Windows.Forms.TextBox txtFirstOctet;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox txtSecondOctet;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtThirdOctet;
        private System.Windows.Forms.TextBox txtFourthOctet;
    }
}

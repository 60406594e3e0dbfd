<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebSite_Wizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebSite_Wizard))
        Me.panelControls = New System.Windows.Forms.Panel
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtApplicationName = New System.Windows.Forms.TextBox
        Me.txtApplicationDescription = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtWebSiteURL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTest = New System.Windows.Forms.Button
        Me.panelComplete = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.XIAHelp = New System.Windows.Forms.HelpProvider
        Me.panelControls.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelControls
        '
        Me.panelControls.BackColor = System.Drawing.SystemColors.Control
        Me.panelControls.Controls.Add(Me.btnBack)
        Me.panelControls.Controls.Add(Me.btnCancel)
        Me.panelControls.Controls.Add(Me.btnNext)
        Me.panelControls.Location = New System.Drawing.Point(-1, 334)
        Me.panelControls.Name = "panelControls"
        Me.panelControls.Size = New System.Drawing.Size(561, 43)
        Me.panelControls.TabIndex = 4
        '
        'btnBack
        '
        Me.btnBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnBack.Enabled = False
        Me.btnBack.Location = New System.Drawing.Point(383, 9)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(13, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(464, 9)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-60, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(201, 340)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(166, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Web Site Display Name"
        '
        'txtApplicationName
        '
        Me.txtApplicationName.Location = New System.Drawing.Point(169, 38)
        Me.txtApplicationName.Name = "txtApplicationName"
        Me.txtApplicationName.Size = New System.Drawing.Size(339, 20)
        Me.txtApplicationName.TabIndex = 0
        '
        'txtApplicationDescription
        '
        Me.txtApplicationDescription.Location = New System.Drawing.Point(169, 94)
        Me.txtApplicationDescription.Multiline = True
        Me.txtApplicationDescription.Name = "txtApplicationDescription"
        Me.txtApplicationDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtApplicationDescription.Size = New System.Drawing.Size(339, 58)
        Me.txtApplicationDescription.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(166, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Web Site Description"
        '
        'txtWebSiteURL
        '
        Me.txtWebSiteURL.Location = New System.Drawing.Point(169, 200)
        Me.txtWebSiteURL.Name = "txtWebSiteURL"
        Me.txtWebSiteURL.Size = New System.Drawing.Size(261, 20)
        Me.txtWebSiteURL.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(166, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Web Site Address"
        '
        'btnTest
        '
        Me.btnTest.BackColor = System.Drawing.SystemColors.Control
        Me.btnTest.Location = New System.Drawing.Point(437, 199)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(71, 21)
        Me.btnTest.TabIndex = 3
        Me.btnTest.Text = "Test"
        Me.btnTest.UseVisualStyleBackColor = False
        '
        'panelComplete
        '
        Me.panelComplete.Controls.Add(Me.Label5)
        Me.panelComplete.Controls.Add(Me.Label4)
        Me.panelComplete.Location = New System.Drawing.Point(160, 20)
        Me.panelComplete.Name = "panelComplete"
        Me.panelComplete.Size = New System.Drawing.Size(363, 274)
        Me.panelComplete.TabIndex = 7
        Me.panelComplete.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(229, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "You have completed the new Web Site Wizard"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(18, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "New Web Site Complete"
        '
        'frmWebSite_Wizard
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(544, 373)
        Me.Controls.Add(Me.panelComplete)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.txtWebSiteURL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtApplicationDescription)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtApplicationName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panelControls)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.XIAHelp.SetHelpKeyword(Me, "pages\Administration\WebSiteWizard.htm")
        Me.XIAHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmWebSite_Wizard"
        Me.XIAHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create New Web Site"
        Me.panelControls.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelComplete.ResumeLayout(False)
        Me.panelComplete.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelControls As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents txtApplicationName As System.Windows.Forms.TextBox
    Friend WithEvents txtApplicationDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWebSiteURL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents panelComplete As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents XIAHelp As System.Windows.Forms.HelpProvider
End Class

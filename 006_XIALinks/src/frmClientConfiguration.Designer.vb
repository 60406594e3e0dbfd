<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientConfiguration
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientConfiguration))
        Me.tabMaster = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.btnToggleLogging = New System.Windows.Forms.Button
        Me.lblLogging = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkUseLargeFonts = New System.Windows.Forms.CheckBox
        Me.btnTestURL = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtXIAURL = New System.Windows.Forms.TextBox
        Me.imglMaster = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxmApplicationPaths = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemovePathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabMaster.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxmApplicationPaths.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMaster
        '
        Me.tabMaster.Controls.Add(Me.tabGeneral)
        Me.tabMaster.Location = New System.Drawing.Point(4, 5)
        Me.tabMaster.Name = "tabMaster"
        Me.tabMaster.SelectedIndex = 0
        Me.tabMaster.Size = New System.Drawing.Size(406, 423)
        Me.tabMaster.TabIndex = 0
        Me.tabMaster.TabStop = False
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.btnToggleLogging)
        Me.tabGeneral.Controls.Add(Me.lblLogging)
        Me.tabGeneral.Controls.Add(Me.PictureBox1)
        Me.tabGeneral.Controls.Add(Me.chkUseLargeFonts)
        Me.tabGeneral.Controls.Add(Me.btnTestURL)
        Me.tabGeneral.Controls.Add(Me.Label1)
        Me.tabGeneral.Controls.Add(Me.txtXIAURL)
        Me.tabGeneral.Controls.Add(Me.Label2)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(398, 397)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General Settings"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'btnToggleLogging
        '
        Me.btnToggleLogging.Location = New System.Drawing.Point(24, 159)
        Me.btnToggleLogging.Name = "btnToggleLogging"
        Me.btnToggleLogging.Size = New System.Drawing.Size(101, 22)
        Me.btnToggleLogging.TabIndex = 10
        Me.btnToggleLogging.Text = "Toggle Logging"
        Me.btnToggleLogging.UseVisualStyleBackColor = True
        '
        'lblLogging
        '
        Me.lblLogging.AutoSize = True
        Me.lblLogging.Location = New System.Drawing.Point(21, 143)
        Me.lblLogging.Name = "lblLogging"
        Me.lblLogging.Size = New System.Drawing.Size(97, 13)
        Me.lblLogging.TabIndex = 9
        Me.lblLogging.Text = "Logging is disabled"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(23, 311)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'chkUseLargeFonts
        '
        Me.chkUseLargeFonts.AutoSize = True
        Me.chkUseLargeFonts.Location = New System.Drawing.Point(21, 87)
        Me.chkUseLargeFonts.Name = "chkUseLargeFonts"
        Me.chkUseLargeFonts.Size = New System.Drawing.Size(104, 17)
        Me.chkUseLargeFonts.TabIndex = 6
        Me.chkUseLargeFonts.Text = "Use Large Fonts"
        Me.chkUseLargeFonts.UseVisualStyleBackColor = True
        '
        'btnTestURL
        '
        Me.btnTestURL.Location = New System.Drawing.Point(308, 41)
        Me.btnTestURL.Name = "btnTestURL"
        Me.btnTestURL.Size = New System.Drawing.Size(62, 20)
        Me.btnTestURL.TabIndex = 5
        Me.btnTestURL.Text = "Test"
        Me.btnTestURL.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "URL Server URL"
        '
        'txtXIAURL
        '
        Me.txtXIAURL.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtXIAURL.Location = New System.Drawing.Point(21, 41)
        Me.txtXIAURL.Name = "txtXIAURL"
        Me.txtXIAURL.Size = New System.Drawing.Size(281, 20)
        Me.txtXIAURL.TabIndex = 0
        '
        'imglMaster
        '
        Me.imglMaster.ImageStream = CType(resources.GetObject("imglMaster.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglMaster.TransparentColor = System.Drawing.Color.Fuchsia
        Me.imglMaster.Images.SetKeyName(0, "VSProject_imagefile.bmp")
        '
        'ctxmApplicationPaths
        '
        Me.ctxmApplicationPaths.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPathToolStripMenuItem, Me.RemovePathToolStripMenuItem})
        Me.ctxmApplicationPaths.Name = "ctxmApplicationPaths"
        Me.ctxmApplicationPaths.Size = New System.Drawing.Size(145, 48)
        '
        'AddPathToolStripMenuItem
        '
        Me.AddPathToolStripMenuItem.Name = "AddPathToolStripMenuItem"
        Me.AddPathToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.AddPathToolStripMenuItem.Text = "Add Path"
        '
        'RemovePathToolStripMenuItem
        '
        Me.RemovePathToolStripMenuItem.Name = "RemovePathToolStripMenuItem"
        Me.RemovePathToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.RemovePathToolStripMenuItem.Text = "Remove Path"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(172, 435)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(253, 435)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(335, 435)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Path"
        Me.ColumnHeader1.Width = 382
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 311)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(309, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Settings configured here are overridden by Group Policy settings"
        '
        'frmClientConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(414, 463)
        Me.Controls.Add(Me.tabMaster)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmClientConfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Client Configuration"
        Me.tabMaster.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxmApplicationPaths.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMaster As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents ctxmApplicationPaths As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddPathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemovePathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imglMaster As System.Windows.Forms.ImageList
    Friend WithEvents chkUseLargeFonts As System.Windows.Forms.CheckBox
    Friend WithEvents btnTestURL As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtXIAURL As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblLogging As System.Windows.Forms.Label
    Friend WithEvents btnToggleLogging As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class

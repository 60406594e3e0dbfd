<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSectionProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSectionProperties))
        Me.tabMaster = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.txtSectionDescription = New System.Windows.Forms.RichTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSectionID = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSectionName = New System.Windows.Forms.TextBox
        Me.tabAppearance = New System.Windows.Forms.TabPage
        Me.cboSectionImages = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pbImagePreview = New System.Windows.Forms.PictureBox
        Me.imglMaster = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxmApplicationPaths = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemovePathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.XIAHelp = New System.Windows.Forms.HelpProvider
        Me.tabMaster.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabAppearance.SuspendLayout()
        CType(Me.pbImagePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxmApplicationPaths.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMaster
        '
        Me.tabMaster.Controls.Add(Me.tabGeneral)
        Me.tabMaster.Controls.Add(Me.tabAppearance)
        Me.tabMaster.Location = New System.Drawing.Point(4, 5)
        Me.tabMaster.Name = "tabMaster"
        Me.tabMaster.SelectedIndex = 0
        Me.tabMaster.Size = New System.Drawing.Size(406, 423)
        Me.tabMaster.TabIndex = 0
        Me.tabMaster.TabStop = False
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.txtSectionDescription)
        Me.tabGeneral.Controls.Add(Me.Label8)
        Me.tabGeneral.Controls.Add(Me.txtSectionID)
        Me.tabGeneral.Controls.Add(Me.Label2)
        Me.tabGeneral.Controls.Add(Me.Label1)
        Me.tabGeneral.Controls.Add(Me.txtSectionName)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(398, 397)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General Settings"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'txtSectionDescription
        '
        Me.txtSectionDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSectionDescription.Location = New System.Drawing.Point(21, 100)
        Me.txtSectionDescription.Name = "txtSectionDescription"
        Me.txtSectionDescription.Size = New System.Drawing.Size(350, 92)
        Me.txtSectionDescription.TabIndex = 1
        Me.txtSectionDescription.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 233)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Section ID"
        '
        'txtSectionID
        '
        Me.txtSectionID.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSectionID.Location = New System.Drawing.Point(21, 249)
        Me.txtSectionID.Name = "txtSectionID"
        Me.txtSectionID.ReadOnly = True
        Me.txtSectionID.Size = New System.Drawing.Size(170, 20)
        Me.txtSectionID.TabIndex = 2
        Me.txtSectionID.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Section Description"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Section Display Name"
        '
        'txtSectionName
        '
        Me.txtSectionName.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSectionName.Location = New System.Drawing.Point(21, 41)
        Me.txtSectionName.Name = "txtSectionName"
        Me.txtSectionName.Size = New System.Drawing.Size(350, 20)
        Me.txtSectionName.TabIndex = 0
        '
        'tabAppearance
        '
        Me.tabAppearance.Controls.Add(Me.cboSectionImages)
        Me.tabAppearance.Controls.Add(Me.Label4)
        Me.tabAppearance.Controls.Add(Me.Label3)
        Me.tabAppearance.Controls.Add(Me.pbImagePreview)
        Me.tabAppearance.Location = New System.Drawing.Point(4, 22)
        Me.tabAppearance.Name = "tabAppearance"
        Me.tabAppearance.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAppearance.Size = New System.Drawing.Size(398, 397)
        Me.tabAppearance.TabIndex = 1
        Me.tabAppearance.Text = "Section Appearance"
        Me.tabAppearance.UseVisualStyleBackColor = True
        '
        'cboSectionImages
        '
        Me.cboSectionImages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSectionImages.FormattingEnabled = True
        Me.cboSectionImages.Location = New System.Drawing.Point(16, 34)
        Me.cboSectionImages.Name = "cboSectionImages"
        Me.cboSectionImages.Size = New System.Drawing.Size(359, 21)
        Me.cboSectionImages.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Section Title Images"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Preview"
        '
        'pbImagePreview
        '
        Me.pbImagePreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pbImagePreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbImagePreview.Location = New System.Drawing.Point(17, 90)
        Me.pbImagePreview.Name = "pbImagePreview"
        Me.pbImagePreview.Size = New System.Drawing.Size(359, 55)
        Me.pbImagePreview.TabIndex = 0
        Me.pbImagePreview.TabStop = False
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
        Me.ctxmApplicationPaths.Size = New System.Drawing.Size(150, 48)
        '
        'AddPathToolStripMenuItem
        '
        Me.AddPathToolStripMenuItem.Name = "AddPathToolStripMenuItem"
        Me.AddPathToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AddPathToolStripMenuItem.Text = "Add Path"
        '
        'RemovePathToolStripMenuItem
        '
        Me.RemovePathToolStripMenuItem.Name = "RemovePathToolStripMenuItem"
        Me.RemovePathToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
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
        'frmSectionProperties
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
        Me.XIAHelp.SetHelpKeyword(Me, "pages\Administration\Sections.htm")
        Me.XIAHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSectionProperties"
        Me.XIAHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Section Properties"
        Me.tabMaster.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.tabAppearance.ResumeLayout(False)
        Me.tabAppearance.PerformLayout()
        CType(Me.pbImagePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxmApplicationPaths.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMaster As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSectionName As System.Windows.Forms.TextBox
    Friend WithEvents tabAppearance As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctxmApplicationPaths As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddPathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemovePathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pbImagePreview As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSectionID As System.Windows.Forms.TextBox
    Friend WithEvents imglMaster As System.Windows.Forms.ImageList
    Friend WithEvents txtSectionDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents cboSectionImages As System.Windows.Forms.ComboBox
    Friend WithEvents XIAHelp As System.Windows.Forms.HelpProvider
End Class

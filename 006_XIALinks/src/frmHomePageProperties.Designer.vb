<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHomePageProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHomePageProperties))
        Me.tabMaster = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDefaultSection = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTitleBarText = New System.Windows.Forms.TextBox
        Me.txtHomePageNotes = New System.Windows.Forms.RichTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtHomePageTitle = New System.Windows.Forms.TextBox
        Me.tabAdvanced = New System.Windows.Forms.TabPage
        Me.chkExpandAllSections = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSplitterWidth = New System.Windows.Forms.TextBox
        Me.chkAllowViewMissingApplications = New System.Windows.Forms.CheckBox
        Me.chkShowHelp = New System.Windows.Forms.CheckBox
        Me.chkShowAllApplicationsSection = New System.Windows.Forms.CheckBox
        Me.imglMaster = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxmApplicationPaths = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemovePathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.XIAHelp = New System.Windows.Forms.HelpProvider
        Me.apCurrentDimensions = New XIALinks.ActionPoint
        Me.tabMaster.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabAdvanced.SuspendLayout()
        Me.ctxmApplicationPaths.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMaster
        '
        Me.tabMaster.Controls.Add(Me.tabGeneral)
        Me.tabMaster.Controls.Add(Me.tabAdvanced)
        Me.tabMaster.Location = New System.Drawing.Point(4, 5)
        Me.tabMaster.Name = "tabMaster"
        Me.tabMaster.SelectedIndex = 0
        Me.tabMaster.Size = New System.Drawing.Size(406, 423)
        Me.tabMaster.TabIndex = 0
        Me.tabMaster.TabStop = False
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.Label4)
        Me.tabGeneral.Controls.Add(Me.cboDefaultSection)
        Me.tabGeneral.Controls.Add(Me.Label3)
        Me.tabGeneral.Controls.Add(Me.txtTitleBarText)
        Me.tabGeneral.Controls.Add(Me.txtHomePageNotes)
        Me.tabGeneral.Controls.Add(Me.Label2)
        Me.tabGeneral.Controls.Add(Me.Label1)
        Me.tabGeneral.Controls.Add(Me.txtHomePageTitle)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(398, 397)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General Settings"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(169, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Default Section (shown at Startup)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDefaultSection
        '
        Me.cboDefaultSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultSection.FormattingEnabled = True
        Me.cboDefaultSection.Location = New System.Drawing.Point(21, 238)
        Me.cboDefaultSection.Name = "cboDefaultSection"
        Me.cboDefaultSection.Size = New System.Drawing.Size(299, 21)
        Me.cboDefaultSection.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Title Bar Text"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTitleBarText
        '
        Me.txtTitleBarText.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTitleBarText.Location = New System.Drawing.Point(21, 183)
        Me.txtTitleBarText.Name = "txtTitleBarText"
        Me.txtTitleBarText.Size = New System.Drawing.Size(350, 20)
        Me.txtTitleBarText.TabIndex = 2
        '
        'txtHomePageNotes
        '
        Me.txtHomePageNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtHomePageNotes.Location = New System.Drawing.Point(21, 89)
        Me.txtHomePageNotes.Name = "txtHomePageNotes"
        Me.txtHomePageNotes.Size = New System.Drawing.Size(350, 62)
        Me.txtHomePageNotes.TabIndex = 1
        Me.txtHomePageNotes.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Home Page Notes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Home Page Title"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHomePageTitle
        '
        Me.txtHomePageTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtHomePageTitle.Location = New System.Drawing.Point(21, 37)
        Me.txtHomePageTitle.Name = "txtHomePageTitle"
        Me.txtHomePageTitle.Size = New System.Drawing.Size(350, 20)
        Me.txtHomePageTitle.TabIndex = 0
        '
        'tabAdvanced
        '
        Me.tabAdvanced.Controls.Add(Me.chkExpandAllSections)
        Me.tabAdvanced.Controls.Add(Me.apCurrentDimensions)
        Me.tabAdvanced.Controls.Add(Me.Label7)
        Me.tabAdvanced.Controls.Add(Me.txtHeight)
        Me.tabAdvanced.Controls.Add(Me.Label6)
        Me.tabAdvanced.Controls.Add(Me.txtWidth)
        Me.tabAdvanced.Controls.Add(Me.Label5)
        Me.tabAdvanced.Controls.Add(Me.txtSplitterWidth)
        Me.tabAdvanced.Controls.Add(Me.chkAllowViewMissingApplications)
        Me.tabAdvanced.Controls.Add(Me.chkShowHelp)
        Me.tabAdvanced.Controls.Add(Me.chkShowAllApplicationsSection)
        Me.tabAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tabAdvanced.Name = "tabAdvanced"
        Me.tabAdvanced.Size = New System.Drawing.Size(398, 397)
        Me.tabAdvanced.TabIndex = 1
        Me.tabAdvanced.Text = "Advanced"
        Me.tabAdvanced.UseVisualStyleBackColor = True
        '
        'chkExpandAllSections
        '
        Me.chkExpandAllSections.AutoSize = True
        Me.chkExpandAllSections.Location = New System.Drawing.Point(24, 273)
        Me.chkExpandAllSections.Name = "chkExpandAllSections"
        Me.chkExpandAllSections.Size = New System.Drawing.Size(167, 17)
        Me.chkExpandAllSections.TabIndex = 26
        Me.chkExpandAllSections.Text = "Expand all sections on startup"
        Me.chkExpandAllSections.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(189, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Main form startup height"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHeight
        '
        Me.txtHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtHeight.Location = New System.Drawing.Point(192, 34)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(152, 20)
        Me.txtHeight.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Main form startup width"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWidth.Location = New System.Drawing.Point(24, 34)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(152, 20)
        Me.txtWidth.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Splitter Width (pixels)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSplitterWidth
        '
        Me.txtSplitterWidth.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSplitterWidth.Location = New System.Drawing.Point(24, 91)
        Me.txtSplitterWidth.Name = "txtSplitterWidth"
        Me.txtSplitterWidth.Size = New System.Drawing.Size(152, 20)
        Me.txtSplitterWidth.TabIndex = 19
        '
        'chkAllowViewMissingApplications
        '
        Me.chkAllowViewMissingApplications.AutoSize = True
        Me.chkAllowViewMissingApplications.Location = New System.Drawing.Point(24, 250)
        Me.chkAllowViewMissingApplications.Name = "chkAllowViewMissingApplications"
        Me.chkAllowViewMissingApplications.Size = New System.Drawing.Size(286, 17)
        Me.chkAllowViewMissingApplications.TabIndex = 16
        Me.chkAllowViewMissingApplications.Text = "Allow viewing of applications not found on this machine"
        Me.chkAllowViewMissingApplications.UseVisualStyleBackColor = True
        '
        'chkShowHelp
        '
        Me.chkShowHelp.AutoSize = True
        Me.chkShowHelp.Location = New System.Drawing.Point(24, 227)
        Me.chkShowHelp.Name = "chkShowHelp"
        Me.chkShowHelp.Size = New System.Drawing.Size(152, 17)
        Me.chkShowHelp.TabIndex = 15
        Me.chkShowHelp.Text = "Show Help menu and links"
        Me.chkShowHelp.UseVisualStyleBackColor = True
        '
        'chkShowAllApplicationsSection
        '
        Me.chkShowAllApplicationsSection.AutoSize = True
        Me.chkShowAllApplicationsSection.Location = New System.Drawing.Point(24, 204)
        Me.chkShowAllApplicationsSection.Name = "chkShowAllApplicationsSection"
        Me.chkShowAllApplicationsSection.Size = New System.Drawing.Size(166, 17)
        Me.chkShowAllApplicationsSection.TabIndex = 13
        Me.chkShowAllApplicationsSection.Text = "Show All Applications Section"
        Me.chkShowAllApplicationsSection.UseVisualStyleBackColor = True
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
        'apCurrentDimensions
        '
        Me.apCurrentDimensions.BackColor = System.Drawing.Color.Transparent
        Me.apCurrentDimensions.Image = ActionPointImage.ActionPoint
        Me.apCurrentDimensions.LabelText = "Get current dimensions"
        Me.apCurrentDimensions.Location = New System.Drawing.Point(24, 129)
        Me.apCurrentDimensions.Name = "apCurrentDimensions"
        Me.apCurrentDimensions.Size = New System.Drawing.Size(178, 23)
        Me.apCurrentDimensions.TabIndex = 25
        '
        'frmHomePageProperties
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
        Me.Name = "frmHomePageProperties"
        Me.XIAHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Home Page Settings"
        Me.tabMaster.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.tabAdvanced.ResumeLayout(False)
        Me.tabAdvanced.PerformLayout()
        Me.ctxmApplicationPaths.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMaster As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHomePageTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctxmApplicationPaths As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddPathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemovePathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imglMaster As System.Windows.Forms.ImageList
    Friend WithEvents txtHomePageNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents XIAHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTitleBarText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultSection As System.Windows.Forms.ComboBox
    Friend WithEvents tabAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSplitterWidth As System.Windows.Forms.TextBox
    Friend WithEvents chkAllowViewMissingApplications As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowHelp As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAllApplicationsSection As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents apCurrentDimensions As XIALinks.ActionPoint
    Friend WithEvents chkExpandAllSections As System.Windows.Forms.CheckBox
End Class

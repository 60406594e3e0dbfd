<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicences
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicences))
        Me.lvLicences = New System.Windows.Forms.ListView
        Me.colProductName = New System.Windows.Forms.ColumnHeader
        Me.colGeneratedDate = New System.Windows.Forms.ColumnHeader
        Me.colLicenseType = New System.Windows.Forms.ColumnHeader
        Me.colCoverageType = New System.Windows.Forms.ColumnHeader
        Me.colCoverage = New System.Windows.Forms.ColumnHeader
        Me.colExpiryDate = New System.Windows.Forms.ColumnHeader("(none)")
        Me.colMaxVersion = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.ctxmLicence = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmLicence_Add = New System.Windows.Forms.ToolStripMenuItem
        Me.imglMaster = New System.Windows.Forms.ImageList(Me.components)
        Me.pbStatus = New System.Windows.Forms.PictureBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnOK = New System.Windows.Forms.Button
        Me.XIAHelp = New System.Windows.Forms.HelpProvider
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.apRefresh = New ActionPoint
        Me.apUploadLicence = New ActionPoint
        Me.apGetTrial = New ActionPoint
        Me.ctxmLicence.SuspendLayout()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvLicences
        '
        Me.lvLicences.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvLicences.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colProductName, Me.colGeneratedDate, Me.colLicenseType, Me.colCoverageType, Me.colCoverage, Me.colExpiryDate, Me.colMaxVersion, Me.colStatus})
        Me.lvLicences.ContextMenuStrip = Me.ctxmLicence
        Me.lvLicences.FullRowSelect = True
        Me.lvLicences.Location = New System.Drawing.Point(10, 67)
        Me.lvLicences.Name = "lvLicences"
        Me.lvLicences.ShowItemToolTips = True
        Me.lvLicences.Size = New System.Drawing.Size(822, 378)
        Me.lvLicences.SmallImageList = Me.imglMaster
        Me.lvLicences.TabIndex = 0
        Me.lvLicences.UseCompatibleStateImageBehavior = False
        Me.lvLicences.View = System.Windows.Forms.View.Details
        '
        'colProductName
        '
        Me.colProductName.Text = "Product Name"
        Me.colProductName.Width = 108
        '
        'colGeneratedDate
        '
        Me.colGeneratedDate.Text = "Generated"
        Me.colGeneratedDate.Width = 71
        '
        'colLicenseType
        '
        Me.colLicenseType.Text = "Type"
        Me.colLicenseType.Width = 52
        '
        'colCoverageType
        '
        Me.colCoverageType.Text = "Coverage Type"
        Me.colCoverageType.Width = 111
        '
        'colCoverage
        '
        Me.colCoverage.Text = "Coverage"
        Me.colCoverage.Width = 129
        '
        'colExpiryDate
        '
        Me.colExpiryDate.Text = "Expiry Date"
        Me.colExpiryDate.Width = 80
        '
        'colMaxVersion
        '
        Me.colMaxVersion.Text = "Max. Version"
        Me.colMaxVersion.Width = 85
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        Me.colStatus.Width = 182
        '
        'ctxmLicence
        '
        Me.ctxmLicence.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmLicence_Add})
        Me.ctxmLicence.Name = "ctxmApplication"
        Me.ctxmLicence.Size = New System.Drawing.Size(177, 26)
        '
        'ctxmLicence_Add
        '
        Me.ctxmLicence_Add.Name = "ctxmLicence_Add"
        Me.ctxmLicence_Add.Size = New System.Drawing.Size(176, 22)
        Me.ctxmLicence_Add.Text = "Upload Licence File"
        '
        'imglMaster
        '
        Me.imglMaster.ImageStream = CType(resources.GetObject("imglMaster.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglMaster.TransparentColor = System.Drawing.Color.Fuchsia
        Me.imglMaster.Images.SetKeyName(0, "OK.bmp")
        Me.imglMaster.Images.SetKeyName(1, "Error.bmp")
        Me.imglMaster.Images.SetKeyName(2, "DocumentHS.png")
        '
        'pbStatus
        '
        Me.pbStatus.Image = CType(resources.GetObject("pbStatus.Image"), System.Drawing.Image)
        Me.pbStatus.Location = New System.Drawing.Point(10, 9)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(27, 16)
        Me.pbStatus.TabIndex = 1
        Me.pbStatus.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(31, 9)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(121, 13)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Reading Configuration..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 495)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(844, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(108, 17)
        Me.ToolStripStatusLabel1.Text = "CALSANEX Solutions"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(757, 455)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Customer Name"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.Color.White
        Me.txtCustomerName.Location = New System.Drawing.Point(100, 39)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.ReadOnly = True
        Me.txtCustomerName.Size = New System.Drawing.Size(364, 20)
        Me.txtCustomerName.TabIndex = 8
        '
        'apRefresh
        '
        Me.apRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.apRefresh.BackColor = System.Drawing.Color.Transparent
        Me.apRefresh.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apRefresh.LabelText = "Refresh"
        Me.apRefresh.Location = New System.Drawing.Point(325, 455)
        Me.apRefresh.Name = "apRefresh"
        Me.apRefresh.Size = New System.Drawing.Size(272, 23)
        Me.apRefresh.TabIndex = 9
        '
        'apUploadLicence
        '
        Me.apUploadLicence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.apUploadLicence.BackColor = System.Drawing.Color.Transparent
        Me.apUploadLicence.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apUploadLicence.LabelText = "Upload new Licence File"
        Me.apUploadLicence.Location = New System.Drawing.Point(12, 455)
        Me.apUploadLicence.Name = "apUploadLicence"
        Me.apUploadLicence.Size = New System.Drawing.Size(180, 23)
        Me.apUploadLicence.TabIndex = 6
        '
        'apGetTrial
        '
        Me.apGetTrial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.apGetTrial.BackColor = System.Drawing.Color.Transparent
        Me.apGetTrial.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apGetTrial.LabelText = "Get Trial License"
        Me.apGetTrial.Location = New System.Drawing.Point(191, 455)
        Me.apGetTrial.Name = "apGetTrial"
        Me.apGetTrial.Size = New System.Drawing.Size(138, 23)
        Me.apGetTrial.TabIndex = 10
        '
        'frmLicences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 517)
        Me.Controls.Add(Me.apRefresh)
        Me.Controls.Add(Me.apGetTrial)
        Me.Controls.Add(Me.txtCustomerName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.apUploadLicence)
        Me.Controls.Add(Me.lvLicences)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pbStatus)
        Me.XIAHelp.SetHelpKeyword(Me, "pages\Licensing\managinglicenses.htm")
        Me.XIAHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLicences"
        Me.XIAHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "XIA Links Licences"
        Me.ctxmLicence.ResumeLayout(False)
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvLicences As System.Windows.Forms.ListView
    Friend WithEvents colGeneratedDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLicenseType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCoverageType As System.Windows.Forms.ColumnHeader
    Friend WithEvents pbStatus As System.Windows.Forms.PictureBox
    Friend WithEvents imglMaster As System.Windows.Forms.ImageList
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ctxmLicence As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents colCoverage As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ctxmLicence_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colExpiryDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProductName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents apUploadLicence As ActionPoint
    Friend WithEvents XIAHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents colMaxVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents apRefresh As ActionPoint
    Friend WithEvents apGetTrial As ActionPoint
End Class

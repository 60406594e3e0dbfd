<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccountLocations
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountLocations))
        Me.lblFindingLocations = New System.Windows.Forms.Label
        Me.tvLocations = New System.Windows.Forms.TreeView
        Me.imglTreeview = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblFindingLocations
        '
        Me.lblFindingLocations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFindingLocations.AutoSize = True
        Me.lblFindingLocations.BackColor = System.Drawing.SystemColors.Window
        Me.lblFindingLocations.Location = New System.Drawing.Point(147, 140)
        Me.lblFindingLocations.Name = "lblFindingLocations"
        Me.lblFindingLocations.Size = New System.Drawing.Size(158, 13)
        Me.lblFindingLocations.TabIndex = 19
        Me.lblFindingLocations.Text = "Please wait - Finding locations..."
        '
        'tvLocations
        '
        Me.tvLocations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvLocations.ImageIndex = 0
        Me.tvLocations.ImageList = Me.imglTreeview
        Me.tvLocations.Location = New System.Drawing.Point(11, 59)
        Me.tvLocations.Name = "tvLocations"
        Me.tvLocations.SelectedImageIndex = 0
        Me.tvLocations.Size = New System.Drawing.Size(448, 209)
        Me.tvLocations.TabIndex = 14
        '
        'imglTreeview
        '
        Me.imglTreeview.ImageStream = CType(resources.GetObject("imglTreeview.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglTreeview.TransparentColor = System.Drawing.Color.Transparent
        Me.imglTreeview.Images.SetKeyName(0, "propertiesORoptions.ico")
        Me.imglTreeview.Images.SetKeyName(1, "computer.bmp")
        Me.imglTreeview.Images.SetKeyName(2, "domain.bmp")
        Me.imglTreeview.Images.SetKeyName(3, "ad.bmp")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Location:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(397, 277)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(62, 21)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(329, 277)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(62, 21)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Please select the location to obtain the user list from"
        '
        'frmAccountLocations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 333)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblFindingLocations)
        Me.Controls.Add(Me.tvLocations)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAccountLocations"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Account Locations"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFindingLocations As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imglTreeview As System.Windows.Forms.ImageList
    Private WithEvents tvLocations As System.Windows.Forms.TreeView

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActionPoint
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActionPoint))
        Me.lnkActionPoint = New System.Windows.Forms.LinkLabel()
        Me.pbActionPoint = New System.Windows.Forms.PictureBox()
        Me.imglMaster = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.pbActionPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lnkActionPoint
        '
        resources.ApplyResources(Me.lnkActionPoint, "lnkActionPoint")
        Me.lnkActionPoint.Name = "lnkActionPoint"
        Me.lnkActionPoint.TabStop = True
        '
        'pbActionPoint
        '
        Me.pbActionPoint.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.pbActionPoint, "pbActionPoint")
        Me.pbActionPoint.Name = "pbActionPoint"
        Me.pbActionPoint.TabStop = False
        '
        'imglMaster
        '
        Me.imglMaster.ImageStream = CType(resources.GetObject("imglMaster.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglMaster.TransparentColor = System.Drawing.Color.Transparent
        Me.imglMaster.Images.SetKeyName(0, "GoLtrHS.png")
        Me.imglMaster.Images.SetKeyName(1, "Help.png")
        '
        'ActionPoint
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lnkActionPoint)
        Me.Controls.Add(Me.pbActionPoint)
        Me.Name = "ActionPoint"
        CType(Me.pbActionPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lnkActionPoint As System.Windows.Forms.LinkLabel
    Friend WithEvents pbActionPoint As System.Windows.Forms.PictureBox
    Friend WithEvents imglMaster As System.Windows.Forms.ImageList

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lvAbout = New System.Windows.Forms.ListView
        Me.colItem = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colValue = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.pbHomeTitle = New System.Windows.Forms.PictureBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtAbout = New System.Windows.Forms.TextBox
        Me.tmrDisplayInformation = New System.Windows.Forms.Timer(Me.components)
        Me.lnkWebSite = New System.Windows.Forms.LinkLabel
        CType(Me.pbHomeTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvAbout
        '
        Me.lvAbout.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem, Me.colValue})
        Me.lvAbout.FullRowSelect = True
        Me.lvAbout.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvAbout.Location = New System.Drawing.Point(12, 61)
        Me.lvAbout.Name = "lvAbout"
        Me.lvAbout.Size = New System.Drawing.Size(515, 151)
        Me.lvAbout.TabIndex = 0
        Me.lvAbout.UseCompatibleStateImageBehavior = False
        Me.lvAbout.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Text = "Item"
        Me.colItem.Width = 179
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.Width = 297
        '
        'pbHomeTitle
        '
        Me.pbHomeTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbHomeTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbHomeTitle.Image = CType(resources.GetObject("pbHomeTitle.Image"), System.Drawing.Image)
        Me.pbHomeTitle.Location = New System.Drawing.Point(-2, 0)
        Me.pbHomeTitle.Name = "pbHomeTitle"
        Me.pbHomeTitle.Size = New System.Drawing.Size(565, 55)
        Me.pbHomeTitle.TabIndex = 54
        Me.pbHomeTitle.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(452, 343)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 55
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtAbout
        '
        Me.txtAbout.BackColor = System.Drawing.Color.White
        Me.txtAbout.Location = New System.Drawing.Point(13, 237)
        Me.txtAbout.Multiline = True
        Me.txtAbout.Name = "txtAbout"
        Me.txtAbout.ReadOnly = True
        Me.txtAbout.Size = New System.Drawing.Size(514, 65)
        Me.txtAbout.TabIndex = 56
        Me.txtAbout.Text = "XIA Links is Copyright © CALSANEX Solutions 2008 - 2011"
        '
        'tmrDisplayInformation
        '
        Me.tmrDisplayInformation.Interval = 200
        '
        'lnkWebSite
        '
        Me.lnkWebSite.AutoSize = True
        Me.lnkWebSite.Location = New System.Drawing.Point(13, 309)
        Me.lnkWebSite.Name = "lnkWebSite"
        Me.lnkWebSite.Size = New System.Drawing.Size(137, 13)
        Me.lnkWebSite.TabIndex = 57
        Me.lnkWebSite.TabStop = True
        Me.lnkWebSite.Text = "http://www.softwarevendor.example"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkWebSite)
        Me.Controls.Add(Me.txtAbout)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pbHomeTitle)
        Me.Controls.Add(Me.lvAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About XIA Links"
        CType(Me.pbHomeTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvAbout As System.Windows.Forms.ListView
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents pbHomeTitle As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtAbout As System.Windows.Forms.TextBox
    Friend WithEvents tmrDisplayInformation As System.Windows.Forms.Timer
    Friend WithEvents lnkWebSite As System.Windows.Forms.LinkLabel
End Class

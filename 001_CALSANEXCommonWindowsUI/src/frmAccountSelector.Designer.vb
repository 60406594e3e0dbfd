<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountSelector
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountSelector))
        Me.txtAccountSource = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSelectLocation = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindNow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSearchFilter = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lstvAccounts = New System.Windows.Forms.ListView()
        Me.COLACCOUNT = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSamAccountName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.COLACCOUNTTYPE = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imglAccountSelector = New System.Windows.Forms.ImageList(Me.components)
        Me.txtSelectedAccounts = New System.Windows.Forms.TextBox()
        Me.tmrStartUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.txtObjectTypes = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtAccountSource
        '
        Me.txtAccountSource.Location = New System.Drawing.Point(12, 24)
        Me.txtAccountSource.Name = "txtAccountSource"
        Me.txtAccountSource.ReadOnly = True
        Me.txtAccountSource.Size = New System.Drawing.Size(444, 20)
        Me.txtAccountSource.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Object Types:"
        '
        'btnSelectLocation
        '
        Me.btnSelectLocation.Location = New System.Drawing.Point(462, 23)
        Me.btnSelectLocation.Name = "btnSelectLocation"
        Me.btnSelectLocation.Size = New System.Drawing.Size(71, 21)
        Me.btnSelectLocation.TabIndex = 19
        Me.btnSelectLocation.Text = "Locations"
        Me.btnSelectLocation.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "From this location:"
        '
        'btnFindNow
        '
        Me.btnFindNow.Enabled = False
        Me.btnFindNow.Location = New System.Drawing.Point(281, 118)
        Me.btnFindNow.Name = "btnFindNow"
        Me.btnFindNow.Size = New System.Drawing.Size(65, 21)
        Me.btnFindNow.TabIndex = 73
        Me.btnFindNow.Text = "Find Now"
        Me.btnFindNow.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Name Contains:"
        '
        'txtSearchFilter
        '
        Me.txtSearchFilter.Enabled = False
        Me.txtSearchFilter.Location = New System.Drawing.Point(13, 119)
        Me.txtSearchFilter.Name = "txtSearchFilter"
        Me.txtSearchFilter.Size = New System.Drawing.Size(262, 20)
        Me.txtSearchFilter.TabIndex = 71
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(604, 414)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(71, 22)
        Me.btnCancel.TabIndex = 70
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(527, 414)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(71, 22)
        Me.btnOK.TabIndex = 69
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lstvAccounts
        '
        Me.lstvAccounts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvAccounts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.COLACCOUNT, Me.colSamAccountName, Me.COLACCOUNTTYPE})
        Me.lstvAccounts.FullRowSelect = True
        Me.lstvAccounts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvAccounts.Location = New System.Drawing.Point(13, 145)
        Me.lstvAccounts.MultiSelect = False
        Me.lstvAccounts.Name = "lstvAccounts"
        Me.lstvAccounts.Size = New System.Drawing.Size(662, 256)
        Me.lstvAccounts.SmallImageList = Me.imglAccountSelector
        Me.lstvAccounts.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvAccounts.TabIndex = 68
        Me.lstvAccounts.UseCompatibleStateImageBehavior = False
        Me.lstvAccounts.View = System.Windows.Forms.View.Details
        '
        'COLACCOUNT
        '
        Me.COLACCOUNT.Text = "Display Name"
        Me.COLACCOUNT.Width = 232
        '
        'colSamAccountName
        '
        Me.colSamAccountName.Text = "Account Name"
        Me.colSamAccountName.Width = 247
        '
        'COLACCOUNTTYPE
        '
        Me.COLACCOUNTTYPE.Text = "Type"
        Me.COLACCOUNTTYPE.Width = 170
        '
        'imglAccountSelector
        '
        Me.imglAccountSelector.ImageStream = CType(resources.GetObject("imglAccountSelector.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglAccountSelector.TransparentColor = System.Drawing.Color.Transparent
        Me.imglAccountSelector.Images.SetKeyName(0, "user.gif")
        Me.imglAccountSelector.Images.SetKeyName(1, "group.gif")
        Me.imglAccountSelector.Images.SetKeyName(2, "Computer.ico")
        Me.imglAccountSelector.Images.SetKeyName(3, "props.bmp")
        '
        'txtSelectedAccounts
        '
        Me.txtSelectedAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSelectedAccounts.Location = New System.Drawing.Point(13, 414)
        Me.txtSelectedAccounts.Multiline = True
        Me.txtSelectedAccounts.Name = "txtSelectedAccounts"
        Me.txtSelectedAccounts.Size = New System.Drawing.Size(508, 55)
        Me.txtSelectedAccounts.TabIndex = 74
        '
        'tmrStartUpdate
        '
        Me.tmrStartUpdate.Interval = 200
        '
        'txtObjectTypes
        '
        Me.txtObjectTypes.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtObjectTypes.Location = New System.Drawing.Point(12, 73)
        Me.txtObjectTypes.Name = "txtObjectTypes"
        Me.txtObjectTypes.ReadOnly = True
        Me.txtObjectTypes.Size = New System.Drawing.Size(444, 20)
        Me.txtObjectTypes.TabIndex = 21
        '
        'frmAccountSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 484)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSelectedAccounts)
        Me.Controls.Add(Me.btnFindNow)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSearchFilter)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstvAccounts)
        Me.Controls.Add(Me.txtAccountSource)
        Me.Controls.Add(Me.txtObjectTypes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSelectLocation)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAccountSelector"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Selector"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAccountSource As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSelectLocation As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFindNow As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearchFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstvAccounts As System.Windows.Forms.ListView
    Friend WithEvents COLACCOUNT As System.Windows.Forms.ColumnHeader
    Friend WithEvents COLACCOUNTTYPE As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtSelectedAccounts As System.Windows.Forms.TextBox
    Friend WithEvents imglAccountSelector As System.Windows.Forms.ImageList
    Friend WithEvents tmrStartUpdate As System.Windows.Forms.Timer
    Friend WithEvents colSamAccountName As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtObjectTypes As System.Windows.Forms.TextBox
End Class

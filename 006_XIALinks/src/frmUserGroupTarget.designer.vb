<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserGroupTarget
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
        Me.oFileOpen = New System.Windows.Forms.OpenFileDialog
        Me.txtUserGroupAccount = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radDeny = New System.Windows.Forms.RadioButton
        Me.radAllow = New System.Windows.Forms.RadioButton
        Me.btnBrowseUserGroupAccount = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'oFileOpen
        '
        Me.oFileOpen.Filter = "All Files|*.*"
        Me.oFileOpen.Title = "Select the file or Application to Launch"
        '
        'txtUserGroupAccount
        '
        Me.txtUserGroupAccount.AcceptsReturn = True
        Me.txtUserGroupAccount.Location = New System.Drawing.Point(12, 29)
        Me.txtUserGroupAccount.Multiline = True
        Me.txtUserGroupAccount.Name = "txtUserGroupAccount"
        Me.txtUserGroupAccount.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserGroupAccount.Size = New System.Drawing.Size(338, 105)
        Me.txtUserGroupAccount.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(275, 205)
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
        Me.btnCancel.Location = New System.Drawing.Point(356, 205)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "User or Group Accounts"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radDeny)
        Me.GroupBox1.Controls.Add(Me.radAllow)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(194, 84)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Action"
        '
        'radDeny
        '
        Me.radDeny.AutoSize = True
        Me.radDeny.Location = New System.Drawing.Point(26, 49)
        Me.radDeny.Name = "radDeny"
        Me.radDeny.Size = New System.Drawing.Size(88, 17)
        Me.radDeny.TabIndex = 13
        Me.radDeny.Text = "Deny Access"
        Me.radDeny.UseVisualStyleBackColor = True
        '
        'radAllow
        '
        Me.radAllow.AutoSize = True
        Me.radAllow.Checked = True
        Me.radAllow.Location = New System.Drawing.Point(26, 26)
        Me.radAllow.Name = "radAllow"
        Me.radAllow.Size = New System.Drawing.Size(88, 17)
        Me.radAllow.TabIndex = 12
        Me.radAllow.TabStop = True
        Me.radAllow.Text = "Allow Access"
        Me.radAllow.UseVisualStyleBackColor = True
        '
        'btnBrowseUserGroupAccount
        '
        Me.btnBrowseUserGroupAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseUserGroupAccount.Location = New System.Drawing.Point(356, 29)
        Me.btnBrowseUserGroupAccount.Name = "btnBrowseUserGroupAccount"
        Me.btnBrowseUserGroupAccount.Size = New System.Drawing.Size(67, 21)
        Me.btnBrowseUserGroupAccount.TabIndex = 13
        Me.btnBrowseUserGroupAccount.Text = "Browse..."
        Me.btnBrowseUserGroupAccount.UseVisualStyleBackColor = True
        '
        'frmUserGroupTarget
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(442, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBrowseUserGroupAccount)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtUserGroupAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUserGroupTarget"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Account"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents oFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radDeny As System.Windows.Forms.RadioButton
    Friend WithEvents radAllow As System.Windows.Forms.RadioButton
    Friend WithEvents btnBrowseUserGroupAccount As System.Windows.Forms.Button
    Private WithEvents txtUserGroupAccount As System.Windows.Forms.TextBox
End Class

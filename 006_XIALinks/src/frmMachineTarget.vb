' Dialog for entering machine account names and choosing whether to allow or deny them. The caller
' can preload the MachineAccounts and Action properties, show the form, and read both back once it
' closes with OK. The text box holds one name per line and is the only store for the list. The
' browse button appends computer names picked in AccountBrowser to that text.
Imports CALSANEX.XIA.Support
Imports CALSANEX.Common.Windows.UI

Public Class frmMachineTarget

  Private Sub frmMachineTarget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

#Region "Event Procedures"

  ''' <summary>
  ''' Each Get builds a new collection by parsing the current text box contents. Set replaces the
  ''' text with the collection's ToString form.
  ''' </summary>
  Public Property MachineAccounts() As SerializableStringCollection
    Get
      Dim buf As New SerializableStringCollection
      buf.Parse(txtMachineAccounts.Text)
      Return buf
    End Get
    Set(ByVal value As SerializableStringCollection)
      txtMachineAccounts.Text = value.ToString
    End Set
  End Property

  Public Enum ActionType
    Allow
    Deny
  End Enum
  Public Property Action() As ActionType
    Get
      ' If neither radio button is checked, no Return runs, so the getter yields the enum's
      ' default value, Allow.
      If radAllow.Checked Then
        Return ActionType.Allow
      ElseIf radDeny.Checked Then
        Return ActionType.Deny
      End If
    End Get
    Set(ByVal value As ActionType)
      Select Case value
        Case ActionType.Allow
          radAllow.Checked = True
        Case ActionType.Deny
          radDeny.Checked = True
      End Select
    End Set
  End Property

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

    ' Only an empty box is rejected; text of just spaces or line breaks still closes with OK.
    If txtMachineAccounts.Text = "" Then
      MessageBox.Show("Please enter or browse for machine accounts", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Else
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    End If

  End Sub

  Private Sub btnBrowseUserGroupAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseUserGroupAccount.Click
    Dim oAccountBrowser As New CALSANEX.Common.Windows.UI.AccountBrowser
    ' The browser is limited to computer accounts and allows several selections.
    oAccountBrowser.ShowUsers = False
    oAccountBrowser.ShowGroups = False
    oAccountBrowser.ShowComputers = True
    oAccountBrowser.SingleAccount = False


    If oAccountBrowser.ShowBrowser = Windows.Forms.DialogResult.OK Then

      ' Adds a line break first when needed, so the first appended name starts on its own line.
      If Not String.IsNullOrEmpty(txtMachineAccounts.Text) And Not txtMachineAccounts.Text.EndsWith(Environment.NewLine) Then
        txtMachineAccounts.AppendText(Environment.NewLine)
      End If

      Dim machineAccount As String
      Dim machineName As String

      For Each machineAccount In oAccountBrowser.AccountsSelected
        machineName = machineAccount
        ' For "DOMAIN\PC01$", Split keeps the second part, "PC01$"; the Replace below then gives
        ' "PC01".
        If machineName.Contains("\") Then
          machineName = machineName.Split(New String() {"\"}, StringSplitOptions.None)(1)
        End If

        machineName = machineName.Replace("$", String.Empty)
        txtMachineAccounts.AppendText(machineName & Environment.NewLine)
      Next
    End If
  End Sub

#End Region

End Class

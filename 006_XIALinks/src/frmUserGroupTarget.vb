' A dialog that gathers one or more user or group account names, typed in or chosen from an
' account browser, together with an allow-or-deny choice. The text box alone holds the account
' list, and the UserGroupAccounts property converts between that text and a collection. OK closes
' the dialog only when the box is not empty.
Imports CALSANEX.XIA.Support

Public Class frmUserGroupTarget

#Region " Enums "

    Public Enum ActionType

        Allow
        Deny

    End Enum

#End Region

#Region " Class Property Declarations "

    ''' <summary>
    ''' Each read parses the current text into a new collection, so a value read earlier does not
    ''' reflect later edits; writing the property replaces the text.
    ''' </summary>
    Public Property UserGroupAccounts() As SerializableStringCollection
        Get

            Dim oStringCollection As SerializableStringCollection

            oStringCollection = New SerializableStringCollection()

            oStringCollection.Parse(txtUserGroupAccount.Text)

            Return oStringCollection

        End Get
        Set(ByVal Value As SerializableStringCollection)

            txtUserGroupAccount.Text = Value.ToString()

        End Set
    End Property

#End Region

#Region " Event Handlers "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Only an empty box is refused; text made only of spaces or line breaks passes.
        If txtUserGroupAccount.Text = "" Then

            MessageBox.Show("Please browse for a User or Group Account", "Validation", _
             MessageBoxButtons.OK, MessageBoxIcon.Information)


            Exit Sub

        End If



        ' Setting DialogResult before closing lets the caller tell OK apart from a cancelled
        ' dialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

#End Region

   
  
    Private Sub btnBrowseUserGroupAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseUserGroupAccount.Click

        Dim oAccountBrowser As CALSANEX.Common.Windows.UI.AccountBrowser

        oAccountBrowser = New CALSANEX.Common.Windows.UI.AccountBrowser()

        oAccountBrowser.SingleAccount = False

        If oAccountBrowser.ShowBrowser() = Windows.Forms.DialogResult.OK Then

            ' A line break is added only when typed text lacks one, so the first browsed name does
            ' not run into the last typed name.
            If Not String.IsNullOrEmpty(txtUserGroupAccount.Text) And Not txtUserGroupAccount.Text.EndsWith(Environment.NewLine) Then

                txtUserGroupAccount.AppendText(Environment.NewLine)

            End If

            For Each sUserGroupAccount As String In oAccountBrowser.AccountsSelected

                txtUserGroupAccount.AppendText(sUserGroupAccount & Environment.NewLine)

            Next

        End If

    End Sub

    Public Property Action() As ActionType
        Get

            ' If neither option is checked, the getter returns the enum's default value, which is
            ' Allow.
            If radAllow.Checked Then

                Return ActionType.Allow

            ElseIf radDeny.Checked Then

                Return ActionType.Deny

            End If

        End Get
        Set(ByVal Value As ActionType)

            ' Any other value leaves both options unchanged.
            Select Case Value

                Case ActionType.Allow
                    radAllow.Checked = True

                Case ActionType.Deny
                    radDeny.Checked = True

            End Select

        End Set
    End Property
End Class

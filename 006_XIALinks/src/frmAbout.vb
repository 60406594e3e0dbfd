' Shows an about dialog that fills a two-column list view with version, service connection, GPO
' flag, local and remote identity, OS and licence check date. Load sets a wait cursor and starts a
' timer, and the timer's tick fills the list.
Option Explicit On
Option Strict On

Imports System.Web.Services.Protocols
Imports System.Reflection

Public Class frmAbout

#Region " Private Subs "

    ''' <summary>
    ''' Item goes in the first column and Value becomes its sub-item.
    ''' </summary>
    Private Sub AddItem(ByVal Item As String, ByVal Value As String)
        Dim oItem As ListViewItem
        oItem = lvAbout.Items.Add(Item)
        oItem.SubItems.Add(Value)
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        tmrDisplayInformation.Enabled = True
    End Sub

    Private Sub tmrDisplayInformation_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisplayInformation.Tick
        PopulateInformation()
    End Sub

    Private Sub PopulateInformation()
        Try
            ' The timer is stopped first so a later tick cannot fill the list again.
            tmrDisplayInformation.Enabled = False

            ' Clearing keeps a repeated call from duplicating rows.
            lvAbout.Items.Clear()

            AddItem("Version", Assembly.GetExecutingAssembly.GetName.Version.ToString)
            AddItem("Connection", oXIALinksService.Url)
            AddItem("Configured via GPO", ConfiguredViaGPO.ToString)
            AddItem("Local User", System.Security.Principal.WindowsIdentity.GetCurrent.Name)
            AddItem("Local Machine", System.Environment.MachineName)
            AddItem("Client Operating System", System.Environment.OSVersion.ToString)
            ' If a service call throws, the rows added before it stay and the later rows are
            ' skipped.
            AddItem("Remote User", oXIALinksService.WhoAmI)
            AddItem("Licence Check Date", oXIALinksService.GET_LicenceCheckDate.ToString)

        Catch oException As Exception
            HandleError(oException)
        Finally
            ' Restores the cursor set in Load, even when a call fails.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub lnkWebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebSite.LinkClicked
        System.Diagnostics.Process.Start("http://www.softwarevendor.example")
    End Sub

#End Region

End Class

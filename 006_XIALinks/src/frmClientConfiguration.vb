' Edits the client's settings kept under the local-machine XIALinks registry key: the server
' address, a large-text flag and a logging flag. RenderSettings loads the stored values into the
' controls and leaves Apply disabled, and any edit enables it again. Apply and OK both run
' CommitSettings, which checks the URL format and calls the server's links service before anything
' is written; failures appear in a message box. The logging toggle writes at once, apart from
' Apply, and keeps XIAShared.Logging matched to the registry.
Option Strict On
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports System.Net
Imports Microsoft.Win32
Imports CALSANEX.XIA.Support

Public Class frmClientConfiguration

    Private Sub frmClientConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Resets the controls first, so a missing key or value leaves them blank and unchecked, and
    ''' any read error is swallowed. Load fills nothing, so the stored values appear only once this
    ''' is called.
    ''' </summary>
    Public Sub RenderSettings()

        Dim reg As RegistryKey = Nothing

        Me.txtXIAURL.Text = ""
        Me.chkUseLargeFonts.Checked = False

        Try
            reg = Registry.LocalMachine.OpenSubKey("SOFTWARE\CALSANEX Solutions\XIALinks")
            ' A missing value makes GetValue return Nothing and ToString throw, which jumps to the
            ' empty Catch, so a missing address also skips reading EnableLargeText.
            Me.txtXIAURL.Text = reg.GetValue("XIALinksServerAddress").ToString
            If reg.GetValue("EnableLargeText").ToString = "1" Then
                Me.chkUseLargeFonts.Checked = True
            End If
        Catch ex As Exception
        Finally
            If reg Is Nothing = False Then
                reg.Close()
            End If
        End Try

        UpdateLoggingLabel()

        ' Setting Text and Checked above raises the change events that enable Apply, so it is
        ' disabled last to show nothing is pending.
        Me.btnApply.Enabled = False

    End Sub

    Private Sub UpdateLoggingLabel()

        ' Any value other than 1 counts as disabled.
        If XIAShared.Logging = 1 Then
            Me.lblLogging.Text = "Logging is enabled"
        Else
            Me.lblLogging.Text = "Logging is disabled"
        End If

    End Sub

    Private Sub ControlEdited() Handles chkUseLargeFonts.CheckedChanged, txtXIAURL.TextChanged
        Me.btnApply.Enabled = True
    End Sub

    Private Sub CommitSettings()

        ' Firstly do the test as any exception bails out
        ' of the method and we do not commit
        ValidateForm()

        Dim reg As RegistryKey = Nothing

        Try
            ' CreateSubKey opens the key for writing and creates it if absent; writing under
            ' LocalMachine usually needs administrative rights, hence the access-denied message
            ' below.
            reg = Registry.LocalMachine.CreateSubKey("SOFTWARE\CALSANEX Solutions\XIALinks")
            reg.SetValue("XIALinksServerAddress", Me.txtXIAURL.Text)

            If Me.chkUseLargeFonts.Checked = True Then
                reg.SetValue("EnableLargeText", "1")
            Else
                reg.SetValue("EnableLargeText", "0")
            End If

            ' Called only after both values are written, and a failure here is reported the same
            ' way as a write failure.
            XIAShared.ConfigureAddress()
        Catch ex As Exception
            Dim msg As String = ex.Message
            ' Only an exception of exactly this type gets the resource message. Every failure is
            ' wrapped so that the button handlers can show its Message.
            If (ex.GetType Is GetType(System.UnauthorizedAccessException)) = True Then
                msg = String.Format(My.Resources.Configuration.CommitSettingsAccessDenied, ex.Message)
            End If
            Throw New ApplicationException(msg, ex)
        Finally
            If reg Is Nothing = False Then
                reg.Close()
            End If
        End Try

        ' A registry error is thrown on to the caller like a validation error, so OK leaves the
        ' dialog open and Apply stays enabled.
        Me.btnApply.Enabled = False

    End Sub

    Private Sub ValidateForm()

        FormSupport.CheckControl(Me.txtXIAURL, "XIA Server URL")

        If Me.txtXIAURL.Text.ToLower.StartsWith("http://") = False And Me.txtXIAURL.Text.ToLower.StartsWith("https://") = False Then
            Throw New System.ApplicationException("The Configured value for the XIA Server address """ & Me.txtXIAURL.Text & """ is not in the correct format." & _
                Environment.NewLine & "This should be in the format of http://servername or https://servername")
        End If

        ' The live test also runs here, so a commit needs a reachable server, and its exception
        ' stops the commit.
        Me.TestConnection()

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            Me.CommitSettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.CommitSettings()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnTestURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestURL.Click

        Try
            ' Shows the returned text, "Connected as " followed by the service's WhoAmI result.
            MessageBox.Show(Me.TestConnection, "Connected", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XIAShared.HandleError(ex)
        End Try

    End Sub

    Private Function TestConnection() As String

        Dim retVal As String

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim service As New XIALinksService.PelroDorXIALinksServer
            service.Url = Me.txtXIAURL.Text
            If service.Url.EndsWith("/") = False Then
                service.Url += "/"
            End If
            service.Url += "linksservice.asmx"
            ' The service is called with the current Windows user's credentials.
            service.Credentials = CredentialCache.DefaultNetworkCredentials
            retVal = "Connected as " & service.WhoAmI
        Catch ex As Exception
            ' Every failure, including a malformed URL, reaches callers as one message beginning
            ' "Could not Connect".
            Throw New System.ApplicationException("Could not Connect: " & ex.Message)
        Finally
            ' Restores the cursor whether the call succeeds or throws.
            Me.Cursor = Cursors.Default
        End Try

        Return retVal

    End Function

    Private Sub ControlEdited(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseLargeFonts.CheckedChanged, txtXIAURL.TextChanged
    End Sub

    Private Sub btnToggleLogging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToggleLogging.Click

        Dim reg As RegistryKey = Nothing
        Try

            ' Takes effect at once and does not depend on Apply or OK.
            reg = Registry.LocalMachine.CreateSubKey("SOFTWARE\CALSANEX Solutions\XIALinks")

            ' Flips 1 to 0, and any other current value, not only 0, becomes 1; the registry
            ' stores it as a string.
            Dim loggingVal As Integer = 1
            If XIAShared.Logging = 1 Then
                loggingVal = 0
            End If
            reg.SetValue("Logging", loggingVal.ToString)
            ' The shared value changes only after the registry write succeeds, so a failed write
            ' leaves both unchanged.
            XIAShared.Logging = loggingVal

            UpdateLoggingLabel()

        Catch ex As Exception
            MessageBox.Show("Could not toggle Logging: " & ex.Message, "Error Setting Logging", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If reg Is Nothing = False Then
                reg.Close()
            End If
        End Try

    End Sub

End Class

' Wizard dialog that collects a web site's display name, description and address, then registers
' it as an enabled web-site application through the links service. The caller must pass the
' application object to RenderSettings before Next is clicked, because the Next handler writes
' into its ClientApplication and ConfiguredApplication reads it back. The first Next click
' validates and creates the application, and once the completion panel shows, the same button
' closes the dialog with OK.
Imports XIACommon

Public Class frmWebSite_Wizard
    Private oApplication As XIALinksService.Application

    Public ReadOnly Property ConfiguredApplication() As XIALinksService.ClientApplication
        Get
            Return Me.oApplication.ClientApplication
        End Get
    End Property
    Private Sub frmWebSite_Wizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.XIAHelp.HelpNamespace = XIAHelpFile
    End Sub
    Public Sub RenderSettings(ByVal oApplication As XIALinksService.Application)
        Me.oApplication = oApplication
    End Sub

#Region " Button Click "
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub ValidateForm()
        FormSupport.CheckControl(Me.txtApplicationName, "Web Site Display Name")
        FormSupport.CheckControl(Me.txtApplicationDescription, "Web Site Description")
        FormSupport.CheckControl(Me.txtWebSiteURL, "Web Site Address")

        If Not Me.txtWebSiteURL.Text.ToLower.StartsWith("http://") And Not Me.txtWebSiteURL.Text.ToLower.StartsWith("https://") And _
         Not Me.txtWebSiteURL.Text.ToLower.StartsWith("ftp://") And Not Me.txtWebSiteURL.Text.ToLower.StartsWith("mailto:") Then
            Throw New ApplicationException("The WebSite Address must start with http://, ftp://, https:// or mailto:")
        End If
    End Sub
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The completion panel only becomes visible after a successful create, so this branch acts
        ' as Finish.
        If Me.panelComplete.Visible Then
            Me.DialogResult = DialogResult.OK
            Me.Dispose()
        Else
            Try
                ValidateForm()
                Me.oApplication.ClientApplication.ApplicationName = txtApplicationName.Text
                Me.oApplication.ClientApplication.ApplicationDescription = txtApplicationDescription.Text
                Me.oApplication.ClientApplication.ApplicationEnabled = True
                Me.oApplication.ClientApplication.WebSiteURL = txtWebSiteURL.Text
                Me.oApplication.ClientApplication.Type = XIALinksService.ApplicationType.WebSite

                ' The ID returned by the service is stored on the client application so the caller
                ' sees it through ConfiguredApplication.
                Me.oApplication.ClientApplication.ApplicationID = oXIALinksService.DO_CreateApplication(Me.oApplication)

                Me.panelComplete.Visible = True
                ' Once the application exists, only Finish remains available.
                Me.btnCancel.Enabled = False
                Me.btnNext.Text = "Finish"
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error Creating Web Site", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End If

    End Sub


#End Region

    Private Sub btnTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            ' Process.Start hands the address to the system's default handler, so a mailto:
            ' address opens a mail client.
            Process.Start(txtWebSiteURL.Text)
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

End Class

' Runs a dialog that creates one standard file-or-application entry through the XIALinks service.
' RenderSettings must supply the Application object before Next is clicked, because that click
' writes the name, description and location into it. The click then sends it to
' DO_CreateApplication. The Next button has two stages: the first click validates and creates the
' entry, then shows the completion panel and becomes Finish. The second click closes the dialog
' with OK, after which the caller can read ConfiguredApplication.
Imports XIALinks.XIALinksService

Public Class frmApplication_Wizard
    ''' <summary>
    ''' Set only by RenderSettings and shared by the Next handler and ConfiguredApplication.
    ''' </summary>
    Dim oApplication As XIALinksService.Application
    ''' <summary>
    ''' After a successful Next this carries the ApplicationID returned by the service.
    ''' </summary>
    Public ReadOnly Property ConfiguredApplication() As ClientApplication
        Get
            Return oApplication.ClientApplication
        End Get
    End Property
    Private Sub frmApplication_Wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.XIAHelp.HelpNamespace = XIAHelpFile 'Setup the XIA Help File for all usages

    End Sub
    Public Sub RenderSettings(ByVal oApplication As XIALinksService.Application)

        Me.oApplication = oApplication
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Dispose()
    End Sub
    Private Sub ValidateForm()

        FormSupport.CheckControl(Me.txtApplicationName, "Application Display Name")

        FormSupport.CheckControl(Me.txtApplicationLocation, "Application Location")
        FormSupport.ValidatePath(Me.txtApplicationLocation.Text)

    End Sub


    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        ' The completion panel is visible only after a successful create, so this branch is the
        ' Finish click.
        If Me.panelComplete.Visible Then
            'We have completed the wizard now release the win32 resources

            Me.DialogResult = DialogResult.OK
            Me.Dispose()
            Exit Sub
        End If

        ' A failure in validation or in the service call is shown in a warning box and leaves the
        ' wizard on its first step so the user can retry.
        Try
            ValidateForm()
            'Now we are ready to save to the database


            Me.oApplication.ClientApplication.ApplicationName = Me.txtApplicationName.Text
            Me.oApplication.ClientApplication.ApplicationDescription = Me.txtApplicationDescription.Text
            Me.oApplication.ClientApplication.ApplicationEnabled = True
            ' Replaces any existing paths with a one-element array, so the entered location
            ' becomes the only path.
            Dim sPath(0) As String
            Me.oApplication.ClientApplication.PossibleApplicationPaths = sPath
            Me.oApplication.ClientApplication.PossibleApplicationPaths(0) = Me.txtApplicationLocation.Text
            Me.oApplication.ClientApplication.Type = ApplicationType.StandardFileOrApplication
            Me.oApplication.ClientApplication.ApplicationID = oXIALinksService.DO_CreateApplication(oApplication)
            Me.panelComplete.Location = New Point(160, 20)
            Me.panelComplete.Visible = True
            ' Disabled because the application now exists and cancelling would not undo it.
            Me.btnCancel.Enabled = False
            Me.btnNext.Text = "Finish"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Creating Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim oDialog As New OpenFileDialog
        oDialog.Filter = "All Files (*.*)|*.*"
        oDialog.Title = "Browse for Application"
        If oDialog.ShowDialog = DialogResult.OK Then
            Me.txtApplicationLocation.Text = oDialog.FileName
        End If

    End Sub


End Class

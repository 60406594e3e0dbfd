Public Class frmSectionProperties
    Inherits System.Windows.Forms.Form
    Private oSection As XIALinksService.Section
    Private InitialSectionName As String = ""

    Public HasUpdated As Boolean = False

    Public ReadOnly Property CurrentSection() As XIALinksService.Section
        Get
            Return oSection
        End Get
    End Property

    Private Sub frmSectionProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.XIAHelp.HelpNamespace = XIAShared.XIAHelpFile

    End Sub

    Public Sub RenderSettings(ByRef oSection As XIALinksService.Section)
        'This sub will render the settings within the specified
        'section object to the management console for modification
        '-----------------------------------------------------------

        'Update the local class object
        Me.oSection = oSection
        ' This is the baseline for the duplicate-name check, so keeping the current name never
        ' counts as a clash with this section itself.
        Me.InitialSectionName = oSection.SectionName

        'Display the simple settings
        Me.txtSectionName.Text = oSection.SectionName
        Me.txtSectionDescription.Text = oSection.SectionDescription

        'Display all the available section image files
        Me.cboSectionImages.Items.Add("[No Image]")
        ' Setting SelectedIndex here and in the loop raises SelectedIndexChanged, which enables
        ' Apply and loads the preview. That is why Apply is disabled again at the end of this sub.
        Me.cboSectionImages.SelectedIndex = 0
        Dim iIndex As Integer = 1
        Dim strFile As String
        For Each strFile In XIAShared.oXIALinksService.GET_SectionImages
            Me.cboSectionImages.Items.Add(strFile)
            ' Index 0 is the "[No Image]" entry, so file i of the list sits at combo index i+1.
            ' The match ignores case and surrounding spaces, and if no file matches, the selection
            ' stays on "[No Image]".
            If oSection.SectionImageFile.ToLower.Trim = strFile.ToLower.Trim Then Me.cboSectionImages.SelectedIndex = iIndex
            iIndex += 1
        Next


        'Display the section ID
        Me.DisplaySectionID()

        'Effectively reset the form's dirty flag
        Me.btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' This also fires while RenderSettings fills the controls, so callers must reset Apply after
    ''' loading.
    ''' </summary>
    Private Sub ControlEdited() Handles txtSectionName.TextChanged, txtSectionDescription.TextChanged, cboSectionImages.SelectedIndexChanged
        'The interface controls have been updated and changes
        'should now be permited to be committing
        '-------------------------------------------------------
        Me.btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' ValidateForm runs before any field is copied, so a rejected name leaves oSection unchanged.
    ''' Errors propagate to the button handlers.
    ''' </summary>
    Private Sub CommitSettings()
        'This sub will move the control selections made by the user and save
        'them into the application object, creating the Section if required
        '-------------------------------------------------------------------
        Me.ValidateForm()

        'Update simple section settings
        oSection.SectionName = Me.txtSectionName.Text
        oSection.SectionDescription = Me.txtSectionDescription.Text

        'Make the image selection now
        If Me.cboSectionImages.SelectedIndex = 0 Then
            'No image selected
            oSection.SectionImageFile = ""
        Else
            'An image selected
            oSection.SectionImageFile = Me.cboSectionImages.Text
        End If

        ' A SectionID of 0 marks a section the service has not yet created. The returned ID
        ' switches later commits to SET_Section.
        If oSection.SectionID = 0 Then
            'No Section ID was allocated by the server at the first Retrieve
            'upon form load, so this is a new Section. Create the Section
            'within the XIALinks Service and retrieve a SectionID
            oSection.SectionID = XIAShared.oXIALinksService.DO_CreateSection(oSection)

            'Update the display with our new ID
            Me.DisplaySectionID()
        Else
            'The SectionID is current for this Section so just update the existing
            XIAShared.oXIALinksService.SET_Section(oSection)
        End If

        'Reset the name of the section so that, if another edit action is instigated,
        'Direct allows the new name to be applied without triggering an invalid name
        Me.InitialSectionName = oSection.SectionName
        ' This is set only after a successful create or update. Cancel relies on it to report OK.
        Me.HasUpdated = True
        'Effectively reset the form's dirty flag
        Me.btnApply.Enabled = False

    End Sub

    Private Sub ValidateForm()
        'Validate the content of the form to ensure the correct information
        'has been added
        '------------------------------------------------------------------

        'Section Name
        FormSupport.CheckControl(txtSectionName, "Application Name")
        'Verify that a second section exists with the same name
        If Me.txtSectionName.Text.ToLower.Trim <> Me.InitialSectionName.ToLower.Trim AndAlso XIAShared.oXIALinksService.GET_SectionExists(Me.txtSectionName.Text) Then
            'Yes, a Section already exists with this name, abandon creation
            If Me.oSection.SectionID = 0 Then
                Throw New ApplicationException("You cannot create a Section with the name """ & Me.txtSectionName.Text & """ because there is already a Section configured with that name")
            Else
                Throw New ApplicationException("You cannot create rename this Section to """ & Me.txtSectionName.Text & """ because there is already a Section configured with that name")
            End If
        End If

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        'Apply any changes to the current session
        '----------------------------------------

        Try
            'Now instigate the save action
            CommitSettings()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Apply stays enabled after a failure because CommitSettings threw before resetting
            ' it.
            Exit Sub
        End Try


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Apply any changes to the current session
        '----------------------------------------
        Try
            'Now instigate the save action
            CommitSettings()
            ' The dialog closes only if the commit succeeded. Otherwise it stays open with the
            ' user's edits.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub DisplaySectionID()
        'Display the section ID if it is present
        '-------------------------------------------
        If oSection.SectionID <> 0 Then
            ' The ID is padded to four digits with an "S" prefix, e.g. 42 gives "S0042". Longer
            ' IDs are not cut, e.g. 12345 gives "S12345".
            Me.txtSectionID.Text = "S" & oSection.SectionID.ToString.PadLeft(4, "0"c)
        End If

    End Sub

    Private Sub cboSectionImages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSectionImages.SelectedIndexChanged
        'Handle a new selection being made from the available section images
        '-------------------------------------------------------------------
        Try
            If Me.cboSectionImages.SelectedIndex = 0 Then
                'No image has been selected so ignore
                Me.pbImagePreview.Image = Nothing
            Else
                'Get the selected image name, request the image as an
                'image data content stream. This is then
                'converted to a drawing object to display
                Dim strImage As String = Me.cboSectionImages.Text
                ' The service returns the image as a base64 string. Any failure is reported
                ' through HandleError, and the previous preview stays.
                Dim strData As String = XIAShared.oXIALinksService.GET_SectionImage(strImage)
                Me.pbImagePreview.Image = FormSupport.ImageFromBase64(strData)
            End If
        Catch exp As System.Exception
            XIAShared.HandleError(New ApplicationException("XIA could not display the selected Image: " & exp.Message))
        End Try


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel after a successful Apply still returns OK, so the caller refreshes.
        If Me.HasUpdated = True Then
            'Updates have been made by this form, ensure that the DialogResult is OK so the calling
            'form will refresh
            Me.DialogResult = DialogResult.OK
        Else
            'No updates we are aware of, so do not refresh the calling form
            Me.DialogResult = DialogResult.Cancel
        End If
        Me.Close()

    End Sub

End Class

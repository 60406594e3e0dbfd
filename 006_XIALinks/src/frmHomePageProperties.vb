' Loads the home page settings from the shared links service into the form's controls, enables
' Apply when any control changes, and writes the edited values back through the same service.
' RenderSettings must run before a commit, because CommitSettings edits and resends the settings
' object that RenderSettings fetched. Apply and OK both commit, and any exception during the
' commit is shown as a warning while the form stays open. Cancel returns OK if an earlier Apply
' succeeded, so the caller can tell that something was saved.
Option Strict On
Option Explicit On

Imports CALSANEX.Support
Imports CALSANEX.XIA.Support
Imports XIALinks.XIALinksService

Public Class frmHomePageProperties

    ''' <summary>
    ''' Fetched in RenderSettings, then changed in place and sent back by CommitSettings.
    ''' </summary>
    Private oHomePageSettings As HomePageSettings

    ''' <summary>
    ''' Set only after a successful save, so Cancel can still report OK.
    ''' </summary>
    Dim HasUpdated As Boolean = False

    Public Sub RenderSettings()

        oHomePageSettings = XIAShared.oXIALinksService.GET_HomePageSettings

        cboDefaultSection.Items.Clear()
        ' The two fixed entries use IDs 0 and 1, and the home page entry is the default selection.
        cboDefaultSection.Items.Add(New SectionItem("[Home Page]", 0))
        cboDefaultSection.Items.Add(New SectionItem("[All Applications]", 1))
        cboDefaultSection.SelectedIndex = 0

        ' ID 1 selects the second fixed entry. Any other ID is matched against the real sections
        ' in the loop below.
        If oHomePageSettings.DefaultSectionID = 1 Then
            cboDefaultSection.SelectedIndex = 1
        End If

        Dim Sections() As Section
        Dim counter As Integer
        Dim oSection As Section
        Dim intSection As Integer

        Sections = XIAShared.oXIALinksService.GET_Sections

        For counter = 0 To Sections.Length - 1
            oSection = Sections(counter)
            ' Add returns the new item's index, which is used to select the stored default. For
            ' example, if the default is 7 and section 7 is the third section returned, it lands
            ' at index 4.
            intSection = cboDefaultSection.Items.Add(New SectionItem(oSection.SectionName, oSection.SectionID))
            If oSection.SectionID = oHomePageSettings.DefaultSectionID Then
                cboDefaultSection.SelectedIndex = intSection
            End If
        Next

        txtHomePageTitle.Text = oHomePageSettings.WelcomeTitle
        txtHomePageNotes.Text = oHomePageSettings.WelcomeNotes

        chkShowAllApplicationsSection.Checked = oHomePageSettings.ShowAllApplicationsSection
        chkShowHelp.Checked = oHomePageSettings.ShowHelp
        chkAllowViewMissingApplications.Checked = oHomePageSettings.AllowViewMissingApplications
        txtTitleBarText.Text = oHomePageSettings.TitleBarText
        txtWidth.Text = oHomePageSettings.Width.ToString
        txtHeight.Text = oHomePageSettings.Height.ToString
        txtSplitterWidth.Text = oHomePageSettings.SplitterWidth.ToString
        chkExpandAllSections.Checked = oHomePageSettings.ExpandAllSections
        ' Filling the controls raises their change events, which enable Apply, so Apply is
        ' disabled last.
        btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' One handler for every editable control: any change means there is something to apply.
    ''' </summary>
    Private Sub ControlEdited() Handles txtHomePageTitle.TextChanged, txtHomePageNotes.TextChanged, _
        txtTitleBarText.TextChanged, cboDefaultSection.SelectedIndexChanged, txtSplitterWidth.TextChanged, _
        chkAllowViewMissingApplications.CheckedChanged, chkShowHelp.CheckedChanged, _
        chkShowAllApplicationsSection.CheckedChanged, txtHeight.TextChanged, txtWidth.TextChanged, _
        chkExpandAllSections.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub CommitSettings()
        ' Validation runs before any field is copied. The CInt calls below throw on text that
        ' cannot be converted, which stops the commit before the service call.
        ValidateForm()

        oHomePageSettings.WelcomeTitle = txtHomePageTitle.Text
        oHomePageSettings.WelcomeNotes = txtHomePageNotes.Text
        oHomePageSettings.ShowAllApplicationsSection = chkShowAllApplicationsSection.Checked
        oHomePageSettings.AllowViewMissingApplications = chkAllowViewMissingApplications.Checked
        oHomePageSettings.ShowHelp = chkShowHelp.Checked
        oHomePageSettings.TitleBarText = txtTitleBarText.Text
        ' The cast holds because RenderSettings only adds SectionItem entries.
        oHomePageSettings.DefaultSectionID = CType(cboDefaultSection.SelectedItem, SectionItem).ID
        oHomePageSettings.Width = CInt(txtWidth.Text)
        oHomePageSettings.Height = CInt(txtHeight.Text)
        oHomePageSettings.SplitterWidth = CInt(txtSplitterWidth.Text)
        oHomePageSettings.ExpandAllSections = chkExpandAllSections.Checked

        XIAShared.oXIALinksService.SET_HomePageSettings(oHomePageSettings)
        HasUpdated = True

        btnApply.Enabled = False
    End Sub

    Private Sub ValidateForm()
        CheckControl(txtHomePageTitle, "Home Page Title")

        CheckControlNumeric(txtSplitterWidth, "Splitter Width")
        CheckControlNumeric(txtWidth, "Form Width")
        CheckControlNumeric(txtHeight, "Form Height")
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            CommitSettings()
        Catch exApply As Exception
            MessageBox.Show(exApply.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            CommitSettings()
            ' The result is set only after the commit succeeds, so a failed OK leaves the dialog
            ' open.
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Catch exApply As Exception
            MessageBox.Show(exApply.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Earlier Apply clicks count as a change even when the user cancels afterwards.
        If HasUpdated Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler and the next have no Handles clause. The same checkbox events already reach
    ''' ControlEdited.
    ''' </summary>
    Private Sub chkShowHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ControlEdited()
    End Sub

    Private Sub chkAllowViewMissingApplications_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ControlEdited()
    End Sub

    ''' <summary>
    ''' Copies the master form's current size and splitter position into the text boxes. Their
    ''' TextChanged events then enable Apply.
    ''' </summary>
    Private Sub apCurrentDimensions_Clicked() Handles apCurrentDimensions.Clicked
        Me.txtHeight.Text = frmMaster.Height.ToString
        Me.txtWidth.Text = frmMaster.Width.ToString
        Me.txtSplitterWidth.Text = frmMaster.SplitterMaster.SplitterDistance.ToString
    End Sub
End Class

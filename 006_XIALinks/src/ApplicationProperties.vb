Public Class ApplicationProperties

    Private oApplication As XIALinksService.Application
    Public HasUpdated As Boolean = False

    ''' <summary>
    ''' Renders with no preferred section name, so the section comes from the application's own
    ''' SectionID.
    ''' </summary>
    Public Sub RenderSettings(ByRef oApplication As XIALinksService.Application)
        RenderSettings(oApplication, "")
    End Sub

    ''' <summary>
    ''' Returns the client settings of the object last passed to RenderSettings. It throws if
    ''' RenderSettings has not been called.
    ''' </summary>
    Public ReadOnly Property ConfiguredApplication() As XIALinksService.ClientApplication
        Get
            Return Me.oApplication.ClientApplication
        End Get
    End Property
    Private Sub ApplicationProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.XIAHelp.HelpNamespace = XIAShared.XIAHelpFile

    End Sub
    ''' <summary>
    ''' Fills every tab from the given application and keeps it for CommitSettings to write back
    ''' into. Paths, targets and sections are appended without clearing first, so call this only
    ''' once per form instance.
    ''' </summary>
    Public Sub RenderSettings(ByRef oApplication As XIALinksService.Application, ByVal SectionName As String)
        Me.oApplication = oApplication

        'Populate the general tab
        Me.txtApplicationName.Text = oApplication.ClientApplication.ApplicationName
        Me.txtApplicationDescription.Text = oApplication.ClientApplication.ApplicationDescription
        Me.chkApplicationEnabled.Checked = oApplication.ClientApplication.ApplicationEnabled

        ' Leaves the ID box empty for an application that has not been saved yet.
        Me.DisplayApplicationID()

        'populate the Path Locations
        Dim sPath As String
        For Each sPath In oApplication.ClientApplication.PossibleApplicationPaths()
            Me.lvApplicationLocations.Items.Add(sPath)
        Next

        'Populate the Execute Settings Tab
        Me.txtWorkingDirectory.Text = oApplication.ClientApplication.WorkingDirectory
        Me.txtCommandLineParameters.Text = oApplication.ClientApplication.CommandLineParameters

        ' Combo positions 0, 1 and 2 map to Normal, Maximized and Minimized, the same as in
        ' CommitSettings. Any other style leaves the combo unselected, and that style is then kept
        ' unchanged on commit.
        Select Case oApplication.ClientApplication.WindowStyle
            Case XIALinksService.ProcessWindowStyle.Normal
                Me.cboWindowStyle.SelectedIndex = 0
            Case XIALinksService.ProcessWindowStyle.Maximized
                Me.cboWindowStyle.SelectedIndex = 1
            Case XIALinksService.ProcessWindowStyle.Minimized
                Me.cboWindowStyle.SelectedIndex = 2
        End Select

        Me.chkCheckApplicationExists.Checked = oApplication.ClientApplication.CheckApplicationExists

        ' The check box is greyed out when the shared setting is off, but the stored value is
        ' still shown and saved back.
        Me.EnableDragAndDropToClientCheckBox.Enabled = XIAShared.EnableDragAndDropToClient
        Me.EnableDragAndDropToClientCheckBox.Checked = oApplication.ClientApplication.EnableDragAndDropToClient

        Me.chkElevate.Checked = oApplication.ClientApplication.Elevate
        Me.txtAdditionalRequiredFile.Text = oApplication.ClientApplication.AdditonalRequiredFile

        Me.txtWebSiteURL.Text = oApplication.ClientApplication.WebSiteURL

        'Display Settings Tab
        Me.radExtractIcon.Checked = oApplication.ClientApplication.ExtractIcon
        Me.radSpecificIcon.Checked = Not oApplication.ClientApplication.ExtractIcon
        Me.txtSpecificIconPath.Text = oApplication.ClientApplication.SpecificIconPath
        Me.chkShowOnHomePage.Checked = oApplication.ClientApplication.ShowOnHomePage

        'Client Requirements
        Me.cboArchitecture.SelectedIndex = oApplication.ClientApplication.Requirements.Architecture

        'Render the Restricted Subnets
        Me.radNetworks_All.Checked = oApplication.ClientApplication.ApplicationNetworks.AllowAllNetworks
        Me.radNetworks_Specified.Checked = Not oApplication.ClientApplication.ApplicationNetworks.AllowAllNetworks
        ' Runs after the radio buttons are set. The Specified handler enables the network panel
        ' only when that option is selected.
        Me.RenderAllowedNetworks()

        'Populate the Section dropdown
        Me.cboSection.Items.Add("[No Section]")
        ' Index 0 is always "[No Section]", which CommitSettings saves as SectionID 0.
        Me.cboSection.SelectedIndex = 0
        If Not XIAShared.oXIALinksService.GET_Sections Is Nothing Then
            Dim oSection As XIALinksService.Section
            For Each oSection In XIAShared.oXIALinksService.GET_Sections
                Dim iIndex As Integer
                iIndex = Me.cboSection.Items.Add(oSection.SectionName)
                If Me.oApplication.ClientApplication.SectionID = oSection.SectionID Then
                    Me.cboSection.SelectedIndex = iIndex
                End If

                ' This check runs after the ID match and overrides it. The comparison is
                ' case-insensitive and ignores surrounding spaces, so " Tools " selects "tools".
                ' If several sections match, the last one wins.
                If oSection.SectionName.ToLower.Trim = SectionName.ToLower.Trim Then
                    Me.cboSection.SelectedIndex = iIndex
                End If

            Next
        End If

        Select Case oApplication.ClientApplication.Type
            Case XIALinksService.ApplicationType.StandardFileOrApplication
                radType_Application.Checked = True
            Case XIALinksService.ApplicationType.WebSite
                radType_WebSite.Checked = True
            Case XIALinksService.ApplicationType.Directory
                radType_Directory.Checked = True
        End Select

        ToggleApplicationType()
        Me.txtDirectoryPath.Text = oApplication.ClientApplication.DirectoryPath

        If Not oApplication.ApplicationTargets Is Nothing Then
            Dim oApplicationTarget As XIALinksService.ApplicationTarget
            For Each oApplicationTarget In oApplication.ApplicationTargets

                ' Empty entries in the target array are skipped instead of creating blank rows.
                If oApplicationTarget Is Nothing Then Continue For
                Dim oItem As ListViewItem
                ' The Type and Action sub-item texts are parsed back in CommitSettings. "User or
                ' Group", "Machine" and the action names must match the cases there.
                oItem = Me.lvTargets.Items.Add(oApplicationTarget.Path)

                Select Case oApplicationTarget.ApplicationTargetType
                    Case XIALinksService.ApplicationTargetType.ActiveDirectoryUserGroup
                        oItem.SubItems.Add("User or Group")
                        oItem.SubItems.Add(oApplicationTarget.Action.ToString)
                        oItem.ImageIndex = 1
                    Case XIALinksService.ApplicationTargetType.MachineName
                        oItem.SubItems.Add("Machine")
                        oItem.SubItems.Add(oApplicationTarget.Action.ToString)
                        oItem.ImageIndex = 2
                    Case Else
                        ' An unrecognised target type stops rendering here, and the remaining
                        ' settings are not filled in.
                        Throw New ApplicationException("Unknown Application Target Type: " & oApplicationTarget.ApplicationTargetType.ToString)
                End Select
            Next
        End If

        Me.chkRepairEnable.Checked = oApplication.ClientApplication.RepairEnabled
        Me.grpbRepair.Enabled = Me.chkRepairEnable.Checked
        Me.txtRepairPath.Text = oApplication.ClientApplication.RepairPath
        Me.txtRepairParameters.Text = oApplication.ClientApplication.RepairParameters
        Me.txtRepairUsers.Text = String.Join(Environment.NewLine, oApplication.ClientApplication.RepairUsers)

        ' Setting the controls above raises their change handlers, which enable Apply. It is
        ' switched off last so a freshly opened dialog shows no pending edits.
        Me.btnApply.Enabled = False
    End Sub
    Private Sub DisplayApplicationID()
        'Check to see if this is a new application
        If Me.oApplication.ClientApplication.ApplicationID = 0 Then
            Exit Sub
        End If

        ' Example: ID 7 shows as "A0007". PadLeft never truncates, so ID 12345 shows as "A12345".
        Me.txtApplicationID.Text = "A" & Me.oApplication.ClientApplication.ApplicationID.ToString.PadLeft(4, "0"c)

    End Sub
    ''' <summary>
    ''' The parameterless form is also called directly by the repair, network and subnet handlers.
    ''' </summary>
    Private Sub ControlEdited() Handles txtApplicationDescription.TextChanged, txtApplicationName.TextChanged, chkApplicationEnabled.CheckedChanged, txtCommandLineParameters.TextChanged, txtWorkingDirectory.TextChanged, cboWindowStyle.SelectedIndexChanged, cboSection.SelectedIndexChanged, radExtractIcon.CheckedChanged, radSpecificIcon.CheckedChanged, txtSpecificIconPath.TextChanged, radType_WebSite.CheckedChanged, radType_Application.CheckedChanged, txtWebSiteURL.TextChanged, txtDirectoryPath.TextChanged, chkCheckApplicationExists.CheckedChanged, chkShowOnHomePage.CheckedChanged, txtRepairUsers.TextChanged, txtRepairParameters.TextChanged, txtRepairPath.TextChanged, txtAdditionalRequiredFile.TextChanged, EnableDragAndDropToClientCheckBox.CheckedChanged
        Me.btnApply.Enabled = True
    End Sub
    Private Sub ControlEdited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtApplicationDescription.TextChanged, txtApplicationName.TextChanged, chkApplicationEnabled.CheckedChanged, txtCommandLineParameters.TextChanged, txtWorkingDirectory.TextChanged, cboWindowStyle.SelectedIndexChanged, cboSection.SelectedIndexChanged, radExtractIcon.CheckedChanged, radSpecificIcon.CheckedChanged, txtSpecificIconPath.TextChanged, radType_WebSite.CheckedChanged, radType_Application.CheckedChanged, txtWebSiteURL.TextChanged, txtDirectoryPath.TextChanged, chkCheckApplicationExists.CheckedChanged, chkShowOnHomePage.CheckedChanged, txtRepairUsers.TextChanged, txtRepairParameters.TextChanged, txtRepairPath.TextChanged, txtAdditionalRequiredFile.TextChanged, cboArchitecture.SelectedIndexChanged, chkElevate.CheckedChanged, EnableDragAndDropToClientCheckBox.CheckedChanged
        Me.btnApply.Enabled = True
    End Sub
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            Me.CommitSettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.CommitSettings()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Committing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Validation runs before anything is written, so a rejected form leaves the application object
    ''' untouched. An unknown target type or action found later throws after the earlier fields have
    ''' already been overwritten. Exceptions go to the Apply or OK handler, which shows them and
    ''' keeps the dialog open.
    ''' </summary>
    Private Sub CommitSettings()

        'validate the form
        Me.ValidateForm()

        'Commit the Client Application settings first
        Me.oApplication.ClientApplication.ApplicationName = Me.txtApplicationName.Text
        Me.oApplication.ClientApplication.ApplicationDescription = Me.txtApplicationDescription.Text

        If Me.cboSection.SelectedIndex = 0 Then
            Me.oApplication.ClientApplication.SectionID = 0
        Else
            Me.oApplication.ClientApplication.SectionID = XIAShared.oXIALinksService.GET_SectionIDByName(Me.cboSection.SelectedItem.ToString)
        End If
        Me.oApplication.ClientApplication.ApplicationEnabled = Me.chkApplicationEnabled.Checked

        Dim oItem As ListViewItem
        ' Sized Count - 1, so an empty list gives a zero-length array. Only the standard
        ' application type requires at least one path.
        Dim ApplicationPaths(Me.lvApplicationLocations.Items.Count - 1) As String
        Me.oApplication.ClientApplication.PossibleApplicationPaths = ApplicationPaths
        For Each oItem In Me.lvApplicationLocations.Items
            Me.oApplication.ClientApplication.PossibleApplicationPaths(oItem.Index) = oItem.Text
        Next
        Me.oApplication.ClientApplication.AdditonalRequiredFile = Me.txtAdditionalRequiredFile.Text

        Me.oApplication.ClientApplication.WorkingDirectory = Me.txtWorkingDirectory.Text
        Me.oApplication.ClientApplication.CommandLineParameters = Me.txtCommandLineParameters.Text
        Select Case Me.cboWindowStyle.SelectedIndex
            Case 0
                Me.oApplication.ClientApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Normal
            Case 1
                Me.oApplication.ClientApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Maximized
            Case 2
                Me.oApplication.ClientApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Minimized
        End Select

        Me.oApplication.ClientApplication.CheckApplicationExists = Me.chkCheckApplicationExists.Checked
        Me.oApplication.ClientApplication.EnableDragAndDropToClient = Me.EnableDragAndDropToClientCheckBox.Checked
        Me.oApplication.ClientApplication.Elevate = Me.chkElevate.Checked

        Me.oApplication.ClientApplication.WebSiteURL = Me.txtWebSiteURL.Text

        'Display Settings
        Me.oApplication.ClientApplication.ExtractIcon = Me.radExtractIcon.Checked
        Me.oApplication.ClientApplication.SpecificIconPath = Me.txtSpecificIconPath.Text
        Me.oApplication.ClientApplication.ShowOnHomePage = Me.chkShowOnHomePage.Checked

        'Application Type
        If radType_Application.Checked Then Me.oApplication.ClientApplication.Type = XIALinksService.ApplicationType.StandardFileOrApplication
        If radType_WebSite.Checked Then Me.oApplication.ClientApplication.Type = XIALinksService.ApplicationType.WebSite
        If radType_Directory.Checked Then Me.oApplication.ClientApplication.Type = XIALinksService.ApplicationType.Directory
        Me.oApplication.ClientApplication.DirectoryPath = Me.txtDirectoryPath.Text

        'Commit the application targets
        ReDim Me.oApplication.ApplicationTargets(Me.lvTargets.Items.Count - 1) 'clear out the existing Targets
        For Each oItem In Me.lvTargets.Items
            Me.oApplication.ApplicationTargets(oItem.Index) = New XIALinksService.ApplicationTarget
            Me.oApplication.ApplicationTargets(oItem.Index).Path = oItem.Text
            ' Matching is case-insensitive against the texts written when the row was added.
            Select Case oItem.SubItems(1).Text.ToLower
                Case "user or group"
                    Me.oApplication.ApplicationTargets(oItem.Index).ApplicationTargetType = XIALinksService.ApplicationTargetType.ActiveDirectoryUserGroup
                Case "machine"
                    Me.oApplication.ApplicationTargets(oItem.Index).ApplicationTargetType = XIALinksService.ApplicationTargetType.MachineName
                Case Else
                    Throw New ApplicationException("Unknown Target Type: " & oItem.SubItems(1).Text)
            End Select
            Select Case oItem.SubItems(2).Text.ToLower
                Case "allow"
                    Me.oApplication.ApplicationTargets(oItem.Index).Action = XIALinksService.ApplicationTargetAction.Allow
                Case "deny"
                    Me.oApplication.ApplicationTargets(oItem.Index).Action = XIALinksService.ApplicationTargetAction.Deny
                Case Else
                    Throw New ApplicationException("Unknown Target Action: " & oItem.SubItems(2).Text)
            End Select
        Next

        'Commit the Client Requirements
        Me.oApplication.ClientApplication.Requirements.Architecture = Me.cboArchitecture.SelectedIndex

        'commit subnets
        Me.oApplication.ClientApplication.ApplicationNetworks.AllowAllNetworks = Me.radNetworks_All.Checked
        ReDim Me.oApplication.ClientApplication.ApplicationNetworks.AllowedNetworks(Me.lstvAllowedNetworks.Items.Count - 1)
        Dim subnetItem As ListViewItem
        Dim subNet As XIALinksService.NetworkAddress
        For Each subnetItem In Me.lstvAllowedNetworks.Items
            subNet = New XIALinksService.NetworkAddress

            subNet.Address = subnetItem.Text
            subNet.SubnetMask = subnetItem.SubItems(1).Text

            Me.oApplication.ClientApplication.ApplicationNetworks.AllowedNetworks(Me.lstvAllowedNetworks.Items.IndexOf(subnetItem)) = subNet
        Next

        'Commit the Repair Settings
        Me.oApplication.ClientApplication.RepairEnabled = Me.chkRepairEnable.Checked
        Me.oApplication.ClientApplication.RepairPath = Me.txtRepairPath.Text
        Me.oApplication.ClientApplication.RepairParameters = Me.txtRepairParameters.Text

        'commit list of repair users
        Me.txtRepairUsers.Text = Me.txtRepairUsers.Text.Replace(";", Environment.NewLine)
        Me.oApplication.ClientApplication.RepairUsers = Me.txtRepairUsers.Text.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)

        'CommitTheData
        If Me.oApplication.ClientApplication.ApplicationID = 0 Then
            Me.oApplication.ClientApplication.ApplicationID = XIAShared.oXIALinksService.DO_CreateApplication(Me.oApplication)
            Me.DisplayApplicationID()
        Else
            XIAShared.oXIALinksService.SET_Application(Me.oApplication)
        End If

        Me.btnApply.Enabled = False
        ' Once any commit succeeds, Cancel returns OK, so the caller still sees that data changed.
        Me.HasUpdated = True
        Return
    End Sub
    Private Sub ValidateForm()

        FormSupport.CheckControl(Me.txtApplicationName, "Application Name")

        ' Only the fields for the selected type are validated. Fields of the other types are still
        ' saved as entered.
        If Me.radType_Application.Checked Then
            If Me.lvApplicationLocations.Items.Count = 0 Then
                Me.tabcMaster.SelectedTab = Me.tabApplicationSettings
                Throw New ApplicationException("Please Enter at least one possible Application Path")
            End If

            Dim oItem As ListViewItem
            For Each oItem In Me.lvApplicationLocations.Items
                Try
                    FormSupport.ValidatePath(oItem.Text)
                Catch ex As Exception
                    Me.tabcMaster.SelectedTab = Me.tabApplicationSettings
                    oItem.Selected = True
                    oItem.EnsureVisible()
                    Throw New ApplicationException("The Application Path """ & oItem.Text & """ is not a valid path")
                End Try
            Next
        End If

        If Me.radType_Directory.Checked Then
            FormSupport.CheckControl(Me.txtDirectoryPath, "Directory Path")
            Try
                FormSupport.ValidatePath(Me.txtDirectoryPath.Text)
            Catch ex As Exception
                Me.tabcMaster.SelectedTab = Me.tabDirectorySettings
                Me.txtDirectoryPath.Focus()
                Throw New ApplicationException("The Directory Path """ & Me.txtDirectoryPath.Text & """ is not a valid path")
            End Try
        End If

        If Me.radType_WebSite.Checked Then
            FormSupport.CheckControl(Me.txtWebSiteURL, "Web Site Address")
            If Not Me.txtWebSiteURL.Text.ToLower.StartsWith("http://") And Not Me.txtWebSiteURL.Text.ToLower.StartsWith("https://") And Not Me.txtWebSiteURL.Text.ToLower.StartsWith("ftp://") And Not Me.txtWebSiteURL.Text.ToLower.StartsWith("mailto:") Then
                Me.tabcMaster.SelectedTab = Me.tabWebSiteSettings
                Throw New ApplicationException("The WebSite Address must start with http://, ftp://, https:// or mailto:")
            End If
        End If

        ' At least one target is required for every application type.
        If Me.lvTargets.Items.Count = 0 Then
            Me.tabcMaster.SelectedTab = Me.tabAudience
            Throw New ApplicationException("Please select at least one Target who will receive this Application")
        End If

    End Sub
    Private Sub ctxmApplicationPaths_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmApplicationPaths.Opening
        ' Remove and Properties both read SelectedItems(0), so they are disabled when nothing is
        ' selected.
        Me.ctxmApplicationPath_Remove.Enabled = Not Me.lvApplicationLocations.SelectedItems.Count = 0
        Me.ctxmApplicationPath_Properties.Enabled = Not Me.lvApplicationLocations.SelectedItems.Count = 0
    End Sub
    Private Sub apAddApplicationPath_Clicked() Handles apAddApplicationPath.Clicked
        Me.AddApplicationPath()
    End Sub
    Private Sub AddPathToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplicationPath_Add.Click
        Me.AddApplicationPath()
    End Sub
    Private Sub AddApplicationPath()

        Try
            Dim frmAddPath As New frmApplicationPath
            If frmAddPath.ShowDialog = Windows.Forms.DialogResult.OK Then

                'check the entry does not already exist in the list
                Dim li As ListViewItem
                For Each li In Me.lvApplicationLocations.Items
                    ' Duplicates are detected ignoring case and surrounding spaces, but the path
                    ' is stored as typed. Throwing here skips both Dispose and enabling Apply.
                    If li.Text.ToLower.Trim = frmAddPath.ApplicationPath.ToLower.Trim Then
                        Throw New ApplicationException("The specified Application Path is already in the list")
                    End If
                Next
                Me.lvApplicationLocations.Items.Add(frmAddPath.ApplicationPath)
            End If
            frmAddPath.Dispose()
            Me.btnApply.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cannot Add Application Path", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub ctxmApplicationPath_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplicationPath_Properties.Click

        Try
            Dim frmEditPath As New frmApplicationPath
            frmEditPath.ApplicationPath = Me.lvApplicationLocations.SelectedItems(0).Text
            If frmEditPath.ShowDialog = Windows.Forms.DialogResult.OK Then

                'check the entry does not already exist in the list
                Dim li As ListViewItem
                For Each li In Me.lvApplicationLocations.Items
                    If li IsNot Me.lvApplicationLocations.SelectedItems(0) AndAlso li.Text.ToLower.Trim = frmEditPath.ApplicationPath.ToLower.Trim Then
                        Throw New ApplicationException("The specified Application Path is already in the list")
                    End If
                Next
                Me.lvApplicationLocations.SelectedItems(0).Text = frmEditPath.ApplicationPath
            End If
            frmEditPath.Dispose()
            Me.btnApply.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cannot Edit Application Path", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub ctxmApplicationPath_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplicationPath_Remove.Click
        Try
            ' Only the first selected path is removed.
            Me.lvApplicationLocations.Items.Remove(Me.lvApplicationLocations.SelectedItems(0))
            Me.btnApply.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cannot Remove Application Path", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub btnBrowseIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseIcon.Click
        Me.oFileBrowser.ShowDialog()
        ' An empty FileName leaves the existing path unchanged. The preview is refreshed either
        ' way.
        If Me.oFileBrowser.FileName <> "" Then Me.txtSpecificIconPath.Text = Me.oFileBrowser.FileName
        Me.PreviewIcon()
    End Sub
    Private Sub radExtractIcon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radExtractIcon.CheckedChanged
        Me.grpbSpecificIcon.Enabled = Not Me.radExtractIcon.Checked
    End Sub
    Private Sub radSpecificIcon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSpecificIcon.CheckedChanged
        ' Both handlers test radExtractIcon, so whichever button raises the event gives the same
        ' result.
        Me.grpbSpecificIcon.Enabled = Not Me.radExtractIcon.Checked
    End Sub
    Private Sub lnkShowIcon_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkShowIcon.LinkClicked
        Me.PreviewIcon()
    End Sub
    Private Sub PreviewIcon()
        Try
            ' Both lists are cleared first so that image index 0 always refers to the newly loaded
            ' icon. If loading fails, the preview is left empty.
            Me.imglApplication.Images.Clear()
            Me.lvPreviewIcon.Items.Clear()
            Dim oIcon As Icon = IconExtraction.GetLargeIcon(Me.txtSpecificIconPath.Text)
            Me.imglApplication.Images.Add(oIcon)
            oIcon.Dispose()
            Me.lvPreviewIcon.Items.Add(Me.txtApplicationName.Text, 0)
        Catch ex As Exception
            MessageBox.Show("Cannot Preview this Icon: " & ex.Message, "Cannot Preview Icon", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub radType_Application_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radType_Application.CheckedChanged
        ToggleApplicationType()
    End Sub
    Private Sub radType_Directory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radType_Directory.CheckedChanged
        ToggleApplicationType()
    End Sub
    Private Sub radType_WebSite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radType_WebSite.CheckedChanged
        ToggleApplicationType()
    End Sub
    ''' <summary>
    ''' Tabs are detached first and then re-attached, so the result is the same whatever type was
    ''' shown before. General and Requirements are never detached, so they stay first. The
    ''' re-attached tabs follow them in this order. Repair is shown only for the standard file or
    ''' application type.
    ''' </summary>
    Private Sub ToggleApplicationType()
        Me.tabWebSiteSettings.Parent = Nothing
        Me.tabApplicationSettings.Parent = Nothing
        Me.tabDirectorySettings.Parent = Nothing
        Me.tabAudience.Parent = Nothing
        Me.tabDisplaySettings.Parent = Nothing
        Me.tabRepair.Parent = Nothing

        If radType_Application.Checked Then Me.tabApplicationSettings.Parent = Me.tabcMaster
        If radType_Application.Checked Then Me.tabRepair.Parent = Me.tabcMaster
        If radType_Directory.Checked Then Me.tabDirectorySettings.Parent = Me.tabcMaster
        If radType_WebSite.Checked Then Me.tabWebSiteSettings.Parent = Me.tabcMaster
        Me.tabAudience.Parent = Me.tabcMaster
        Me.tabDisplaySettings.Parent = Me.tabcMaster

    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Me.oFolderBrowser.ShowDialog()
        If Me.oFolderBrowser.SelectedPath <> "" Then Me.txtDirectoryPath.Text = Me.oFolderBrowser.SelectedPath
        Me.txtDirectoryPath.Focus()
    End Sub
    Private Sub chkCheckApplicationExists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckApplicationExists.Click
        ' Click fires after the check state has changed, so this warns when the box is being
        ' cleared while more than one path exists.
        If Not Me.chkCheckApplicationExists.Checked And Me.lvApplicationLocations.Items.Count > 1 Then
            MessageBox.Show("You have selected ""Do No Check Application Existance"" however there are multiple Application Paths configured." & Environment.NewLine & "In this Configuration XIA will always use the first configured Application Path.", "Configuration Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub ctxmUserGroupTargets_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmUserGroupTargets_Add.Click
        Me.AddUserGroupTarget()
    End Sub
    Private Sub AddUserGroupTarget()

        Try
            Dim frmAddUserGroup As New frmUserGroupTarget
            If frmAddUserGroup.ShowDialog = Windows.Forms.DialogResult.OK Then

                'for each checked item, check it has not already been added dont add it
                Dim UserGroupString As String
                For Each UserGroupString In frmAddUserGroup.UserGroupAccounts
                    Dim bExists As Boolean = False
                    Dim lviItem As ListViewItem
                    For Each lviItem In Me.lvTargets.Items
                        ' Names are compared against every target regardless of type, so a machine
                        ' and a group with the same name cannot both be added.
                        If lviItem.Text.ToLower.Trim = UserGroupString.ToLower.Trim Then bExists = True
                    Next
                    If Not bExists Then
                        Dim liItem As ListViewItem
                        ' Image index 1 is the users icon and 2 is the computer icon in
                        ' imglMaster, matching RenderSettings.
                        liItem = Me.lvTargets.Items.Add(UserGroupString, 1)
                        liItem.SubItems.Add("User or Group")
                        liItem.SubItems.Add(frmAddUserGroup.Action.ToString)
                    End If
                Next
            End If
            frmAddUserGroup.Dispose()
            Me.btnApply.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cannot add the User or Group Target", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub ctxmUserGroupTargets_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmTargets.Opening
        Me.ctxmTargets_Remove.Enabled = Not Me.lvTargets.SelectedItems.Count = 0
    End Sub
    Private Sub ctxmUserGroupTargets_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmTargets_Remove.Click
        Try
            If Me.lvTargets.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            Dim question As String
            If Me.lvTargets.SelectedItems.Count = 1 Then
                question = "Remove the target: " & Me.lvTargets.SelectedItems(0).Text & "?"
            Else
                question = String.Format("Remove the {0} selected targets?", Me.lvTargets.SelectedItems.Count)
            End If
            ' Answering No leaves the list and the Apply state unchanged.
            If MessageBox.Show(question, "Remove Target", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Dim lvItem As ListViewItem
            For Each lvItem In Me.lvTargets.SelectedItems
                Me.lvTargets.Items.Remove(lvItem)
            Next
            Me.btnApply.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cannot Remove Target", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub AddComputerTargetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddComputerTargetToolStripMenuItem.Click
        AddMachineTarget()
    End Sub
    Private Sub AddMachineTarget()

        Try
            Dim frmAddMachine As New frmMachineTarget
            If frmAddMachine.ShowDialog = Windows.Forms.DialogResult.OK Then

                'for each checked item, check it has not already been added dont add it
                Dim MachineString As String
                For Each MachineString In frmAddMachine.MachineAccounts
                    Dim bExists As Boolean = False
                    Dim lviItem As ListViewItem
                    For Each lviItem In Me.lvTargets.Items
                        If lviItem.Text.ToLower.Trim = MachineString.ToLower.Trim Then bExists = True
                    Next
                    If Not bExists Then
                        Dim liItem As ListViewItem
                        ' Same rule as for user and group targets: image 2 is the computer icon,
                        ' and the Type text must stay "Machine" for CommitSettings.
                        liItem = Me.lvTargets.Items.Add(MachineString, 2)
                        liItem.SubItems.Add("Machine")
                        liItem.SubItems.Add(frmAddMachine.Action.ToString)
                    End If
                Next
            End If
            frmAddMachine.Dispose()
            Me.btnApply.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cannot add the Machine Target", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing after a successful Apply reports OK even though the last edits were discarded.
        If Me.HasUpdated Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub
    Private Sub chkRepairEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRepairEnable.CheckedChanged
        Me.grpbRepair.Enabled = Me.chkRepairEnable.Checked
        ControlEdited()
    End Sub
    Private Sub radNetworks_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.PanelNetworks.Enabled = Me.radNetworks_Specified.Checked
        ControlEdited()
    End Sub
    Private Sub radNetworks_Specified_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNetworks_Specified.CheckedChanged
        Me.PanelNetworks.Enabled = Me.radNetworks_Specified.Checked
        ControlEdited()
        ' Focus moves to the address box only when restricting to specified networks.
        If Me.radNetworks_Specified.Checked Then Me.AddressField.Focus()
    End Sub
    Private Sub btnAddNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNetwork.Click
        Try
            'get the correct subnet address and check it isn't already in the list
            Dim networkAddress As System.Net.IPAddress = CALSANEX.XIA.Support.NetworkSupport.GetNetworkAddress(Me.AddressField.IPAddress, Me.SubnetMaskField.IPAddress)
            Dim nlviitem As ListViewItem
            For Each nlviitem In Me.lstvAllowedNetworks.Items
                If nlviitem.Text = networkAddress.ToString And nlviitem.SubItems(1).Text = Me.SubnetMaskField.IPAddress.ToString Then
                    Throw New ApplicationException("The subnet is already in the list")
                End If
            Next

            'everything checks out add the network to the list view
            Dim lvItem As ListViewItem
            lvItem = Me.lstvAllowedNetworks.Items.Add(networkAddress.ToString)
            lvItem.SubItems.Add(Me.SubnetMaskField.IPAddress.ToString)
            ControlEdited()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Adding Subnet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub RenderAllowedNetworks()
        'clear any existing networks
        Me.lstvAllowedNetworks.Items.Clear()

        'Build the list
        Dim oSubnet As XIALinksService.NetworkAddress
        ' AllowedNetworks must not be Nothing, because For Each over Nothing throws.
        For Each oSubnet In Me.oApplication.ClientApplication.ApplicationNetworks.AllowedNetworks
            Dim lvItem As ListViewItem
            lvItem = Me.lstvAllowedNetworks.Items.Add(oSubnet.Address)
            lvItem.SubItems.Add(oSubnet.SubnetMask)
        Next

    End Sub
    Private Sub btnRemoveNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveNetwork.Click
        ' Only the first selected network is removed.
        If Me.lstvAllowedNetworks.SelectedItems.Count = 0 Then Exit Sub
        Me.lstvAllowedNetworks.Items.Remove(Me.lstvAllowedNetworks.SelectedItems(0))
        ControlEdited()
    End Sub
    Private Sub chkCheckApplicationExists_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckApplicationExists.CheckedChanged
        ' The extra file can only be edited while the existence check is on. Its text is still
        ' saved when the box is disabled.
        Me.txtAdditionalRequiredFile.Enabled = Me.chkCheckApplicationExists.Checked
    End Sub
End Class

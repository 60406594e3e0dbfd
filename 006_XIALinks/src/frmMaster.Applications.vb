' Manages the cached list of configured applications in MyApplications.Applications: it locates
' each entry on this machine, lists entries per section, and launches, creates, duplicates,
' deletes, edits and unpins them. LocateApplication runs on an entry in place. It applies the
' network allow list and the architecture requirements, expands environment variables, then sets
' ApplicationLocated, ApplicationLocationPath and IconIndex. DisplaySection reads those flags to
' fill lvApplications for the section in tvMenuTree, and RenderApplication fills the detail panel
' from the selected item's Tag, which holds the ApplicationID. Every path that adds or replaces a
' cached entry calls LocateApplication before DisplaySection, so the list never shows an entry
' whose flags and icon index are unset. imglApplications holds fixed images at indices 0 to 3 that
' these branches use directly, and each extracted icon is appended after them.
#Region "Imports"

Imports System.DirectoryServices
Imports CALSANEX.Common.Windows.Support
Imports CALSANEX.Common.Windows.UI
Imports CALSANEX.ISMS.UI.Windows.Support
Imports CALSANEX.XIA.Support
Imports System.IO
Imports System.Diagnostics

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

#End Region

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form


#Region "Locate Application"

    ''' <summary>
    ''' Updates the passed entry in place rather than returning a result. When the network check
    ''' rejects the entry, the method exits early, and the located, path and icon fields keep
    ''' whatever values the entry arrived with.
    ''' </summary>
    Private Sub LocateApplication(ByVal oApplication As XIALinksService.ClientApplication)
        Log("Locating Application " & oApplication.ApplicationName & " [" & oApplication.ApplicationID.ToString & "]")

        'Check Network
        If Not oApplication.ApplicationNetworks.AllowAllNetworks And Not IsXIAAdmin Then
            'Check each network
            Dim bLocateAllowed As Boolean = False
            Log(" Testing network targets")
            For Each oNetwork As XIALinksService.NetworkAddress In oApplication.ApplicationNetworks.AllowedNetworks
                If NetworkSupport.IsInSameSubnet(oNetwork.Address, oNetwork.SubnetMask) Then
                    Log("  - Matches network allow")
                    bLocateAllowed = True
                End If
            Next

            ' An empty AllowedNetworks list leaves bLocateAllowed False, so the entry is rejected.
            If Not bLocateAllowed Then
                Log(" This application is not allowed on this machine due to the network address")
                Exit Sub
            End If
        Else
            Log(" This application is allowed on any network")
        End If

        ' Stored on the entry so that DisplaySection can hide the entry or tint it light blue. A
        ' failed requirement does not stop the location steps below.
        oApplication.Requirements.MeetsRequirements = CheckRequirements(oApplication)

        'Establish the application details
        oApplication.ApplicationLocated = False
        ' Resets the fields before the type branch so that a re-located entry, for example after
        ' an edit or unpin, does not keep an old path or icon. A Directory entry whose folder is
        ' missing ends with ApplicationLocated False and IconIndex 0.
        oApplication.ApplicationLocationPath = ""
        oApplication.IconIndex = 0

        'Expand paths
        ExpandPaths(oApplication)

        Select Case oApplication.Type
            Case XIALinksService.ApplicationType.StandardFileOrApplication
                ' When existence checks are off, the first candidate path is trusted without
                ' testing it, so PossibleApplicationPaths needs at least one entry. An icon is
                ' taken only from SpecificIconPath. With no path set, the icon stays at slot 0.
                ' This branch has no Try, so an icon failure here reaches the caller.
                If Not oApplication.CheckApplicationExists Then
                    Log(" - Bypassing application existence checks")
                    oApplication.ApplicationLocated = True
                    oApplication.ApplicationLocationPath = oApplication.PossibleApplicationPaths(0)
                    If Not String.IsNullOrEmpty(oApplication.SpecificIconPath) Then
                        Log(" - Extracting Icon from specific file " & oApplication.SpecificIconPath)
                        Dim oIcon As Drawing.Icon = IconExtraction.GetLargeIcon(oApplication.SpecificIconPath)
                        imglApplications.Images.Add(oIcon)
                        oIcon.Dispose()
                        ' Images.Add appends to the end of the list, so Count - 1 is the slot just
                        ' filled. For example, 4 fixed images plus this icon gives index 4.
                        oApplication.IconIndex = imglApplications.Images.Count - 1
                    End If
                Else
                    ' The candidates are tried in array order, and the first path that exists and
                    ' also passes the required-file test wins.
                    For Each sPath As String In oApplication.PossibleApplicationPaths
                        Log(" - Checking path " & sPath)
                        If File.Exists(sPath) Then
                            If Not String.IsNullOrEmpty(oApplication.AdditonalRequiredFile) Then
                                Dim _RequiredFile As String = oApplication.AdditonalRequiredFile
                                ' A relative extra file is resolved against the folder of the
                                ' candidate that was found. For example, sPath "C:\Tools\app.exe"
                                ' with "lib\x.dll" gives "C:\Tools\lib\x.dll". ExpandPaths turns
                                ' Nothing into "", so the IsNullOrEmpty test above covers an unset
                                ' value.
                                If Not Path.IsPathRooted(_RequiredFile) Then
                                    _RequiredFile = String.Format("{0}\{1}", Path.GetDirectoryName(sPath), _RequiredFile)
                                End If

                                If Not File.Exists(_RequiredFile) Then
                                    Log(String.Format(" - Found application in path '{0}' however the required additional file '{1}' was not found.", sPath, _RequiredFile))
                                    ' Moves on to the next candidate path, so an executable
                                    ' without its companion file counts as not found at this
                                    ' location.
                                    Continue For
                                End If
                            End If

                            ' The entry is marked located before the icon is tried, so an icon
                            ' failure only drops the icon back to slot 0 and does not hide the
                            ' entry.
                            oApplication.ApplicationLocated = True
                            oApplication.ApplicationLocationPath = sPath
                            Try
                                'Extract the icon
                                Dim oIcon As Drawing.Icon
                                If oApplication.ExtractIcon Then
                                    Log(" - Extracting Icon from Application")
                                    ' With ExtractIcon set, the icon comes from the located
                                    ' executable itself. Otherwise it comes from SpecificIconPath.
                                    oIcon = IconExtraction.GetLargeIcon(oApplication.ApplicationLocationPath)
                                Else
                                    Log(" - Extracting Icon from specific file " & oApplication.SpecificIconPath)
                                    oIcon = IconExtraction.GetLargeIcon(oApplication.SpecificIconPath)
                                End If
                                imglApplications.Images.Add(oIcon)
                                oIcon.Dispose()
                                oApplication.IconIndex = imglApplications.Images.Count - 1

                            Catch ex As Exception
                                Log("Could not locate specific icon for Application: """ & oApplication.ApplicationName & """ - " & ex.Message)
                                oApplication.IconIndex = 0
                            End Try
                            ' Stops at the first usable path, so the lower-priority candidates are
                            ' never checked.
                            Exit For
                        End If
                    Next
                    If Not oApplication.ApplicationLocated Then
                        Log(" - Application not found")
                    End If
                End If
            Case XIALinksService.ApplicationType.Directory
                ' A folder counts as located only when it exists. With ExtractIcon set, the fixed
                ' image at slot 2 is used instead of reading an icon from the folder.
                If Directory.Exists(oApplication.DirectoryPath) Then
                    oApplication.ApplicationLocated = True
                    Try
                        If oApplication.ExtractIcon Then
                            oApplication.IconIndex = 2
                        Else
                            Dim oIcon As Drawing.Icon = IconExtraction.GetLargeIcon(oApplication.SpecificIconPath)
                            imglApplications.Images.Add(oIcon)
                            oIcon.Dispose()
                            oApplication.IconIndex = imglApplications.Images.Count - 1
                        End If
                    Catch ex As Exception
                        ' After this failure the entry stays located and its IconIndex stays at
                        ' the 0 set earlier.
                        Log("Could not locate specific icon for Directory: """ & oApplication.ApplicationName & """ - " & ex.Message)
                    End Try
                End If
            Case XIALinksService.ApplicationType.WebSite
                ' Web sites get no existence check and always count as located. They still had to
                ' pass the network check, and their requirement result is still applied by
                ' DisplaySection. Slot 1 is the fixed web icon, which a custom icon can replace.
                oApplication.ApplicationLocated = True
                oApplication.IconIndex = 1

                If Not oApplication.ExtractIcon Then
                    Try
                        Dim oIcon As Drawing.Icon = IconExtraction.GetLargeIcon(oApplication.SpecificIconPath)
                        imglApplications.Images.Add(oIcon)
                        oIcon.Dispose()
                        oApplication.IconIndex = imglApplications.Images.Count - 1

                    Catch ex As Exception
                        Log("Could not locate specific icon for Web Site: """ & oApplication.ApplicationName & """ - " & ex.Message)
                    End Try
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The x86 test uses IntPtr.Size, the bitness of this process; the x64 test asks whether Windows
    ''' is 64-bit, so a 32-bit process on 64-bit Windows passes both.
    ''' </summary>
    Public Function CheckRequirements(ByVal Application As XIALinksService.ClientApplication) As Boolean

        ' A 32-bit process has IntPtr.Size 4 and passes the x86 test, while a 64-bit process has
        ' size 8 and fails it. Any architecture value other than x86 or x64 falls through to True.
        If Application.Requirements.Architecture = XIALinksService.ArchitectureType.x86 AndAlso IntPtr.Size <> 4 Then
            Log("The application is targeted to x86 systems only and this is a 64bit platform")
            Return False
        End If

        If Application.Requirements.Architecture = XIALinksService.ArchitectureType.x64 AndAlso Not Environment.Is64BitOperatingSystem Then
            Log("The application is targeted to x64 systems only and this is a 32bit platform")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Rewrites the entry's path fields in place. Web site entries return before any expansion, so
    ''' their fields keep any Nothing values, while every other type has Nothing turned into "".
    ''' Later code depends on that, for example the IsNullOrEmpty test and the WorkingDirectory = ""
    ''' test in StartApplication. A PossibleApplicationPaths of Nothing fails on .Length, and that
    ''' error is wrapped below.
    ''' </summary>
    Private Sub ExpandPaths(ByVal Application As XIALinksService.ClientApplication)
        Try
            If Application.Type = XIALinksService.ApplicationType.WebSite Then Exit Sub

            If Application.PossibleApplicationPaths.Length > 0 Then
                For i As Integer = 0 To Application.PossibleApplicationPaths.Length - 1
                    ' Each array element is replaced in place, so the expanded paths stay on the
                    ' cached entry for later launches.
                    Application.PossibleApplicationPaths(i) = ExpandPath(Application.PossibleApplicationPaths(i))
                Next
            End If
            Application.AdditonalRequiredFile = ExpandPath(Application.AdditonalRequiredFile)
            Application.RepairPath = ExpandPath(Application.RepairPath)
            Application.DirectoryPath = ExpandPath(Application.DirectoryPath)
            Application.WorkingDirectory = ExpandPath(Application.WorkingDirectory)
            Application.CommandLineParameters = ExpandPath(Application.CommandLineParameters)
        Catch ex As Exception
            Throw New ApplicationException("Error expanding paths - " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps Nothing to "" so callers can compare with "" safely. ExpandEnvironmentVariables leaves
    ''' any %NAME% it does not recognise unchanged.
    ''' </summary>
    Private Function ExpandPath(ByVal Path As String) As String
        If Path Is Nothing Then Return ""

        Return Environment.ExpandEnvironmentVariables(Path)
    End Function

#End Region


#Region "Applications"


#Region "Rendering"

    ''' <summary>
    ''' Every tree selection chooses between the welcome panel and the applications panel.
    ''' </summary>
    Private Sub tvMenuTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMenuTree.AfterSelect
        RenderSelectedSection()
    End Sub

    ''' <summary>
    ''' This sub displays the relevent section that is selected
    ''' </summary>
    Private Sub RenderSelectedSection()
        ' The root node's Tag is the marker "NODROOT". Every other node's Tag must convert to a
        ' section ID, because DisplaySection applies CInt to it.
        If tvMenuTree.SelectedNode.Tag.ToString = "NODROOT" Then
            panelWelcome.Visible = True
            panelApplications.Visible = False
        Else
            panelWelcome.Visible = False
            panelApplications.Visible = True
            DisplaySection()
        End If

    End Sub

    Private Sub RenderHomePage()
        Try
            lblWelcomeTitle.Text = HomePageSettings.WelcomeTitle
            tslXIAStandard.Text = HomePageSettings.TitleBarText
            ' Converts bare line feeds to Environment.NewLine, because a multiline TextBox only
            ' breaks lines on CR LF.
            txtWelcomeNotes.Text = HomePageSettings.WelcomeNotes.Replace(Char.ConvertFromUtf32(10), Environment.NewLine)
            Me.Text = HomePageSettings.TitleBarText
            If IsOffline Then
                Me.Text += " [Offline]"
            End If
            ' Admins always see help and the show-missing menu option, whatever the home page
            ' settings say.
            apLearnMore.Visible = (HomePageSettings.ShowHelp Or IsXIAAdmin)
            mnuHelp.Visible = (HomePageSettings.ShowHelp Or IsXIAAdmin)
            mnuView_ShowApplicationsNotFound.Visible = (HomePageSettings.AllowViewMissingApplications Or IsXIAAdmin)
            ' The size is set before CenterToScreen so that centering uses the final dimensions.
            Me.Width = HomePageSettings.Width
            Me.Height = HomePageSettings.Height
            Me.CenterToScreen()
            SplitterMaster.SplitterDistance = HomePageSettings.SplitterWidth
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' This sub populates the displayed applications in the listview that are in the associated 
    '''   category.
    ''' </summary>
    Private Sub DisplaySection()
        ' Repeats the root check because the create, delete, duplicate and edit paths call this
        ' method directly, without going through RenderSelectedSection.
        If tvMenuTree.SelectedNode.Tag.ToString = "NODROOT" Then Exit Sub

        lvApplications.Items.Clear()

        Dim iSelectedSection As Integer

        iSelectedSection = CInt(tvMenuTree.SelectedNode.Tag)

        ' Section 0 is the "All Applications" view built locally below, and it cannot be edited.
        apEditSection.Enabled = (iSelectedSection <> 0)

#Region "Retrieve Section"

        Dim oSection As XIALinksService.Section
        ' Cleared first so that a section ID missing from MyApplications.Sections leaves Nothing
        ' here and triggers the exception below. The exception is not caught in this method.
        oCurrentSection = Nothing

        'If the section ID = 0 then we are looking at the "All Applications" card
        If iSelectedSection = 0 Then
            'Look at All Applications Tab
            oCurrentSection = New XIALinksService.Section
            oCurrentSection.SectionDescription = My.Resources.Common.AllApplicationsDescription
            oCurrentSection.SectionName = My.Resources.Common.AllApplications
            ' The built section's SectionID is left at its default. The create handlers test
            ' SectionID = 0 to pass an empty section name in this case.
            oCurrentSection.SectionImageFile = "AllApplications.jpg"
        Else
            For Each oSection In MyApplications.Sections
                If oSection.SectionID = iSelectedSection Then
                    oCurrentSection = oSection
                    Exit For
                End If
            Next
        End If

        If oCurrentSection Is Nothing Then Throw New ApplicationException("The currently selected Section """ & tvMenuTree.SelectedNode.Text & """ was not found")

#End Region

#Region "Render Section"

        lblApplicationName.Text = oCurrentSection.SectionName
        txtApplicationDescription.Text = oCurrentSection.SectionDescription.Replace(Char.ConvertFromUtf32(10), Environment.NewLine)

        ' When online, the header image is fetched from the service as Base64 text, and any
        ' failure simply blanks the image. When offline, a built-in resource is shown instead.
        If Not IsOffline Then
            Try
                Dim sImage As String = oXIALinksService.GET_SectionImage(oCurrentSection.SectionImageFile)
                pbSectionHeader.Image = ImageFromBase64(sImage)
            Catch ex As Exception
                pbSectionHeader.Image = Nothing
            End Try
        Else
            pbSectionHeader.Image = My.Resources.SectionImages.XIABack
            Log("Displaying the default section image as the system is currently offline")
        End If

        'add the applications for this section to the list
        Dim oItem As ListViewItem

        For Each oApplication As XIALinksService.ClientApplication In MyApplications.Applications

            ' Deleted entries stay in the array with only a flag set, so they are filtered out
            ' here rather than removed.
            If oApplication.HasBeenDeleted Then Continue For

            If oApplication.SectionID = iSelectedSection Or iSelectedSection = 0 Then
                ' An entry is listed when it is both located and meets its requirements, or when
                ' "show applications not found" is checked.
                If Not (oApplication.ApplicationLocated And oApplication.Requirements.MeetsRequirements) And Not mnuView_ShowApplicationsNotFound.Checked Then Continue For
                ' The 0 passed to Add is overwritten at once by the entry's own IconIndex.
                oItem = lvApplications.Items.Add(oApplication.ApplicationName, 0)
                oItem.SubItems.Add(oApplication.ApplicationDescription)
                oItem.ImageIndex = oApplication.IconIndex
                oItem.ToolTipText = oApplication.ApplicationDescription
                ' The ApplicationID in Tag is how every other handler maps a list item back to its
                ' cached entry.
                oItem.Tag = oApplication.ApplicationID
                ' The requirements tint is applied after this one, so an entry that is missing and
                ' also fails its requirements ends up light blue.
                If Not oApplication.ApplicationLocated Then
                    oItem.BackColor = Color.Pink
                End If

                If Not oApplication.Requirements.MeetsRequirements Then
                    oItem.BackColor = Color.LightBlue
                End If
            End If
        Next

        ' The list was just cleared and refilled with nothing selected, so this shows the section
        ' text, disables the item commands and shows the fixed image at slot 3.
        RenderApplication()

#End Region

    End Sub

#Region "Create"

    ''' <summary>
    ''' Passes a section name, not an ID. An empty name is used when no section is current or when
    ''' the All Applications view is shown.
    ''' </summary>
    Private Sub ctxmApplication_Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Create.Click
        If oCurrentSection Is Nothing Then
            CreateApplication("")
        Else
            If oCurrentSection.SectionID = 0 Then
                CreateApplication("")
            Else
                CreateApplication(oCurrentSection.SectionName)
            End If
        End If
    End Sub

    Private Sub apCreateApplication_Home_Clicked() Handles apCreateApplication_Home.Clicked
        CreateApplication("")
    End Sub

    ''' <summary>
    ''' Creates an entry through the properties dialog and adds it to the cache only when the dialog
    ''' returns OK.
    ''' </summary>
    Private Sub CreateApplication(ByVal Section As String)
        Try

            Dim oApplicationProperties As New ApplicationProperties
            oApplicationProperties.RenderSettings(oXIALinksService.DO_InitiateApplication, Section)

            If oApplicationProperties.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Reload Section
                With MyApplications
                    ' ReDim to the current Length adds exactly one slot. For example, 5 entries at
                    ' indices 0 to 4 become 6, and the new entry goes at index 5, which is Length
                    ' - 1 after the resize.
                    ReDim Preserve .Applications(MyApplications.Applications.Length)
                End With

                MyApplications.Applications(MyApplications.Applications.Length - 1) = oApplicationProperties.ConfiguredApplication
                ' The new entry is located before the list is redrawn so that its flags and icon
                ' index are already set.
                LocateApplication(MyApplications.Applications(MyApplications.Applications.Length - 1))
                DisplaySection()
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try

    End Sub

    Private Sub ctxmApplication_Create_WebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Create_WebSite.Click
        If oCurrentSection Is Nothing Then
            CreateWebApplication("")
        Else
            If oCurrentSection.SectionID = 0 Then
                CreateWebApplication("")
            Else
                CreateWebApplication(oCurrentSection.SectionName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike CreateApplication, this method redraws the section even when the wizard is cancelled.
    ''' </summary>
    Private Sub CreateWebApplication(ByVal Section As String)
        Try
            Dim oWebsiteProperties As New frmWebSite_Wizard

            Dim oApplication As XIALinksService.Application = oXIALinksService.DO_InitiateApplication
            ' The section name is resolved back to an ID through the service. An empty name leaves
            ' the SectionID that DO_InitiateApplication returned.
            If Section <> "" Then oApplication.ClientApplication.SectionID = oXIALinksService.GET_SectionIDByName(Section)

            oWebsiteProperties.RenderSettings(oApplication)

            If oWebsiteProperties.ShowDialog = Windows.Forms.DialogResult.OK Then
                With MyApplications
                    ReDim Preserve .Applications(MyApplications.Applications.Length)
                End With

                MyApplications.Applications(MyApplications.Applications.Length - 1) = oWebsiteProperties.ConfiguredApplication
                LocateApplication(MyApplications.Applications(MyApplications.Applications.Length - 1))
            End If

            DisplaySection()
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub ctxmApplication_Create_Application_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Create_Application.Click
        If oCurrentSection Is Nothing Then
            CreateApplicationWizard("")
        Else
            If oCurrentSection.SectionID = 0 Then
                CreateApplicationWizard("")
            Else
                CreateApplicationWizard(oCurrentSection.SectionName)
            End If
        End If
    End Sub

    Private Sub CreateApplicationWizard(ByVal Section As String)
        Try
            Dim oAppWizard As New frmApplication_Wizard

            Dim oApplication As XIALinksService.Application = oXIALinksService.DO_InitiateApplication
            ' Same name-to-ID step as the web wizard. The new entry is appended and located the
            ' same way as in CreateApplication.
            If Section <> "" Then oApplication.ClientApplication.SectionID = oXIALinksService.GET_SectionIDByName(Section)

            oAppWizard.RenderSettings(oApplication)

            If oAppWizard.ShowDialog = Windows.Forms.DialogResult.OK Then
                With MyApplications
                    ReDim Preserve .Applications(MyApplications.Applications.Length)
                End With

                MyApplications.Applications(MyApplications.Applications.Length - 1) = oAppWizard.ConfiguredApplication
                LocateApplication(MyApplications.Applications(MyApplications.Applications.Length - 1))
            End If

            DisplaySection()
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

#End Region

#Region "Duplicate"
    Private Sub ctxmApplication_Duplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Duplicate.Click
        DuplicateApplication()
    End Sub

    ''' <summary>
    ''' Only the first selected item is duplicated. The service returns the new ID, and the full
    ''' record is fetched so that its ClientApplication can be appended and located like a newly
    ''' created entry.
    ''' </summary>
    Private Sub DuplicateApplication()
        Try
            If lvApplications.SelectedItems.Count = 0 Then Exit Sub

            Dim iApplicationID As Integer = CType(lvApplications.SelectedItems(0).Tag, Integer)
            Dim iNewApplicationID As Integer = oXIALinksService.DO_DuplicateApplication(iApplicationID)
            Dim oApplication As XIALinksService.Application = oXIALinksService.GET_ApplicationByID(iNewApplicationID)

            ReDim Preserve MyApplications.Applications(MyApplications.Applications.Length)
            MyApplications.Applications(MyApplications.Applications.Length - 1) = oApplication.ClientApplication
            LocateApplication(MyApplications.Applications(MyApplications.Applications.Length - 1))
            DisplaySection()
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
#End Region

#Region "Delete"
    Private Sub lvApplications_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvApplications.KeyDown
        ' The keyboard Delete key requires admin rights here. The menu and panel handlers below
        ' call DeleteApplication directly. Enter launches the first selected item.
        If e.KeyCode = Keys.Delete AndAlso IsXIAAdmin Then
            DeleteApplication()
        End If
        If e.KeyCode = Keys.Return Then
            StartApplication()
        End If
    End Sub

    Private Sub ctxmApplication_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Delete.Click
        DeleteApplication()
    End Sub

    Private Sub apRemoveApplication_Clicked() Handles apRemoveApplication.Clicked
        DeleteApplication()
    End Sub

    ''' <summary>
    ''' Asks once for all the selected items. Each one is deleted on the service and then only
    ''' flagged in the cache, so array positions stay stable for FindApplicationIndex. If a service
    ''' call throws partway through, the earlier deletions remain done, HandleError reports the
    ''' failure, and the list is not redrawn.
    ''' </summary>
    Private Sub DeleteApplication()
        If lvApplications.SelectedItems.Count = 0 Then Exit Sub

        If MessageBox.Show("Are you sure you would like to remove the selected Application(s)?", "Remove Application", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Try
            For Each oItem As ListViewItem In lvApplications.SelectedItems
                Dim iApplicationID As Integer = CType(oItem.Tag, Integer)
                oXIALinksService.DO_DeleteApplication(iApplicationID)
                Dim i As Integer = 0
                For Each oApplication As XIALinksService.ClientApplication In MyApplications.Applications
                    If oApplication.ApplicationID = iApplicationID Then
                        ' Sets the flag through the array index i, which the loop counts in step
                        ' with For Each over the array.
                        MyApplications.Applications(i).HasBeenDeleted = True
                        Exit For
                    End If
                    i += 1
                Next
            Next
            DisplaySection()

            ' Selects the first remaining item so that the detail panel and commands reflect a
            ' selection instead of the empty state.
            If lvApplications.Items.Count <> 0 Then lvApplications.Items(0).Selected = True

        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
#End Region

#Region "Rendering"

    Private Sub lvApplications_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvApplications.SelectedIndexChanged
        RenderApplication()
    End Sub

    ''' <summary>
    ''' Renders the Application panel
    ''' </summary>
    Private Sub RenderApplication()
        If lvApplications.SelectedItems.Count = 0 Then
            apRemoveApplication.Enabled = False
            apEditApplication.Enabled = False
            ctxmApplication_Start.Enabled = False
            ctxmApplication_Delete.Enabled = False
            ctxmApplication_CopyPermissions.Enabled = False
            ctxmApplication_Edit.Enabled = False
            ctxmApplication_Duplicate.Enabled = False

            If oCurrentSection Is Nothing Then
                lblApplicationName.Text = My.Resources.Common.AllApplications
                txtApplicationDescription.Text = My.Resources.Common.AllApplicationsDescription
            Else
                lblApplicationName.Text = oCurrentSection.SectionName
                txtApplicationDescription.Text = oCurrentSection.SectionDescription.Replace(Char.ConvertFromUtf32(10), Environment.NewLine)
            End If
            ' Slot 3 is the fixed image shown when no application is selected.
            pbCurrentIcon.Image = imglApplications.Images(3)
        Else
            Dim iApplicationID As Integer = CType(lvApplications.SelectedItems(0).Tag, Integer)
            ' Expects the selected item's ID to exist in the cache. Deleted entries still match,
            ' because they are never removed from the array.
            Dim oClientApplication As XIALinksService.ClientApplication = FindApplicationByID(iApplicationID)

            apRemoveApplication.Enabled = True
            apEditApplication.Enabled = True
            ctxmApplication_Start.Enabled = True
            ctxmApplication_Delete.Enabled = True
            ctxmApplication_CopyPermissions.Enabled = True
            ctxmApplication_Edit.Enabled = True
            ctxmApplication_Duplicate.Enabled = True
            lblApplicationName.Text = oClientApplication.ApplicationName
            txtApplicationDescription.Text = oClientApplication.ApplicationDescription.Replace(Char.ConvertFromUtf32(10), Environment.NewLine)
            ' IconIndex is either a fixed slot or the slot LocateApplication appended, so it
            ' indexes into imglApplications.
            pbCurrentIcon.Image = imglApplications.Images(oClientApplication.IconIndex)
        End If
    End Sub

#End Region

#Region "Start"
    ''' <summary>
    ''' Returns the first entry with a matching ID, or Nothing, which StartApplication turns into an
    ''' error. FindApplicationIndex throws instead.
    ''' </summary>
    Private Function FindApplicationByID(ByVal ApplicationID As Integer) As XIALinksService.ClientApplication
        For Each oClientApplication As XIALinksService.ClientApplication In MyApplications.Applications
            If oClientApplication.ApplicationID = ApplicationID Then Return oClientApplication
        Next

        Return Nothing
    End Function

    Private Sub lvHomePageIcons_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvHomePageIcons.DoubleClick
        ' Home page icons use the same launch path, and their Tags also hold application IDs.
        StartApplication(lvHomePageIcons)
    End Sub

    Private Sub ctxmApplication_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Start.Click
        StartApplication()
    End Sub

    Private Sub lvApplications_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvApplications.DoubleClick
        StartApplication()
    End Sub

    Private Sub StartApplication()
        StartApplication(lvApplications)
    End Sub

    ''' <summary>
    ''' Launches an application
    ''' </summary>
    Private Sub StartApplication(ByVal oListView As ListView)
        Try
            ' The wait cursor is set inside the Try so that Finally restores it even on the early
            ' Exit Sub below.
            Cursor.Current = Cursors.WaitCursor

            If oListView.SelectedItems.Count = 0 Then Exit Sub

            Dim iApplicationID As Integer = CType(oListView.SelectedItems(0).Tag, Integer)
            Dim oClientApplication As XIALinksService.ClientApplication = FindApplicationByID(iApplicationID)

            If oClientApplication Is Nothing Then Throw New ApplicationException("Could not locate this Application's Configuration")

            Dim oProcess As New ProcessStartInfo

            Select Case oClientApplication.Type
                Case XIALinksService.ApplicationType.StandardFileOrApplication
                    oProcess.FileName = oClientApplication.ApplicationLocationPath
                    ' An empty working directory defaults to the executable's folder, and this
                    ' default is written back to the cached entry. For example, "C:\Tools\app.exe"
                    ' gives "C:\Tools".
                    If oClientApplication.WorkingDirectory = "" Then oClientApplication.WorkingDirectory = Path.GetDirectoryName(oClientApplication.ApplicationLocationPath)

                    oProcess.WorkingDirectory = oClientApplication.WorkingDirectory
                    oProcess.Arguments = oClientApplication.CommandLineParameters
                    ' The stored number must match ProcessWindowStyle: Normal 0, Hidden 1,
                    ' Minimized 2, Maximized 3.
                    oProcess.WindowStyle = CType(oClientApplication.WindowStyle, ProcessWindowStyle)
                    If oClientApplication.Elevate Then
                        ' The runas verb only takes effect through the shell, which relies on
                        ' UseShellExecute being set below.
                        oProcess.Verb = "runas" ' This feature enables UAC spawning for elevated applications
                    End If
                Case XIALinksService.ApplicationType.WebSite
                    oProcess.FileName = oClientApplication.WebSiteURL
                Case XIALinksService.ApplicationType.Directory
                    oProcess.FileName = oClientApplication.DirectoryPath
                Case Else
                    Throw New ApplicationException("Unknown Application Type: " & oClientApplication.Type.ToString)
            End Select

            ' Going through the shell lets a URL or folder path open in its default handler, not
            ' only executables.
            oProcess.UseShellExecute = True
            Process.Start(oProcess)

        Catch ex As Exception
            ' Every failure is reported through one formatted resource message, and only the
            ' original message text is carried into it.
            HandleError(New ApplicationException(String.Format(My.Resources.Common.CouldNotStartApplication, ex.Message)))
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Edit"

    ''' <summary>
    ''' The Repair item appears only for a selected entry with RepairEnabled, and only for admins or
    ''' members of one of its RepairUsers roles according to the thread's current principal.
    ''' </summary>
    Private Sub ctxmApplication_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmApplication.Opening
        If lvApplications.SelectedItems.Count = 0 Then
            ctxmApplication_Repair.Visible = False
            Exit Sub
        End If

        Dim iApplicationID As Integer = CType(lvApplications.SelectedItems(0).Tag, Integer)
        Dim oClientApplication As XIALinksService.ClientApplication = FindApplicationByID(iApplicationID)

        Dim bRepairRendered As Boolean = False

        If oClientApplication.RepairEnabled Then
            If IsXIAAdmin Then
                bRepairRendered = True
            Else
                For Each _User As String In oClientApplication.RepairUsers
                    If Threading.Thread.CurrentPrincipal.IsInRole(_User) Then
                        bRepairRendered = True
                        Exit For
                    End If
                Next
            End If
        End If

        ctxmApplication_Repair.Visible = bRepairRendered
    End Sub

    Private Sub ctxmApplication_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Edit.Click
        EditApplication()
    End Sub

    Private Sub apEditApplication_Clicked() Handles apEditApplication.Clicked
        EditApplication()
    End Sub

    ''' <summary>
    ''' Expects a selection. A fresh record is fetched from the service for the dialog. Whatever the
    ''' dialog result, the cached slot is then replaced with that record's ClientApplication and
    ''' re-located, and the list and home page icons are rebuilt.
    ''' </summary>
    Private Sub EditApplication()
        Dim iApplicationID As Integer = CType(lvApplications.SelectedItems(0).Tag, Integer)
        Dim oApplication As XIALinksService.Application = oXIALinksService.GET_ApplicationByID(iApplicationID)
        Dim oApplicationProperties As New ApplicationProperties
        oApplicationProperties.RenderSettings(oApplication)

        oApplicationProperties.ShowDialog()

        Dim i As Integer = FindApplicationIndex(iApplicationID)
        MyApplications.Applications(i) = oApplication.ClientApplication
        LocateApplication(MyApplications.Applications(i))
        DisplaySection()
        ShowHomePageApplications()
    End Sub

#End Region

#Region "Un Pin"
    Private Sub ctxmHomePageApplication_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmHomePageApplication.Opening
        ' Unpin needs a selected home page icon, because the click handler reads SelectedItems(0).
        ctxmHomePageApplication_UnPin.Enabled = (lvHomePageIcons.SelectedItems.Count <> 0)
    End Sub


    ''' <summary>
    ''' Fetches the full record, clears ShowOnHomePage and saves it to the service. It then replaces
    ''' the cached copy and re-locates it so that the cache matches what was saved. Errors are shown
    ''' in a message box rather than passed to HandleError.
    ''' </summary>
    Private Sub ctxmHomePageApplication_UnPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmHomePageApplication_UnPin.Click
        Try
            Dim iApplicationID As Integer = CType(lvHomePageIcons.SelectedItems(0).Tag, Integer)
            Dim oApplication As XIALinksService.Application = oXIALinksService.GET_ApplicationByID(iApplicationID)

            oApplication.ClientApplication.ShowOnHomePage = False

            oXIALinksService.SET_Application(oApplication)

            'Now update the value within our cache
            Dim iIndex As Integer = FindApplicationIndex(iApplicationID)
            MyApplications.Applications(iIndex) = oApplication.ClientApplication
            LocateApplication(MyApplications.Applications(iIndex))
            ShowHomePageApplications()
        Catch ex As Exception
            MessageBox.Show("XIA cannot unpin this Application: " & ex.Message, "Cannot Unpin Application", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the array position for an ID, counting in step with For Each over the array, and
    ''' throws rather than returning a sentinel value when the ID is absent.
    ''' </summary>
    Private Function FindApplicationIndex(ByVal ApplicationID As Integer) As Integer
        Dim i As Integer = 0
        For Each oClientApplication As XIALinksService.ClientApplication In MyApplications.Applications
            If oClientApplication.ApplicationID = ApplicationID Then
                Return i
            End If
            i += 1
        Next

        Throw New ApplicationException("XIA could not find the Application with Application ID " & ApplicationID.ToString & " within the Local Cache")
    End Function

#End Region

#End Region

End Class

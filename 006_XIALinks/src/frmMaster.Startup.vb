' Builds the main form's startup view. Load lays out the panels and shows the busy panel, and
' InitialRender (run from the retry timer and View > Refresh) does the real work. InitialRender
' resolves the server address, then GetSettings checks that the server is reachable and licensed
' and fills the shared HomePageSettings and MyApplications fields, either from the service or from
' zip files cached under %TEMP%\XIALinks. After that, InitialRender applies the admin flag to
' menus, locates each application, builds the section tree and fills the home page icons.
' IsOffline is reset at the start of each render and may be set by GetSettings, and every later
' step reads the data GetSettings loaded, so that order must hold. Many failures end the process
' with End rather than returning.
Imports CALSANEX.XIA.Common.Windows.UI
Imports CALSANEX.XIA.Support
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the home page application icons; it is docked to fill on load, and InitialRender gives
    ''' it a context menu only for admins.
    ''' </summary>
    Private WithEvents lvHomePageIcons As System.Windows.Forms.ListView
#Region " Load "
    Private Sub frmMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' set the help file
            XIAHelp.HelpNamespace = XIAShared.XIAHelpFile                         ' the help file
            ' Starting at the minimum size means the splitter sizes below are worked out from the
            ' minimum height and width.
            Size = MinimumSize
            ' make the panels fill the screen
            panelWelcome.Dock = DockStyle.Fill
            panelApplications.Dock = DockStyle.Fill
            splitterLeftPanel.Dock = DockStyle.Fill
            tvMenuTree.Dock = DockStyle.Fill
            lvHomePageIcons.Dock = DockStyle.Fill
            ' the splitter on the form
            SplitterMaster.Top = 25
            SplitterMaster.Left = 0
            SplitterMaster.Height = Height - 75
            SplitterMaster.Width = Width - 5
            ' The busy panel is placed after the welcome panel is docked to fill, since its
            ' position is worked out from that panel.
            ShowBusy()
            ' center the form
            CenterToScreen()
            ' Maximising after centring leaves the restored window centred.
            If XIAShared.StartMaximised Then WindowState = FormWindowState.Maximized
            Update()
        Catch ex As System.Exception
            XIAShared.HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks reachability and licensing, then loads the settings and application list and caches
    ''' them for offline use. Any exception reaching the outer Catch shows the service URL and ends
    ''' the process.
    ''' </summary>
    Public Sub GetSettings()
        Try
            ' The current Windows user's credentials are set before the first service call below.
            XIAShared.oXIALinksService.Credentials = System.Net.CredentialCache.DefaultCredentials

            ' InitialRender resets IsOffline to False before calling here, so each render probes
            ' the server again.
            If Not (IsOffline) Then
                Try
                    ' WhoAmI serves only as a reachability probe; its result is discarded and any
                    ' exception switches to offline.
                    XIAShared.oXIALinksService.WhoAmI()
                Catch ex As Exception
                    IsOffline = True
                    If XIAShared.EnableOffline Then
                        ' potential for retry here
                        tmrInitialStart.Interval = 300000 ' 5 minutes
                        tmrInitialStart.Enabled = True
                    Else
                        ' When offline mode is disabled, the wrapped failure falls to the outer
                        ' Catch, which reports it and ends the process.
                        Throw New ApplicationException(String.Format(My.Resources.Common.OfflineDisabled, XIAShared.oXIALinksService.Url, ex.Message), ex)
                    End If
                End Try
            End If

            If Not (IsOffline) Then
                ' An empty Then branch means a licensed server simply carries on to load data.
                If XIAShared.oXIALinksService.GET_IsLicenced Then
                Else
                    Try
                        ' Only admins are offered a way to license the server; other users are
                        ' told and the process ends.
                        If XIAShared.oXIALinksService.GET_ISXIAAdmin Then
                            ' Answering No under Group Policy ends the process. Otherwise the
                            ' configuration dialog is shown, and OK starts a nested InitialRender,
                            ' which calls GetSettings again and loads the data, so Exit Sub skips
                            ' loading it here.
                            If MessageBox.Show("This XIA Links Server is not Licensed, would you like to License this Server now?", "Licence Server", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                                If XIAShared.ConfiguredViaGPO Then
                                    MessageBox.Show("The XIA Client has been configured to use an unlicensed Server using Group Policy." & Environment.NewLine & "Please either License this XIA Links Server, or reconfigure Group Policy to use a Licensed XIA Links Server.", "Configuration Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    End
                                Else
                                    If ShowConfiguration() = Windows.Forms.DialogResult.OK Then
                                        InitialRender()
                                        Exit Sub
                                    Else
                                        End
                                    End If
                                End If
                            Else
                                ' After the modal licence dialog the licence is queried again, and
                                ' if the server is still unlicensed the process ends.
                                frmLicences.ShowDialog()
                                If XIAShared.oXIALinksService.GET_IsLicenced Then
                                Else
                                    MessageBox.Show("This XIA Links Server is not Licenced, please contact a System Administrator", "Licence Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    End
                                End If
                            End If
                        Else
                            MessageBox.Show("This XIA Links Server is not Licenced, please contact a System Administrator", "Licence Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End
                        End If
                    Catch ex As Exception
                        ' Any failure during the licensing steps is reported and treated as fatal.
                        XIAShared.HandleError(ex)
                        End
                    End Try
                End If
            End If
            ' ok, we're licensed, get the data

            If IsOffline Then
                ' load the settings from the local disk
                Dim OfflinePath As String = Environment.GetEnvironmentVariable("TEMP") & "\XIALinks"

                ' Offline start needs both zips written by SaveOfflineSettings; if either is
                ' missing, the exception reaches the outer Catch and the process ends.
                If System.IO.File.Exists(OfflinePath & "\MyApplications.zip") = False Then
                    Throw New ApplicationException("The XIA Links client is Offline however there is no Offline data available")
                End If
                If System.IO.File.Exists(OfflinePath & "\HomePageSettings.zip") = False Then
                    Throw New ApplicationException("The XIA Links client is Offline however there is no home page Offline data available")
                End If

                ' Each zip holds one named XML entry that is read back as the given type, with the
                ' same XIAShared.SignOfflineData flag that SaveOfflineSettings passes when
                ' writing.
                HomePageSettings = DirectCast(DataStorage.LoadZip("HomePageSettings.xml", OfflinePath & "\HomePageSettings.zip", GetType(XIALinksService.HomePageSettings), XIAShared.SignOfflineData), XIALinksService.HomePageSettings)
                MyApplications = DirectCast(DataStorage.LoadZip("MyApplications.xml", OfflinePath & "\MyApplications.zip", GetType(XIALinksService.MyApplications), XIAShared.SignOfflineData), XIALinksService.MyApplications)
            Else
                HomePageSettings = XIAShared.oXIALinksService.GET_HomePageSettings
                ' The application list is requested for this computer's name, so each machine may
                ' receive a different list.
                MyApplications = XIAShared.oXIALinksService.GET_MyApplicationsEx(System.Environment.MachineName)
            End If
            ' save the offline
            SaveOfflineSettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & "URL: " & XIAShared.oXIALinksService.Url, "Error getting settings", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                End
            Catch ex_End As System.Exception

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current settings and application list to the offline cache, but only when online
    ''' and offline mode is enabled, so cached files are never rewritten while running from them.
    ''' Failures are shown as a warning and do not stop startup.
    ''' </summary>
    Public Sub SaveOfflineSettings()
        Try
            If IsOffline = False Then
                If XIAShared.EnableOffline Then
                    lblWaitStatus.Text = My.Resources.Common.SavingOfflineData
                    lblWaitStatus.Update()
                    XIAShared.Log(My.Resources.Common.SavingOfflineData)
                    Dim OfflinePath As String = Environment.GetEnvironmentVariable("TEMP") & "\XIALinks"

                    ' Creating a folder that already exists does nothing, so this is safe on every
                    ' save.
                    System.IO.Directory.CreateDirectory(OfflinePath)
                    DataStorage.SaveZip("HomePageSettings.xml", OfflinePath & "\HomePageSettings.zip", HomePageSettings, XIAShared.SignOfflineData)
                    DataStorage.SaveZip("MyApplications.xml", OfflinePath & "\MyApplications.zip", MyApplications, XIAShared.SignOfflineData)
                    lblWaitStatus.Text = "Offline Data Saved"
                    XIAShared.Log("Saving offline data complete")
                Else
                    XIAShared.Log("Offline mode is disabled, offline data will not be saved.")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Resources.Common.ErrorSavingOfflineData, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Disabling the timer first makes each retry run once; if the server is still unreachable,
    ''' GetSettings enables it again for another 5 minutes.
    ''' </summary>
    Private Sub tmrInitialStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInitialStart.Tick
        tmrInitialStart.Enabled = False
        InitialRender()
        panelBusy.Visible = False
    End Sub
#End Region
#Region " Tree Menu "
    ''' <summary>
    ''' Adds a node under ParentNode, or at the top level when ParentNode is Nothing. The empty Tag
    ''' is replaced by callers with a section ID, 0 or "NODROOT".
    ''' </summary>
    Private Function AddTreeItem(ByVal ParentNode As TreeNode, ByVal DisplayName As String, ByVal ImageIndex As Integer, ByVal SelectedIndex As Integer) As TreeNode
        Dim myNode As TreeNode
        If ParentNode Is Nothing Then
            myNode = tvMenuTree.Nodes.Add(DisplayName)
        Else
            myNode = ParentNode.Nodes.Add(DisplayName)
        End If
        myNode.Tag = "" ' no section selected
        myNode.ImageIndex = ImageIndex
        myNode.SelectedImageIndex = SelectedIndex
        Return myNode

    End Function
#End Region
#Region " Refresh "
    ''' <summary>
    ''' Refresh reruns the whole render, including the server probe, licence check and data reload.
    ''' </summary>
    Private Sub mnuView_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_Refresh.Click
        InitialRender()
    End Sub
#End Region

#Region " General "
    ''' <summary>
    ''' Centres the busy panel over the welcome panel, shifted 30 pixels left, at a fixed top of
    ''' 150. For example, a welcome panel at left 0 and 800 wide with a busy panel 200 wide gives
    ''' 400 - 100 - 30 = 270. The Update calls repaint it before long work blocks the UI.
    ''' </summary>
    Private Sub ShowBusy()
        Update()
        panelBusy.Left = (panelWelcome.Left + CInt(panelWelcome.Width / 2)) - CInt(panelBusy.Width / 2) - 30
        panelBusy.Top = 150
        panelBusy.BringToFront()
        panelBusy.Visible = True
        panelBusy.Update()
    End Sub
    ''' <summary>
    ''' When DisableCloseButton is set, adds the Win32 CS_NOCLOSE class style, which disables the
    ''' window's close button. On any error it logs and falls back to the default parameters.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Try
                Const CS_NOCLOSE As Int32 = &H200

                Dim createParamsObject As CreateParams
                If XIAShared.DisableCloseButton Then
                    createParamsObject = MyBase.CreateParams
                    createParamsObject.ClassStyle = createParamsObject.ClassStyle Or CS_NOCLOSE

                    Return createParamsObject
                End If
            Catch ex As System.Exception
                XIAShared.Log("Could not configure the close button - " & ex.ToString)
            End Try
            Return MyBase.CreateParams
        End Get
    End Property
    ''' <summary>
    ''' Sets the server address. On failure under Group Policy it only warns and returns, so
    ''' rendering goes on. Otherwise it shows configuration, and the process ends whether that is
    ''' cancelled or accepted, since a restart is needed.
    ''' </summary>
    Private Sub GetServerURL()
        Try
            XIAShared.ConfigureAddress()
        Catch ex As System.Exception
            If XIAShared.ConfiguredViaGPO Then
                MessageBox.Show("The XIA Client is not configured correctly however this has been configured by Group Policy." & Environment.NewLine & "Please contact your System Administrator" & Environment.NewLine & Environment.NewLine & "Error: " & ex.Message, "Configuration Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ShowConfiguration() = Windows.Forms.DialogResult.Cancel Then
                MessageBox.Show("The XIA Links Client must be configured with a URL for the XIA Links Server", "Cannot Continue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End
            Else
                MessageBox.Show("Please restart the XIA Links Client for the changes to take effect", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the whole view from the server or the offline cache. The Finally block hides the
    ''' busy panel and restores the cursor even when an error is handled.
    ''' </summary>
    Private Sub InitialRender()
        Try

            ' Clearing the offline flag lets every render, including the timer retry, try the
            ' server first.
            IsOffline = False
            ShowBusy()
            GetServerURL()
            GetSettings()
            If XIAShared.UseLargeFonts Then
                ' The font is replaced only when its size differs, so repeated renders do not
                ' create a new Font each time.
                If tvMenuTree.Font.Size <> 12 Then tvMenuTree.Font = New Font(tvMenuTree.Font.Name, 12, FontStyle.Regular)
            Else
                If tvMenuTree.Font.Size <> 8.5 Then tvMenuTree.Font = New Font(tvMenuTree.Font.Name, 8.5, FontStyle.Regular)
            End If
            Me.Cursor = Cursors.WaitCursor
            ' When offline the admin flag is not queried and keeps its value from before.
            If IsOffline Then
            Else
                IsXIAAdmin = XIAShared.oXIALinksService.GET_ISXIAAdmin
            End If


            ' Only non-admins lose File > Exit, and only when DisableFileExit is set.
            If Not IsXIAAdmin And XIAShared.DisableFileExit Then
                mnuFile_Exit.Enabled = False
            End If

            apChangeHomePage.Visible = IsXIAAdmin

            tvMenuTree.AllowDrop = IsXIAAdmin
            ' tools menu
            mnuTools.Visible = IsXIAAdmin
            mnuTools_Licences.Enabled = IsXIAAdmin
            mnuTools_Configuration.Enabled = IsXIAAdmin
            ' context menus
            ctxmApplication_Delete.Visible = IsXIAAdmin
            ctxmApplication_Create.Visible = IsXIAAdmin
            ctxmApplication_Create_Application.Visible = IsXIAAdmin
            ctxmApplication_Create_WebSite.Visible = IsXIAAdmin
            ctxmApplication_Spacer1.Visible = IsXIAAdmin
            ctxmApplication_Spacer2.Visible = IsXIAAdmin
            ctxmApplication_Spacer3.Visible = IsXIAAdmin
            ctxmApplication_Edit.Visible = IsXIAAdmin
            ctxmApplication_Duplicate.Visible = IsXIAAdmin
            apCreateApplication_Home.Visible = IsXIAAdmin
            apEditApplication.Visible = IsXIAAdmin
            apCreateSection.Visible = IsXIAAdmin
            apEditSection.Visible = IsXIAAdmin
            apSetHomePageImage.Visible = IsXIAAdmin
            lvApplications.MultiSelect = IsXIAAdmin
            ctxmApplication_CopyPermissions.Visible = IsXIAAdmin
            ' Context menus are attached for admins and removed for others, so the menus follow
            ' the admin flag on every render.
            If IsXIAAdmin Then
                tvMenuTree.ContextMenuStrip = ctxmMenuTree
                lvHomePageIcons.ContextMenuStrip = ctxmHomePageApplication
            Else
                tvMenuTree.ContextMenuStrip = Nothing
                lvHomePageIcons.ContextMenuStrip = Nothing
            End If

            RenderHomePage()
            Update()
            lvApplications.Items.Clear()
            ' The four defaults are added in a fixed order, which sets image indices 0 to 3:
            ' application, globe, open folder and info.
            imglApplications.Images.Clear()
            Try
                XIAShared.Log("Loading Default Icons")
                imglApplications.Images.Add(IconExtraction.GetLargeIcon(Application.StartupPath & "\Images\app.ico"))
                imglApplications.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", "Globe32x32.png")))
                imglApplications.Images.Add(IconExtraction.GetLargeIcon(Application.StartupPath & "\Images\folderopen.ico"))
                imglApplications.Images.Add(IconExtraction.GetLargeIcon(Application.StartupPath & "\Images\info.ico")) ' the no info icon
            Catch ex As Exception
                ' Missing default icon files are fatal because the list views depend on these
                ' images.
                XIAShared.HandleError(New ApplicationException("XIA could not load the Default Icon files, please ensure that these files exist: " & Environment.NewLine & ex.Message))
                End
            End Try
            Try
                If Not (IsOffline) Then
                    ' try and get the cover image from the server
                    XIAShared.Log("Loading Home Page Logo")
                    Dim CoverImage As String = XIAShared.oXIALinksService.GET_CoverImage
                    ' An empty cover image is thrown only so the Catch below logs it; a missing
                    ' cover never stops rendering, and offline renders leave the current image in
                    ' place.
                    If CoverImage = "" Then
                        Throw New ApplicationException("No Cover Image is available")
                    Else
                        pbCoverImage.Image = XIALinks.FormSupport.ImageFromBase64(CoverImage)
                    End If
                End If
            Catch ex As System.Exception
                XIAShared.Log("Cannot load Cover Image: " & ex.Message)
            End Try
            XIAShared.Log("Getting Applications from Server")
            Dim iCount As Integer = 0
            ' iCount is raised before it is assigned, so the bar runs from 1 to Maximum. With no
            ' applications, Maximum is 0 and the loop does not run.
            pbLoading.Maximum = MyApplications.Applications.Length
            For Each oApp As XIALinksService.ClientApplication In MyApplications.Applications
                iCount += 1
                pbLoading.Value = iCount
                ' The status shows each application's name and position, such as "Name - 3", while
                ' LocateApplication processes it.
                lblWaitStatus.Text = oApp.ApplicationName & " - " & iCount.ToString
                lblWaitStatus.Update()
                LocateApplication(oApp)
            Next


            ' now the list view has been filled, add a section tree

            tvMenuTree.Nodes.Clear()

            ' start with all applications
            oRootNode = AddTreeItem(Nothing, My.Resources.Common.MyApplications, 0, 1)
            ' The root's string tag is never converted; SelectStartupSection only reads the tags
            ' of its children, which are all numbers.
            oRootNode.Tag = "NODROOT"
            tvMenuTree.SelectedNode = oRootNode

            If IsXIAAdmin Or HomePageSettings.ShowAllApplicationsSection Then
                ' add the my applications nodes
                Dim oAllApps As TreeNode = AddTreeItem(oRootNode, My.Resources.Common.AllApplications, 0, 1)
                ' Tag 0 marks All Applications, which is listed for admins or when the settings
                ' allow it. AddSections then adds the top-level sections, those whose parent ID is
                ' 0.
                oAllApps.Tag = 0 ' null section ID
            End If

            ' now walk down the list of sections
            AddSections(0, oRootNode)
            If HomePageSettings.ExpandAllSections Then
                tvMenuTree.ExpandAll()
            End If
            ' The root is always expanded, even when ExpandAllSections is off.
            oRootNode.Expand()
            ShowHomePageApplications()

            ' A DefaultSectionID of 0 means no default, and the selection stays on the root.
            If HomePageSettings.DefaultSectionID <> 0 Then
                Dim FoundStartupSection As Boolean
                FoundStartupSection = SelectStartupSection(oRootNode)
                If FoundStartupSection = False Then
                    XIAShared.Log("The default section with section ID " & HomePageSettings.DefaultSectionID.ToString & " was not found, this is typically caused if the section has been deleted by an administrator.")
                End If
            End If

            XIAShared.Log("Ready")
        Catch ex As Exception
            XIAShared.HandleError(ex)
        Finally
            panelBusy.Visible = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Searches the tree depth first for the default section's node and selects it. VB gives And
    ''' higher precedence than Or, so the test is TagMatches Or (Default = 1 And Tag = 0). With a
    ''' default of 1, the All Applications node (tag 0) is checked first because it is the root's
    ''' first child, so it is selected. With no match the function returns its default value of
    ''' False.
    ''' </summary>
    Private Function SelectStartupSection(ByVal Node As TreeNode) As Boolean
        ' go through the tree looking for a match
        Dim cNode As TreeNode
        For Each cNode In Node.Nodes
            If CInt(cNode.Tag) = HomePageSettings.DefaultSectionID Or
            HomePageSettings.DefaultSectionID = 1 And CInt(cNode.Tag) = 0 Then ' my applications corrected for revision 133
                tvMenuTree.SelectedNode = cNode
                Return True
            End If
            If SelectStartupSection(cNode) Then Return True
        Next
    End Function
    ''' <summary>
    ''' Adds a node for each section whose parent is ParentSectionID and recurses into it. A section
    ''' that SectionHasApplications rejects is skipped with its whole subtree.
    ''' </summary>
    Private Sub AddSections(ByVal ParentSectionID As Integer, ByVal ParentNode As TreeNode)
        Dim Section As XIALinksService.Section
        Dim NewNode As TreeNode
        Dim bHasApps As Boolean
        For Each Section In MyApplications.Sections
            If Section.ParentSectionID = ParentSectionID Then
                bHasApps = SectionHasApplications(Section)
                If bHasApps Then
                    NewNode = AddTreeItem(ParentNode, Section.SectionName, 0, 1)
                    NewNode.Tag = Section.SectionID
                    AddSections(Section.SectionID, NewNode)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' For admins every section counts as having applications. Otherwise a section qualifies if it
    ''' holds an application that counts as shown, or if any child section qualifies, checked
    ''' recursively.
    ''' </summary>
    Public Function SectionHasApplications(ByVal Section As XIALinksService.Section) As Boolean
        ' used to check if this section has any applications, or has any child sections which have applications
        If IsXIAAdmin Then Return True ' ensures the sections are always shown

        Dim App As XIALinksService.ClientApplication
        For Each App In MyApplications.Applications
            If App.SectionID = Section.SectionID Then
                ' And binds tighter than Or, so the test reads (located And meets requirements) Or
                ' show-not-found.
                If App.ApplicationLocated And App.Requirements.MeetsRequirements Or mnuView_ShowApplicationsNotFound.Checked Then
                    ' ok, this section has applications
                    Return True
                End If
            End If
        Next

        Dim ChildSection As XIALinksService.Section
        For Each ChildSection In MyApplications.Sections
            If ChildSection.ParentSectionID = Section.SectionID Then
                If SectionHasApplications(ChildSection) Then Return True
            End If
        Next
        Return False
    End Function
#End Region
#Region " Home Page "
    ''' <summary>
    ''' Fills the home page with applications that are not deleted and are marked for it. A shown
    ''' application that was not found on the computer can only appear when show-not-found is
    ''' checked, and it is coloured pink.
    ''' </summary>
    Private Sub ShowHomePageApplications()
        lvHomePageIcons.Items.Clear()
        For Each App As XIALinksService.ClientApplication In MyApplications.Applications
            If App.HasBeenDeleted Then Continue For
            If App.ShowOnHomePage Then
                ' ok, only add this to the home page IF this application is located on the computer, or if applications not found are shown
                If (App.ApplicationLocated And App.Requirements.MeetsRequirements) Or mnuView_ShowApplicationsNotFound.Checked Then
                    Dim NewItem As ListViewItem = lvHomePageIcons.Items.Add(App.ApplicationName, 0)

                    NewItem.ImageIndex = App.IconIndex
                    NewItem.ToolTipText = App.ApplicationDescription
                    NewItem.Tag = App.ApplicationID
                    If App.ApplicationLocated = False Then
                        NewItem.BackColor = Color.Pink
                    End If
                End If
            End If
        Next
        ' if there are no applications on the home page then hide the panel
        If lvHomePageIcons.Items.Count = 0 Then
            ' Collapsing Panel2 hides the home page icon area entirely when there is nothing to
            ' show.
            splitterLeftPanel.Panel2Collapsed = True ' this means we lose the icon folder
        Else
            splitterLeftPanel.Panel2Collapsed = False
        End If
    End Sub

#End Region

End Class

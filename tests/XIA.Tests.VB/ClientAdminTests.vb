Imports XIALinks
Imports Service = XIALinks.XIALinksService
Imports Start = XIA.Tests.VB.ClientStartTests

''' <summary>
''' The client's admin jobs behind the licence check: frmMaster's own methods, with the admin flag
''' and data as GetSettings would have left them, against the local server (run as root, so an
''' admin). Dialogs are driven once they open; message boxes are answered with Return.
''' </summary>
Public Class ClientAdminTests

    Private Shared ReadOnly Server As Service.PelroDorXIALinksServer = XIAShared.oXIALinksService

    Public Sub New()
        Start.Connect()
    End Sub

    Private Shared Function NewName(ByVal Prefix As String) As String
        Return Prefix & " " & Guid.NewGuid.ToString("N").Substring(0, 6)
    End Function

    ''' <summary>The main window as an admin's start leaves it: settings, sections and tree.</summary>
    Friend Shared Function AdminMaster(ByVal ParamArray Applications() As Service.ClientApplication) As frmMaster
        Return SignedInMaster(True, Applications)
    End Function

    Friend Shared Function SignedInMaster(ByVal Admin As Boolean, ByVal ParamArray Applications() As Service.ClientApplication) As frmMaster
        Dim Master As frmMaster = Start.NewMaster()
        Start.SetField(Master, "IsXIAAdmin", Admin)
        Start.SetField(Master, "HomePageSettings", Server.GET_HomePageSettings)
        Start.SetField(Master, "MyApplications", New Service.MyApplications With {.Sections = Server.GET_Sections, .Applications = Applications})
        Master.Show()
        Dim Icons As ImageList = CType(Start.Field(Master, "imglApplications"), ImageList)
        For i As Integer = 1 To 4 ' the default icons InitialRender loads first
            Icons.Images.Add(New Drawing.Bitmap(32, 32))
        Next
        Dim Root As TreeNode = Tree(Master).Nodes.Add("My Applications")
        Root.Tag = "NODROOT"
        Start.SetField(Master, "oRootNode", Root)
        Tree(Master).SelectedNode = Root
        Dim AllApps As TreeNode = Root.Nodes.Add("All Applications")
        AllApps.Tag = 0
        Start.Invoke(Master, "AddSections", 0, Root)
        For Each App As Service.ClientApplication In Applications
            Start.Invoke(Master, "LocateApplication", App)
        Next
        Return Master
    End Function

    Private Shared Function Tree(ByVal Master As frmMaster) As TreeView
        Return CType(Start.Field(Master, "tvMenuTree"), TreeView)
    End Function

    Private Shared Function Node(ByVal Master As frmMaster, ByVal Text As String) As TreeNode
        Return Tree(Master).Nodes.Find("", True).Concat(AllNodes(Tree(Master).Nodes)).First(Function(N) N.Text = Text)
    End Function

    Private Shared Iterator Function AllNodes(ByVal Nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each N As TreeNode In Nodes
            Yield N
            For Each C As TreeNode In AllNodes(N.Nodes)
                Yield C
            Next
        Next
    End Function

    Friend Shared Function Control(Of T)(ByVal Form As Form, ByVal Name As String) As T
        Return CType(Start.Field(Form, Name), T)
    End Function

    ''' <summary>Shows the applications of All Applications and selects the one with that ID.</summary>
    Friend Shared Function SelectApplication(ByVal Master As frmMaster, ByVal ApplicationID As Integer) As ListView
        Tree(Master).SelectedNode = Node(Master, "All Applications")
        Start.Invoke(Master, "DisplaySection")
        Dim List As ListView = Control(Of ListView)(Master, "lvApplications")
        For Each Item As ListViewItem In List.Items
            Item.Selected = (CInt(Item.Tag) = ApplicationID)
        Next
        Return List
    End Function

    Private Shared Function ServerApplication(ByVal Name As String, Optional ByVal OnHomePage As Boolean = False) As Service.ClientApplication
        Dim App As Service.Application = Server.DO_InitiateApplication
        Dim Made As Service.ClientApplication = Start.NewApplication(Name, 0, "/bin/true")
        Made.ShowOnHomePage = OnHomePage
        Made.WindowStyle = Service.ProcessWindowStyle.Normal
        App.ClientApplication = Made
        Made.ApplicationID = Server.DO_CreateApplication(App)
        Return Made
    End Function

    <Fact>
    Public Sub SectionsAreCreatedEditedMovedAndDeleted()
        Dim Parent As String = NewName("Parent"), Child As String = NewName("Child")
        Using Master As frmMaster = AdminMaster()
            For Each Name As String In {Parent, Child}
                Start.WhenOpen("Section Properties", Sub(Dialog)
                                                         Control(Of TextBox)(Dialog, "txtSectionName").Text = Name
                                                         Control(Of Button)(Dialog, "btnOK").PerformClick()
                                                     End Sub)
                Start.Invoke(Master, "CreateSection")
                Assert.True(Server.GET_SectionExists(Name))
            Next
            Dim ChildID As Integer = Server.GET_SectionIDByName(Child), ParentID As Integer = Server.GET_SectionIDByName(Parent)

            Tree(Master).SelectedNode = Node(Master, Child)
            Start.WhenOpen("Section Properties", Sub(Dialog)
                                                     Control(Of RichTextBox)(Dialog, "txtSectionDescription").Text = "edited"
                                                     Control(Of Button)(Dialog, "btnOK").PerformClick()
                                                 End Sub)
            Start.Invoke(Master, "EditSection")
            Assert.Equal("edited", Server.GET_SectionByID(ChildID).SectionDescription)

            ' Drag the child section onto the parent.
            Dim Target As TreeNode = Node(Master, Parent)
            Dim Drop As Drawing.Point = Tree(Master).PointToScreen(New Drawing.Point(Target.Bounds.X + 5, Target.Bounds.Y + Target.Bounds.Height \ 2))
            Dim Data As New DataObject("System.Windows.Forms.TreeNode", Node(Master, Child))
            Start.Invoke(Master, "tvMenuTree_DragDrop", Tree(Master), New DragEventArgs(Data, 0, Drop.X, Drop.Y, DragDropEffects.Move, DragDropEffects.Move))
            Assert.Equal(ParentID, Server.GET_SectionByID(ChildID).ParentSectionID)

            ' A section with a child is refused; the child itself is deleted after its question.
            Tree(Master).SelectedNode = Node(Master, Parent)
            Dim Refusal As Task(Of Boolean) = Start.Answer("Cannot Remove Section")
            Start.Invoke(Master, "DeleteSection")
            Assert.True(Refusal.Result)
            Assert.True(Server.GET_SectionExists(Parent))

            Tree(Master).SelectedNode = Node(Master, Child)
            Dim Question As Task(Of Boolean) = Start.Answer("Delete Section")
            Start.Invoke(Master, "DeleteSection")
            Assert.True(Question.Result)
            Assert.False(Server.GET_SectionExists(Child))
        End Using
    End Sub

    <Fact>
    Public Sub ApplicationsAreCreatedThroughTheDialogAndTheWizards()
        Dim Section As String = NewName("Tools")
        Server.DO_CreateSection(New Service.Section With {.SectionName = Section, .SectionDescription = "", .SectionImageFile = ""})
        Dim Name As String = NewName("Editor"), Wizard As String = NewName("Wizard"), Site As String = NewName("Site")
        Using Master As frmMaster = AdminMaster()
            Dim Apps As Service.MyApplications = CType(Start.Field(Master, "MyApplications"), Service.MyApplications)

            Start.WhenOpen("Application Properties", Sub(Dialog)
                                                         Control(Of TextBox)(Dialog, "txtApplicationName").Text = Name
                                                         Control(Of ListView)(Dialog, "lvApplicationLocations").Items.Add("/bin/true")
                                                         Control(Of CALSANEX.XIA.Common.Windows.UI.IPAddressField)(Dialog, "AddressField").RenderAddress("127.0.0.0")
                                                         Control(Of CALSANEX.XIA.Common.Windows.UI.IPAddressField)(Dialog, "SubnetMaskField").RenderAddress("255.0.0.0")
                                                         Control(Of RadioButton)(Dialog, "radNetworks_Specified").Checked = True
                                                         Start.Invoke(Dialog, "btnAddNetwork_Click", Nothing, EventArgs.Empty) ' its tab is not shown
                                                         Start.WhenOpen("User Account", Sub(Target)
                                                                                            Control(Of TextBox)(Target, "txtUserGroupAccount").Text = "Staff"
                                                                                            Control(Of RadioButton)(Target, "radDeny").Checked = True
                                                                                            Control(Of Button)(Target, "btnOK").PerformClick()
                                                                                        End Sub)
                                                         Start.Invoke(Dialog, "AddUserGroupTarget")
                                                         Start.WhenOpen("Machine Target", Sub(Target)
                                                                                              Control(Of TextBox)(Target, "txtMachineAccounts").Text = "PC1"
                                                                                              Control(Of Button)(Target, "btnOK").PerformClick()
                                                                                          End Sub)
                                                         Start.Invoke(Dialog, "AddMachineTarget")
                                                         Control(Of Button)(Dialog, "btnOK").PerformClick()
                                                     End Sub)
            Start.Invoke(Master, "CreateApplication", Section)
            Dim Created As Service.Application = Server.GET_ApplicationByID(Apps.Applications.Last.ApplicationID)
            Assert.Equal(Name, Created.ClientApplication.ApplicationName)
            Assert.Equal("/bin/true", Created.ClientApplication.PossibleApplicationPaths.Single)
            Assert.Equal(Server.GET_SectionIDByName(Section), Created.ClientApplication.SectionID)
            Assert.Equal("127.0.0.0", Created.ClientApplication.ApplicationNetworks.AllowedNetworks.Single.Address)
            Assert.Equal({"Everyone/Allow/ActiveDirectoryUserGroup", "PC1/Allow/MachineName", "Staff/Deny/ActiveDirectoryUserGroup"},
                         Created.ApplicationTargets.Select(Function(T) T.Path & "/" & T.Action.ToString & "/" & T.ApplicationTargetType.ToString).OrderBy(Function(T) T).ToArray)

            Start.WhenOpen("Create New Application", Sub(Dialog)
                                                         Control(Of TextBox)(Dialog, "txtApplicationName").Text = Wizard
                                                         Control(Of TextBox)(Dialog, "txtApplicationLocation").Text = "/bin/true"
                                                         Control(Of Button)(Dialog, "btnNext").PerformClick()
                                                         Control(Of Button)(Dialog, "btnNext").PerformClick()
                                                     End Sub)
            Start.Invoke(Master, "CreateApplicationWizard", Section)
            Dim FromWizard As Service.ClientApplication = Server.GET_ApplicationByID(Apps.Applications.Last.ApplicationID).ClientApplication
            Assert.Equal(Wizard, FromWizard.ApplicationName)
            Assert.Equal(Server.GET_SectionIDByName(Section), FromWizard.SectionID)

            Start.WhenOpen("Create New Web Site", Sub(Dialog)
                                                      Control(Of TextBox)(Dialog, "txtApplicationName").Text = Site
                                                      Control(Of TextBox)(Dialog, "txtApplicationDescription").Text = "A site"
                                                      Control(Of TextBox)(Dialog, "txtWebSiteURL").Text = "http://127.0.0.1/"
                                                      Control(Of Button)(Dialog, "btnNext").PerformClick()
                                                      Control(Of Button)(Dialog, "btnNext").PerformClick()
                                                  End Sub)
            Start.Invoke(Master, "CreateWebApplication", "")
            Dim FromSiteWizard As Service.ClientApplication = Server.GET_ApplicationByID(Apps.Applications.Last.ApplicationID).ClientApplication
            Assert.Equal(Site, FromSiteWizard.ApplicationName)
            Assert.Equal(Service.ApplicationType.WebSite, FromSiteWizard.Type)
            Assert.Equal("http://127.0.0.1/", FromSiteWizard.WebSiteURL)
        End Using
    End Sub

    <Fact>
    Public Sub ApplicationsAreEditedDuplicatedUnpinnedAndDeleted()
        Dim App As Service.ClientApplication = ServerApplication(NewName("Viewer"), OnHomePage:=True)
        Using Master As frmMaster = AdminMaster(App)
            SelectApplication(Master, App.ApplicationID)
            Start.WhenOpen("Application Properties", Sub(Dialog)
                                                         Control(Of TextBox)(Dialog, "txtApplicationDescription").Text = "edited"
                                                         Control(Of Button)(Dialog, "btnOK").PerformClick()
                                                     End Sub)
            Start.Invoke(Master, "EditApplication")
            Assert.Equal("edited", Server.GET_ApplicationByID(App.ApplicationID).ClientApplication.ApplicationDescription)

            SelectApplication(Master, App.ApplicationID)
            Start.Invoke(Master, "DuplicateApplication")
            Dim Apps As Service.MyApplications = CType(Start.Field(Master, "MyApplications"), Service.MyApplications)
            Dim CopyID As Integer = Apps.Applications.Last.ApplicationID
            Assert.Equal("Copy of " & App.ApplicationName, Server.GET_ApplicationByID(CopyID).ClientApplication.ApplicationName)

            Start.Invoke(Master, "ShowHomePageApplications")
            Dim Home As ListView = Control(Of ListView)(Master, "lvHomePageIcons")
            Home.Items.Cast(Of ListViewItem).First(Function(I) CInt(I.Tag) = App.ApplicationID).Selected = True
            Start.Invoke(Master, "ctxmHomePageApplication_UnPin_Click", Nothing, EventArgs.Empty)
            Assert.False(Server.GET_ApplicationByID(App.ApplicationID).ClientApplication.ShowOnHomePage)

            SelectApplication(Master, CopyID)
            Dim Question As Task(Of Boolean) = Start.Answer("Remove Application")
            Start.Invoke(Master, "DeleteApplication")
            Assert.True(Question.Result)
            Assert.Null(Server.GET_ApplicationByID(CopyID))
        End Using
    End Sub

    <Fact>
    Public Sub PermissionsAreCopiedFromTheChosenApplication()
        Dim Source As Service.ClientApplication = ServerApplication(NewName("Source")), Target As Service.ClientApplication = ServerApplication(NewName("Target"))
        Dim Full As Service.Application = Server.GET_ApplicationByID(Source.ApplicationID)
        Full.ApplicationTargets = {New Service.ApplicationTarget With {.Path = "Staff", .ApplicationTargetType = Service.ApplicationTargetType.ActiveDirectoryUserGroup, .Action = Service.ApplicationTargetAction.Deny}}
        Server.SET_Application(Full)
        Using Master As frmMaster = AdminMaster(Source, Target)
            SelectApplication(Master, Target.ApplicationID)
            Start.WhenOpen("Copy Permissions", Sub(Dialog)
                                                   Dim Choice As ComboBox = Control(Of ComboBox)(Dialog, "cboApplication")
                                                   Choice.SelectedItem = Choice.Items.Cast(Of ApplicationReference).First(Function(R) R.ApplicationID = Source.ApplicationID)
                                                   Control(Of Button)(Dialog, "btnOK").PerformClick()
                                               End Sub)
            Dim Question As Task(Of Boolean) = Start.Answer("Confirm")
            Start.Invoke(Master, "ctxmApplication_CopyPermissions_Click", Nothing, EventArgs.Empty)
            Assert.True(Question.Result)
        End Using
        Dim Copied As Service.ApplicationTarget = Server.GET_ApplicationByID(Target.ApplicationID).ApplicationTargets.Single
        Assert.Equal("Staff", Copied.Path)
        Assert.Equal(Service.ApplicationTargetAction.Deny, Copied.Action)
    End Sub

    <Fact>
    Public Sub HomePageSettingsAreEditedInTheirDialog()
        Dim Title As String = NewName("Welcome")
        Using Master As frmMaster = AdminMaster()
            Start.WhenOpen("Home Page Settings", Sub(Dialog)
                                                     Control(Of TextBox)(Dialog, "txtHomePageTitle").Text = Title
                                                     Control(Of Button)(Dialog, "btnOK").PerformClick()
                                                 End Sub)
            Start.Invoke(Master, "EditHomePageSettings")
            Assert.Equal(Title, Server.GET_HomePageSettings.WelcomeTitle)
            Assert.Equal(Title, Control(Of Label)(Master, "lblWelcomeTitle").Text)
        End Using
    End Sub

    ''' <summary>Types a file name into the file dialog of that title and opens it.</summary>
    Private Shared Function ChooseFile(ByVal Title As String, ByVal FileName As String) As Task(Of Boolean)
        Return Start.Answer(Title, FileName)
    End Function

    <Fact>
    Public Sub CoverImageIsPickedAndKeptUnlessTooLarge()
        Dim Picture As String = IO.Path.Combine(IO.Path.GetTempPath, "cover-" & Guid.NewGuid.ToString("N") & ".png")
        Dim Blank As New Drawing.Bitmap(64, 48)
        Blank.Save(Picture, Drawing.Imaging.ImageFormat.Png)
        Using Master As frmMaster = AdminMaster()
            Dim Picked As Task(Of Boolean) = ChooseFile("Browse for Image File", Picture)
            Dim Keep As Task(Of Boolean) = Task.Run(Function() Picked.Result AndAlso Start.Answer("Save Image").Result)
            Start.Invoke(Master, "apSetHomePageImage_Clicked")
            Assert.True(Keep.Result)
            Dim Saved As Drawing.Image = FormSupport.ImageFromBase64(Server.GET_CoverImage)
            Assert.Equal(New Drawing.Size(64, 48), Saved.Size)

            Dim Large As String = IO.Path.Combine(IO.Path.GetTempPath, "large-" & Guid.NewGuid.ToString("N") & ".bmp")
            IO.File.WriteAllBytes(Large, New Byte(600000) {})
            Picked = ChooseFile("Browse for Image File", Large)
            Dim Refused As Task(Of Boolean) = Task.Run(Function() Picked.Result AndAlso Start.Answer("Error Detected").Result)
            Start.Invoke(Master, "apSetHomePageImage_Clicked")
            Assert.True(Refused.Result)
            Assert.Equal(New Drawing.Size(64, 48), FormSupport.ImageFromBase64(Server.GET_CoverImage).Size)
        End Using
    End Sub

    <Fact>
    Public Sub TheLicencesDialogShowsTheStateAndRefusesAnUnsignedFile()
        Dim Unsigned As String = IO.Path.Combine(IO.Path.GetTempPath, "unsigned-" & Guid.NewGuid.ToString("N") & ".lic")
        IO.File.WriteAllText(Unsigned, "<?xml version=""1.0""?><LicenseFile><CustomerName>Me</CustomerName></LicenseFile>")
        Dim Status As String = Nothing
        Dim Refused As Task(Of Boolean) = Nothing
        Using Licences As New frmLicences
            Start.WhenOpen("XIA Links Licences", Sub(Dialog)
                                                     Status = Control(Of Label)(Dialog, "lblStatus").Text
                                                     Dim Picked As Task(Of Boolean) = ChooseFile("Browser for XIA Licence File", Unsigned)
                                                     Refused = Task.Run(Function() Picked.Result AndAlso Start.Answer("Error Detected").Result)
                                                     Start.Invoke(Dialog, "UploadLicence")
                                                     Dialog.Close()
                                                 End Sub)
            Licences.ShowDialog()
        End Using
        Assert.Equal("Product Not Licenced", Status)
        Assert.True(Refused.Result)
        Assert.False(Server.GET_IsLicenced)
    End Sub

    <Fact>
    Public Sub TheMainWindowWorksAgainAfterTheLicencesDialog()
        Using Master As frmMaster = AdminMaster()
            Start.WhenOpen("XIA Links Licences", Sub(Dialog) Control(Of Button)(Dialog, "btnOK").PerformClick())
            Start.Invoke(Master, "mnuTools_Licences_Click", Nothing, EventArgs.Empty)
            Assert.True(Master.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RequiredFieldsPathsAndSectionNamesAreChecked()
        Assert.Contains("Application Name", Assert.Throws(Of ApplicationException)(Sub() FormSupport.CheckControl(New TextBox, "Application Name")).Message)
        Assert.Throws(Of ApplicationException)(Sub() FormSupport.ValidatePath("bin/true"))
        FormSupport.ValidatePath("/bin/true")

        Dim Existing As String = NewName("Taken")
        Server.DO_CreateSection(New Service.Section With {.SectionName = Existing, .SectionDescription = "", .SectionImageFile = ""})
        Using Properties As New frmSectionProperties
            Properties.RenderSettings(Server.DO_InitiateSection)
            Control(Of TextBox)(Properties, "txtSectionName").Text = Existing.ToUpper
            Dim Refused As Exception = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Start.Invoke(Properties, "ValidateForm")).InnerException
            Assert.IsType(Of ApplicationException)(Refused)
        End Using
    End Sub

    <Fact>
    Public Sub APathSavedUnchangedIsNotADuplicate()
        Dim App As Service.Application = Server.DO_InitiateApplication
        App.ClientApplication.PossibleApplicationPaths = {"/bin/true", "/bin/sh"}
        Using Properties As New ApplicationProperties
            Properties.RenderSettings(App)
            Properties.Show()
            Control(Of TabControl)(Properties, "tabcMaster").SelectedTab = Control(Of TabPage)(Properties, "tabApplicationSettings")
            Dim Paths As ListView = Control(Of ListView)(Properties, "lvApplicationLocations")
            Paths.Items(0).Selected = True
            Dim Refused As Task(Of Boolean) = Start.Answer("Cannot Edit Application Path", Seconds:=4)
            Start.WhenOpen("Application Path", Sub(Dialog) Control(Of Button)(Dialog, "btnOK").PerformClick())
            Start.Invoke(Properties, "ctxmApplicationPath_Properties_Click", Nothing, EventArgs.Empty)
            Assert.False(Refused.Result)

            Paths.Items(0).Selected = True
            Refused = Start.Answer("Cannot Edit Application Path")
            Start.WhenOpen("Application Path", Sub(Dialog)
                                                   Control(Of TextBox)(Dialog, "txtApplicationPath").Text = "/BIN/SH"
                                                   Control(Of Button)(Dialog, "btnOK").PerformClick()
                                               End Sub)
            Start.Invoke(Properties, "ctxmApplicationPath_Properties_Click", Nothing, EventArgs.Empty)
            Assert.True(Refused.Result)
        End Using
    End Sub

End Class

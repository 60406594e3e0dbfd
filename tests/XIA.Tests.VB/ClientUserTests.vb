Imports IWshRuntimeLibrary
Imports Microsoft.Win32
Imports XIALinks
Imports Service = XIALinks.XIALinksService
Imports Start = XIA.Tests.VB.ClientStartTests
Imports Admin = XIA.Tests.VB.ClientAdminTests

''' <summary>
''' The client's user jobs behind the licence check: frmMaster's own methods on applications the
''' test made, against the local server.
''' </summary>
Public Class ClientUserTests

    Private Shared ReadOnly Server As Service.PelroDorXIALinksServer = XIAShared.oXIALinksService

    Public Sub New()
        Start.Connect()
    End Sub

    Private Shared Function NewFolder() As String
        ' Not below the temp folder: drops from there are taken for the client's own exports.
        Dim Folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Private Shared Function WaitForFile(ByVal FilePath As String) As Boolean
        For i As Integer = 1 To 50
            If IO.File.Exists(FilePath) Then Return True
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    Private Shared Sub SetClientSetting(ByVal Name As String, ByVal Value As String)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\CALSANEX Solutions\XIALinks").SetValue(Name, Value)
    End Sub

    <Fact>
    Public Sub ALocatedProgramStartsWithItsArgumentsAndRepairs()
        Dim Work As String = NewFolder()
        Dim App As Service.ClientApplication = Start.NewApplication("Shell", 0, "/no/such/sh", "/bin/sh")
        App.CommandLineParameters = "-c ""pwd > started.txt"""
        App.WorkingDirectory = Work
        App.RepairEnabled = True
        App.RepairPath = "/bin/sh"
        App.RepairParameters = "-c ""touch '" & Work & "/repaired'"""
        Using Master As frmMaster = Admin.SignedInMaster(False, App)
            Dim List As ListView = Admin.SelectApplication(Master, App.ApplicationID)
            Start.Invoke(Master, "StartApplication", List)
            Assert.True(WaitForFile(IO.Path.Combine(Work, "started.txt")))
            Threading.Thread.Sleep(300)
            Assert.Equal(Work, IO.File.ReadAllText(IO.Path.Combine(Work, "started.txt")).Trim)

            Start.Invoke(Master, "RunRepair")
            Assert.True(WaitForFile(IO.Path.Combine(Work, "repaired")))
        End Using
    End Sub

    <Fact>
    Public Sub LocatingHonoursNetworksArchitectureRequiredFilesAndVariables()
        Environment.SetEnvironmentVariable("XIA_TEST_BIN", "/bin")
        Dim Elsewhere As Service.ClientApplication = Start.NewApplication("Elsewhere", 0, "/bin/true")
        Elsewhere.ApplicationNetworks = New Service.ApplicationNetworks With {.AllowAllNetworks = False,
            .AllowedNetworks = {New Service.NetworkAddress With {.Address = "203.0.113.0", .SubnetMask = "255.255.255.0"}}}
        Dim Here As Service.ClientApplication = Start.NewApplication("Here", 0, "/bin/true")
        Here.ApplicationNetworks = New Service.ApplicationNetworks With {.AllowAllNetworks = False,
            .AllowedNetworks = {New Service.NetworkAddress With {.Address = "127.0.0.0", .SubnetMask = "255.0.0.0"}}}
        Dim Other As Service.ClientApplication = Start.NewApplication("Other", 0, "/bin/true")
        Other.Requirements.Architecture = If(IntPtr.Size = 8, Service.ArchitectureType.x86, Service.ArchitectureType.x64)
        Dim NeedsFile As Service.ClientApplication = Start.NewApplication("NeedsFile", 0, "/bin/true")
        NeedsFile.AdditonalRequiredFile = "no-such-library"
        Dim HasFile As Service.ClientApplication = Start.NewApplication("HasFile", 0, "/bin/true")
        HasFile.AdditonalRequiredFile = "sh"
        Dim Variable As Service.ClientApplication = Start.NewApplication("Variable", 0, "%XIA_TEST_BIN%/true")

        Using User As frmMaster = Admin.SignedInMaster(False, Elsewhere, Here, Other, NeedsFile, HasFile, Variable)
            Assert.False(Elsewhere.ApplicationLocated)
            Assert.True(Here.ApplicationLocated)
            Assert.False(Other.Requirements.MeetsRequirements)
            Assert.False(NeedsFile.ApplicationLocated)
            Assert.True(HasFile.ApplicationLocated)
            Assert.Equal("/bin/true", Variable.ApplicationLocationPath)
        End Using
        Using AdminMaster As frmMaster = Admin.SignedInMaster(True, Elsewhere)
            Assert.True(Elsewhere.ApplicationLocated)
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFilesFoldersAndShortcutsBecomeApplications()
        Dim Drops As String = NewFolder()
        Dim Link As String = IO.Path.Combine(Drops, "Shell.lnk")
        Dim Shortcut As WshShortcut = CType(New WshShell().CreateShortcut(Link), WshShortcut)
        Shortcut.TargetPath = "/bin/sh"
        Shortcut.Arguments = "-c true"
        Shortcut.WorkingDirectory = "/tmp"
        Shortcut.Description = "A shell"
        Shortcut.WindowStyle = 3
        Shortcut.Save()
        Dim Site As String = IO.Path.Combine(Drops, "Site.url")
        IO.File.WriteAllText(Site, "[InternetShortcut]" & vbCrLf & "URL=http://127.0.0.1/" & vbCrLf)
        Dim Folder As String = IO.Path.Combine(Drops, "Documents")
        IO.Directory.CreateDirectory(Folder)

        Using Master As frmMaster = Admin.AdminMaster()
            Admin.SelectApplication(Master, 0) ' All Applications
            Dim Question As Task(Of Boolean) = Start.Answer("Import Files")
            Dim Drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {Link, Site, Folder}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            Start.Invoke(Master, "lvApplications_DragDrop", Nothing, Drop)
            Assert.True(Question.Result)

            Dim Apps As Service.ClientApplication() = CType(Start.Field(Master, "MyApplications"), Service.MyApplications).Applications
            Dim Imported = Apps.Select(Function(A) Server.GET_ApplicationByID(A.ApplicationID)).ToArray
            Assert.Equal(3, Imported.Length)
            Dim FromLink As Service.ClientApplication = Imported(0).ClientApplication
            Assert.Equal("/bin/sh", FromLink.PossibleApplicationPaths.Single)
            Assert.Equal("-c true", FromLink.CommandLineParameters)
            Assert.Equal("A shell", FromLink.ApplicationDescription)
            Assert.Equal(Service.ProcessWindowStyle.Maximized, FromLink.WindowStyle)
            Assert.Equal("Everyone", Imported(0).ApplicationTargets.Single.Path)
            Assert.Equal(Service.ApplicationType.WebSite, Imported(1).ClientApplication.Type)
            Assert.Equal("http://127.0.0.1/", Imported(1).ClientApplication.WebSiteURL)
            Assert.Equal(Service.ApplicationType.Directory, Imported(2).ClientApplication.Type)
            Assert.Equal(Folder, Imported(2).ClientApplication.DirectoryPath)
        End Using
    End Sub

    <Fact>
    Public Sub DraggedOutItemsLeaveShortcutsThatReadBack()
        SetClientSetting("EnableDragAndDropToClient", "1")
        Dim Program As Service.ClientApplication = Start.NewApplication("Export" & Guid.NewGuid.ToString("N").Substring(0, 6), 0, "/bin/sh")
        Program.CommandLineParameters = "-c true"
        Program.WorkingDirectory = "/tmp"
        Program.EnableDragAndDropToClient = True
        Program.SpecificIconPath = ""
        Using Master As frmMaster = Admin.SignedInMaster(False, Program)
            Admin.SelectApplication(Master, Program.ApplicationID)
            ' The drag ends when the mouse is released.
            Dim Dragging As Boolean = True
            Dim Release As Task = Task.Run(Sub()
                                               Do While Dragging
                                                   Threading.Thread.Sleep(1000)
                                                   Start.Xdo("click 1")
                                               Loop
                                           End Sub)
            Start.Invoke(Master, "lvApplications_ItemDrag", Nothing, New ItemDragEventArgs(MouseButtons.Left))
            Dragging = False
            Release.Wait()
        End Using
        Dim Exported As String = IO.Path.Combine(IO.Path.GetTempPath, Program.ApplicationName & ".lnk")
        Assert.True(IO.File.Exists(Exported))
        Dim Shortcut As WshShortcut = CType(New WshShell().CreateShortcut(Exported), WshShortcut)
        Assert.Equal("/bin/sh", Shortcut.TargetPath)
        Assert.Equal("-c true", Shortcut.Arguments)
        Assert.Equal("/tmp", Shortcut.WorkingDirectory)
    End Sub

    <Fact>
    Public Sub OfflineDataIsSavedSignedAndRenderedWhenTheServerIsAway()
        Dim Temp As String = NewFolder()
        Environment.SetEnvironmentVariable("TEMP", Temp)
        SetClientSetting("EnableOffline", "1")
        SetClientSetting("SignOfflineData", "1")
        Dim App As Service.ClientApplication = Start.NewApplication("Offline" & Guid.NewGuid.ToString("N").Substring(0, 6), 0, "/bin/true")
        Using Online As frmMaster = Admin.SignedInMaster(False, App)
            Start.Invoke(Online, "SaveOfflineSettings")
        End Using
        Dim Zip As String = IO.Path.Combine(Temp, "XIALinks", "MyApplications.zip")
        Assert.True(IO.File.Exists(Zip))

        ' The server cannot be reached: GetSettings takes the offline branch.
        Start.SetServerAddress("http://127.0.0.1:9/")
        XIAShared.ConfigureAddress()
        Using Offline As frmMaster = Start.NewMaster()
            Start.Invoke(Offline, "GetSettings")
            Assert.True(CBool(Start.Field(Offline, "IsOffline")))
            Dim Loaded As Service.MyApplications = CType(Start.Field(Offline, "MyApplications"), Service.MyApplications)
            Assert.Equal(App.ApplicationName, Loaded.Applications.Single.ApplicationName)
        End Using

        ' A signed file altered afterwards is refused.
        Using Archive As New IO.Compression.ZipArchive(IO.File.Open(Zip, IO.FileMode.Open), IO.Compression.ZipArchiveMode.Update)
            Dim Entry As IO.Compression.ZipArchiveEntry = Archive.GetEntry("MyApplications.xml")
            Dim Xml As String
            Using Reader As New IO.StreamReader(Entry.Open)
                Xml = Reader.ReadToEnd
            End Using
            Entry.Delete()
            Using Writer As New IO.StreamWriter(Archive.CreateEntry("MyApplications.xml").Open)
                Writer.Write(Xml.Replace(App.ApplicationName, "Tampered"))
            End Using
        End Using
        Assert.Throws(Of ApplicationException)(Function() CALSANEX.XIA.Support.DataStorage.LoadZip("MyApplications.xml", Zip, GetType(Service.MyApplications), True))
    End Sub

    <Fact>
    Public Sub HelpLogsAndAboutAnswer()
        Using Master As frmMaster = Admin.SignedInMaster(False)
            Dim Missing As Task(Of Boolean) = Start.Answer("Help File Not Found")
            Start.Invoke(Master, "mnuHelp_Contents_Click", Nothing, EventArgs.Empty)
            Assert.True(Missing.Result)

            XIAShared.Logging = 0
            Dim Disabled As Task(Of Boolean) = Start.Answer("Logging Disabled")
            Try
                Start.Invoke(Master, "mnuHelp_ShowLogs_Click", Nothing, EventArgs.Empty)
            Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                ' Mono's shell execute opens files but not folders: the log folder does not open here.
            End Try
            Assert.True(Disabled.Result)
        End Using

        Dim Rows As String() = Nothing
        Using About As New frmAbout
            Dim Poll As New Timer With {.Interval = 200}
            AddHandler Poll.Tick, Sub()
                                      Dim List As ListView = Admin.Control(Of ListView)(About, "lvAbout")
                                      If List.Items.Count < 8 Then Return
                                      Poll.Stop()
                                      Rows = List.Items.Cast(Of ListViewItem).Select(Function(I) I.Text & "=" & I.SubItems(1).Text).ToArray
                                      About.Close()
                                  End Sub
            Poll.Start()
            About.ShowDialog()
        End Using
        Assert.Contains("Remote User=" & Environment.UserName, Rows)
        Assert.Contains("Connection=" & Start.ServerRoot & "linksservice.asmx", Rows)
        Assert.Contains("Local Machine=" & Environment.MachineName, Rows)
        Assert.Contains(Rows, Function(R) R.StartsWith("Version="))
    End Sub

End Class

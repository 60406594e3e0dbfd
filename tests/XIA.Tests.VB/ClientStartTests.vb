Imports System.Reflection
Imports Microsoft.Win32
Imports XIALinks
Imports Service = XIALinks.XIALinksService

''' <summary>
''' The client's start: the server address from the registry, the configuration dialog, the
''' licence check; and, behind that check, frmMaster's render code on data the test makes.
''' </summary>
Public Class ClientStartTests

    Friend Shared ReadOnly ServerRoot As String = Environment.GetEnvironmentVariable("XIA_SERVER_URL").Replace("linksservice.asmx", "")

    Friend Shared Function Invoke(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Dim Method As MethodInfo = Target.GetType.GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).First(Function(M) M.Name = Name AndAlso M.GetParameters.Length = Args.Length)
        Return Method.Invoke(Target, Args)
    End Function

    ' A field, or a control (a WithEvents property).
    Friend Shared Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim Control As PropertyInfo = Target.GetType.GetProperty(Name, Flags)
        If Control IsNot Nothing Then Return Control.GetValue(Target)
        Return Target.GetType.GetField(Name, Flags).GetValue(Target)
    End Function

    Friend Shared Sub SetField(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
        Target.GetType.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Target, Value)
    End Sub

    ' A main window whose start timer (InitialRender) is held, so the test drives it.
    Friend Shared Function NewMaster() As frmMaster
        Dim Master As New frmMaster
        CType(Field(Master, "tmrInitialStart"), Timer).Enabled = False
        Return Master
    End Function

    ' The client pointed at the test server, as its start does from the registry.
    Friend Shared Sub Connect()
        SetServerAddress(ServerRoot)
        XIAShared.ConfigureAddress()
    End Sub

    Friend Shared Sub SetServerAddress(ByVal Address As String)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\CALSANEX Solutions\XIALinks").SetValue("XIALinksServerAddress", Address)
    End Sub

    ''' <summary>Runs Action on the UI thread's message loop once Title's form is open.</summary>
    Friend Shared Sub WhenOpen(ByVal Title As String, ByVal Action As Action(Of Form))
        Dim Poll As New Timer With {.Interval = 100}
        AddHandler Poll.Tick, Sub()
                                  Dim Open As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Text = Title AndAlso F.Visible)
                                  If Open Is Nothing Then Return
                                  Poll.Stop()
                                  Action(Open)
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>Starts the client as a user does: mono XIALinks.exe with its own registry.</summary>
    Private Shared Function StartClient(ByVal Address As String) As Process
        Dim Registry As String = IO.Path.Combine(IO.Path.GetTempPath, "xia-registry-" & Guid.NewGuid.ToString("N"))
        Dim Keys As String = IO.Path.Combine(Registry, "LocalMachine", "software", "calsanex solutions", "xialinks")
        IO.Directory.CreateDirectory(Keys)
        If Address IsNot Nothing Then IO.File.WriteAllText(IO.Path.Combine(Keys, "values.xml"), "<values><value name=""XIALinksServerAddress"" type=""string"">" & Address & "</value></values>")
        Dim Start As New ProcessStartInfo("mono", """" & GetType(frmMaster).Assembly.Location & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("MONO_REGISTRY_PATH") = Registry
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(Start)
    End Function

    Friend Shared Sub Xdo(ByVal Arguments As String)
        Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>The first window of that title on the test's display, or Nothing (xdotool).</summary>
    Friend Shared Function FindWindow(ByVal Title As String) As String
        Dim Search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --maxdepth 1 --name """ & Title & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Found As String = Search.StandardOutput.ReadToEnd.Trim
        Search.WaitForExit()
        Return If(Found = "", Nothing, Found.Split(CChar(vbLf))(0))
    End Function

    Friend Shared Function WindowAppears(ByVal Title As String, Optional ByVal Seconds As Integer = 20) As String
        For i As Integer = 1 To Seconds * 5
            Dim Found As String = FindWindow(Title)
            If Found IsNot Nothing Then Return Found
            Threading.Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' From another thread: once the window of that title (a message or file box) shows, types
    ''' Text (if any) and presses Return until it goes; Escape as a last resort.
    ''' </summary>
    Friend Shared Function Answer(ByVal Title As String, Optional ByVal Text As String = Nothing, Optional ByVal Seconds As Integer = 20) As Task(Of Boolean)
        Return Task.Run(Function()
                            If WindowAppears(Title, Seconds) Is Nothing Then Return False
                            For Attempt As Integer = 1 To 6
                                Threading.Thread.Sleep(700)
                                Dim Window As String = FindWindow(Title)
                                If Window Is Nothing Then Return True
                                Xdo("windowfocus " & Window)
                                If Text IsNot Nothing Then Xdo("type --delay 20 """ & Text & """")
                                Xdo("key " & If(Attempt = 6, "Escape", "Return"))
                            Next
                            Threading.Thread.Sleep(700)
                            Return False
                        End Function)
    End Function

    <Fact>
    Public Sub StartReachesTheServer()
        Connect()
        Assert.Equal(ServerRoot & "linksservice.asmx", XIAShared.oXIALinksService.Url)
        Assert.Equal(Environment.UserName, XIAShared.oXIALinksService.WhoAmI())
        SetServerAddress("ftp://elsewhere")
        Assert.Throws(Of ApplicationException)(Sub() XIAShared.ConfigureAddress())
        SetServerAddress(ServerRoot)
    End Sub

    <Fact>
    Public Sub WithoutAnAddressTheConfigurationDialogIsOffered()
        Using Client As Process = StartClient(Nothing)
            Try
                Assert.NotNull(WindowAppears("Client Configuration", 90)) ' a cold first start takes long
            Finally
                Client.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurationDialogSavesTheAddressAndReturnsItsResult()
        SetServerAddress("")
        Dim Connected As Task(Of Boolean) = Nothing
        Using Master As frmMaster = NewMaster()
            WhenOpen("Client Configuration", Sub(Dialog)
                                                 CType(Field(Dialog, "txtXIAURL"), TextBox).Text = ServerRoot
                                                 CType(Field(Dialog, "chkUseLargeFonts"), CheckBox).Checked = True
                                                 Connected = Answer("Connected") ' the Test button's WhoAmI answer
                                                 CType(Field(Dialog, "btnTestURL"), Button).PerformClick()
                                                 CType(Field(Dialog, "btnToggleLogging"), Button).PerformClick()
                                                 CType(Field(Dialog, "btnOK"), Button).PerformClick()
                                             End Sub)
            Assert.Equal(DialogResult.OK, Invoke(Master, "ShowConfiguration"))
        End Using
        Dim Key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\CALSANEX Solutions\XIALinks")
        Assert.Equal(ServerRoot, Key.GetValue("XIALinksServerAddress"))
        Assert.Equal("1", Key.GetValue("EnableLargeText"))
        Assert.Equal(If(XIAShared.Logging = 1, "1", "0"), Key.GetValue("Logging"))
        Assert.True(Connected.Result)
    End Sub

    <Fact>
    Public Sub UnlicensedServerStopsANonAdmin()
        Using Client As Process = StartClient(Environment.GetEnvironmentVariable("XIA_USER_SERVER"))
            Try
                Dim Message As String = WindowAppears("Licence Server", 90)
                Assert.NotNull(Message)
                ' The non-admin's notice has only OK, and the client ends once it is closed.
                For Attempt As Integer = 1 To 10
                    Threading.Thread.Sleep(1000)
                    Xdo("windowfocus " & Message)
                    Xdo("key Return")
                    If Client.WaitForExit(2000) Then Exit For
                Next
                Assert.True(Client.HasExited)
            Finally
                If Not Client.HasExited Then Client.Kill()
            End Try
        End Using
    End Sub

    Friend Shared Function NewApplication(ByVal Name As String, ByVal SectionID As Integer, ByVal ParamArray Paths() As String) As Service.ClientApplication
        Return New Service.ClientApplication With {.ApplicationName = Name, .ApplicationID = Name.GetHashCode And &HFFFF, .SectionID = SectionID,
            .PossibleApplicationPaths = Paths, .CheckApplicationExists = True, .ExtractIcon = True, .ApplicationEnabled = True,
            .Type = Service.ApplicationType.StandardFileOrApplication, .ApplicationDescription = Name & " description",
            .ApplicationNetworks = New Service.ApplicationNetworks With {.AllowAllNetworks = True},
            .Requirements = New Service.ClientRequirements With {.Architecture = Service.ArchitectureType.Any}}
    End Function

    <Fact>
    Public Sub RenderShowsTheTreeAndTheLocatedApplications()
        Connect()
        Dim Apps As New Service.MyApplications With {
            .Sections = {New Service.Section With {.SectionID = 1, .SectionName = "Tools", .SectionDescription = "", .SectionImageFile = "Tools.jpg"},
                         New Service.Section With {.SectionID = 2, .SectionName = "Empty", .SectionDescription = ""}},
            .Applications = {NewApplication("True", 1, "/no/such/true", "/bin/true"), NewApplication("Missing", 1, "/no/such/file"), NewApplication("Nowhere", 2, "/no/such")}}
        Using Master As frmMaster = NewMaster()
            SetField(Master, "MyApplications", Apps)
            SetField(Master, "HomePageSettings", New Service.HomePageSettings With {.WelcomeTitle = "Hello", .WelcomeNotes = "One" & vbLf & "Two", .TitleBarText = "Links", .Width = 700, .Height = 500, .SplitterWidth = 200})
            Invoke(Master, "RenderHomePage")
            Assert.Equal("Hello", CType(Field(Master, "lblWelcomeTitle"), Label).Text)
            Assert.Equal("One" & Environment.NewLine & "Two", CType(Field(Master, "txtWelcomeNotes"), TextBox).Text)

            Dim Icons As ImageList = CType(Field(Master, "imglApplications"), ImageList)
            For i As Integer = 1 To 4 ' the default icons InitialRender loads first
                Icons.Images.Add(New Drawing.Bitmap(32, 32))
            Next
            For Each App As Service.ClientApplication In Apps.Applications
                Invoke(Master, "LocateApplication", App)
            Next
            Assert.True(Apps.Applications(0).ApplicationLocated)
            Assert.Equal("/bin/true", Apps.Applications(0).ApplicationLocationPath)
            Assert.False(Apps.Applications(1).ApplicationLocated)

            Dim Tree As TreeView = CType(Field(Master, "tvMenuTree"), TreeView)
            Dim Root As TreeNode = Tree.Nodes.Add("My Applications")
            Root.Tag = "NODROOT"
            Invoke(Master, "AddSections", 0, Root)
            Assert.Equal(New String() {"Tools"}, Root.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text).ToArray)

            Tree.SelectedNode = Root.Nodes(0)
            Invoke(Master, "DisplaySection")
            Dim List As ListView = CType(Field(Master, "lvApplications"), ListView)
            Assert.Equal(New String() {"True"}, List.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray)

            CType(Field(Master, "mnuView_ShowApplicationsNotFound"), ToolStripMenuItem).Checked = True
            Invoke(Master, "DisplaySection")
            Assert.Equal(New String() {"Missing", "True"}, List.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).OrderBy(Function(T) T).ToArray)
        End Using
    End Sub

End Class

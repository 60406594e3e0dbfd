Imports System.Security.Principal
Imports System.Web
Imports Links = CALSANEX.XIA.Support.Components.Links

''' <summary>
''' The targeting rules behind the licence check, and the admin checks, for a caller the test
''' makes: a non-admin Windows user in the given groups.
''' </summary>
Public Class TargetingTests

    Private Class Caller
        Inherits WindowsPrincipal
        Private ReadOnly Groups() As String
        Public Sub New(ByVal ParamArray Groups() As String)
            MyBase.New(WindowsIdentity.GetCurrent())
            Me.Groups = Groups
        End Sub
        Public Overrides Function IsInRole(ByVal Sid As SecurityIdentifier) As Boolean
            Return False
        End Function
        Public Overrides Function IsInRole(ByVal Role As String) As Boolean
            Return Groups.Contains(Role)
        End Function
    End Class

    Private Shared Function SignIn(ByVal ParamArray Groups() As String) As LinksService
        Dim Principal As New Caller(Groups)
        ' Trace reads its settings once; with a request context set outside a web host, Mono would
        ' look for them in a web.config.
        Diagnostics.Trace.AutoFlush = True
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://127.0.0.1/linksservice.asmx", ""), New HttpResponse(New IO.StringWriter))
        HttpContext.Current.User = Principal
        Threading.Thread.CurrentPrincipal = Principal
        Return New LinksService
    End Function

    Private Shared Function Targeted(ByVal ParamArray Targets() As Object) As Links.Application
        Dim App As New Links.Application
        For i As Integer = 0 To Targets.Length - 1 Step 3
            App.ApplicationTargets.Add(New Links.ApplicationTarget With {.ApplicationTargetType = CType(Targets(i), Links.ApplicationTargetType), .Path = CStr(Targets(i + 1)), .Action = CType(Targets(i + 2), Links.ApplicationTargetAction)})
        Next
        Return App
    End Function

    <Fact>
    Public Sub GroupAndMachineTargetsAllowAndDeny()
        Dim Service As LinksService = SignIn("Everyone", "Staff")
        Const Group = Links.ApplicationTargetType.ActiveDirectoryUserGroup, Machine = Links.ApplicationTargetType.MachineName
        Const Allow = Links.ApplicationTargetAction.Allow, Deny = Links.ApplicationTargetAction.Deny

        Assert.True(Service.IsTargetted(Targeted(Group, "Staff", Allow), "PC1"))
        Assert.False(Service.IsTargetted(Targeted(Group, "Finance", Allow), "PC1"))
        Assert.False(Service.IsTargetted(Targeted(Group, "Everyone", Allow, Group, "Staff", Deny), "PC1"))
        Assert.True(Service.IsTargetted(Targeted(Machine, "pc1", Allow), "PC1"))
        Assert.False(Service.IsTargetted(Targeted(Group, "Everyone", Allow, Machine, "PC1", Deny), "pc1"))
        Assert.False(Service.IsTargetted(Targeted(), "PC1"))

        Dim Disabled As Links.Application = Targeted(Group, "Everyone", Allow)
        Disabled.ClientApplication.ApplicationEnabled = False
        Assert.False(Service.IsTargetted(Disabled, "PC1"))
    End Sub

    <Fact>
    Public Sub NonAdminsAreRefusedAdminMethods()
        Dim Service As LinksService = SignIn("Everyone")
        Assert.False(Service.GET_ISXIAAdmin())
        Assert.Contains("Only XIA Administrators", Assert.Throws(Of ApplicationException)(Sub() Service.GET_Sections()).Message)
        Assert.Throws(Of ApplicationException)(Sub() Service.DO_CreateSection(New Links.Section))
        Assert.True(SignIn("XIALinks_Admins").GET_ISXIAAdmin())
    End Sub

End Class

' STAND-IN: IIS Windows authentication is not on this machine. This plain module signs every
' request in as the account the server runs as, so the server's code sees a WindowsPrincipal as
' it does under IIS. It is no sign-in: it checks nothing.
Imports System.Security.Principal
Imports System.Web

''' <summary>
''' Sets each request's user (and the thread's principal) to the server account's principal.
''' </summary>
Public Class ServerAccountSignIn
    Implements IHttpModule

    Public Sub Init(ByVal Application As HttpApplication) Implements IHttpModule.Init
        AddHandler Application.AuthenticateRequest, AddressOf SignIn
    End Sub

    Private Sub SignIn(ByVal sender As Object, ByVal e As EventArgs)
        Dim Principal As New ServerAccountPrincipal(WindowsIdentity.GetCurrent())
        DirectCast(sender, HttpApplication).Context.User = Principal
        System.Threading.Thread.CurrentPrincipal = Principal
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub

End Class

''' <summary>
''' The server account's principal. The Administrators SID answers from the account itself (root
''' is an administrator; Mono throws here), "Everyone" holds every user, and other roles are the
''' account's Unix groups as Mono answers them.
''' </summary>
Public Class ServerAccountPrincipal
    Inherits WindowsPrincipal

    Public Sub New(ByVal Identity As WindowsIdentity)
        MyBase.New(Identity)
    End Sub

    Public Overrides Function IsInRole(ByVal Sid As SecurityIdentifier) As Boolean
        If Sid.IsWellKnown(WellKnownSidType.BuiltinAdministratorsSid) Then Return Environment.UserName = "root"
        Return False
    End Function

    Public Overrides Function IsInRole(ByVal Role As String) As Boolean
        If String.Equals(Role, "Everyone", StringComparison.OrdinalIgnoreCase) Then Return True
        Return MyBase.IsInRole(Role)
    End Function

End Class

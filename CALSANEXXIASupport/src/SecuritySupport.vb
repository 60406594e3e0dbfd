''' <summary>
''' The Windows names of the built-in accounts and groups the installers grant rights to.
''' </summary>
Public NotInheritable Class SecuritySupport

    Private Sub New()
    End Sub

    Public Const LocalSystem As String = "NT AUTHORITY\SYSTEM"
    Public Const LocalService As String = "NT AUTHORITY\LOCAL SERVICE"
    Public Const NetworkService As String = "NT AUTHORITY\NETWORK SERVICE"
    Public Const LocalAdministrators As String = "BUILTIN\Administrators"
    Public Const LocalUsers As String = "BUILTIN\Users"

End Class

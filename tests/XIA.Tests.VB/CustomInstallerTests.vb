''' <summary>
''' The server setup's install steps, raised as the setup host raises them (AfterInstall with the
''' installer's Context set).
''' </summary>
Public Class CustomInstallerTests

    Private Class Host
        Inherits CustomInstaller.CustomInstaller
        Public Sub New(ByVal ParamArray Parameters() As String)
            Context = New Configuration.Install.InstallContext(Nothing, New String() {})
            For i As Integer = 0 To Parameters.Length - 1 Step 2
                Context.Parameters(Parameters(i)) = Parameters(i + 1)
            Next
        End Sub
        Public Sub RunAfterInstall()
            OnAfterInstall(New Hashtable)
        End Sub
    End Class

    <Fact>
    Public Sub InstallCreatesTheDataFoldersBeforeTheIISStep()
        Dim Target As String = IO.Path.Combine(IO.Path.GetTempPath, "xia-server-" & Guid.NewGuid.ToString("N"))
        Dim Setup As New Host("TARGETDIR", Target, "TARGETSITE", "/LM/W3SVC/1", "TARGETVDIR", "XIALinks")
        ' The IIS metabase step comes next and cannot run here.
        Dim IIS = Assert.Throws(Of ApplicationException)(Sub() Setup.RunAfterInstall())
        Assert.Contains("Virtual Directory", IIS.Message)
        For Each Folder As String In {"app_data", "app_data/licences", "app_data/images"}
            Assert.True(IO.Directory.Exists(IO.Path.Combine(Target, Folder)), Folder)
        Next
    End Sub

    <Fact>
    Public Sub ANonNumericSiteIsRefused()
        Dim Target As String = IO.Path.Combine(IO.Path.GetTempPath, "xia-server-" & Guid.NewGuid.ToString("N"))
        Dim Refused = Assert.Throws(Of ApplicationException)(Sub() Call New Host("TARGETDIR", Target, "TARGETSITE", "Default Web Site").RunAfterInstall())
        Assert.Contains("could not determine the IIS Site number", Refused.Message)
        Assert.False(IO.Directory.Exists(Target))
    End Sub

End Class

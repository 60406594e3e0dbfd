Imports Links = CALSANEX.XIA.Support.Components.Links

''' <summary>
''' The server's jobs through LinksService as the host serves it (run as the CI's account, root,
''' which the sign-in stand-in makes an XIA admin).
''' </summary>
Public Class ServerTests

    Private Shared Function NewName(ByVal Prefix As String) As String
        Return Prefix & " " & Guid.NewGuid.ToString("N").Substring(0, 8)
    End Function

    Private Shared Function CreateSection(ByVal Name As String, Optional ByVal Parent As Integer = 0) As Integer
        Dim Section As Links.Section = Soap.Call(Of Links.Section)("DO_InitiateSection")
        Section.SectionName = Name
        Section.ParentSectionID = Parent
        Return Soap.Call(Of Integer)("DO_CreateSection", "Section", Section)
    End Function

    Private Shared Function CreateApplication(ByVal Name As String, ByVal SectionID As Integer) As Integer
        Dim App As Links.Application = Soap.Call(Of Links.Application)("DO_InitiateApplication")
        App.ClientApplication.ApplicationName = Name
        App.ClientApplication.SectionID = SectionID
        App.ClientApplication.PossibleApplicationPaths.Add("/bin/true")
        Return Soap.Call(Of Integer)("DO_CreateApplication", "Application", App)
    End Function

    <Fact>
    Public Sub IdentityOfTheCaller()
        Assert.Equal(Environment.UserName, Soap.Call(Of String)("WhoAmI"))
        Assert.True(Soap.Call(Of Boolean)("GET_IsAuthenticated"))
        Assert.False(String.IsNullOrEmpty(Soap.Call(Of String)("GET_MyMachineName")))
    End Sub

    <Fact>
    Public Sub SectionsAreCreatedCheckedAndDeletedOnlyWhenUnused()
        Dim Name As String = NewName("Office")
        Dim SectionID As Integer = CreateSection(Name)
        Assert.True(Soap.Call(Of Boolean)("GET_SectionExists", "SectionName", Name.ToUpper & " "))
        Assert.Equal(SectionID, Soap.Call(Of Integer)("GET_SectionIDByName", "SectionName", Name))

        Dim AppID As Integer = CreateApplication(NewName("Editor"), SectionID)
        Assert.True(Soap.Call(Of Boolean)("GET_SectionIsInUse", "SectionID", SectionID))
        Dim Refused = Assert.Throws(Of ApplicationException)(Sub() Soap.Call(Of Object)("DO_DeleteSection", "SectionID", SectionID))
        Assert.Contains("still in use", Refused.Message)

        Soap.Call(Of Object)("DO_DeleteApplication", "ApplicationID", AppID)
        Soap.Call(Of Object)("DO_DeleteSection", "SectionID", SectionID)
        Assert.False(Soap.Call(Of Boolean)("GET_SectionExists", "SectionName", Name))
    End Sub

    <Fact>
    Public Sub DeletingAParentMovesItsChildrenToTheTop()
        Dim Parent As Integer = CreateSection(NewName("Parent"))
        Dim Child As Integer = CreateSection(NewName("Child"), Parent)
        Assert.True(Soap.Call(Of Boolean)("GET_SectionIsInUse", "SectionID", Parent))
        Soap.Call(Of Object)("DO_DeleteSection", "SectionID", Parent)
        Assert.Equal(0, Soap.Call(Of Links.Section)("GET_SectionByID", "SectionID", Child).ParentSectionID)

        Dim Moved As Links.Section = Soap.Call(Of Links.Section)("GET_SectionByID", "SectionID", Child)
        Moved.SectionDescription = "edited"
        Soap.Call(Of Object)("SET_Section", "Section", Moved)
        Assert.Equal("edited", Soap.Call(Of Links.Section)("GET_SectionByID", "SectionID", Child).SectionDescription)
    End Sub

    <Fact>
    Public Sub ApplicationsAreCreatedDuplicatedEditedAndDeleted()
        Dim Initiated As Links.Application = Soap.Call(Of Links.Application)("DO_InitiateApplication")
        Assert.Equal("Everyone", Initiated.ApplicationTargets.Single.Path)
        Assert.Equal(Links.ApplicationTargetAction.Allow, Initiated.ApplicationTargets.Single.Action)

        Dim Name As String = NewName("Viewer")
        Dim AppID As Integer = CreateApplication(Name, 0)
        Dim CopyID As Integer = Soap.Call(Of Integer)("DO_DuplicateApplication", "ApplicationID", AppID)
        Dim Copy As Links.Application = Soap.Call(Of Links.Application)("GET_ApplicationByID", "ApplicationID", CopyID)
        Assert.Equal("Copy of " & Name, Copy.ClientApplication.ApplicationName)
        Assert.Equal("/bin/true", Copy.ClientApplication.PossibleApplicationPaths(0))

        Copy.ClientApplication.ApplicationDescription = "edited"
        Soap.Call(Of Object)("SET_Application", "Application", Copy)
        Assert.Equal("edited", Soap.Call(Of Links.Application)("GET_ApplicationByID", "ApplicationID", CopyID).ClientApplication.ApplicationDescription)

        Soap.Call(Of Object)("DO_DeleteApplication", "ApplicationID", CopyID)
        Dim Missing = Assert.Throws(Of ApplicationException)(Sub() Soap.Call(Of Object)("DO_DeleteApplication", "ApplicationID", CopyID))
        Assert.Contains("was not found", Missing.Message)
        Soap.Call(Of Object)("DO_DeleteApplication", "ApplicationID", AppID)
    End Sub

    <Fact>
    Public Sub HomePageSettingsRoundTrip()
        Dim Settings As Links.HomePageSettings = Soap.Call(Of Links.HomePageSettings)("GET_HomePageSettings")
        Settings.WelcomeTitle = NewName("Hello")
        Settings.WelcomeNotes = "line one" & vbLf & "line two"
        Soap.Call(Of Object)("SET_HomePageSettings", "HomePageSettings", Settings)
        Dim Read As Links.HomePageSettings = Soap.Call(Of Links.HomePageSettings)("GET_HomePageSettings")
        Assert.Equal(Settings.WelcomeTitle, Read.WelcomeTitle)
        Assert.Equal(Settings.WelcomeNotes, Read.WelcomeNotes)
    End Sub

    <Fact>
    Public Sub CoverImageRoundTrip()
        Dim Picture As New Drawing.Bitmap(40, 30)
        Dim Stream As New IO.MemoryStream
        Picture.Save(Stream, Drawing.Imaging.ImageFormat.Png)
        Soap.Call(Of Object)("SET_CoverImage", "Base64Image", Convert.ToBase64String(Stream.ToArray))
        Dim Read As Drawing.Image = Drawing.Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(Soap.Call(Of String)("GET_CoverImage"))))
        Assert.Equal(New Drawing.Size(40, 30), Read.Size)
    End Sub

    <Fact>
    Public Sub SectionImagesAreListedAndServedByPlainFileName()
        Dim Images As Specialized.StringCollection = Soap.Call(Of Specialized.StringCollection)("GET_SectionImages")
        Assert.Contains("Tools.jpg", Images.Cast(Of String))
        Dim Jpeg() As Byte = Convert.FromBase64String(Soap.Call(Of String)("GET_SectionImage", "FileName", "Tools.jpg"))
        Assert.Equal(New Byte() {&HFF, &HD8}, Jpeg.Take(2).ToArray)
        Dim Refused = Assert.Throws(Of ApplicationException)(Sub() Soap.Call(Of String)("GET_SectionImage", "FileName", "../web.config"))
        Assert.Contains("invalid characters", Refused.Message)
        Assert.Throws(Of ApplicationException)(Sub() Soap.Call(Of String)("GET_SectionImage", "FileName", "none.jpg"))
    End Sub

    <Fact>
    Public Sub DefaultPageShowsTheClientAddressAsText()
        Dim Page As String = New Net.WebClient().DownloadString(Environment.GetEnvironmentVariable("XIA_SERVER_URL").Replace("linksservice.asmx", "Default.aspx?q=1<2"))
        Assert.Contains("?q=1&lt;2</a>", Page)
    End Sub

    <Fact>
    Public Sub UnlicensedServerRefusesApplicationsAndUnsignedLicences()
        Assert.False(Soap.Call(Of Boolean)("GET_IsLicenced"))
        Dim Refused = Assert.Throws(Of ApplicationException)(Sub() Soap.Call(Of Object)("GET_MyApplications"))
        Assert.Contains("not licenced", Refused.Message)
        Dim Unsigned As String = "<?xml version=""1.0""?><LicenseFile><CustomerName>Me</CustomerName></LicenseFile>"
        Dim Upload = Assert.Throws(Of ApplicationException)(Sub() Soap.Call(Of Object)("DO_UploadLicence", "FileData", Unsigned, "FileName", "xia.lic"))
        Assert.Contains("Error Uploading License File", Upload.Message)
        Assert.False(Soap.Call(Of Boolean)("GET_IsLicenced"))
        Assert.Empty(Soap.Call(Of CALSANEX.XIA.Support.LicenseFile)("GET_Licence").Licenses)
    End Sub

End Class

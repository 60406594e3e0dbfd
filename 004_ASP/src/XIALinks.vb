Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Security.Permissions
Imports CALSANEX.XIA.Support
Imports CALSANEX.XIA.Support.Components.Links


<WebService(Namespace:="http://calsanex-solutions.com/", Name:="PelroDor XIA Links Server", Description:="Provides client access to the XIA Links System.")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
Public Class LinksService
    Inherits System.Web.Services.WebService

#Region "Declarations"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     LinksServices
    ' Summary:  Provides client access to added links through the client
    ' -----------------------------------------------------------------------------------------------

    Private oLinksConfiguration As LinksConfiguration

#End Region


#Region "Methods"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     LoadConfiguration
    ' Summary:  Loads the configuration into the class (if any exists)
    ' Params:   None
    ' Returns:  Nothing
    ' -----------------------------------------------------------------------------------------------
    Private Sub LoadConfiguration()
        oLinksConfiguration = New LinksConfiguration
        If File.Exists(Server.MapPath("~/app_data/linksconfiguration.xml")) Then
            oLinksConfiguration = LinksConfiguration.LoadFromDisk(Server.MapPath("~/app_data/linksconfiguration.xml"))
        End If
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' Name:     SaveConfiguration
    ' Summary:  Writes the configuration to disk
    ' Params:   None
    ' Returns:  Nothing
    ' -----------------------------------------------------------------------------------------------
    Private Sub SaveConfiguration()

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can save the Links Configuration")

        oLinksConfiguration.SaveToFile(Server.MapPath("~/app_data/linksconfiguration.xml"))

    End Sub

#End Region

#Region "Security"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     WhoAmI
    ' Summary:  Function returns the identity string of the logged on client user 
    ' Params:   None
    ' Returns:  System.String: containing the identity of the connected user
    ' Use:      String = LinksServices.WhoAmI()
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the name of the currently authenticated user")> _
    Public Function WhoAmI() As String

        Return HttpContext.Current.User.Identity.Name

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_IsAuthenticated
    ' Summary:  Function returns the authentication status of logged on client user 
    ' Params:   None
    ' Returns:  System.Boolean: indicating if the connected user is authenticated
    ' Use:      Boolean = LinksServices.GET_IsAuthenticated()
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Determines if the current user is authenticated")> _
    Public Function GET_IsAuthenticated() As Boolean

        Return HttpContext.Current.User.Identity.IsAuthenticated

    End Function

#End Region

#Region "Licencing"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     IsLicenced
    ' Summary:  Checks to see if xia is correctly licenced
    ' Params:   None
    ' Returns:  System.Boolean indicating if xia is correctly licenced
    ' Use:      Boolean = LinksService.IsLicenced
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Determines if the current installation of XIA Links is Licenced")> _
    Public Function GET_IsLicenced() As Boolean

        If (Me.Application("IsLicenced") Is Nothing Or Me.Application("LicenceCheckDate") Is Nothing) Then CacheLicenceCheck()

        Dim oLicenceCheckDate As DateTime = Me.Application("LicenceCheckDate")
        If DateTime.Now.Subtract(oLicenceCheckDate).Days > 0 Then CacheLicenceCheck()

        Return Me.Application("IsLicenced")

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     LicenceCheckDate
    ' Summary:  Returns the system date/time of the last time that the licence was checked
    ' Params:   None
    ' Returns:  System.DateTime indicating the date/time of the last licence check. Returns the
    '           Nothing or a null date if the licence check has not yet been performed.
    ' Use:      DateTime = LinksService.LicenceCheckDate
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the Date/Time that the Licence was last checked")> _
    Public Function GET_LicenceCheckDate() As DateTime

        If Me.Application("LicenceCheckDate") Is Nothing Then
            Return Nothing
        Else
            Return Me.Application("LicenceCheckDate")
        End If

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     CacheLicenceCheck
    ' Summary:  Perfoms the licence check and caches it and the date it was performed
    ' Params:   None
    ' Returns:  Nothing
    ' Use:      LinksService.CacheLicenceCheck
    ' -----------------------------------------------------------------------------------------------
    Private Sub CacheLicenceCheck()

        Dim oLicensing As New XIALicensing
        Me.Application("LicenceCheckDate") = DateTime.Now
        Me.Application("IsLicenced") = oLicensing.ProductLicenced

    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_Licence
    ' Summary:  Returns the currently configured licence for XIA Links Server
    ' Params:   None
    ' Returns:  CALSANEX.XIA.Support.LicenseFile
    ' Use:      Returns the currently configured licence for XIA Links Server
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns a PelroDor License File Object containing one or more licenses")> _
    Public Function GET_Licence() As LicenseFile

        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Admins can request licenses")

        Dim XIALicensing As New XIALicensing

        Return XIALicensing.LicenseFile

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_UploadLicence
    ' Summary:  Used to upload new licence to the xia server. This licence file should be an email
    '           attachment sent from PelroDor, this is then transferred across as Base64EncodedString data.
    ' Params:   FileData as String containing a Base64EncodedString representation of the licence file
    '           FileName as String representing the filename of the licence file uploaded
    ' Returns:  Nothing
    ' Use:      LinksService.DO_UploadLicence(Base64String)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Uploads a new licence file")> _
    Public Sub DO_UploadLicence(ByVal FileData As String, ByVal FileName As String)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Admins can upload licences")

        'Stream the file to disk
        Dim FilePath As String = Server.MapPath("~/app_data/licences/temp.lic")
        Dim SW As New StreamWriter(FilePath)
        SW.Write(FileData)
        SW.Close()
        SW.Dispose()

        Try

            'Load file to check it can be opened
            '-----------------------------------
            Dim ServerLicenceFile As LicenseFile = CALSANEX.XIA.Support.LicenseFile.LoadFromDisk(FilePath)


            'Move file to live location
            '--------------------------
            If File.Exists(Server.MapPath("~/app_data/licences/xia.lic")) Then
                File.Delete(Server.MapPath("~/app_data/licences/xia.lic"))
            End If

            File.Move(FilePath, Server.MapPath("~/app_data/licences/xia.lic"))


        Catch ex As Exception
            File.Delete(FilePath)
            Throw New ApplicationException("Error Uploading License File: " & ex.Message)

        Finally
            CacheLicenceCheck()
        End Try

    End Sub

#End Region

#Region "Home Page Settings"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_ISXIAAdmin
    ' Summary:  Function indicates if the connected user is a XIA Administrator
    ' Params:   None
    ' Returns:  System.Boolean 
    '               True : = user is an Administrator
    '               False : = user is not an Administrator
    ' Use:      Boolean = LinksServices.IsAdmin
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Determines if the currently connected user is a XIA Administrator")> _
    Public Function GET_ISXIAAdmin() As Boolean

        Return LinksConfiguration.ISXIAAdmin

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_HomePageSettings
    ' Summary:  Returns the Home Page Settings
    ' Params:   None
    ' Returns:  CALSANEX.XIA.Support.Components.Links.HomePageSettings
    ' Use:      Object = LinksService.GET_HomePageSettings()
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the Home Page Settings to be displayed in the XIA Client")> _
    Public Function GET_HomePageSettings() As CALSANEX.XIA.Support.Components.Links.HomePageSettings

        Log("GET_HomePageSettings Running...")

        'Load Configuration
        LoadConfiguration()

        'Return Setting
        Return oLinksConfiguration.HomePageSettings

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     SET_HomePageSettings
    ' Summary:  Sets the Home Page Settings
    ' Params:   CALSANEX.XIA.Support.Components.Links.HomePageSettings
    ' Returns:  Nothing
    ' Use:      lINKSsERVICE.SET_HomePageSettings(Object)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Configures the Home Page Settings that are to be displayed in the XIA Client")> _
    Public Sub SET_HomePageSettings(ByVal HomePageSettings As CALSANEX.XIA.Support.Components.Links.HomePageSettings)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Admins can alter the Home Page Settings")

        Log("SET_HomePageSettings Running...")

        'Load Configuration
        LoadConfiguration()

        'Configure
        oLinksConfiguration.HomePageSettings = HomePageSettings

        'Record
        SaveConfiguration()

    End Sub

#End Region

#Region "Links"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_MyApplications
    ' Summary:  Returns an array of Application objects using following security rules
    '               Applications that are not ENABLED will NOT be included in the array for ANY USER
    '               Applications that to NOT have any Target objects WILL still be delivered
    '               Applications that HAVE Target objects but are not intended for the invoking user 
    '               will NOT be included in the array.
    ' Params:   None
    ' Returns:  Object
    ' Use:      Object = LinksService.GET_MyApplications()
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns an array of Application objects that this user is allowed to view")> _
    Public Function GET_MyApplications() As MyApplications
        Return GET_MyApplicationsEx(GET_MyMachineName)
    End Function


    <WebMethod(Description:="Returns an array of Application objects that this user is allowed to view")> _
    Public Function GET_MyApplicationsEx(ByVal MachineName As String) As MyApplications

        'Licencing Check
        If GET_IsLicenced() = False Then Throw New ApplicationException("You cannot proceed with this action as this XIA Links Server is not licenced, please contact a System Administrator")

        Log("GET_MyApplications Running...")

        Dim MyApplications As New MyApplications

        'Load Configuration
        LoadConfiguration()

        'Iterate each configured Application looking for one that meets the security criteria (inc Section criteria)
        For Each oApplication As Application In oLinksConfiguration.Applications
            Log("Testing Application: " & oApplication.ClientApplication.ApplicationName)
            Dim Targetted As Boolean = IsTargetted(oApplication, MachineName)
            Log("Application Targetted: " & Targetted.ToString)
            If Targetted Then MyApplications.Applications.Add(oApplication.ClientApplication)
        Next

        'Repair orphaned sections
        oLinksConfiguration.Sections.RepairOrphanedSections()

        'Return the list of sections
        MyApplications.Sections = CType(LinksConfiguration.CloneObject(oLinksConfiguration.Sections), Sections)
        MyApplications.Sections.Sort()

        Return MyApplications

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     IsTargetted
    ' Summary:  Determines if the specified link is targetted to the currently invoked user and
    '           based upon their target settings.
    '           Rules:
    '               Not enabled is not a part of targetting for this method
    '               If User is XIA Admin it is automatically deployed (no targetting)
    ' Params:   Application: Object
    '           MachineName: String
    ' Returns:  System.Boolean; True = Targetted; False = Not Targetted
    ' Effects:  None
    ' Throws:   ApplicationException
    ' Use:      Boolean = Me.IsTargetted(Object, System.String)
    ' -----------------------------------------------------------------------------------------------
    Public Function IsTargetted(ByVal Application As CALSANEX.XIA.Support.Components.Links.Application, _
                                ByVal MachineName As String) As Boolean

        If GET_ISXIAAdmin() Then Return True

        'Not enabled is disqualification in ALL scenarios
        If Application.ClientApplication.ApplicationEnabled = False Then Return False

        'We now need to validate if the user is intended to view this item
        Dim Targetted As Boolean = False

        'Check for Active Directory targets
        For Each oTarget As ApplicationTarget In Application.ApplicationTargets

            Select Case oTarget.ApplicationTargetType

                Case ApplicationTargetType.ActiveDirectoryUserGroup

                    Try
                        Log(" Testing Active Directory Target: " & oTarget.Path & " - " & oTarget.Action.ToString)
                        If HttpContext.Current.User.IsInRole(oTarget.Path) Then
                            If oTarget.Action = ApplicationTargetAction.Allow Then
                                Log("  - Matches Active Directory Allow")
                                Targetted = True
                            End If
                            If oTarget.Action = ApplicationTargetAction.Deny Then
                                Log("  - Matches Active Directory DENY, application will be blocked")
                                Return False
                            End If
                        End If

                    Catch ex As Exception
                        Throw New ApplicationException(String.Format("Error testing Active Directory user or group '{0}' for application '{1}'. {2}", _
                                            oTarget.Path, Application.ClientApplication.ApplicationName, ex.Message), ex)
                    End Try

                Case ApplicationTargetType.MachineName

                    Log(" Testing Machine Target: " & oTarget.Path & " - " & oTarget.Action.ToString & "...")
                    If CALSANEX.XIA.Support.StringSupport.Equals(MachineName, oTarget.Path) Then
                        If oTarget.Action = ApplicationTargetAction.Allow Then
                            Log("  - Matches Machine Allow")
                            Targetted = True
                        End If
                        If oTarget.Action = ApplicationTargetAction.Deny Then
                            Log("  - Matches Machine DENY, application will be blocked")
                            Return False
                        End If
                    End If

            End Select

        Next

        Return Targetted

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_ApplicationByID
    ' Summary:  Returns an existing application by ID
    ' Params:   ApplicationID: int
    ' Returns:  Object
    ' Use:      Object = LinksService.GET_ApplicationByID(int)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the Configuration of an Application object by its ApplicationID")> _
    Public Function GET_ApplicationByID(ByVal ApplicationID As Integer) As CALSANEX.XIA.Support.Components.Links.Application

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can obtain an Application by ID")

        'Load Configuration
        LoadConfiguration()

        'Return Application
        Return oLinksConfiguration.Applications.FindByID(ApplicationID)

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     SET_Application
    ' Summary:  Configures the application using the application object provided
    ' Params:   CALSANEX.XIA.Support.Components.Links.Application: XIA.Components.Links.Application
    ' Returns:  Nothing
    ' Effects:  None
    ' Use:      LinksServices.SET_Application(CALSANEX.XIA.Support.Components.Links.Application): Nothing
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Configures the specified Application")> _
    Public Sub SET_Application(ByVal Application As CALSANEX.XIA.Support.Components.Links.Application)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can reconfigure applications")

        'Load Configuration
        LoadConfiguration()

        'Add the translated Application (ClientApplication and XIALinks)
        Dim FoundMatch As Boolean = False
        For Each oApplication As Application In oLinksConfiguration.Applications
            If oApplication.ClientApplication.ApplicationID = Application.ClientApplication.ApplicationID Then
                oLinksConfiguration.Applications.Remove(oApplication)
                oLinksConfiguration.Applications.Add(Application)
                FoundMatch = True
                Exit For
            End If
        Next

        'Save
        If FoundMatch = False Then Throw New ApplicationException("XIA could not locate the Application that you wish to update")

        'Write
        SaveConfiguration()

    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_InitiateApplication
    ' Summary:  Returns an empty initiated application record
    ' Params:   None
    ' Returns:  CALSANEX.XIA.Support.Components.Links.Application
    ' Effects:  None
    ' Use:      LinksServices.DO_InitiateApplication(): CALSANEX.XIA.Support.Components.Links.Application
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns an empty initiated Application object that is Targetted to Everyone")> _
    Public Function DO_InitiateApplication() As CALSANEX.XIA.Support.Components.Links.Application

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can use this function.")

        'Set up the new XIA Application Object that will be returned to the calling code 
        Dim Application As New CALSANEX.XIA.Support.Components.Links.Application
        Dim oTarget As New ApplicationTarget
        oTarget.Action = ApplicationTargetAction.Allow
        oTarget.ApplicationTargetType = ApplicationTargetType.ActiveDirectoryUserGroup
        oTarget.Path = "Everyone"
        Application.ApplicationTargets.Add(oTarget)

        Return Application

    End Function

    <WebMethod(Description:="Returns an empty initiated Application Target object")> _
    Public Function DO_InitiateApplicationTarget() As CALSANEX.XIA.Support.Components.Links.ApplicationTarget

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can use this function.")

        'Set up the new XIA Application Target Object that will be returned to the calling code 
        Return New ApplicationTarget

    End Function
    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_CreateApplication
    ' Summary:  Creates a new application
    ' Params:   Application: Object
    ' Returns:  ApplicationID: int
    ' Effects:  None
    ' Use:      LinksServices.DO_CreateApplication(Object): ApplicationID
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Creates a new Application using the completed Application Object")> _
    Public Function DO_CreateApplication(ByVal Application As CALSANEX.XIA.Support.Components.Links.Application) As Integer
        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can create new applications.")

        'Load configuration
        LoadConfiguration()

        'Set ApplicationID
        Application.ClientApplication.ApplicationID = oLinksConfiguration.GetNextApplicationID

        'Configive the Application
        oLinksConfiguration.Applications.Add(Application)

        'Write
        SaveConfiguration()

        'Return ApplicationID
        Return Application.ClientApplication.ApplicationID

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_DuplicateApplication
    ' Summary:  Creates a copy of an existing application
    ' Params:   ApplicationID: int
    ' Returns:  ApplicationID: int
    ' Effects:  None
    ' Use:      LinksServices.DO_DuplicateApplication(int): ApplicationID
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Creates a duplicate of an Existing Application with the specified Application ID")> _
    Public Function DO_DuplicateApplication(ByVal ApplicationID As Integer) As Integer
        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can create new applications.")

        'Load configuration
        LoadConfiguration()

        'Get Application
        Dim Original As Application = GET_ApplicationByID(ApplicationID)

        'Clone
        Dim NewApplication As Application = LinksConfiguration.CloneObject(Original)

        'Set ClientApplication Name
        NewApplication.ClientApplication.ApplicationName = "Copy of " & NewApplication.ClientApplication.ApplicationName

        'Set ApplicationID
        NewApplication.ClientApplication.ApplicationID = oLinksConfiguration.GetNextApplicationID

        'Configive the Application
        oLinksConfiguration.Applications.Add(NewApplication)

        'Write
        SaveConfiguration()

        'Return ApplicationID
        Return NewApplication.ClientApplication.ApplicationID

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_DeleteApplication
    ' Summary:  Deletes the specified application
    ' Params:   ApplicationID: int
    ' Returns:  None
    ' Effects:  None
    ' Use:      LinksServices.DO_DeleteApplication(int)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Deletes the Application with the specified ApplicationID")> _
    Public Sub DO_DeleteApplication(ByVal ApplicationID As Integer)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can delete applications.")

        'Load configuration
        LoadConfiguration()

        'Remove Application
        oLinksConfiguration.Applications.RemoveByID(ApplicationID)

        'Save
        SaveConfiguration()

    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_CreateSection
    ' Summary:  Creates a new section
    ' Params:   Section: Object
    ' Returns:  SectionID
    ' Effects:  None
    ' Use:      LinksServices.DO_CreateSection(Object)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Creates a new Section with the specified name")> _
    Public Function DO_CreateSection(ByVal Section As CALSANEX.XIA.Support.Components.Links.Section) As Integer

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can create new Sections.")

        'Load configuration
        LoadConfiguration()

        'Get NextSectionID
        Section.SectionID = oLinksConfiguration.GetNextSectionID

        'Add the section
        oLinksConfiguration.Sections.Insert(oLinksConfiguration.Sections.Count, Section)

        'Write
        SaveConfiguration()

        Return Section.SectionID

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_DeleteSection
    ' Summary:  Deletes the Section with the Specified SectionID
    ' Params:   SectionID: int
    ' Returns:  None
    ' Effects:  None
    ' Throws:   ApplicationException: There are still Applications using this Section
    ' Use:      LinksServices.DO_DeleteSection(int)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Deletes the Section with the Specified SectionID. There must be no applications configured to use this Section before it can be deleted.")> _
    Public Sub DO_DeleteSection(ByVal SectionID As Integer)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can Delete Sections.")

        'Load configuration
        LoadConfiguration()

        'Test for Application useage
        If oLinksConfiguration.Applications.UsesSection(SectionID) = True Then
            Throw New ApplicationException("You cannot remove this Section as it is still in use by Applications")
        End If

        ' Remove Section
        oLinksConfiguration.Sections.RemoveByID(SectionID)

        'Save
        SaveConfiguration()

    End Sub

    <WebMethod(Description:="Returns the SectionID using the given Section Name")> _
    Public Function GET_SectionIDByName(ByVal SectionName As String) As Integer

        'Load configuration
        LoadConfiguration()

        'Find Section
        For Each Section As Section In oLinksConfiguration.Sections
            If Section.SectionName.ToLower.Trim = SectionName.ToLower.Trim Then
                Return Section.SectionID
            End If
        Next

        Throw New ApplicationException("The specified Section " & SectionName & " was not found")

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_SectionByName
    ' Summary:  Returns the Section of the specified name
    ' Params:   SectionName: String
    ' Returns:  Section
    ' Effects:  None
    ' Use:      LinksServices.GET_SectionByName(String)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the Section using the given Section Name")> _
    Public Function GET_SectionByName(ByVal SectionName As String) As Section

        'Load configuration
        LoadConfiguration()

        'Find Section
        For Each Section As Section In oLinksConfiguration.Sections
            If Section.SectionName.ToLower.Trim = SectionName.ToLower.Trim Then
                Return Section
            End If
        Next

        Throw New ApplicationException("The specified Section " & SectionName & " was not found")

    End Function

    <WebMethod(Description:="Determines if a Section with the Specified Name Exists")> _
    Public Function GET_SectionExists(ByVal SectionName As String) As Boolean

        'Load configuration
        LoadConfiguration()

        'Find Section
        For Each Section As Section In oLinksConfiguration.Sections
            If Section.SectionName.ToLower.Trim = SectionName.ToLower.Trim Then
                Return True
            End If
        Next

        Return False

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     DO_InitiateSection
    ' Summary:  Returns an empty initiated Section
    ' Params:   None
    ' Returns:  Section
    ' Effects:  None
    ' Use:      LinksServices.DO_InitiateSection
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns an empty initiated Section object")> _
    Public Function DO_InitiateSection() As CALSANEX.XIA.Support.Components.Links.Section

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can use this function.")

        'Set up the new XIA Section Object that will be returned to the calling code 
        Return New CALSANEX.XIA.Support.Components.Links.Section

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_SectionByID
    ' Summary:  Returns the specified Section object
    ' Params:   SectionID: int
    ' Returns:  Object
    ' Use:      Object = LinksService.GET_SectionByID(int)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the Configuration of a Section object by its Section ID")> _
    Public Function GET_SectionByID(ByVal SectionID As Integer) As CALSANEX.XIA.Support.Components.Links.Section

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can obtain a Section by ID")

        'Load Configuration
        LoadConfiguration()

        'Return Section
        Return oLinksConfiguration.Sections.FindByID(SectionID)

    End Function

    <WebMethod(Description:="Returns the Configuration of a Section object by its Section ID")> _
    Public Function GET_SectionImages() As System.Collections.Specialized.StringCollection

        Dim Result As New System.Collections.Specialized.StringCollection

        For Each FileName As String In Directory.GetFiles(Server.MapPath("~/images/section"))
            Result.Add(Path.GetFileName(FileName))
        Next

        Return Result

    End Function

    <WebMethod(Description:="Returns the Base64 encoded image by the specified file name")> _
    Public Function GET_SectionImage(ByVal FileName As String) As String

        Dim oImage As System.Drawing.Bitmap = Nothing
        Dim MStream As System.IO.MemoryStream = Nothing

        Try

            'Stream the image out of disk
            '----------------------------
            If FileName.Contains("..") Or FileName.Contains("/") Or FileName.Contains("\") Then
                Throw New ApplicationException("The file name contains invalid characters")
            End If

            Dim FilePath As String = Server.MapPath("~/images/section/" & FileName)
            If File.Exists(FilePath) = False Then Throw New ApplicationException("The specified Section Image """ & FileName & """ does not exist")

            oImage = New System.Drawing.Bitmap(FilePath)
            MStream = New System.IO.MemoryStream

            'Convert the Phtot to Base64 to be returned throught SOAP
            '--------------------------------------------------------
            oImage.Save(MStream, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return Convert.ToBase64String(MStream.ToArray)

        Catch ex As Exception
            Throw
        Finally
            If oImage IsNot Nothing Then oImage.Dispose()
            If MStream IsNot Nothing Then MStream.Dispose()
        End Try

    End Function

    <WebMethod(Description:="Returns the Base64 encoded image used for the Home Screen in the XIA Links Client")> _
    Public Function GET_CoverImage() As String

        Dim oImage As System.Drawing.Image = Nothing
        Dim MStream As System.IO.MemoryStream = Nothing

        Try

            'Stream the file out of disk
            '---------------------------
            Dim FilePath As String = Server.MapPath("~/app_data/images/coverimage.png")
            If File.Exists(FilePath) = False Then Return ""
            oImage = New System.Drawing.Bitmap(FilePath)
            MStream = New System.IO.MemoryStream

            'Convert the Phtot to Base64 to be returned throught SOAP
            '--------------------------------------------------------
            oImage.Save(MStream, System.Drawing.Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(MStream.ToArray)

        Catch ex As Exception
            Throw
        Finally
            If oImage IsNot Nothing Then oImage.Dispose()
            If MStream IsNot Nothing Then MStream.Dispose()
        End Try

    End Function

    <WebMethod(Description:="Sets the received Base64 Encoded image as the CoverImage")> _
    Public Sub SET_CoverImage(ByVal Base64Image As String)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Admins can change the Cover Image")

        Dim oImage As System.Drawing.Image = Nothing
        Dim MStream As System.IO.MemoryStream = Nothing

        Dim FilePath As String = ""

        Try

            'Save the File
            '--------------
            Directory.CreateDirectory(Server.MapPath("~/app_data/images"))

            FilePath = Server.MapPath("~/app_data/images/coverimage.png")

            Dim Data() As Byte
            Data = Convert.FromBase64String(Base64Image)
            MStream = New System.IO.MemoryStream(Data)
            oImage = Drawing.Image.FromStream(MStream)

            oImage.Save(FilePath)


        Catch ex As Exception
            Throw New ApplicationException("Could not save Cover Image to: " & FilePath & " - Error: " & ex.Message)

        Finally
            If oImage IsNot Nothing Then oImage.Dispose()
            If MStream IsNot Nothing Then MStream.Dispose()
        End Try

    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_Sections
    ' Summary:  Returns an array of Sections
    ' Params:   None
    ' Returns:  Sections
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns an array of Sections")> _
    Public Function GET_Sections() As Sections

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can obtain a list of Sections")

        'Load configuration
        LoadConfiguration()

        'Repair orphaned sections
        oLinksConfiguration.Sections.RepairOrphanedSections()

        'Return Results
        Return oLinksConfiguration.Sections

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_SectionIsInUse
    ' Summary:  Returns a boolean indicating if the Section is in use by an Application
    ' Params:   SectionID: int
    ' Returns:  Boolean
    ' Effects:  None
    ' Use:      LinksServices.GET_SectionIsInUse(int)
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Determines if the speciifed Section is in use by any Applications")> _
    Public Function GET_SectionIsInUse(ByVal SectionID As Integer) As Boolean

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can execute this function")

        'Load configuration
        LoadConfiguration()

        ' Check to see if the Section is in use by an application
        If oLinksConfiguration.Applications.UsesSection(SectionID) = True Then
            Return True
        Else
            Return oLinksConfiguration.Sections.ContainsChildSections(SectionID)
        End If

    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Name:     SET_Section
    ' Summary:  Configures the application using the Section object provided
    ' Params:   CALSANEX.XIA.Support.Components.Links.Section: XIA.Components.Links.Section
    ' Returns:  Nothing
    ' Effects:  None
    ' Use:      LinksServices.SET_Section(CALSANEX.XIA.Support.Components.Links.Section): Nothing
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Configures the specified Section")> _
    Public Sub SET_Section(ByVal Section As CALSANEX.XIA.Support.Components.Links.Section)

        'Security
        If GET_ISXIAAdmin() = False Then Throw New ApplicationException("Only XIA Administrators can reconfigure Sections")

        'Load Configuration
        LoadConfiguration()

        'Add the translated Section
        Dim FoundMatch As Boolean = False
        For Each oSection As Section In oLinksConfiguration.Sections
            If oSection.SectionID = Section.SectionID Then
                oLinksConfiguration.Sections.Remove(oSection)
                oLinksConfiguration.Sections.Insert(oLinksConfiguration.Sections.Count, Section)
                FoundMatch = True
                Exit For
            End If
        Next

        'Save
        If FoundMatch = False Then Throw New ApplicationException("XIA could not locate the Section that you wish to update")

        'Write
        SaveConfiguration()

    End Sub

#End Region

#Region "MyMachineName"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     GET_MyMachineName
    ' Summary:  Returns the Computer Name of the Remote Computer
    ' Params:   None
    ' Returns:  String
    ' Throws:   None
    ' -----------------------------------------------------------------------------------------------
    <WebMethod(Description:="Returns the machine name of the Remote Computer this can be used to diagnose Machine name targeting issues.")> _
    Public Function GET_MyMachineName() As String

        Try
            Dim MachineName As String = Dns.GetHostEntry(HttpContext.Current.Request.UserHostAddress).HostName

            'Return Machine Name
            If MachineName.Contains(".") Then MachineName = MachineName.Split(".")(0)
            Return MachineName

        Catch ex As Exception
            'Must be environmental?
            Try
                Log("Error getting the computer name for the IP address " & HttpContext.Current.Request.UserHostAddress & " " & ex.ToString)
                Return HttpContext.Current.Request.UserHostName
            Catch exFinal As Exception
                Log("Error getting the user host name " & HttpContext.Current.Request.UserHostAddress & " " & exFinal.ToString)
            End Try

        End Try

        Return Nothing

    End Function

#End Region

#Region "Logging"

    ' -----------------------------------------------------------------------------------------------
    ' Name:     Log
    ' Summary:  Provides an on method for catching and reporting Trace Events
    ' -----------------------------------------------------------------------------------------------
    Public Shared Shadows Sub Log(ByVal Message As String)
        Trace.AutoFlush = True
        Trace.WriteLine(Now.ToString & " " & HttpContext.Current.User.Identity.Name & " " & Message)
    End Sub

#End Region

End Class

' -----------------------------------------------------------------------------------------------
' Name:     MyApplications
' Summary:  Returns an array of Application objects and Sections
' -----------------------------------------------------------------------------------------------
Public Class MyApplications
    Public Applications As New System.Collections.ObjectModel.Collection(Of ClientApplication)
    Public Sections As New List(Of Section)
End Class

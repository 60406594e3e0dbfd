#Region "XIAApplication Licensing Class"

Imports CALSANEX.XIA.Support
Imports System.IO
Imports System.Web
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports System.Reflection.Assembly
Imports System.Reflection

''' <summary>
''' XIALicensing loads the server licence file from the application's app_data/licences folder and
''' decides whether the product is licensed. The constructor runs LoadLicences at once, so it needs
''' a live HttpContext. LoadLicences checks each licence with LicenseValid, which writes a
''' LicenseValid flag and a LicenseMessage back onto that licence. Shared state is ProductLicenced,
''' which becomes True if any single licence passes, and LicenseFile, which holds every loaded
''' licence with its result.
''' </summary>
<Serializable()> Public Class XIALicensing


#Region "Variables"

    ''' <summary>
    ''' Becomes True as soon as one licence passes, and is set back to False only when LoadLicences
    ''' fails with an exception.
    ''' </summary>
    Public ProductLicenced As Boolean = False
    Public LicenseFile As New LicenseFile

#End Region

#Region "Methods"

    Public Sub New()
        HttpContext.Current.Trace.Write("XIA Licensing", "New XIA Licensing Class Created...")
        LoadLicences()
    End Sub

    Public Sub LoadLicences()

        Try

            ' Get server licence directory path
            Dim ServerLicenceDirectory As String
            ServerLicenceDirectory = HttpContext.Current.Server.MapPath("~/app_data/licences")

            HttpContext.Current.Trace.Write("XIA Licensing", "Searching for licence in Path: " & ServerLicenceDirectory)

            ' If the folder cannot be created, an admin gets the service account, path and error
            ' text, and other users get a shorter message.
            If Directory.Exists(ServerLicenceDirectory) = False Then
                Try
                    Directory.CreateDirectory(ServerLicenceDirectory)
                Catch ex As Exception
                    If Not LinksConfiguration.ISXIAAdmin() Then Throw New ApplicationException("The XIA Server Licence Directory does not exist. Please Logon as a XIA Admin for further information.")
                    Throw New ApplicationException("The XIA Server Licence Directory does not exist and the Service Account that XIA is running as cannot create it. Service Account: " & System.Security.Principal.WindowsIdentity.GetCurrent.Name & " - attempting to create Directory " & ServerLicenceDirectory & " error message: " & ex.Message)
                End Try
            End If

            ' Get path to the locla licence file on the disk so we can load it
            Dim ServerLicenceFilePath As String
            ServerLicenceFilePath = ServerLicenceDirectory & "\xia.lic"

            HttpContext.Current.Trace.Write("XIA Licensing", "Reading Licence File: " & ServerLicenceFilePath)


            ' Load the server licence file from disk
            LicenseFile = LicenseFile.LoadFromDisk(ServerLicenceFilePath)

            ' One passing licence is enough to license the product, but every licence is still
            ' checked so each one gets its own message.
            For Each oLicense As License In LicenseFile.Licenses

                oLicense.LicenseValid = LicenseValid(oLicense)

                If oLicense.LicenseValid Then
                    ProductLicenced = True
                End If
            Next

        Catch ex As Exception
            ProductLicenced = False
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in order, and the first one that fails throws. Its text is stored as the
    ''' licence's LicenseMessage and the function returns False. A licence that passes every check
    ''' gets the message "Valid" and returns True.
    ''' </summary>
    Public Function LicenseValid(ByVal oLicense As License) As Boolean

        Try
            ' Checks to see if the product line is licensed or not
            If oLicense.ProductLine <> ProductLine.XIALinks Then
                Throw New ApplicationException("This license is not intended for XIA Links Server")
            End If

            ' Check that the license has not expired
            If oLicense.LicenseType = LicenseType.Trial Then
                ' Only trial licences expire. A trial fails once the current time is later than
                ' its ExpiryDate.
                If Date.Now().CompareTo(oLicense.ExpiryDate) = 1 Then
                    Throw New ApplicationException("This trial License has expired")
                End If
            End If

            ' Check the version of XIA that is being run
            If (Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major > oLicense.MaxMajorVersion) Then
                Throw New ApplicationException("This licence is valid with XIA Versions upto Version " & oLicense.MaxMajorVersion.ToString & " only")
            End If

            ' Check for the server coverage level
            Select Case oLicense.CoverageType
                Case CoverageType.None
                    Throw New ApplicationException("The License Type is not configured to allow any usage")
                Case CoverageType.Any
                    ' No test required
                Case CoverageType.MachineName
                    ' The match ignores case and leading or trailing spaces on both names.
                    If System.Environment.MachineName.Trim.ToLower <> oLicense.CoverageValue.Trim.ToLower Then
                        Throw New ApplicationException("This license is only valid when installed on a machine with machine name """ & oLicense.CoverageValue & """")
                    End If
                Case CoverageType.DomainName
                    ' On a machine that is not joined to a domain, GetComputerDomain throws. That
                    ' error text then becomes the LicenseMessage.
                    If Domain.GetComputerDomain().Name.Trim.ToLower <> oLicense.CoverageValue.Trim.ToLower Then
                        Throw New ApplicationException("This license is only valid when installed on a machine that is a member of the Domain: """ & oLicense.CoverageValue & """")
                    End If
            End Select
            oLicense.LicenseMessage = "Valid"
            Return True

        Catch ex As Exception
            oLicense.LicenseMessage = ex.Message
            ' Do nothing as this is a normal state
        End Try

        ' License was invalid
        Return False

    End Function

#End Region

End Class

#End Region

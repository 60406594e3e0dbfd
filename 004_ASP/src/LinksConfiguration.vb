Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Top level class used to encapulate all configuration data.
''' </summary>
<Serializable()> _
Public Class LinksConfiguration

    Public HomePageSettings As New HomePageSettings

    Public Applications As New Applications

    Public Sections As New Sections

    ''' <summary>
    ''' Both counters are public fields, so they are saved with the XML and issued IDs keep rising
    ''' after a reload. Counting starts at 0, so the first ID given out is 1, which leaves 0 to mean
    ''' no section or application.
    ''' </summary>
    Public HighestSectionID As Integer = 0
    Public HighestApplicationID As Integer = 0

    ''' <summary>
    ''' Only ever increments, so an ID is never reused after its section or application is removed.
    ''' </summary>
    Public Function GetNextSectionID() As Integer
        HighestSectionID = HighestSectionID + 1
        Return HighestSectionID
    End Function
    Public Function GetNextApplicationID() As Integer
        HighestApplicationID = HighestApplicationID + 1
        Return HighestApplicationID
    End Function

    ''' <summary>
    ''' Checks for administrative rights
    ''' </summary>
    Public Shared Function ISXIAAdmin() As Boolean

        ' Check standard way of telling if the use has admin rights
        Dim AdminSID As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinAdministratorsSid, Nothing)
        ' Members of the built-in Administrators group, or of the XIALinks_Admins role, count as
        ' admins; anyone else gets False.
        Dim _Principal As System.Security.Principal.WindowsPrincipal
        _Principal = System.Threading.Thread.CurrentPrincipal
        If _Principal.IsInRole(AdminSID) Then Return True

        ' See if they're in the virtual admin role
        If _Principal.IsInRole("XIALinks_Admins") Then Return True

        Return False

    End Function


    ''' <summary>
    ''' This function returns the Links Configuration as an XML string
    ''' </summary>
    Public ReadOnly Property ReturnConfigurationXML() As String
        Get
            ' This property is read-only, so XmlSerializer skips it when it serializes this
            ' object.
            Dim ReturnData As New MemoryStream
            Dim sw As New StreamWriter(ReturnData)

            Dim xmlSettings As New XmlWriterSettings()
            xmlSettings.Indent = True
            ' Entitize writes line breaks as character references, so multi-line text such as
            ' WelcomeNotes keeps them when it is read back.
            xmlSettings.NewLineHandling = NewLineHandling.Entitize
            Dim xWriter As XmlWriter = XmlWriter.Create(sw, xmlSettings)

            Dim FileSerializer As New XmlSerializer(GetType(LinksConfiguration))
            FileSerializer.Serialize(xWriter, Me)
            ReturnData.Seek(0, SeekOrigin.Begin)

            Dim sr As New StreamReader(ReturnData)
            Dim ReturnValue As String = sr.ReadToEnd

            xWriter.Close()
            sw.Close()
            ReturnData.Dispose()
            sr.Dispose()

            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' This function saves the configuration file to disk
    ''' </summary>
    ''' <param name="FilePath">The path to save the configuration file to</param>
    Public Sub SaveToFile(ByVal FilePath As String)


        ' Create a file stream to hold the xml
        Dim sw As New StreamWriter(FilePath)

        Dim xmlSettings As New XmlWriterSettings()
        xmlSettings.Indent = True
        xmlSettings.NewLineHandling = NewLineHandling.Entitize
        Dim xWriter As XmlWriter = XmlWriter.Create(sw, xmlSettings)

        ' Serialize the data to the Stream
        Dim FileSerializer As New XmlSerializer(GetType(LinksConfiguration))
        FileSerializer.Serialize(xWriter, Me)

        ' Close the stream we've created
        xWriter.Close()
        sw.Close()

        sw.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the configuration from the specified file path
    ''' </summary>
    ''' <param name="FilePath">The path to the file to open</param>
    ''' <returns>The primary LinksConfiguration object from the specified file</returns>
    Public Shared Function LoadFromDisk(ByVal FilePath As String) As LinksConfiguration

        Dim sr As StreamReader = Nothing

        Try

            ' A missing file raises ArgumentException rather than FileNotFoundException.
            If File.Exists(FilePath) = False Then
                Throw New ArgumentException("The specified configuration file " & FilePath & " does not exist")
            End If
            sr = New StreamReader(FilePath)

            Dim FileSerializer As New XmlSerializer(GetType(LinksConfiguration))
            Return CType(FileSerializer.Deserialize(sr), LinksConfiguration)
        Catch ex As Exception
            Throw
        Finally
            ' Runs after success and after failure, so the file is released even when the XML
            ' cannot be deserialized.
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads LinksConfiguration object from an XMLData string
    ''' </summary>
    ''' <param name="XMLData">A string containing the configuration XML</param>
    Public Shared Function LoadFromXML(ByVal XMLData As String) As LinksConfiguration
        ' VB compares Nothing as equal to "", so a Nothing argument also throws here. Malformed
        ' XML throws from Deserialize instead.
        If XMLData = "" Then Throw New ArgumentException("The XML Data provided to load is not valid")
        Dim r As New StringReader(XMLData)
        Dim FileSerializer As New XmlSerializer(GetType(LinksConfiguration))
        Return CType(FileSerializer.Deserialize(r), LinksConfiguration)
    End Function

    ''' <summary>
    ''' Clones Any object
    ''' </summary>
    ''' <param name="CloneThis">The object to clone</param>
    Public Shared Function CloneObject(ByVal CloneThis As Object) As Object

        Dim TempStorage As New MemoryStream
        ' Every type in the object graph must be marked Serializable, which is why the
        ' configuration classes carry the attribute. The result is an Object that the caller
        ' casts.
        Dim Formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Formatter.Serialize(TempStorage, CloneThis)
        TempStorage.Position = 0
        Dim CloneData As Object = Formatter.Deserialize(TempStorage)
        TempStorage.Close()
        TempStorage.Dispose()
        Return CloneData

    End Function


    ''' <summary>
    ''' Returns the version of the XIALinks Server
    ''' </summary>
    Public Shared ReadOnly Property Version() As String
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property

End Class
End Namespace

' Shared client helpers for reading configuration, logging, error reporting, checking for
' administrator rights and deep copying. Each boolean option reads a named value through
' GetSetting, which looks first under a policies registry key and then under the ordinary
' application key. Only the exact text "1" counts as on. ConfigureAddress must run before calls
' through the shared web service proxy, because it builds the proxy's Url from the configured
' server address and records whether that address came from policy. Log reads its on/off switch
' from the registry once and caches the answer in Logging.
Imports System.IO
Imports System.Security.Principal
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32

Public Class XIAShared
    ''' <summary>
    ''' Holds one setting's text and whether it came from the policies key. Value stays empty when
    ''' neither key holds the setting.
    ''' </summary>
    Public Class XIASetting
        Public Value As String = ""
        Public ViaGPO As Boolean = False
    End Class

    Public Shared oXIALinksService As New XIALinksService.PelroDorXIALinksServer

    Public Shared XIAHelpFile As String = Application.StartupPath & "\XIALinks.chm"

    Public Shared ReadOnly Property EnableDragAndDropToClient() As Boolean
        Get
            ' A missing setting yields an empty Value, so this and the other option properties
            ' read False unless the stored text is exactly "1".
            Try
                Return (GetSetting("EnableDragAndDropToClient").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property EnableOffline() As Boolean
        Get
            Try
                Return (GetSetting("EnableOffline").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property SignOfflineData() As Boolean
        Get
            Try
                Return (GetSetting("SignOfflineData").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property StartMaximised() As Boolean
        Get
            Try
                Return (GetSetting("StartMaximised").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property UseLargeFonts() As Boolean
        Get
            Try
                ' The registry value read here is named EnableLargeText, which differs from the
                ' property name.
                Return (GetSetting("EnableLargeText").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property DisableCloseButton() As Boolean
        Get
            Try
                Return (GetSetting("DisableCloseButton").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property DisableFileExit() As Boolean
        Get
            Try
                Return (GetSetting("DisableFileExit").Value = "1")
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The log gets the full exception text, including the stack trace, while the user is shown
    ''' only the message.
    ''' </summary>
    Public Shared Sub HandleError(ByVal ex As Exception)
        Log("Common Error Handler: " & ex.ToString)
        MessageBox.Show("Error: " & ex.Message, "Error Detected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub


    Public Shared ConfiguredViaGPO As Boolean = False
    ''' <summary>
    ''' Uses three states: 2 means not yet determined, 1 means on and 0 means off. The first Log
    ''' call resolves 2 to 1 or 0, and later calls skip the registry.
    ''' </summary>
    Public Shared Logging As Integer = 2
    Public Shared Sub Log(ByVal Message As String)
        If Logging = 2 Then
            Try
                ' A missing key or Logging value throws here, and the Catch then turns logging off
                ' for the rest of the process.
                Dim Key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\CALSANEX Solutions\XIALinks")
                If Key.GetValue("Logging").ToString.Trim = "1" Then
                    Logging = 1
                Else
                    Logging = 0
                End If
            Catch
                Logging = 0
            End Try
        End If
        If Logging = 1 Then
            ' Milliseconds are not zero-padded, so 5 ms prints as ".5" rather than ".005".
            Message = Date.Now.ToShortDateString & " " & Date.Now.ToLongTimeString & "." & System.DateTime.Now.Millisecond.ToString & " - " & Message
            My.Application.Log.DefaultFileLogWriter.AutoFlush = True
            My.Application.Log.DefaultFileLogWriter.WriteLine(Message)
        End If
    End Sub

    Public Shared ReadOnly Property IsLocalAdmin() As Boolean
        Get
            ' Matches on the well-known builtin Administrators SID rather than a group name. The
            ' cast below throws if Thread.CurrentPrincipal is not a WindowsPrincipal.
            Dim localAdministratorsGroupSid As New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, Nothing)
            Dim currentPrincipal As WindowsPrincipal = _
              CType(Thread.CurrentPrincipal, WindowsPrincipal)
            If currentPrincipal.IsInRole(localAdministratorsGroupSid) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Shared Sub ConfigureAddress()
        Dim Address As XIASetting = GetSetting("XIALinksServerAddress")
        ConfiguredViaGPO = Address.ViaGPO
        Dim strAddress As String = Address.Value
        ' The scheme check ignores case. An empty or missing setting fails it and throws, which
        ' leaves the proxy Url unchanged.
        If Not strAddress.ToLower.StartsWith("http://") And Not strAddress.ToLower.StartsWith("https://") Then
            Throw New ApplicationException("The Configured value for the XIA Server address """ & strAddress & """ is not in the correct format." & Environment.NewLine & _
                    "This should be in the format of http://servername or https://servername")
        End If
        If Not strAddress.EndsWith("/") Then strAddress &= "/"
        oXIALinksService.Url = strAddress & "linksservice.asmx"

    End Sub

    Private Shared Function GetSetting(ByVal SettingName As String) As XIASetting
        Dim oSetting As New XIASetting
        Try
            ' Policy values take priority. Any failure here, including a missing key or value,
            ' drops to the Catch, which tries the ordinary key.
            Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\CALSANEX Solutions\XIALinks")
                oSetting.Value = Key.GetValue(SettingName).ToString
            End Using
            Log("Located setting " & SettingName & " in Group Policy with value " & oSetting.Value)
            oSetting.ViaGPO = True
        Catch ex As Exception
            Log("Could not locate setting: " & SettingName & " in Group Policy")
            Try
                Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\CALSANEX Solutions\XIALinks")
                    oSetting.Value = Key.GetValue(SettingName).ToString
                End Using
                Log("Located setting " & SettingName & " from the Registry with value " & oSetting.Value)
                ' If both lookups fail, ViaGPO stays False and Value stays empty.
                oSetting.ViaGPO = False
            Catch ex1 As Exception
                Log("Could not locate setting: " & SettingName & " in Local Registry Settings")
            End Try
        End Try
        Return oSetting
    End Function

    ''' <summary>
    ''' Makes a deep copy by binary-serializing the object to memory and reading it back. The whole
    ''' object graph must therefore be serializable, or Serialize throws to the caller.
    ''' </summary>
    Public Shared Function CloneObject(ByVal CloneThis As Object) As Object
        Dim tmpCloned As Object = Nothing
        Dim msObject As New MemoryStream()
        Dim bf As New BinaryFormatter()
        bf.Serialize(msObject, CloneThis)
        ' Rewinds the stream so deserialization reads from the start of what was just written.
        msObject.Position = 0
        tmpCloned = bf.Deserialize(msObject)
        msObject.Close()
        msObject.Dispose()
        Return tmpCloned
    End Function
End Class

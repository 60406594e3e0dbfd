''' <summary>
''' ApplicationReference pairs an integer application ID with a display name, and its ToString
''' returns the name. MySettings exposes one synchronized settings instance through Default. The
''' first read of Default also hooks application shutdown, so settings are saved on exit when the
''' application is configured to do so. A read-only, application-scoped property returns the
''' configured address of the links web service.
''' </summary>
Public Class ApplicationReference
    Public ApplicationID As Integer = 0
    Public Name As String

    Public Overrides Function ToString() As String
        ' Controls that show items through ToString display the Name; an unset Name yields
        ' Nothing.
        Return Name
    End Function
End Class

Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared addedHandler As Boolean

        ''' <summary>
        ''' The Synchronized wrapper lets every caller of Default share one thread-safe instance.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                ' Double-checked locking: the outer test skips the lock once the handler exists,
                ' and the inner test stops two racing threads from both adding it, which would
                ' save twice on shutdown.
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1133/LinksService.asmx"), _
         Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)> _
        Public ReadOnly Property XIALinks_XIALinksService_LinksService() As String
            Get
                ' Read through the settings indexer by key, so the configuration value wins and
                ' the attribute default applies only when none is configured.
                Return CStr(Me("XIALinks_XIALinksService_LinksService"))
            End Get
        End Property

    End Class

End Namespace

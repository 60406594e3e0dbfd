Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

    End Class

    ''' <summary>My.Settings: the settings of Common.vb's MySettings.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.XIALinks.My.MySettings
            Get
                Return Global.XIALinks.My.MySettings.Default
            End Get
        End Property

    End Module
End Namespace

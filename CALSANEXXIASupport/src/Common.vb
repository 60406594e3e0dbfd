''' <summary>
''' Values shared by the XIA parts.
''' </summary>
Public NotInheritable Class Common

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The client's Logging setting (registry value Logging): 1 when logging is on.
    ''' </summary>
    Public Enum enumLogging
        Disabled = 0
        Enabled = 1
    End Enum

End Class

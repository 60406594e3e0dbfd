''' <summary>
''' Logging shared by the XIA parts: a time-stamped line on the trace listeners, where the rest of
''' the project logs.
''' </summary>
Public NotInheritable Class Diagnostics

    Private Sub New()
    End Sub

    Public Shared Sub Log(ByVal Message As String)
        System.Diagnostics.Trace.WriteLine(Now.ToString & " " & Message)
        System.Diagnostics.Trace.Flush()
    End Sub

End Class

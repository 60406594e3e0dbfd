''' <summary>
''' String helpers shared by the XIA parts.
''' </summary>
Public NotInheritable Class StringSupport

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Compares two names as Windows compares machine and account names: case-insensitively.
    ''' </summary>
    Public Overloads Shared Function Equals(ByVal Value1 As String, ByVal Value2 As String) As Boolean
        Return String.Equals(Value1, Value2, StringComparison.OrdinalIgnoreCase)
    End Function

End Class

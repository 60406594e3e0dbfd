''' <summary>
''' A list of strings kept as one string, one entry a line (the target lists of the client).
''' </summary>
<Serializable()> _
Public Class SerializableStringCollection
    Inherits List(Of String)

    ''' <summary>
    ''' Replaces the entries with the non-blank lines of Value, trimmed.
    ''' </summary>
    Public Sub Parse(ByVal Value As String)
        Clear()
        For Each Item As String In Value.Split(New String() {vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
            If Item.Trim <> "" Then Add(Item.Trim)
        Next
    End Sub

    Public Overrides Function ToString() As String
        Return String.Join(Environment.NewLine, ToArray)
    End Function

End Class

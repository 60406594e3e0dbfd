Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' Image helpers shared by the XIA controls.
''' </summary>
Public NotInheritable Class ImageSupport

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns a grey copy of the image (the disabled look of a control); the source is left as it is.
    ''' </summary>
    Public Shared Function ConvertToGreyScale(ByVal Source As Image) As Image
        Dim Result As New Bitmap(Source.Width, Source.Height)
        Dim Matrix As New ColorMatrix(New Single()() { _
            New Single() {0.3F, 0.3F, 0.3F, 0, 0}, _
            New Single() {0.59F, 0.59F, 0.59F, 0, 0}, _
            New Single() {0.11F, 0.11F, 0.11F, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {0, 0, 0, 0, 1}})
        Using Attributes As New ImageAttributes, G As Graphics = Graphics.FromImage(Result)
            Attributes.SetColorMatrix(Matrix)
            G.DrawImage(Source, New Rectangle(0, 0, Source.Width, Source.Height), 0, 0, Source.Width, Source.Height, GraphicsUnit.Pixel, Attributes)
        End Using
        Return Result
    End Function

End Class

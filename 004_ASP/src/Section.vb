' Describes one section of the hierarchy, tied to its parent through ParentSectionID, and orders
' sections by name ignoring case.
Imports Microsoft.VisualBasic

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Holds the configuration information for a section within the hierachy
''' </summary>
<Serializable()> _
Public Class Section
    Implements IComparable
    Public SectionName As String = ""
    Public SectionID As Integer = 0
    Public ParentSectionID As Integer = 0
    Public SectionDescription As String = ""
    Public SectionImageFile As String = ""

    ''' <summary>
    ''' Both names are lowercased first, so "Beta" against "alpha" returns 1 and "ALPHA" against
    ''' "alpha" returns 0; obj must be a Section or the cast throws.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim OtherSection As Section = CType(obj, Section)

        If SectionName.ToLower > OtherSection.SectionName.ToLower Then
            Return 1
        ElseIf SectionName.ToLower < OtherSection.SectionName.ToLower Then
            Return -1
        Else
            Return 0
        End If
    End Function
End Class
End Namespace

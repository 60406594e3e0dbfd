Imports Microsoft.VisualBasic
Imports System.Collections.Generic

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Used to hold all sections in the configuration
''' </summary>
<Serializable()> _
Public Class Sections
    Inherits List(Of Section)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds a section to the list, checking for duplicates
    ''' </summary>
    ''' <param name="item">The section to add</param>
    Public Overloads Sub Insert(ByVal index As Integer, ByVal item As Section)

        ' Loop through each item to see if it already exists
        For Each x As Section In Me
            ' Names are matched ignoring case, and a clash throws before the list is changed.
            If x.SectionName.Trim.ToLower = item.SectionName.Trim.ToLower Then
                Throw New ApplicationException("You cannot add a Section called """ & item.SectionName & """ because a Section with this name already exists")
            End If
        Next

        ' Add the item
        MyBase.Insert(index, item)

    End Sub

    ''' <summary>
    ''' Finds a section using it's SectionID
    ''' </summary>
    ''' <param name="SectionID">The ID of the section to find</param>
    Public Function FindByID(ByVal SectionID As Integer) As Section

        ' Loop through each item to find the correct SectionID
        For Each x As Section In Me
            If x.SectionID = SectionID Then Return x
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Checks whether there are any sections in the collection that have this section as the parent
    ''' </summary>
    ''' <param name="SectionID">The section to check for</param>
    Public Function ContainsChildSections(ByVal SectionID As Integer) As Boolean

        For Each x As Section In Me
            ' With SectionID 0 this returns True whenever any section sits at the top level.
            If x.ParentSectionID = SectionID Then Return True
        Next

        Return False

    End Function

    ''' <summary>
    ''' Removes a section from the Section List using it's unique SectionID
    ''' </summary>
    ''' <param name="SectionID">The SectionID of the section to remove</param>
    Public Sub RemoveByID(ByVal SectionID As Integer)

        ' An unknown ID is ignored rather than treated as an error, and the orphan repair still
        ' runs.
        Dim curSection As Section = FindByID(SectionID)
        If Not curSection Is Nothing Then
            Remove(curSection)
        End If

        ' Repair any orphaned sections
        RepairOrphanedSections()

    End Sub

    ''' <summary>
    ''' Fixes any sections that have a parent section that has been deleted
    ''' </summary>
    Public Sub RepairOrphanedSections()

        ' Any section whose parent no longer exists moves to parent 0. Only the direct children of
        ' a removed section move; their own children keep them as parent.
        For Each x As Section In Me
            Dim ParentSection As Section = FindByID(x.ParentSectionID)
            If ParentSection Is Nothing Then
                x.ParentSectionID = 0
            End If
        Next

    End Sub

End Class
End Namespace

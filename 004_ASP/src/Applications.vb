Imports Microsoft.VisualBasic
Imports System.Collections.ObjectModel

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Collection that holds all applications
''' </summary>
<Serializable()> _
Public Class Applications
    Inherits Collection(Of Application)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Checks whether the specified section is used by any application in the application list
    ''' </summary>
    ''' <param name="SectionID">The ID of the section to verify against</param>
    Public Function UsesSection(ByVal SectionID As Integer) As Boolean
        For Each x As Application In Me
            ' The check reads ClientApplication, so every Application in the list must have one
            ' set.
            If x.ClientApplication.SectionID = SectionID Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Looks up an application based on it's unique ID
    ''' </summary>
    ''' <param name="ApplicationID">The ApplicationID of the application to find</param>
    ''' <returns>The specified application, or nothing if the application cannot be found</returns>
    Public Function FindByID(ByVal ApplicationID As Integer) As Application

        For Each x As Application In Me
            If x.ClientApplication.ApplicationID = ApplicationID Then Return x
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Removes the application from the list, based on it's ID
    ''' </summary>
    ''' <param name="ApplicationID">The ID of the application to remove</param>
    Public Sub RemoveByID(ByVal ApplicationID As Integer)

        ' FindByID returns the first match, so when IDs are duplicated only the first one is
        ' removed. An unknown ID throws here, while Sections.RemoveByID ignores it.
        If Not FindByID(ApplicationID) Is Nothing Then
            Remove(FindByID(ApplicationID))
            Return
        Else
            Throw New ApplicationException("The Application with Application ID of " & ApplicationID.ToString & " was not found")
        End If


    End Sub

End Class
End Namespace

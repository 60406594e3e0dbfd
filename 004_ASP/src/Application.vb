Imports Microsoft.VisualBasic
Imports System.Collections.ObjectModel
Imports System.Security
Imports CALSANEX.XIA.Support

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' The Application Configuration object that holds all information about an application configured within the system
''' </summary>
<Serializable()> _
Public Class Application

    Public ApplicationTargets As New Collection(Of ApplicationTarget)       ' Holds the targets for the application
    ''' <summary>
    ''' ApplicationID and SectionID live on this object, and the lookups in Applications reach them
    ''' through this field.
    ''' </summary>
    Public ClientApplication As New ClientApplication                       ' Holds the actual client application itself

End Class

''' <summary>
''' The Client Applications Object contains information used on the client side
''' </summary>
<Serializable()> _
Public Class ClientApplication

    Public EnableDragAndDropToClient As Boolean = True
    ''' <summary>
    ''' IDs from LinksConfiguration.GetNextApplicationID start at 1, so 0 means no ID has been
    ''' assigned yet.
    ''' </summary>
    Public ApplicationID As Integer = 0
    Public ApplicationName As String = ""           ' The name of the application
    Public ApplicationDescription As String = ""    ' The description of the application
    Public CheckApplicationExists As Boolean = True ' Set to true to check that the application exists before permitting launch
    Public AdditonalRequiredFile As String = ""     ' If CheckApplicationExists is true, verify that this file is present as well.
    Public WindowStyle As ProcessWindowStyle = ProcessWindowStyle.Normal
    Public PossibleApplicationPaths As New System.Collections.Specialized.StringCollection
    Public WorkingDirectory As String = ""
    Public CommandLineParameters As String = ""     ' The entire command line to run
    Public ExtractIcon As Boolean = True
    Public SpecificIconPath As String = ""
    Public IconIndex As Integer = 0
    ''' <summary>
    ''' Sections.RemoveByID does not change this value. Applications.UsesSection tells whether a
    ''' section is still in use.
    ''' </summary>
    Public SectionID As Integer = 0                 ' The section the application is within
    Public Elevate As Boolean = False
    Public ApplicationLocated As Boolean = False
    Public ApplicationLocationPath As String = ""
    Public WebSiteURL As String = ""
    Public DirectoryPath As String = ""
    Public Type As ApplicationType = ApplicationType.StandardFileOrApplication
    Public ApplicationEnabled As Boolean = True
    Public HasBeenDeleted As Boolean = False
    Public ShowOnHomePage As Boolean = False

    Public RepairEnabled As Boolean = False
    Public RepairPath As String = ""
    Public RepairParameters As String = ""
    Public RepairUsers As New Collection(Of String)

    Public ApplicationNetworks As New ApplicationNetworks

    Public Requirements As New ClientRequirements


End Class
End Namespace

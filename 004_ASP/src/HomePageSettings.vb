' Holds the home page text, window size and display switches as plain serializable fields, each
' starting at the default a new configuration gets.
Imports Microsoft.VisualBasic

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Contains configuration properties controlling the appearance of the home page
''' </summary>
<Serializable()> _
Public Class HomePageSettings
    Public WelcomeTitle As String = "Welcome to XIA Links"
    Public WelcomeNotes As String = "Welcome to XIA Links, from here you can quickly find the applications you need."
    Public ShowAllApplicationsSection As Boolean = True
    Public ShowHelp As Boolean = True
    Public TitleBarText As String = "XIA Links"
    ''' <summary>
    ''' Starting from HighestSectionID 0, GetNextSectionID first returns 1, so the default 0 matches
    ''' no section ID it has handed out.
    ''' </summary>
    Public DefaultSectionID As Integer = 0
    Public AllowViewMissingApplications As Boolean = True
    Public SplitterWidth As Integer = 200
    Public Width As Integer = 700
    Public Height As Integer = 500
    Public ExpandAllSections As Boolean = False
End Class
End Namespace

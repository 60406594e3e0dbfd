Imports Microsoft.VisualBasic

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Holds the targets for the application
''' </summary>
<Serializable()> _
Public Class ApplicationTarget
    Public Path As String = ""
    ''' <summary>
    ''' This field has no initializer, so it starts at the enum's zero value, while Action starts as
    ''' Allow.
    ''' </summary>
    Public ApplicationTargetType As ApplicationTargetType
    Public Action As ApplicationTargetAction = ApplicationTargetAction.Allow
End Class

''' <summary>
''' Holds the requirements of the application, that need to be met before it appears on the client computer
''' </summary>
<Serializable()> _
Public Class ClientRequirements
    Private _Architecture As ArchitectureType = ArchitectureType.Any
    ''' <summary>
    ''' Both properties can be read and written, so both are saved in the XML, MeetsRequirements
    ''' included.
    ''' </summary>
    Private _MeetsRequirements As Boolean = False

    Public Property Architecture() As ArchitectureType
        Get
            Return _Architecture
        End Get
        Set(ByVal value As ArchitectureType)
            _Architecture = value
        End Set
    End Property

    Public Property MeetsRequirements() As Boolean
        Get
            Return _MeetsRequirements
        End Get
        Set(ByVal value As Boolean)
            _MeetsRequirements = value
        End Set
    End Property

End Class
End Namespace

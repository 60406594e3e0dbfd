Imports Microsoft.VisualBasic
Imports System.Collections.Generic

Namespace CALSANEX.XIA.Support.Components.Links
''' <summary>
''' Defines the networks from which the application can be accessed
''' </summary>
<Serializable()> _
Public Class ApplicationNetworks
    Public AllowAllNetworks As Boolean = True
    Public AllowedNetworks As New List(Of NetworkAddress)
End Class

<Serializable()> _
Public Class NetworkAddress
    ''' <summary>
    ''' Both start as Nothing, and the serializer writes no element for a Nothing string.
    ''' </summary>
    Public Address As String
    Public SubnetMask As String
End Class
End Namespace

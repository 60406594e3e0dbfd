Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

''' <summary>
''' Network helpers: which networks this machine is on.
''' </summary>
Public NotInheritable Class NetworkSupport

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The network part of an address: the address masked with the subnet mask.
    ''' </summary>
    Public Shared Function GetNetworkAddress(ByVal Address As IPAddress, ByVal SubnetMask As IPAddress) As IPAddress
        Dim AddressBytes() As Byte = Address.GetAddressBytes
        Dim MaskBytes() As Byte = SubnetMask.GetAddressBytes
        If AddressBytes.Length <> MaskBytes.Length Then Throw New ArgumentException("The address and the subnet mask are of different kinds")
        For i As Integer = 0 To AddressBytes.Length - 1
            AddressBytes(i) = AddressBytes(i) And MaskBytes(i)
        Next
        Return New IPAddress(AddressBytes)
    End Function

    ''' <summary>
    ''' True when one of this machine's IPv4 addresses lies in the network given by Address and
    ''' SubnetMask.
    ''' </summary>
    Public Shared Function IsInSameSubnet(ByVal Address As String, ByVal SubnetMask As String) As Boolean
        Dim Mask As IPAddress = IPAddress.Parse(SubnetMask)
        Dim Network As IPAddress = GetNetworkAddress(IPAddress.Parse(Address), Mask)
        For Each Adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
            For Each Unicast As UnicastIPAddressInformation In Adapter.GetIPProperties.UnicastAddresses
                If Unicast.Address.AddressFamily = AddressFamily.InterNetwork AndAlso GetNetworkAddress(Unicast.Address, Mask).Equals(Network) Then Return True
            Next
        Next
        Return False
    End Function

End Class

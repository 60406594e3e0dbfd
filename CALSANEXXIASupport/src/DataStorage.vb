Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Xml.Serialization

''' <summary>
''' Keeps an object on disk as XML in a zip file (the client's offline cache). A signed file also
''' holds an RSA signature of the XML made with this user's own key, so a file altered after
''' signing is refused when it is loaded.
''' </summary>
Public NotInheritable Class DataStorage

    Private Const SignatureSuffix As String = ".signature"
    Private Const KeyContainer As String = "CALSANEX.XIA.DataStorage"

    Private Sub New()
    End Sub

    Public Shared Sub SaveZip(ByVal EntryName As String, ByVal FilePath As String, ByVal Data As Object, ByVal Signed As Boolean)
        Dim Xml As New MemoryStream
        Dim Serializer As New XmlSerializer(Data.GetType)
        Serializer.Serialize(Xml, Data)
        Dim Bytes() As Byte = Xml.ToArray
        Using Archive As New ZipArchive(File.Create(FilePath), ZipArchiveMode.Create)
            WriteEntry(Archive, EntryName, Bytes)
            If Signed Then
                Using Key As RSACryptoServiceProvider = UserKey()
                    WriteEntry(Archive, EntryName & SignatureSuffix, Key.SignData(Bytes, CryptoConfig.MapNameToOID("SHA256")))
                End Using
            End If
        End Using
    End Sub

    Public Shared Function LoadZip(ByVal EntryName As String, ByVal FilePath As String, ByVal DataType As Type, ByVal Signed As Boolean) As Object
        Dim Bytes() As Byte
        Using Archive As New ZipArchive(File.OpenRead(FilePath), ZipArchiveMode.Read)
            Bytes = ReadEntry(Archive, EntryName)
            If Signed Then
                If Archive.GetEntry(EntryName & SignatureSuffix) Is Nothing Then Throw New ApplicationException("The file " & FilePath & " is not signed")
                Using Key As RSACryptoServiceProvider = UserKey()
                    If Not Key.VerifyData(Bytes, CryptoConfig.MapNameToOID("SHA256"), ReadEntry(Archive, EntryName & SignatureSuffix)) Then
                        Throw New ApplicationException("The file " & FilePath & " has been modified since it was saved")
                    End If
                End Using
            End If
        End Using
        Return New XmlSerializer(DataType).Deserialize(New MemoryStream(Bytes))
    End Function

    Private Shared Function UserKey() As RSACryptoServiceProvider
        Dim Parameters As New CspParameters
        Parameters.KeyContainerName = KeyContainer
        Return New RSACryptoServiceProvider(2048, Parameters)
    End Function

    Private Shared Sub WriteEntry(ByVal Archive As ZipArchive, ByVal Name As String, ByVal Bytes() As Byte)
        Using Stream As Stream = Archive.CreateEntry(Name).Open
            Stream.Write(Bytes, 0, Bytes.Length)
        End Using
    End Sub

    Private Shared Function ReadEntry(ByVal Archive As ZipArchive, ByVal Name As String) As Byte()
        Dim Entry As ZipArchiveEntry = Archive.GetEntry(Name)
        If Entry Is Nothing Then Throw New ApplicationException("The entry " & Name & " is missing")
        Using Stream As Stream = Entry.Open, Copy As New MemoryStream
            Stream.CopyTo(Copy)
            Return Copy.ToArray
        End Using
    End Function

End Class

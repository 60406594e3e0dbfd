Imports Microsoft.VisualBasic
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Xml
Imports System.DirectoryServices
Imports System.Xml

Namespace CALSANEX.XIA.Support
Public Class LicenseFile

  Public CustomerName As String = ""
  Private _Licenses As New Collection(Of License)
  Public ReadOnly Property Licenses() As Collection(Of License)
    Get
      Return _Licenses
    End Get
  End Property

  ''' <summary>
  ''' This holds only the public half of the key, so it can verify signatures but never create them.
  ''' </summary>
  Private Shared PublicKey As String = "<RSAKeyValue><Modulus>wFDLmOeogAUD9rfj66Hsv2AeVWO0o1rJ5C23d6S/ncEGFKUilRXIikya+t/MfAAUqtPJ2EUcb+YQP/83awnswlabuVp1wC6yr8Qmgk5ulWXYoYOn7BALKsDxBsTJVaLadhObKPVOahgCFIknYgCweySr0aLXhypPl76QjmparT0=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"

  Public Shared Function LoadFromDisk(ByVal FilePath As String) As LicenseFile
    Dim sReader As System.IO.StreamReader = Nothing

    Try
      If Not (System.IO.File.Exists(FilePath)) Then
        Throw New ArgumentException("The specified configuration file " & FilePath & " does not exist")
      End If

      ' The signature is checked before deserializing, so a modified file throws before any
      ' LicenseFile object is built from it.
      ConfirmSignature(FilePath)

      'read the license file in and return a license file object
      sReader = New System.IO.StreamReader(FilePath)
      Dim oSerializer As New XmlSerializer(GetType(LicenseFile))
      Dim oLicenseFile As LicenseFile = CType(oSerializer.Deserialize(sReader), LicenseFile)
      Return oLicenseFile

    Catch ex As Exception
      Throw
    Finally
      ' This runs on both success and failure, so the file handle is released even when the
      ' signature check throws.
      If sReader IsNot Nothing Then
        sReader.Close()
        sReader.Dispose()
      End If
    End Try

  End Function


  Private Shared Sub ConfirmSignature(ByVal FilePath As String)

    'Load public key for validation
    Dim oRSACrypto As New System.Security.Cryptography.RSACryptoServiceProvider(1024)
    oRSACrypto.FromXmlString(PublicKey)

    Dim oXMLDoc As New XmlDocument()
    ' With no resolver, loading the file fetches no external DTDs or entities.
    oXMLDoc.XmlResolver = Nothing
    ' The signature covers the exact document text, so whitespace has to be kept as loaded or
    ' CheckSignature would fail on an untouched file.
    oXMLDoc.PreserveWhitespace = True
    oXMLDoc.Load(FilePath)

    Dim oSignedXml As New SignedXml(oXMLDoc)

    'now get the signature element from the package file
    Dim nodeList As XmlNodeList = oXMLDoc.GetElementsByTagName("Signature")

    'when we create the xml file we will only ever have one signature
    'statement in our file. this will load the signature information
    'into our oSignedXml object
    oSignedXml.LoadXml(DirectCast(nodeList(0), XmlElement))

    'with the information that was stored to the signed xml object
    'we can check that the signature is complete
    If Not oSignedXml.CheckSignature(oRSACrypto) Then
      Throw New ApplicationException("The specified file is not valid, the RSA Signature shows that this file has been modified")
    End If

  End Sub

End Class
End Namespace

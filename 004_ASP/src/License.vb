' Serializable license record whose fields default to Trial, no product line, no coverage, major 0
' and minor 99. LicenseValid and LicenseMessage are skipped by XML serialization, so after
' deserializing they stay False and empty.
Namespace CALSANEX.XIA.Support
<Serializable()> _
Public Class License
  Public GeneratedDate As Date = Date.Now
  Public ExpiryDate As Date
  Public LicenseType As LicenseType = LicenseType.Trial
  Public ProductLine As ProductLine = ProductLine.None
  Public CoverageType As CoverageType = CoverageType.None
  Public CoverageValue As String = ""
  Public MaxMajorVersion As Integer = 0
  Public MaxMinorVersion As Integer = 99

  <System.Xml.Serialization.XmlIgnoreAttribute()> _
  Public LicenseValid As Boolean = False

  <System.Xml.Serialization.XmlIgnoreAttribute()> _
  Public LicenseMessage As String = ""

End Class
End Namespace

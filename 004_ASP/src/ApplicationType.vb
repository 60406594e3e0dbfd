' Serializable enum of three kinds: standard file or application, directory, website.
Namespace CALSANEX.XIA.Support.Components.Links
<Serializable()> _
Public Enum ApplicationType

  StandardFileOrApplication
  Directory
  WebSite

End Enum
End Namespace

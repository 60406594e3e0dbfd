' Serializable enum that tells Active Directory user group targets from machine-name targets.
Namespace CALSANEX.XIA.Support.Components.Links
<Serializable()> _
Public Enum ApplicationTargetType
  ActiveDirectoryUserGroup
  MachineName
End Enum
End Namespace

' Serializable enum with two actions for an application target: Allow, Deny.
Namespace CALSANEX.XIA.Support.Components.Links
<Serializable()> _
Public Enum ApplicationTargetAction
  Allow
  Deny
End Enum
End Namespace

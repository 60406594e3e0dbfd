' Product lines a License may name; None is the zero value and the default.
Namespace CALSANEX.XIA.Support
Public Enum ProductLine
  None
  XIAAutomation
  XIALinks
  XIAConfiguration
End Enum
End Namespace

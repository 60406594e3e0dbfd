' License kinds; Trial is the zero value and the License field's default.
Namespace CALSANEX.XIA.Support
Public Enum LicenseType
  Trial
  Full
End Enum
End Namespace

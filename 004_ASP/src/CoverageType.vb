' Coverage scope for a License; None is first and is the field's default.
Namespace CALSANEX.XIA.Support
Public Enum CoverageType
  None
  Any
  MachineName
  DomainName
End Enum
End Namespace

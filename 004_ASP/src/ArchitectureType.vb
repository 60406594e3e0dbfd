' Enum of processor architectures; Any is first, so it is the zero value.
Namespace CALSANEX.XIA.Support.Components.Links
Public Enum ArchitectureType
  Any
  x86
  x64
End Enum
End Namespace

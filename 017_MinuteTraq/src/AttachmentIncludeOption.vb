Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' No member is 0, so an unset variable matches no named option.
''' </summary>
<SuppressMessage("Microsoft.Design", "CA1008:EnumsShouldHaveZeroValue")>
Public Enum AttachmentIncludeOption As Byte
  None = 10
  ReferenceOnly = 20
  Include = 30
End Enum

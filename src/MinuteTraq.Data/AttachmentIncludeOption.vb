' Byte-backed include options with three stored values: None at 10, ReferenceOnly at 20 and
' Include at 30. Every other name except Minutes_AppendixPDF is an alias of one of these, and
' Minutes_AppendixPDF has its own value, 12.
Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' No member is 0, so CA1008 is suppressed, and a default value matches no name here.
''' </summary>
<SuppressMessage("Microsoft.Design", "CA1008:EnumsShouldHaveZeroValue")>
Public Enum AttachmentIncludeOption As Byte
  None = 10
  ReferenceOnly = 20
  Include = 30
    Always = Include
    AsAppended = Include
    CheckAllDocument = Include
    DeadLink = ReferenceOnly
    IncludeInAgenda = Include
    IncludeLink = ReferenceOnly
    LargeFile = Include
    Never = None
    [Private] = None
    Unmapped = None
    DoNotInclude = None
    Minutes_AppendixPDF = 12
End Enum

Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' No member is 0, so an unset variable matches no named option.
''' </summary>
<SuppressMessage("Microsoft.Design", "CA1008:EnumsShouldHaveZeroValue")>
Public Enum AttachmentIncludeOption As Byte
  None = 10
  ReferenceOnly = 20
  Include = 30
    Always = 1
    AsAppended = 2
    CheckAllDocument = 3
    DeadLink = 4
    IncludeInAgenda = 5
    IncludeLink = 6
    LargeFile = 7
    Never = 8
    [Private] = 9
    Unmapped = 11
    DoNotInclude = 10
    Minutes_AppendixPDF = 12
End Enum

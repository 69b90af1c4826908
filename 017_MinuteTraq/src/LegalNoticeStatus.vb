Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' No member is 0. Published at 110 leaves a gap after Ready.
''' </summary>
<SuppressMessage("Microsoft.Design", "CA1008:EnumsShouldHaveZeroValue")>
Public Enum LegalNoticeStatus As Byte
  Draft = 10
  Ready = 20
  Published = 110
    Pending = 1
End Enum

Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' No member is 0. Published at 110 leaves a gap after Ready.
''' Pending (a notice the Minutes Maker makes with its publish date) is Ready.
''' </summary>
<SuppressMessage("Microsoft.Design", "CA1008:EnumsShouldHaveZeroValue")>
Public Enum LegalNoticeStatus As Byte
  Draft = 10
  Ready = 20
  Published = 110
  Pending = Ready
End Enum

''' <summary>
''' Simple is 0, so it is the style whenever none is set.
''' </summary>
Public Enum BigFileTransferProgressStyle
  Simple
  Detail
  Automatic
End Enum

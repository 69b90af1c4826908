''' <summary>
''' Simple, Detail and Automatic are implicitly 0 to 2, and the other styles are explicitly 3 to 5.
''' </summary>
Public Enum BigFileTransferProgressStyle
  Simple
  Detail
  Automatic
    Concurrent = 3
    Dialog = 4
    ProgressBar = 5
End Enum

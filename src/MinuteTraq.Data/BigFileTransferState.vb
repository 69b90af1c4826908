''' <summary>
''' Transfer states are numbered implicitly from 0, so a default value is Idle.
''' </summary>
Public Enum BigFileTransferState
  Idle
  InitializingTransfer
  WaitingForUser
  Transferring
  Cancelling
End Enum

' Declares what a connection in client or server mode exposes: its credentials, status and
' activity flags, a queue for outgoing messages, synchronous send and read calls, polling for a
' received message, and collected I/O errors.
Namespace Communication

Public Interface IConnection

  Property Credentials() As EBoardroom.Messages.CredentialsMessage

  ReadOnly Property Status() As EBConnectionStatus

  ReadOnly Property Mode() As EBConnectionMode

  ReadOnly Property IsSending() As Boolean

  ReadOnly Property IsReceiving() As Boolean

  ReadOnly Property CanUse() As Boolean

  ReadOnly Property IsClosed() As Boolean

  ReadOnly Property LastMessageReceived() As DateTime

  Sub Close(ByVal reason As String, ByVal forcedDisconnection As Boolean)

  Sub EnqueueMessage( _
    ByVal message As EBoardroom.Messages.MessageWrapper)

  Function CheckMessages() As EBoardroom.Messages.MessageWrapper

  Sub SendMessagesSync()

  Sub ReadMessageSync()

  Function DequeueErrors() As MessageIOResult()

End Interface

End Namespace

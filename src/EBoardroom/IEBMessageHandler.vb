''' <summary>
''' Handles messages
''' </summary>
Public Interface IEBMessageHandler

  Sub HandleMessage( _
    ByVal message As EBoardroom.Messages.MessageWrapper)

End Interface

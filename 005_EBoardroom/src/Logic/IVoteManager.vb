Namespace Logic

Public Interface IVoteManager

  ReadOnly Property IsVoting() As Boolean

  ReadOnly Property Credentials() As EBoardroom.Messages.CredentialsMessage

  ReadOnly Property VoteInfo() As EBoardroom.Logic.EBVoteInfo

  Function GetVoteInfoFromHistory(ByVal MinutesItemID As Long) As EBVoteInfo

End Interface

End Namespace

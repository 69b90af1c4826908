Namespace Logic

Public Interface IVoteManager

  ReadOnly Property IsVoting() As Boolean

  ReadOnly Property Credentials() As EBoardroom.Messages.CredentialsMessage

  ReadOnly Property VoteInfo() As EBoardroom.Logic.EBVoteInfo

  Function GetVoteInfoFromHistory(ByVal MinutesItemID As Long) As EBVoteInfo

  ''' <summary>
  ''' Whether the vote in progress (or, with fReturnTrueIfReviewingVote, the last one) is on the
  ''' item: the member the program's boardroom client (020 EBClient) implements.
  ''' </summary>
  Default ReadOnly Property IsVotingOn(ByVal iMinutesItemID As Long, Optional ByVal fReturnTrueIfReviewingVote As Boolean = False) As Boolean

End Interface

End Namespace

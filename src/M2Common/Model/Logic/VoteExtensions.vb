' Maps a vote result data row to a VoteResultDetail view model. Most columns are copied as they
' are. The minutes item type and routing IDs are converted to their enum types with Util.Cast.
Imports M2Common.Model.Abstraction

Namespace Model.Logic
Public Module VoteExtensions

  <System.Runtime.CompilerServices.Extension()>
  Public Function ToDetailModel(ByVal voteResult As DB_1_0.VoteResultRow) As VoteResultDetail
    ' Only ItemType and Routing are converted; every other member takes its row column directly.
    Dim result = New VoteResultDetail() With
    {
      .AssignNumber = voteResult.AssignNumber,
      .Cancelled = voteResult.Cancelled,
      .ControllingGroupOnly = voteResult.ControllingGroupOnly,
      .DefaultResult = voteResult.DefaultResult,
      .ID = voteResult.VoteResultID,
      .Inactive = voteResult.Inactive,
      .ItemType = Util.Cast(Of MinutesItemType)(voteResult.MinutesItemTypeID),
      .MotionName = voteResult.MotionName,
      .Name = voteResult.VoteResultName,
      .RequireVote = voteResult.RequireVoteInfo,
      .Routing = Util.Cast(Of VoteResultRouting)(voteResult.VoteResultRoutingID),
      .Sort = voteResult.Sort,
      .Successful = voteResult.Successful
    }
    Return result
  End Function

End Module
End Namespace

' Extension methods answer vote questions about an outline item by looking up its ID in the vote
' manager's history.
Imports EBoardroom.Logic
Imports M2Common.Model.Abstraction

Namespace Logic
Public Module OutlineItemExtensions

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetVoteInfo(ByVal item As OutlineItem, ByVal voteManager As IVoteManager) As EBVoteInfo
		Return voteManager.GetVoteInfoFromHistory(item.ID)
	End Function	'GetVoteInfo

	<System.Runtime.CompilerServices.Extension()>
	Public Function IsVoteRequired(ByVal item As OutlineItem, ByVal voteManager As IVoteManager) As Boolean
		' A vote counts as required whenever the history returns any entry for the item's ID.
		Return OutlineItemExtensions.GetVoteInfo(item, voteManager) IsNot Nothing
	End Function	'IsVoteRequired

	<System.Runtime.CompilerServices.Extension()>
	Public Function HasVotes(ByVal item As OutlineItem, ByVal voteManager As IVoteManager) As Boolean
		Dim voteInfo = OutlineItemExtensions.GetVoteInfo(item, voteManager)
		If voteInfo Is Nothing Then Return False
		' A missing entry means no votes; otherwise VotedCount must be above zero.
		Return voteInfo.VotedCount > 0
	End Function	'HasVotes

End Module	'OutlineItemExtensions
End Namespace

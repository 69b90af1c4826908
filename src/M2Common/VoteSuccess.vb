Imports System.Runtime.CompilerServices

''' <summary>
''' Outcome of a vote as computed by DBUtil.MinutesItemSuccessfulVote.
''' </summary>
Public Enum VoteSuccess

	''' <summary>
	''' Not computed. Also passed as the "no yes-count given" value (-1) of MinutesItemSuccessfulVote
	''' </summary>
	Undefined = -1

	''' <summary>
	''' The motion did not carry
	''' </summary>
	Unsuccessful = 0
	Failed = 0

	''' <summary>
	''' The motion carried, but not unanimously
	''' </summary>
	Successful_NotUnanimous = 1
	Carried = 1

	''' <summary>
	''' Every counted vote was aye
	''' </summary>
	Unanimous = 2

End Enum

Public Module VoteSuccessExtensions

	''' <summary>
	''' True when the motion carried, unanimously or not
	''' </summary>
	<Extension()>
	Public Function IsPassed(ByVal eVoteSuccess As VoteSuccess) As Boolean
		Return eVoteSuccess = VoteSuccess.Carried OrElse eVoteSuccess = VoteSuccess.Unanimous
	End Function

End Module

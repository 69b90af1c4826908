' Plain data shapes for vote outcomes: VoteResultDetailModel bundles a result lookup, the mover,
' the seconder and an array of VoteView entries that pair each user with a vote, while
' VoteResultView is a flat summary of one result.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.VoteModels

Public Class VoteView
    Public Property User As UserModels.UserTitleView
    Public Property Vote As MinuteTraqMisc.Enums.Vote
End Class

Public Class VoteResultDetailModel
    Public Result As Lookup
    Public Mover As UserModels.UserTitleView
    Public Second As UserModels.UserTitleView
    Public Votes As VoteView()
End Class

Public Class VoteResultView
    Public ID As Long
    Public ResultName As String
    Public IsSuccessful As Boolean
End Class

End Namespace

' Bundles a meeting document's numeric and external IDs, its resolution status and its last vote
' result for display.
Imports MinuteTraqMisc.Enums
Imports ElteVia.Models.PresentationModels.VoteModels

Namespace Models.PresentationModels.MeetingDocModels
Public Class MeetingDocStatusView
    Public Property ID As Long
    Public Property ExternalID As String
    Public Property Status As ResolutionStatus
    Public Property LastVoteResult As VoteResultView
End Class
End Namespace

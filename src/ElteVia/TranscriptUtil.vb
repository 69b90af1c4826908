' Keeps an item's MediaPosition in step with its StartTime by asking the transcript to estimate a
' media position for that time.
Imports ElteVia.Models.Interfaces.MeetingInterfaces
Imports ElteVia.PresentationModels.TranscriptModels
Imports M2Common
Imports ElteVia.Models.Interfaces.UserAccountInterfaces
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Interfaces
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.Interfaces
Imports MinuteTraqMisc.AdminLists
Imports MinuteTraqMisc.Contracts
Imports MinuteTraqMisc.Cases

Public Module TranscriptUtil

	Public Sub AdjustTimestamps(item As IHasTimestamp, transcript As TranscriptView)
		' Clearing the position here means an item without a start time never keeps an older,
		' stale position.
		If item.StartTime Is Nothing Then
			item.MediaPosition = Nothing
			Return
		End If

		'the media position always gets adjusted.
		Dim pos As Decimal? = transcript.GetMediaPositionFromTimeEx(item.StartTime.Value, False).PositionEstimate
		item.MediaPosition = pos
	End Sub

End Module

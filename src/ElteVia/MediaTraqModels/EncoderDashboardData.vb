' Data carriers that feed an encoder dashboard: the selected encoder and the encoder list, meeting
' and event lists, device and audio settings, progress, vault and update info, and the parameters
' needed to start an encoder. The only computed members are MediaServer, which trims
' CloudPublishingPoint down to its scheme and server part, and DashboardMediaView.Name, which
' builds a display label. Neither depends on the other, so fields can be filled in any order.
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.AdminLists
Imports M2Common
Imports M2Common.MediaProgressInfo
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Contracts
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.Models.PresentationModels.MeetingModels


Namespace MediaTraqModels

Public Class EncoderDashboardData

	Public Encoder As EncoderDetailModel
	Public AllEncoders As EncoderSummaryView()
	Public Meetings As DashboardMediaView()
	Public Events As DashboardMediaView()
	Public CurrentMediaTitle As String
	Public AgencyWebURL As String

	Public PublishingPoint As String
	Public ReadOnly Property MediaServer As String
		Get
			If Util.IsNullOrEmpty(CloudPublishingPoint) Then Return String.Empty

			' IndexOf returns -1 when "://" is absent, which makes prefixPos 2, so the slash
			' search then begins at index 2.
			Dim prefixPos As Integer = CloudPublishingPoint.IndexOf("://") + 3
			Dim endPos As Integer = CloudPublishingPoint.IndexOf("/", prefixPos)
			If prefixPos >= 0 AndAlso endPos > prefixPos Then
				Return CloudPublishingPoint.Substring(0, endPos)
			Else
				Return CloudPublishingPoint
			End If
		End Get
	End Property
	Public CloudPublishingPoint As String
	Public MeetingOrEvent As TypedLookup

	Public CurrentAudioDevice As String
	Public CurrentVideoDevice As String
	Public AudioLevelling As Boolean
	Public AudioGain As Decimal

	Public MediaProgress As M2Common.MediaProgressInfo()
	Public MediaVaultInfo As M2Common.MediaVaultInfo
	Public AutoUpdateInfo As M2Common.ProgramUpdateInfo
	Public ServerRefreshTime As Date

	Public EncoderStartInfo As EncoderStartInfo

End Class

Public Class EncoderStartInfo
	Public Encoder As Lookup
	Public MeetingID As Integer
	Public MediaEventID As Integer
	Public MediaID As Integer

	Public StartPauseGraphicID As Integer
	Public AudioOnlyGraphicFile As String
	Public PresetID As MinuteTraqMisc.Enums.MediaEncoderPreset
	Public PauseGraphicFiles As New Dictionary(Of String, String) 'mapped from PauseGraphics Guid -> filename
	Public ProfilePath As String 'full UNC path to the ExcoderProfile.xml file

	Public DefaultVideoDevices As String()
	Public DefaultAudioDevices As String()
	Public AgencyName As String
	Public PublishingPointURL As String
	Public Is24x7 As Boolean = False

	Public Overrides Function ToString() As String
		' Produces one comma-separated key=value line, for example
		' "EncoderID=...,MeetingID=5,MediaEventID=0,MediaID=12".
		Return String.Format("EncoderID={0},MeetingID={1},MediaEventID={2},MediaID={3}", Encoder, MeetingID, MediaEventID, MediaID)
	End Function
End Class


Public Class DashboardMediaView
	Public [Date] As Date
	Public MeetingOrEvent As TypedLookup
	Public Encoder As Lookup
	Public Description As String

	Public ReadOnly Property Name As String
		Get
			' "hh" is the 12-hour clock and "tt" the AM/PM marker, so 15:05 renders as "03:05 PM".
			' The "/" separators follow the current culture's date separator.
			Return [Date].ToString("MM/dd/yyyy hh:mm tt") & " - " & Description
		End Get
	End Property
End Class
End Namespace

Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.MediaEncoderModels

Namespace PresentationModels.AgencyModels
''' <summary>
''' Describes where an agency's media is served from. UseTallerioStreamingEngine stays False unless
''' a caller sets it.
''' </summary>
Public Class AgencyRoutingInfo
	Public Property ID As Integer
	Public Property Name As String
	Public Property MediaServer As String
	Public Property MediaURL As String
	Public Property MediaURLHttp As String
	Public Property MediaURLDownload As String
	Public Property UseTallerioStreamingEngine As Boolean = False

	Public Property EncodingSettings As EncodingSettingsView()
	''' <summary>
	''' This reference stays Nothing until it is assigned, so check it before use.
	''' </summary>
	Public Property StreamCDNUrlProvider As ICDNUrlProvider
End Class
End Namespace

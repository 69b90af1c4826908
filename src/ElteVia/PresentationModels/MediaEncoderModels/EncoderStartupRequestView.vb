' Start-up request fields: the encoder ID, the meeting or event, and the encoding preset.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums

Namespace PresentationModels.MediaEncoderModels
Public Class EncoderStartupRequestView
    Public ID As Long
    Public MeetingOrEvent As LookupModels.TypedLookup
    Public Preset As Enums.MediaEncoderPreset
End Class
End Namespace

' Start-up result: encoder summary, new media record, profile update time and preset, whose
' Nothing initializer gives the enum's zero value.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationModels.MediaModels
Namespace PresentationModels.MediaEncoderModels
Public Class EncoderStartupResponseView
    Public Encoder As EncoderSummaryView
    Public NewMediaRecord As MediaShortModel
    Public ProfileUpdated As Date

    Public Preset As MediaEncoderPreset = Nothing
End Class
End Namespace

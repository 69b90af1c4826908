' Forwards encoder settings and live-recording lookups to the remote service. One POST sends the
' settings array for a preset, and two GETs differ only in the action name.
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class EncoderPresentationServiceRemote

        Public Function SetEncodingSettings(Preset As Enums.MediaEncoderPreset, Settings As EncodingSettingsView()) As EncodingSettingsUpdateResult Implements IEncoderPresentationService.SetEncodingSettings
            ' The preset goes into the path by name, as GetEncodingSettings reads it.
            Return Post(Of EncodingSettingsView(), EncodingSettingsUpdateResult)($"EncodingSettings/{Preset.ToString()}", Settings)
        End Function

        Public Function GetLiveRecordingLookups() As EncoderLiveShortView Implements IEncoderPresentationService.GetLiveRecordingLookups
            ' Both lookup calls return the same EncoderLiveShortView shape; only the route
            ' differs, "LiveRecordingLookups" or "LiveRecordingLookupsMeMa".
            Return [Get](Of EncoderLiveShortView)("LiveRecordingLookups", Nothing)
        End Function

        Public Function GetLiveRecordingLookupsMeMa() As EncoderLiveShortView Implements IEncoderPresentationService.GetLiveRecordingLookupsMeMa
            Return [Get](Of EncoderLiveShortView)("LiveRecordingLookupsMeMa", Nothing)
        End Function

    End Class
End Namespace

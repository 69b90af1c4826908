' Extension helpers that pick one settings row: BestQuality takes the highest-bitrate row through
' Util.MaxElement, and GetByPreset looks for a preset match, optionally falling back to
' BestQuality.
Imports M2Common
Imports MinuteTraqMisc

Namespace PresentationModels.MediaEncoderModels
Public Module EncodingSetttingViewExtensions

    <Runtime.CompilerServices.Extension>
    Public Function BestQuality(settings As IEnumerable(Of EncodingSettingsView)) As EncodingSettingsView
        Return Util.MaxElement(settings, Function(s) s.Bitrate)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function GetByPreset(settings As IEnumerable(Of EncodingSettingsView), preset As Enums.MediaEncoderPreset?, defaultToBestIfNotFound As Boolean) As EncodingSettingsView
        Dim setting As EncodingSettingsView = Nothing
        ' A null preset skips the search, so with the fallback flag off the result is Nothing;
        ' when presets repeat, the first matching row wins.
        If preset.HasValue Then
            setting = settings.FirstOrDefault(Function(s) s.Preset.HasValue AndAlso s.Preset.Value = preset.Value)
        End If
        If setting Is Nothing AndAlso defaultToBestIfNotFound Then
            setting = settings.BestQuality
        End If
        Return setting
    End Function

End Module
End Namespace

' Pairs the settings rows changed by an update with a text log.
Namespace PresentationModels.MediaEncoderModels
Public Class EncodingSettingsUpdateResult
    Public UpdatedRows() As EncodingSettingsView
    Public UpdateLog As String
End Class
End Namespace

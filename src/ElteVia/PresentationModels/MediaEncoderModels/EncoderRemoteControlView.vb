' Carries one media encoder's identity, generation flags, media and encoder status, update times,
' network details and optional preset and start time, with IsRecording derived from the encoder
' status.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Namespace PresentationModels.MediaEncoderModels
Public Class EncoderRemoteControlView

    Public Property ID As Integer
    Public Property Name As String
    Public Property IsG2Encoder As Boolean
    Public Property IsG3Encoder As Boolean
    Public Property MediaStatus As Enums.MediaStatus
    Public Property Status As Enums.MediaEncoderStatus
    Public Property TranscriptUpdated As Date
    Public Property MediaUpdated As Date
    Public Property MostRecentRecordedMeeting As Lookup
    Public Property NetworkInfo As EncoderNetworkInfo
    Public Property LiveStreamEnabled As Boolean
    Public Property Preset As Enums.MediaEncoderPreset?
    Public Property StartTime As Date?

    ''' <summary>
    ''' Counts any session in progress as recording: the starting, final-starting, recording,
    ''' paused, stopping and live states return True, so a paused or stopping encoder still reports
    ''' recording; every other status returns False.
    ''' </summary>
    Public Function IsRecording() As Boolean
        Select Case Status
            Case Enums.MediaEncoderStatus.Recording,
                 Enums.MediaEncoderStatus.Starting,
                 Enums.MediaEncoderStatus.StartingFinal,
                 Enums.MediaEncoderStatus.Paused,
                 Enums.MediaEncoderStatus.Stopping,
                 Enums.MediaEncoderStatus.Live
                Return True
            Case Else
                Return False
        End Select
    End Function

End Class
End Namespace

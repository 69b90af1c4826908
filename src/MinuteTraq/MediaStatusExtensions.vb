Imports System.Runtime.CompilerServices
Imports MinuteTraqMisc.Enums

''' <summary>
''' Questions the encoder panel and the media forms ask of an encoder or media status.
''' </summary>
Public Module MediaStatusExtensions

    ''' <summary>True while the encoder is starting, recording, pausing, paused or stopping in a meeting, or live.</summary>
    <Extension()>
    Public Function IsActiveStatus(ByVal status As MediaEncoderStatus) As Boolean
        Select Case status
            Case MediaEncoderStatus.Starting, MediaEncoderStatus.StartingFinal, MediaEncoderStatus.Recording,
                 MediaEncoderStatus.Paused, MediaEncoderStatus.Pausing, MediaEncoderStatus.Live,
                 MediaEncoderStatus.Live24x7, MediaEncoderStatus.Active24x7, MediaEncoderStatus.AutoPaused,
                 MediaEncoderStatus.ConnectedRecording, MediaEncoderStatus.ContinuingLive,
                 MediaEncoderStatus.LiveStarting, MediaEncoderStatus.PauseIntent, MediaEncoderStatus.Transitioning
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>The status as words: Live24x7 gives "Live 24x7", Disconnected_MustWaitForEncoderToRestart gives "Disconnected - Must Wait For Encoder To Restart".</summary>
    <Extension()>
    Public Function ToStringEx(ByVal status As MediaEncoderStatus) As String
        If status = MediaEncoderStatus.Live24x7 OrElse status = MediaEncoderStatus.Active24x7 Then Return "Live 24x7"
        Dim s As String = status.ToString.Replace("_", " - ")
        Return System.Text.RegularExpressions.Regex.Replace(s, "(?<=[a-z])(?=[A-Z])", " ")
    End Function

    ''' <summary>The preset's Description attribute, as the profile lists show it: HiDef gives "High Definition".</summary>
    <Extension()>
    Public Function Description(ByVal preset As MediaEncoderPreset) As String
        Return MinuteTraqMisc.Utilities.EnumUtility.GetEnumDescription(preset)
    End Function

    ''' <summary>True while the meeting's media is being recorded, is live or is being uploaded.</summary>
    <Extension()>
    Public Function IsRecordingOrUploadingStatus(ByVal status As MediaStatus) As Boolean
        Select Case status
            Case MediaStatus.Starting, MediaStatus.Recording, MediaStatus.Live, MediaStatus.Live24x7,
                 MediaStatus.LiveChannel, MediaStatus.Uploading
                Return True
            Case Else
                Return False
        End Select
    End Function

End Module

''' <summary>
''' A command sent to a media encoder. The numbers are those of MinuteTraqMisc's
''' RemoteCommandType that the command model carries on; PauseStartToggle is resolved to
''' PauseRecording or StartRecording before anything is sent.
''' </summary>
Public Enum MediaEncoderRemoteCommand
    StartRecording = 10
    StopRecording = 20
    PauseRecording = 30
    PauseStartToggle = 31
    RefreshDevices = 1000
End Enum

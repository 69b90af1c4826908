Namespace Enums
    ''' <summary>
    ''' Unrecognized at 100 stands apart from the known line types at 10 to 40. PausedForAccommodation
    ''' is Pause, the type a position estimate gives for a time inside a pause trimmed out of the video.
    ''' </summary>
    Public Enum TranscriptLineType As Byte
        Text = 10
        URL = 20
        Time = 30
        PausedForAccommodation = 40 ' declared first so that ToString gives Pause
        Pause = 40
        Unrecognized = 100
    End Enum
End Namespace

Namespace Enums
    ''' <summary>
    ''' Unrecognized at 100 stands apart from the known line types at 10 to 40.
    ''' </summary>
    Public Enum TranscriptLineType As Byte
        Text = 10
        URL = 20
        Time = 30
        Pause = 40
        Unrecognized = 100
        PausedForAccommodation = 1
    End Enum
End Namespace

Namespace Enums
    ''' <summary>
    ''' None is zero, so an unset pause type reads as None. The encoder commands send the pause
    ''' graphic by these numbers: Paused (a recording started paused) is the Start graphic, Pause and
    ''' Standard (a pause of the meeting) are Normal, and Unknown (no graphic chosen) is None.
    ''' </summary>
    Public Enum PauseType
        ' Unknown and Pause stand before None and Normal so that ToString (the graphic's name the commands send) gives None and Normal.
        Unknown = 0
        None = 0
        Pause = 10
        Normal = 10
        Start = 20
        ExecutiveSession = 30
        Paused = Start
        Standard = Normal
    End Enum
End Namespace

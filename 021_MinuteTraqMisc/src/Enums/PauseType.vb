Namespace Enums
    ''' <summary>
    ''' None is zero, so an unset pause type reads as None.
    ''' </summary>
    Public Enum PauseType
        None = 0
        Normal = 10
        Start = 20
        ExecutiveSession = 30
        Pause = 1
        Paused = 2
        Standard = 3
        Unknown = 4
    End Enum
End Namespace

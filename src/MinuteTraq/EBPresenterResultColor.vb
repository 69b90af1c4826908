''' <summary>
''' Result kinds for presenter color; Pass is 0, the default.
''' </summary>
Public Enum EBPresenterResultColor
    Pass = 0
    Failed = 1
    Cancelled = 2
End Enum

''' <summary>
''' Byte-backed choices for where a rejection returns, spaced by tens.
''' </summary>
Public Enum DefaultRejectTo As Byte
    Submitter = 10
    FirstStage = 20
    PriorStage = 30
    All = 40
End Enum

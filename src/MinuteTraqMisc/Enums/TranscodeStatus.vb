' Byte-backed states from 10 to 60. Final, Skipped, Error and Available sit at 100 and above.
Namespace Enums
    Public Enum TranscodeStatus As Byte
        Unavailable = 10
        Submitted = 20
        Transferring = 30
        WaitingForEncoder = 40
        Processing = 50
        Saving = 60
        Final = 100
        Skipped = 110
        [Error] = 120
        Available = 150
    End Enum
End Namespace

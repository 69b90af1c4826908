' Default is zero, so an unset fill level reads as Default.
Namespace Enums
    Public Enum RecordFillLevel
        [Default] = 0
        Related = 1
    End Enum
End Namespace

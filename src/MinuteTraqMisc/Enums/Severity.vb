' Three levels: 10, 20 and 30. Error is bracketed as a keyword, and no member is zero.
Namespace Enums
    Public Enum Severity
        Info = 10
        Warning = 20
        [Error] = 30
    End Enum
End Namespace

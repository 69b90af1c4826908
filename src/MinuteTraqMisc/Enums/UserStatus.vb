' Statuses 0 to 8 in declaration order. Created is zero, the default.
Namespace Enums
    Public Enum UserStatus
        Created = 0
        Sent = 1
        Delivered = 2
        Completed = 3
        AutoResponded = 4
        Signed = 5
        Declined = 6
        Faxpending = 7
        ESigned = 8
    End Enum
End Namespace

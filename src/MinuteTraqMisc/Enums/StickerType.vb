' Kinds 0 to 4, so Signature is the default. Date is bracketed as a keyword.
Namespace Enums
    Public Enum StickerType
        Signature = 0
        Initials = 1
        FullName = 2
        [Date] = 3
        TextField = 4
    End Enum
End Namespace

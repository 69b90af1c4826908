' Byte-backed actions 1 to 3. Zero matches no member.
Namespace Enums
    Public Enum PositionManagementActionType As Byte
        Delete = 1
        MakeActive = 2
        MakeInactive = 3
    End Enum
End Namespace

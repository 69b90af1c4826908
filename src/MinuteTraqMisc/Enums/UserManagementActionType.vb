' Byte-backed actions 1 to 4. The first three repeat PositionManagementActionType's values.
Namespace Enums
    Public Enum UserManagementActionType As Byte
        Delete = 1
        MakeActive = 2
        MakeInactive = 3
        Disconnect = 4
    End Enum
End Namespace

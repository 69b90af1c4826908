' Byte-backed with None at zero. Global needs brackets because it is a keyword.
Namespace Enums
    Public Enum PermissionType As Byte
        <ComponentModel.Description("None")> None = 0
        <ComponentModel.Description("Board")> Board = 1
        <ComponentModel.Description("Global")> [Global] = 2
    End Enum
End Namespace

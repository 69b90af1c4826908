' Descriptions give the abbreviated titles with a period. None is the zero default.
Namespace Enums
    Public Enum Salutations
        <ComponentModel.Description("")> None = 0
        <ComponentModel.Description("Mr.")> Mr = 1
        <ComponentModel.Description("Mrs.")> Mrs = 2
        <ComponentModel.Description("Ms.")> Ms = 3
    End Enum
End Namespace

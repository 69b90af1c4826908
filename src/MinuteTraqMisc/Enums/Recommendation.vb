' Byte-backed with None at zero, so an unset recommendation reads as None.
Namespace Enums
    Public Enum Recommendation As Byte
        <ComponentModel.Description("None")> None = 0
        <ComponentModel.Description("Approved")> Approved = 1
        <ComponentModel.Description("Declined")> Declined = 2
    End Enum
End Namespace

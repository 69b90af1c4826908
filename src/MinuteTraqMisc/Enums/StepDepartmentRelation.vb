' Byte-backed with Descriptions as display labels. No member is zero.
Namespace Enums
    Public Enum StepDepartmentRelation As Byte
        <ComponentModel.Description("Including")> Including = 1
        <ComponentModel.Description("Except")> Except = 2
    End Enum
End Namespace

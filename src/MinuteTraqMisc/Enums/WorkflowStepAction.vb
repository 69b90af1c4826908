' Byte-backed actions 1 to 3, each Description repeating its name. None is zero.
Namespace Enums
    Public Enum WorkflowStepAction As Byte
        <ComponentModel.Description("Review")> Review = 1
        <ComponentModel.Description("Schedule")> Schedule = 2
        <ComponentModel.Description("Appoint")> Appoint = 3
    End Enum
End Namespace

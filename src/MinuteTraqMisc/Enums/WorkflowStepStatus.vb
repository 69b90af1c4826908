' Byte-backed statuses 1 to 4. InProgress displays as "In Progress" through its Description, and
' no member is zero.
Namespace Enums
    Public Enum WorkflowStepStatus As Byte
        <ComponentModel.Description("Pending")> Pending = 1
        <ComponentModel.Description("In Progress")> InProgress = 2
        <ComponentModel.Description("Reviewed")> Reviewed = 3
        <ComponentModel.Description("Skipped")> Skipped = 4
    End Enum
End Namespace

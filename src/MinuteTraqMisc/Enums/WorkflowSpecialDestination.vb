' Byte-backed targets 1 to 3 whose Descriptions give display labels. No member is zero.
Namespace Enums
    Public Enum WorkflowSpecialDestination As Byte
        <ComponentModel.Description("Selected Boards")> SelectedBoards = 1
        <ComponentModel.Description("Clerks")> Clerks = 2
        <ComponentModel.Description("Board Member")> BoardMember = 3
    End Enum
End Namespace

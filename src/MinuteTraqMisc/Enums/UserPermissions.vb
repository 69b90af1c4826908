' Eleven roles numbered 1 to 11 in declaration order, each with a Description giving its display
' label, such as Board Member, Media Manager or BA Approver. No member is zero, so an unset value
' matches no role.
Namespace Enums
    Public Enum UserPermissions
        <ComponentModel.Description("Board Member")> BoardMember = 1
        <ComponentModel.Description("Admin")> Admin = 2
        <ComponentModel.Description("Manager")> Manager = 3
        <ComponentModel.Description("Clerk")> Clerk = 4
        <ComponentModel.Description("Media Manager")> MediaManager = 5
        <ComponentModel.Description("BA Approver")> BaApprover = 6
        <ComponentModel.Description("Initiator")> Initiator = 7
        <ComponentModel.Description("Sponsor")> Sponsor = 8
        <ComponentModel.Description("Preparer")> Preparer = 9
        <ComponentModel.Description("Voter")> Voter = 10
        <ComponentModel.Description("Approver")> Approver = 11
    End Enum
End Namespace

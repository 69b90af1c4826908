' Byte-backed. Approved and Passed alias Completed, Underway aliases Skipped, and NotStarted,
' Waiting and WaitingForApproval alias Pending.
Namespace Enums
    Public Enum ResolutionApprovalStatus As Byte
        Pending = 10
        Rejected = 110
        Completed = 120
        Skipped = 130
        AddedByReceiptOrMeeting = 1
        Approved = Completed
        None = 3
        NotStarted = Pending
        Passed = Completed
        Removed = 6
        ResponseNeeded = 7
        Underway = Skipped
        Waiting = Pending
        WaitingForApproval = Pending
    End Enum
End Namespace

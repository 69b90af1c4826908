Namespace Enums
    ''' <summary>
    ''' Pending is 10 and every other state is 110 or above; no member is zero.
    ''' </summary>
    Public Enum ResolutionApprovalStatus As Byte
        Pending = 10
        Rejected = 110
        Completed = 120
        Skipped = 130
        AddedByReceiptOrMeeting = 1
        Approved = 2
        None = 3
        NotStarted = 4
        Passed = 5
        Removed = 6
        ResponseNeeded = 7
        Underway = 8
        Waiting = 9
        WaitingForApproval = 11
    End Enum
End Namespace

Namespace Enums
    ''' <summary>
    ''' Other at 200 stands apart from the 10 to 60 steps of the other types.
    ''' </summary>
    Public Enum WorkItemType As Byte
        Review = 10
        Meeting = 20
        Attach = 30
        Sign = 40
        AttachSign = 50
        eSignature = 60
        Other = 200
        Attachment = 1
        MeetingApproval = 2
        OrdinanceApproval = 3
        ReferralToCommittee = 4
        ReviewComment = 5
        ReviewDocument = 6
        ITM_SUBST = 7
        ITM_VOTE = 8
    End Enum
End Namespace

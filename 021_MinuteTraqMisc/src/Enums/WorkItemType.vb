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
        Attachment = eSignature
        MeetingApproval = Meeting
        OrdinanceApproval = 3
        ReferralToCommittee = Meeting
        ReviewComment = 5
        ReviewDocument = 6
        ITM_SUBST = 7
        ITM_VOTE = Meeting
    End Enum
End Namespace

Namespace Enums
    ''' <summary>
    ''' Other at 200 stands apart from the 10 to 60 steps of the other types.
    ''' The names before Review are the callers' names (as in M2Common): MeetingApproval,
    ''' ReferralToCommittee and ITM_VOTE are Meeting, ReviewDocument is Attach, Attachment is
    ''' eSignature; OrdinanceApproval, ReviewComment and ITM_SUBST match no stored type. They are
    ''' declared first so that ToString gives the first names.
    ''' </summary>
    Public Enum WorkItemType As Byte
        OrdinanceApproval = 3
        ReviewComment = 5
        ITM_SUBST = 7
        MeetingApproval = 20
        ReferralToCommittee = 20
        ITM_VOTE = 20
        ReviewDocument = 30
        Attachment = 60
        Review = 10
        Meeting = 20
        Attach = 30
        Sign = 40
        AttachSign = 50
        eSignature = 60
        Other = 200
    End Enum
End Namespace

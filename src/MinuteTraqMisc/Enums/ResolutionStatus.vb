Namespace Enums
    ''' <summary>
    ''' Byte-typed, so values must stay within 255; Amended, Replaced and Rescinded already sit at
    ''' 200 to 220. No member is zero.
    ''' The names the legislative file editor compares the stored status with are aliases (as in
    ''' M2Common): PreApproved and QC are Reviewed (the routing is frozen from Approved on),
    ''' Committee and MeetingTargeted are Scheduled (the file is on its meeting), Routing is
    ''' Submitted (a file in routing); Hold and
    ''' InformationOnly match no stored status. The order after Rescinded is one under which
    ''' ToString gives the first names.
    ''' </summary>
    Public Enum ResolutionStatus As Byte
        Draft = 10
        Submitted = 20
        Rejected = 30
        Reviewed = 40
        Scheduled = 50
        Tabled = 70
        Final = 100
        Abandoned = 110
        FileCompleted = 115
        Withdrawn = 120
        Defeated = 130
        Adopted = 140
        Completed = 150
        Amended = 200
        Replaced = 210
        Rescinded = 220
        Hold = 2
        InformationOnly = 3
        Committee = Scheduled
        PreApproved = Reviewed
        Routing = Submitted ' M2Common's Routed_for_Approval
        MeetingTargeted = Scheduled
        QC = Reviewed
    End Enum
End Namespace

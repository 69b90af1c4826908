Namespace Enums
    ''' <summary>
    ''' Values step by ten inside the Byte range of 0 to 255, and Unknown is the zero default.
    ''' </summary>
    Public Enum MinutesItemType As Byte
        Unknown = 0
        Resolution = 10
        PublicHearing = 20
        MinutesAcceptance = 30
        Communication = 40
        Statement = 50
        Motion = 60
        Section = 70
        RollCall = 80
        Attachment = 90
        ConsentAgenda = 100
        SpeakerSignup = 110
        SpeakerSignupItem = 120
        AcceptMinutes = 30
        AdHoc = 1
        AdjournMeeting = 2
        Administrative = 3
        Agenda = 4
        Agenda_Legacy = 5
        AllPresent = 6
        Approval = 7
        Attendance = 8
        BlankMotion = 9
        BlankStatement = 11
        Business = 12
        Calendar = 13
        Consent = 100
        Convene = 14
        CustomSection = 15
        Departmental_Report = 16
        Discussion = 17
        Heading = 18
        Item = 19
        LegiFileType = 21
        LegislativeFile = 22
        MajorSection = 23
        Meeting = 24
        Minutes = 25
        MinutesTitlePage = 26
        NewBusiness = 27
        NoActionNeeded = 28
        NoItemsReported = 29
        OldBusiness = 31
        Ordinance = 32
        Ordinance_Draft = 33
        Other = 34
        PlaceHolder = 35
        Procedure = 36
        PublicComment = 37
        PublicSpeaker = 38
        Public_Hearing_ = 39
        ResolutionAdoption = 41
        ResolutionMotion = 42
        Resolution_ = 43
        Speaker = 44
        SpeakerAddendumRequest = 45
        SpeakerRequest = 46
        SpeakerSignupItemResponse = 47
        Speaker_Committee = 48
        Special_Order = 49
        SubSection = 51
        Topic = 52
        mi_Header = 53
        mi_Section = 54
        mi_SpkSgnItem = 55
        Continuation = 56
        Generic = 57
        Header = 58
        SpeakerSignup_Item = 120
        SpeakerSignup_Speaker = 110
        Normal = 59
    End Enum
End Namespace

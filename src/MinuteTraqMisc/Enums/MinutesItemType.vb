Namespace Enums
    ''' <summary>
    ''' Values step by ten inside the Byte range of 0 to 255, and Unknown is the zero default.
    ''' The further names that the agenda and minutes code reads are aliases of the stored type
    ''' that its callers show them to stand for (e.g. MajorSection, BlankStatement, BlankMotion
    ''' are what the Agenda Wizard's tools add: Section, Statement, Motion; Attendance is the
    ''' Roll Call item). The names below 60 that keep values of their own stand for no stored
    ''' type (the outline root, Topic or Meeting, and older kinds the progress and title code
    ''' lists); M2Common.MinutesItemType has the same names and values. Within each value the
    ''' names are ordered so that ToString gives the main name (Resolution rather than
    ''' Resolution_, Section rather than MajorSection); check again after adding a name.
    ''' </summary>
    Public Enum MinutesItemType As Byte
        Unknown = 0
        Business = 10
        LegiFileType = 10
        LegislativeFile = 10
        Resolution_ = 10
        Resolution = 10
        ResolutionAdoption = 10
        ResolutionMotion = 10
        Public_Hearing_ = 20
        PublicHearing = 20
        AcceptMinutes = 30
        Discussion = 30
        Minutes = 30
        Other = 30
        MinutesAcceptance = 30
        Communication = 40
        BlankStatement = 50
        Header = 50
        mi_Header = 50
        Statement = 50
        BlankMotion = 60
        Generic = 60
        Motion = 60
        Heading = 70
        MajorSection = 70
        mi_Section = 70
        Section = 70
        Normal = 70
        AllPresent = 80
        Attendance = 80
        Continuation = 80
        RollCall = 80
        Speaker_Committee = 80
        Attachment = 90
        ConsentAgenda = 100
        Consent = 100
        Agenda = 110
        mi_SpkSgnItem = 110
        Speaker = 110
        SpeakerRequest = 110
        SpeakerSignup_Speaker = 110
        SpeakerSignupItemResponse = 110
        SpeakerSignup = 110
        AdHoc = 120
        PublicComment = 120
        PublicSpeaker = 120
        SpeakerAddendumRequest = 120
        SpeakerSignupItem = 120
        SpeakerSignup_Item = 120
        AdjournMeeting = 2
        Administrative = 3
        Agenda_Legacy = 5
        Approval = 7
        Calendar = 13
        Convene = 14
        CustomSection = 15
        Departmental_Report = 16
        Item = 19
        MinutesTitlePage = 26
        NewBusiness = 27
        NoActionNeeded = 28
        NoItemsReported = 29
        OldBusiness = 31
        Ordinance = 32
        Ordinance_Draft = 33
        PlaceHolder = 35
        Procedure = 36
        Special_Order = 49
        SubSection = 51
        Topic = 52
        Meeting = 52
    End Enum
End Namespace

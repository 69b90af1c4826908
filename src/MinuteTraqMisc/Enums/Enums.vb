Imports System.ComponentModel

Namespace Enums

    ''' <summary>
    ''' Values are stored as numbers, so existing members must keep their values; Description holds
    ''' only display text.
    ''' </summary>
    Public Enum Contacts As Short
        <Description("Cell Phone")>
        Cell = 1
        <Description("Business Phone")>
        Business = 2
        <Description("Home Phone")>
        Home = 3
    End Enum

    Public Enum ApplicantType As Byte
        <Description("Existing Board Member")>
        ExistingBoardMember = 1
        <Description("Not a Board Member")>
        NotABoardMember = 2
    End Enum

    ''' <summary>
    ''' No member is 0, so a field of this type that was never set holds a value with no name here.
    ''' </summary>
    Public Enum FormalNumberResetPolicy
        CalendarYear = 10
        Month = 20
        Day = 30
        OperatingYear = 40
        Never = 50
        Annually = CalendarYear
        Daily = Day
        Monthly = Month
        Operational = OperatingYear
    End Enum

    ''' <summary>
    ''' A member of this enumeration should be created for each new External System
    ''' that is synchronized with us. If development occurs offline then it is recommened
    ''' that you use the value of -1 until it is resolved to a positive integer in which
    ''' it should then be placed in the enumeration properly.
    ''' </summary>
    ''' <remarks>
    ''' If you add anything to a field that is a unique member of this enumeration that is
    ''' -1, you must be able to substitute a -1 with the following value. If you have a member
    ''' whose value is -3, then you must make sure that changing the -1 wouldn't conflict
    ''' with the value of -3. This is extremely important to avoid collisions as the foundation
    ''' of external code will depend on this.
    ''' </remarks>
    Public Enum ImportSystem
        Unresolved = -1
        ''' <summary>
        ''' 0 is also the value an unset field starts with, so an unset field reads as None, not
        ''' Unresolved.
        ''' </summary>
        None = 0
        Accela = 1
    End Enum

    Public Enum ClientType
        MinuteTraq = 0
        MediaTraqG1 = 1
        MediaTraqG2 = 2
        iPadApp = 3
        Web = 4
        Other = 5
        [Default] = 6
    End Enum

#Region "Agency Enums"
    Public Enum AgencyEnvironment
        Test = 1
        Live = 2
        Demo = 3
        Inactive = 4
        CustomerTest = 5
    End Enum

    ''' <summary>
    ''' This will determing how backend is updated with a new release
    ''' </summary>
    Public Enum AgencyUpgradeType
        ''' <summary>
        ''' 0 is the default of an unset field, so an agency with no choice reads as None.
        ''' </summary>
        [None] = 0
        Auto = 1
        Request = 2
        Beta = 3
        NewYorkBeta = 4
        ReleaseBeta = 5
    End Enum

#End Region

#Region "User Enums"

    ''' <summary>
    ''' No member is 0, so an unset field of this type matches none of these permissions.
    ''' </summary>
    Public Enum ClerkInRoutingEditPermissions
        CanNotEdit = 10
        CanAlwaysEdit = 20
        CanEditIfNotLockedByOther = 30
        Always = CanAlwaysEdit
        IfNotLockedByOther = CanEditIfNotLockedByOther
        Never = CanNotEdit
    End Enum

    ''' <summary>
    ''' Maps to values in the ClerkPermission column of UserAccount table
    ''' </summary>
    <Flags()>
    Public Enum ClerkPermissions As Byte
        ''' <summary>
        ''' Flags: each named right is its own bit and rights combine with Or. For example, Agenda
        ''' Or Minutes gives 3.
        ''' </summary>
        <Description("None")> None = 0
        <Description("Agenda")> Agenda = 1
        <Description("Minutes")> Minutes = 2
        <Description("Letter Factory")> LetterFactory = 4
        <Description("BoardTraq")> BoardTraq = 8
        ''' <summary>
        ''' 255 sets all eight bits of the Byte, so Full passes HasFlag for every right, including
        ''' bits that have no name yet.
        ''' </summary>
        <Description("Full")> Full = 255
        ClerkAgenda = 1
        ClerkBoardsAndCommissions = 8
        ClerkLetterFactory = 4
        ClerkMinutes = 2
        CanCreateDepartmental = 16
        CanTakeAgenda = 32
        EditMinutes = 64
        Media_CreateViewer = 128
    End Enum


#End Region

#Region "LegiFile Module Enums"

    Public Enum MeetingRangeType
        All = 0
        Recent = 1
        Upcoming = 2
        [Past] = 3
        Specific = 4
        None = 8
    End Enum

    Public Enum EditorTypes As Byte
        <Description("Text")>
        Text = 1
        <Description("Datepicker")>
        Datepicker = 2
        <Description("Lookup")>
        Lookup = 3
        <Description("Multiselect")>
        Multiselect = 4
    End Enum

    Public Enum ListingType As Byte
        <Description("Application")>
        [Application] = 1
        <Description("Department")>
        Department = 2
        <Description("Appointment")>
        Appointment = 3
        <Description("BoardMember")>
        BoardMember = 4
        <Description("User")>
        User = 5
    End Enum

    Public Enum ApplicationTypes
        <Description("Board")>
        Board = 1
        <Description("Job")> Job = 2
    End Enum

    Public Enum ApplicationStatuses
        <Description("Active")>
        Active = 0
        <Description("Draft")>
        Draft = 1
        <Description("In Review")>
        InReview = 2
        <Description("Reviewed")>
        Reviewed = 3
        <Description("Scheduled")>
        Scheduled = 4
        <Description("Appointed")>
        Appointed = 5
        <Description("Declined")>
        Declined = 6
        <Description("Abandoned")>
        Abandoned = 7
    End Enum

    Public Enum AppointmentTypes As Short
        <Description("Election")>
        Election = 1
        <Description("Board")>
        Board = 2
        <Description("Official")>
        Official = 3
        <Description("External")>
        External = 4
    End Enum
    ''' <summary>
    ''' Enumeration of AppointmentStatuses for appointment
    ''' </summary>
    Public Enum AppointmentStatuses As Short
        <Description("Taken")>
        Taken = 1
        <Description("Vacant")>
        Vacant = 2
    End Enum

    Public Enum AppointmentKinds
        <Description("Normal")>
        Normal = 1
        <Description("Sit-In")>
        SitIn = 2
        <Description("Extended")>
        [Extended] = 3
    End Enum

    Public Enum ApplicationDates
        All = 0
        Created = 1
        [Approved] = 2
        Scheduled = 3
        Completed = 4
        Denied = 5
        Abandoned = 6
        LastEdited = 7
    End Enum
    Public Enum DepartmentFilterOptions
        MeetingGroups = 1
        AllDepartments = 2
    End Enum

    Public Enum DepartmentDates
        [All] = 0
        Created = 1
        LastEdited = 2
        NextMeeting = 3
        LastMeeting = 4
    End Enum
    Public Enum DepartmentTypes
        ''' <summary>
        ''' Declared out of numeric order; Enum.GetValues returns Department, Board, Committee,
        ''' Corporation.
        ''' </summary>
        <Description("Board")>
        Board = 1001
        <Description("Corporation")>
        Corporation = 1003
        <Description("Committee")>
        Committee = 1002
        <Description("Department")>
        Department = 1000
    End Enum

    ''' <summary>
    ''' Specifies which positions to return with a Department
    ''' </summary>
    Public Enum DepartmentPositionsDetail
        WithAnyActivePosition = 1
        AllDepartments = 2
    End Enum

    ''' <summary>
    ''' The same values as M2Common's AttachmentType (see there which names are aliases of a stored
    ''' type, and why in this order).
    ''' </summary>
    Public Enum AttachmentType As Byte
        Unknown = 14
        File = 10
        FileLink = 20
        Note = 30
        WebLink = 40
        Main = 9
        Transcript = 13
        Agenda = 1
        FileBased = File
        PDF = File
        UplinkFile = File
        Document = File
        FileCopy = File
        Photo = WebLink
        ExternalFile = WebLink
        Link = FileLink
        Editor = Note
        FileLinkSafeReadOnly = FileLink
    End Enum

    Public Enum AttachmentIncludeOption As Byte
        None = 10
        ReferenceOnly = 20
        Include = 30
        Always = Include
        AsAppended = Include
        CheckAllDocument = Include
        DeadLink = ReferenceOnly
        IncludeInAgenda = Include
        IncludeLink = ReferenceOnly
        LargeFile = Include
        Never = None
        [Private] = None
        Unmapped = None
        DoNotInclude = None
        Minutes_AppendixPDF = 12
    End Enum

    Public Enum AttachmentVisibility As Byte
        [Private] = 20
        Departmental = 40
        Confidential = 50
        Internal = 60
        [Public] = 80
        DepartmentOnly = Departmental
        InternalOnly = [Private]
    End Enum

    Public Enum DepartmentManagementActionType As Byte
        Delete = 1
        MakeActive = 2
        MakeInactive = 3
    End Enum

    Public Enum CustomFieldVisibility
        <Description("Internal")>
        Internal = 1
        <Description("Public")>
        [Public] = 2
    End Enum

#End Region

#Region "module encoder table"
    ''' <summary>
    ''' Stored as a Byte, so every value must stay within 0 to 255.
    ''' </summary>
    ''' <summary>
    ''' InstantVideo is Available (as in M2Common): the finished media that the encoder panel's
    ''' viewer list offers and opens on demand. Recorded is Available too (the finished, trimmed
    ''' recording the minutes' time stamps follow); LiveStrmOK is Live (the media platform's stream
    ''' started); Archiving and PublishMsg are Processing and Ready is Uploaded (the recordings on
    ''' their way, which the viewer list offers between those recording and the finished ones).
    ''' NoMedia stands for no stored status.
    ''' </summary>
    Public Enum MediaStatus As Byte
        ''' <summary>
        ''' Error and UploadError share 65, so a stored 65 cannot tell them apart, and turning it
        ''' into text yields only one of the two names.
        ''' </summary>
        [Error] = 65
        UploadError = 65
        ''' <summary>
        ''' Members are declared out of numeric order; the number is what gets stored, not the
        ''' position in this list.
        ''' </summary>
        [Starting] = 20
        Recording = 40
        Live24x7 = 45
        Processing = 50
        Uploading = 60
        Uploaded = 70
        Available = 100
        Archived = 200
        [Stopped] = 220
        ReadyForMeeting = 10
        Live = 35
        LiveChannel = 46
        OnDemandProcessingComplete = 90
        ' The aliases stand in this order so that ToString gives the names above.
        Ready = Uploaded
        NoMedia = 4
        Archiving = Processing
        Recorded = Available
        LiveStrmOK = Live
        PublishMsg = Processing
        InstantVideo = Available
    End Enum

    Public Enum MediaVaultStatus As Byte
        Unavailable = 20
        Downloading = 40
        Available = 100
    End Enum

    Public Enum MediaServerType As Byte
        WindowsMedia = 10
        HTTPProgressive = 20
        HTTPDownload = 30
        SmoothStreaming = 60
        MpegRsplus = 70
        BroadcastPC = 1
        M2 = 2
    End Enum

#End Region

#Region "Data File"

    Public Enum AgendaRouting
        <Description("Not Final")> NotFinal = 1
        <Description("Successful")> Successful = 2
        <Description("Unsuccessful")> Unsuccessful = 3
    End Enum

    ''' <summary>
    ''' Stored as a Byte, so values must stay within 0 to 255 and existing numbers must not change.
    ''' </summary>
    Public Enum DataFileType As Byte
        ''' <summary>
        ''' AgendaItem is 0, so a DataFileType field that was never set reads as AgendaItem, not
        ''' Unknown.
        ''' </summary>
        AgendaItem = 0
        Agenda = 1
        AgendaStaff = 2
        AgendaBoard = 3
        Attachment = 4
        BigFile = 5
        Communication = 6
        ContentFile = 7
        Document = 8
        DocRevision = 9
        LegalNotice = 10
        Media = 11
        ''' <summary>
        ''' 61 is declared beside Media but sorts by value, so Enum.GetValues lists it right after
        ''' ApplicationAttachment (60).
        ''' </summary>
        MediaFile = 61
        MediaEventDoc = 26
        Minutes = 12
        MinutesBoard = 28
        MinutesStaff = 29
        MinutesItem = 13
        PublicAgenda = 14
        PublicMinutes = 15
        ResolutionBody = 16
        ResolutionDiscussion = 17
        ResolutionComments = 18
        SystemFiles = 27
        Task = 19
        Template = 20
        TemplateSetItem = 21
        Snapshot = 30
        DocumentPrintout = 22
        Letter = 23
        ResolutionPrintout = 24
        TempImage = 25
        TempFileRecipientImportExport = 31
        TempTransactionFile = 32

        ' [3.9.18]
        AgendaMeta = 40
        AgendaMetaPublic = 41
        AgendaMetaBoard = 42
        AgendaMetaStaff = 43
        MinutesMeta = 44
        MinutesMetaPublic = 45
        MinutesMetaBoard = 46
        MinutesMetaStaff = 47

        AgendaHeader = 50
        AgendaPublicHeader = 51
        AgendaStaffHeader = 52
        AgendaBoardHeader = 53
        MinutesHeader = 54
        MinutesPublicHeader = 55
        MinutesStaffHeader = 56
        MinutesBoardHeader = 57

        ApplicationAttachment = 60

        SpeakerSignupItemAgendaComments = 70
        SpeakerSignupItemMinutesComments = 71

        'For comparison with our file type inputs we need the following
        Unknown = 255

        ''' <summary>
        ''' Undefined and Unknown share 255, the largest Byte, so either name can come back when 255
        ''' is turned into text.
        ''' </summary>
        Undefined = 255
        OtherDocument = 62
        AgendaAppendix = 33
        AgendaContent = 34
        AgendaCover = 35
        AgendaFull = 36
        AgendaHdr = 37
        AgendaHdrBoard = 38
        AgendaHdrPublic = 39
        AgendaHdrStaff = 48
        AgendaHeaderFooter = 49
        AgendaItemClerkCommentsFile = 58
        AgendaPrint = 59
        AgendaPrintBoard = 63
        AgendaPrintPublic = 64
        AgendaPrintStaff = 65
        ResolutionDoc = ResolutionBody ' as in M2Common; placed here so ToString gives ResolutionBody
        AgendaSummary = 66
        AgendaTOC = 67
        AgendaTableFinancial = 68
        AttachmentData = 69
        BoardAgendaHeaderFooter = 72
        BoardMinutesHeaderFooter = 73
        CommunicationContent = 74
        DotNetRTF = 75
        Encoder = 76
        FullMinutes = 77
        FullMinutesHeader = 78
        ItemLegiFile = 79
        LegislativeFilePrintout = 81
        MinutesAppendix = 83
        MinutesContent = 84
        MinutesCover = 85
        MinutesFull = 86
        MinutesHeaderFooter = 87
        MinutesItemClerkApproval = 88
        MinutesItemClerkCommentsFile = 89
        MinutesPrint = 90
        MinutesPrintPublic = 91
        MinutesProposedRevision = 92
        MinutesSessionContent = 93
        MinutesSummary = 94
        MinutesSupporting = 95
        MinutesTOC = 96
        None = 97
        PublicAgendaHeaderFooter = 98
        PublicMinutesHeader = 99
        PublicMinutesHeaderFooter = 100
        ResolutionPrint = 102
        SessionContent = 103
        SnapshotPrint = 104
        SpeakerSignupPacket = 105
        StaffAgendaHeaderFooter = 106
        StaffMinutesHeaderFooter = 107
        MiniPacket = Attachment ' as in M2Common; last, so ToString gives the names it gave
    End Enum
#End Region

#Region "M2Table"
    ''' <summary>
    ''' Aliases as in M2Common's M2Table (see there), ordered so ToString gives the tables' names.
    ''' </summary>
    Public Enum M2Table As Integer
        ''' <summary>
        ''' 0 is also the value of any M2Table field that was never set, so an unset field means the
        ''' empty table.
        ''' </summary>
        User = 16

        SECTION_SPEAKER = 68
        [Default] = 0         'Use as the Empty Table
        Agenda = 1
        Annotation = 2
        AnnotationGroup = 3
        Attachment = 4
        Communication = 5
        Department = 6
        MediaEncoder = 7
        Meeting = 8
        Minutes = 9
        PublicHearing = 10
        Resolution = 11
        ResolutionApproval = 12
        Seat = 13
        Task = 14
        TaskAssignment = 15
        UserAccount = 16
        UserAgent = 17
        UserConnection = 18
        UserDepartment = 19
        MediaEventType = 20
        MeetingType = 21
        MeetingLocation = 22
        UserComment = 23
        Agency = 24
        MediaEvent = 25
        Media = 26
        LegiFileType = 27
        Template = 28
        Snapshot = 29
        LegalNotice = 30
        Document = 31
        DocRevision = 32
        ContentFile = 33
        TemplateUsage = 34
        Transcript = 35
        TranscriptLine = 36
        SpeakerSignup = 37
        ResolutionCategory = 38
        VotePassBasis = 39
        EncodingSettings = 40
        MediaFile = 41
        Project = 42        'In TMT
        [Function] = 43     'In TMT
        LegiLookup = 44
        FunctionalCategory = 45
        AgendaItem = 46
        MinutesItem = 47
        SpeakerSignupItem = 48
        CategoryWorkItem = 49
        tblAgendaFormatI = 71
        M2_Contact = 63
        SpeakerSignupItemHeader = 69
        AgendaHeader = 53
        GPSpeakerItemDetails = 60
        App_Attachment = Attachment
        Agendas = AgendaItem
        MinutesOutline = 66
        ITEM_SPEAKER = 61
        App_Resolution = Resolution
        AgendaMinutes = 54
        OutlineRoot = 67
        tResolution = Resolution
        MinutesHeader = 64
        GPSpeakerDetails = 59
        tblAgendaItems = AgendaItem
        AgendaOutline = 55
        MinutesItems = 65
        LookupCustomField = 62
        AcceptMinutes = Minutes
    End Enum
#End Region

#Region "Calendar Application Evnets"

    Public Enum MeetingDocUserType
        [Any] = 0
        [Initiator] = 10
        [Preparer] = 20
        [Sponsor] = 30
    End Enum

    ''' <summary>
    ''' Relevant date range of a MeetingDoc
    ''' </summary>
    Public Enum MeetingDocDateRangeType
        All = 0
        Meeting = 10
        Prepared = 20
        Submitted = 30
        Adopted = 40
        LastMeeting = 50
        Updated = 60
        UserDate = 70
        Log = 80
        Approvals = 90
        AnyMeeting = 100
    End Enum

#End Region

#Region "MediaEncoderPreset"

    ''' <summary>
    ''' High is HiDef, the preset offered only with the HD streaming licence.
    ''' </summary>
    Public Enum MediaEncoderPreset
        ''' <summary>
        ''' 0 is the default, so an unset preset reads as Undefined.
        ''' </summary>
        <Description("Undefined")>
        [Undefined] = 0
        <Description("Standard")>
        Standard = 10
        High = 20 ' HiDef; placed here so that ToString gives HiDef
        <Description("High Definition")>
        HiDef = 20
        <Description("Audio Only")>
        AudioOnly = 30
        <Description("RTMP Live Stream")>
        RTMP = 40
        Compact = 1
    End Enum

#End Region
#Region "MediaEncoderStatus"

    ''' <summary>
    ''' The later names are those the encoder panel reads, each an alias of the status it means:
    ''' starting (StartingFinal, LiveStarting), recording (Live, ConnectedRecording), paused
    ''' (AutoPaused), pausing (PauseIntent, Transitioning), stopping (ContinuingLive, StoppedPending),
    ''' stopped and ready to start (ConnectedInactive, Ready), initializing (ConnectingToInternet),
    ''' error (ErrorWarning), disconnected (Offline, ClientDisconnected, NotConnected). Ordered so
    ''' that ToString gives the first names.
    ''' </summary>
    Public Enum MediaEncoderStatus
        Unknown = 0
        Initialize = 10
        Starting = 20
        Paused = 30
        Pausing = 35
        Recording = 40
        Stopping = 50
        Stopped = 60
        [Error] = 70
        Disconnected = 80
        [Live24x7] = 90
        Offline = Disconnected
        StartingFinal = Starting
        Live = Recording
        Active24x7 = 90
        ConnectedRecording = Recording
        AutoPaused = Paused
        ClientDisconnected = Disconnected
        ConnectedInactive = Stopped
        ConnectingToInternet = Initialize
        ContinuingLive = Stopping
        Disconnected_MustWaitForEncoderToRestart = 8
        ErrorWarning = [Error]
        LiveStarting = Starting
        NotConnected = Disconnected
        PauseIntent = Pausing
        Transitioning = Pausing
        StoppedPending = Stopping
        Ready = Stopped
        StreamingServerNotReady = 18
    End Enum
#End Region

    ''' <summary>
    ''' WebPortalMeetingListViewID has no explicit value, so it is 1 by position; inserting a member
    ''' above it changes its number.
    ''' Sent by name (the server's setting names): the settings form's HomePageView and
    ''' MeetingListView are WebPortalHomePageViewID and WebPortalMeetingListViewID; HomePageView is
    ''' declared first so that ToString gives the server's names.
    ''' </summary>
    Public Enum GPSettingName
        HomePageView = 0
        WebPortalHomePageViewID = 0
        WebPortalMeetingListViewID
        MeetingListView = WebPortalMeetingListViewID
    End Enum

    Public Enum MediaURLType
        Undefined = 0
        Live = 10
        DVR = 20
        OnDemand = 30
        Download = 50
        Transcode = 40
        Archived = 60
    End Enum

    ''' <summary>
    ''' Byte storage with no 0 member, so an unset status has no name here.
    ''' Pending (a notice the Minutes Maker makes with its publish date) is Ready.
    ''' </summary>
    Public Enum LegalNoticeStatus As Byte
        Draft = 10
        Ready = 20
        Published = 110
        Pending = Ready
    End Enum

    ''' <summary>
    ''' No member is 0, so an unset meeting status matches none of these.
    ''' </summary>
    Public Enum MeetingStatus
        Scheduled = 10
        Cancelled = 110
        Closed = 120
        Active = Scheduled
        Complete = Closed
        Minutes = Scheduled
        RecapMinutes = 4
        ' Minutes pending approval: a meeting still Scheduled (stored as such), which the minutes tools open first.
        PendingApproval = 10
    End Enum

#Region "Document"

    Public Enum FileTokenType
        [Undetermined] = 0
        Uploads = 10
        Disk = 20
        Memory = 30
        BigFile = 40

        ''' <summary>
        ''' Empty (100) is separate from Undetermined (0), which is the value an unset token type
        ''' starts with.
        ''' </summary>
        Empty = 100
        File = 1
        LastBigFileUpload = 2
    End Enum

#End Region

#Region "Template"
    Public Enum ContentFileTypes
        <Description("Logo")>
        Logo = 10
        <Description("User Portrait")>
        UserPortrait = 20
        <Description("User Signature")>
        UserSignature = 30
        <Description("Web Portal Resource")>
        WebPortalResource = 40
        <Description("Annotation Stamp")>
        AnnotationStamp = 50
        <Description("Application Avatar")>
        ApplicationAvatar = 60
    End Enum

    ''' <summary>
    ''' Sent is Pending (the status a folder is sent with); Complete and Completed are Signed. They
    ''' are declared before the first names so that ToString gives Pending and Signed.
    ''' </summary>
    Public Enum FolderStatus
        Draft = 0
        Sent = 1
        Complete = 2
        Completed = 2
        Pending = 1
        Signed = 2
        Void = 3
        Purged = 4
        Declined = 7
        Expired = 8
        InProgress = 9
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 3 by position; Success is the value of an unset result.
    ''' </summary>
    Public Enum MergeDocumentSaveResult
        Success
        DocumentWasBlank
        InternalFailure  'one or more of an item's documents was not saved
        NoChanges  'nothing to save: the merge fields were replaced in place
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 4 by position; NoAction is the value of an unset result, and reordering
    ''' members changes their numbers.
    ''' </summary>
    Public Enum MergeFieldReplaceResult
        NoAction
        Replaced  'Document was changed (old-old behavior, expects SaveChanges)
        ChangedDocumentStructure
        NotAMergeField
        Replaced_Yes_FirstInstance  'the first field of a text was replaced; the caller looks for the next one
    End Enum

    ''' <summary>
    ''' Values are explicit with gaps and pairs such as 120 and 121, so a new template needs an
    ''' unused number.
    ''' </summary>
    Public Enum DefaultTemplates
        ResolutionPrintoutSimple = 15
        ResolutionPrintoutDetailed = 16
        ResolutionPrintoutExecutive = 17
        ResolutionInsertLong = 20
        ResolutionInsertSimple = 21
        ResolutionInsertFullPage = 22
        ResolutionInsertExecutive = 23
        AgendaHeader = 30
        MinutesHeader = 40
        HeaderLetter = 50
        SignOffSheet = 55
        MinutesIndex = 60
        LegalNoticeHeading = 75
        CommunicationHeading = 90
        PublicHearingHeadingDetailed = 95
        PublicHearingHeadingSimple = 96
        SectionHeading = 100
        MinutesAcceptanceHeading = 105
        StatementHeading = 110
        MotionHeading = 115
        RollCallHeading = 120
        RollCallWithIntro = 121
        ConsentAgenda = 130
        CallToOrder = 500
    End Enum
#End Region
End Namespace

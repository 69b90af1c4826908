Imports System.ComponentModel

' M2Common's own enumerations. Where MinuteTraqMisc.Enums (021) has an enumeration of the same name,
' its members keep the same names and values here; the further members are the ones M2Common's code
' and the parts that name M2Common.X use. Older names of the same value are kept as aliases.
' Where several names share a value, ToString (and the JSON written by StringEnumConverter) gives
' the one the runtime's sorted name table finds first, which depends on the order of the names. The
' names of each such value are ordered here so that the name 021 uses (or, for M2Common-only
' enumerations, the main name) is the one given: for example DataFileType.DocRevision rather than
' DocXml, which table lookups by name and 021 rely on. Check this again after adding a member.
' The first name of a value stays declared first (the stand-in server names lookup rows after it).
' Where both can't hold, ToString gives an alias of the same value, which parses back to it: for
' MeetingStatus 10, Minutes (with Active, an alias of Scheduled: the names the meeting and minutes
' windows use for the open meeting).

''' <summary>
''' Stored as a Byte. The names ending in File (and a few older names) are aliases of the newer
''' names with the same value, so either form selects the same cached file.
''' </summary>
Public Enum DataFileType As Byte
    AgendaItem = 0
    AgendaItemFile = 0
    Agenda = 1
    AgendaFile = 1
    StaffAgenda = 2
    AgendaStaff = 2
    AgendaBoard = 3
    BoardAgenda = 3
    Attachment = 4
    AttachmentFile = 4
    BigFile = 5
    Communication = 6
    CommunicationFile = 6
    ContentFile = 7
    Document = 8
    DocumentFile = 8
    DocXml = 9
    DocRevision = 9
    DocRevisionFile = 9
    ImportFile = 9
    LegalNoticeFile = 10
    LegalNotice = 10
    Media = 11
    LinkFile = 11
    MediaFile = 61
    MediaEventDoc = 26
    MediaEventDocs = 26
    Minutes = 12
    MinutesFile = 12
    MinutesBoard = 28
    BoardMinutes = 28
    StaffMinutes = 29
    MinutesStaff = 29
    ttRTFFileData = 13
    MinutesItem = 13
    MinutesItemFile = 13
    AgendaPublic = 14
    PublicAgenda = 14
    PublicAgendaFile = 14
    PublicMinutesFile = 15
    MinutesPublic = 15
    PublicMinutes = 15
    ResolutionBody = 16
    ResolutionFile = 16
    ResolutionDiscussion = 17
    ResolutionDiscussionFile = 17
    ResolutionCommentFile = 18
    ResolutionComments = 18
    SystemFiles = 27
    Task = 19
    TaskFile = 19
    Template = 20
    TemplateFile = 20
    TemplateSetItem = 21
    TemplateItemFile = 21
    Snapshot = 30
    SnapshotFile = 30
    DocumentPrintout = 22
    DocumentPrintouts = 22
    UserLetter = 23
    Letter = 23
    ResolutionPrintouts = 24
    ResolutionPrintout = 24
    TempImage = 25
    TempFileRecipientImportExport = 31
    TempVersionFile = 31
    TempTransactionFile = 32

    AgendaMeta = 40
    AgendaFileMeta = 40
    AgendaMetaPublic = 41
    AgendaMetaBoard = 42
    BoardAgendaMeta = 42
    AgendaMetaStaff = 43
    StaffAgendaMeta = 43
    MinutesMeta = 44
    MinutesFileMeta = 44
    MinutesMetaPublic = 45
    ' the mini-packet's attachments, cached as Attachment (017 MiniPacketGet_FromIDList); declared here, where
    ' ToString keeps the agenda and minutes values' names telling them apart (IWithFile.GetFileFormat)
    MiniPacket = Attachment
    MinutesMetaBoard = 46
    BoardMinutesMeta = 46
    MinutesMetaStaff = 47
    StaffMinutesMeta = 47

    AgendaHeader = 50
    AgendaFileHeader = 50
    AgendaPublicHeader = 51
    StaffAgendaHeader = 52
    AgendaStaffHeader = 52
    BoardAgendaHeader = 53
    AgendaBoardHeader = 53
    MinutesFileHeader = 54
    MinutesHeader = 54
    MinutesPublicHeader = 55
    StaffMinutesHeader = 56
    MinutesStaffHeader = 56
    MinutesBoardHeader = 57
    BoardMinutesHeader = 57

    ApplicationAttachment = 60

    MinutesDraftPDF = 63
    MinutesFinalPDF = 64

    SpeakerSignupItemAgendaComments = 70
    SpeakerSignupItemMinutesComments = 71

    TallerioVideo = 80

    Unknown = 255
    Undefined = 255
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
    MinutesFull = 12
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
    ResolutionDoc = 16
    ResolutionPrint = 102
    SessionContent = 103
    SnapshotPrint = 104
    SpeakerSignupPacket = 105
    StaffAgendaHeaderFooter = 106
    StaffMinutesHeaderFooter = 107
End Enum

''' <summary>
''' Values step by ten; AcceptMinutes, Consent and SectionHeader are older names of
''' MinutesAcceptance, ConsentAgenda and Section. Integer-based, so -1 can stand for no type.
''' The further names up to 120 are as in MinuteTraqMisc.Enums.MinutesItemType: aliases of the
''' stored type their callers stand for, and the names below 60 with values of their own stand
''' for no stored type. Monthly to MotionNoAction (130-170) are M2Common's own kinds, which no
''' tool makes.
''' </summary>
Public Enum MinutesItemType
    Unknown = 0
    Business = 10
    LegiFileType = 10
    LegislativeFile = 10
    Resolution_ = 10
    Resolution = 10
    ResolutionAdoption = 10
    ResolutionMotion = 10
    PublicHearing = 20
    Public_Hearing_ = 20
    AcceptMinutes = 30
    Discussion = 30
    Minutes = 30
    MinutesAcceptance = 30
    Other = 30
    Communication = 40
    BlankStatement = 50
    Header = 50
    Statement = 50
    mi_Header = 50
    Motion = 60
    BlankMotion = 60
    Generic = 60
    Heading = 70
    Section = 70
    MajorSection = 70
    mi_Section = 70
    Normal = 70
    SectionHeader = 70
    AllPresent = 80
    RollCall = 80
    Attendance = 80
    Continuation = 80
    Speaker_Committee = 80
    Attachment = 90
    Consent = 100
    ConsentAgenda = 100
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
    SpeakerSignupItem = 120
    SpeakerAddendumRequest = 120
    SpeakerSignup_Item = 120
    Monthly = 130
    OtherReports = 140
    SectionRange = 150
    Uncodified = 160
    MotionNoAction = 170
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
    Meeting = 52
    Topic = 52
End Enum

''' <summary>
''' How an item is numbered in the outline, kept in the MinutesItemTypeID of rows that are not
''' documents: Numbered items take the next number, Appendix items are listed apart.
''' </summary>
Public Enum MinutesItemTypeEnum As Byte
    Numbered = 200
    Appendix = 210
End Enum

''' <summary>
''' The tables of the model, with the values of MinuteTraqMisc.Enums.M2Table; ResolutionNew is
''' Resolution (a legislative file). The names the agenda, minutes and speaker code compare a child's
''' or form's table with are aliases of the tables the outline wrappers set: App_Attachment is
''' Attachment; App_Resolution and tResolution are Resolution; AcceptMinutes is Minutes; User is
''' UserAccount; Agendas and tblAgendaItems are AgendaItem. The outline node kinds keep their own.
''' </summary>
Public Enum M2Table As Integer
    tblAgendaItems = 46
    SECTION_SPEAKER = 68
    [Default] = 0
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
    ResolutionNew = 11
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
    Project = 42
    [Function] = 43
    LegiLookup = 44
    FunctionalCategory = 45
    AgendaItem = 46
    MinutesItem = 47
    SpeakerSignupItem = 48
    CategoryWorkItem = 49
    AgendaCheckoutOptions = 50
    MinutesCheckoutOptions = 51
    App_Attachment = Attachment
    tResolution = Resolution
    User = UserAccount
    tblAgendaFormatI = 71
    LookupCustomField = 62
    MinutesItems = 65
    AgendaHeader = 53
    ITEM_SPEAKER = 61
    GPSpeakerDetails = 59
    OutlineRoot = 67
    AcceptMinutes = Minutes
    AgendaOutline = 55
    AgendaMinutes = 54
    GPSpeakerItemDetails = 60
    MinutesOutline = 66
    MinutesHeader = 64
    SpeakerSignupItemHeader = 69
    App_Resolution = Resolution
    Agendas = AgendaItem
    M2_Contact = 63
End Enum

''' <summary>
''' Ordered along a legislative file's life, so callers compare with &lt; and &gt;=. The routing
''' names are the older names of the same steps (AuthorSubmittedRev1 is Submitted,
''' Approval_Rejected is Rejected, Approved is Reviewed, Active is Scheduled, Published is Final,
''' TabledAtMeeting is Tabled, Routed_for_Approval and Routing are
''' Submitted: a file in routing, rejected back to a step too, is Submitted). The legislative file editor's
''' names are aliases too: PreApproved and QC are Reviewed (the routing is frozen from Approved on),
''' Committee and MeetingTargeted are Scheduled (the file is on its meeting); Hold and
''' InformationOnly match no stored status. The first names come first (the server's status
''' names); the order after them is one under which ToString gives the first names.
''' </summary>
Public Enum ResolutionStatus As Byte
    Draft = 10
    Submitted = 20
    Rejected = 30
    ApprovalFailed = 35
    Reviewed = 40
    PhysicallySubmittedAtClerksOffice = 45
    Scheduled = 50
    ActiveVoid = 60
    Tabled = 70
    Final = 100
    Abandoned = 110
    FileCompleted = 115
    Withdrawn = 120
    Defeated = 130
    Adopted = 140
    VoidResolutionAfterAdoption = 145
    Completed = 150
    UserCompleted = 160
    Amended = 200
    Replaced = 210
    Rescinded = 220
    Approval_Rejected = Rejected
    QC = Reviewed
    AuthorSubmittedRev1 = Submitted
    Routed_for_Approval = Submitted
    Routing = Submitted
    PreApproved = Reviewed
    Committee = Scheduled
    InformationOnly = 3
    Hold = 2
    MeetingTargeted = Scheduled
    Approved = Reviewed
    Active = Scheduled
    Published = Final
    TabledAtMeeting = Tabled
End Enum

''' <summary>
''' Pending is the only open state; Final (100) separates it from the closed ones, so "less than
''' Final" selects work items still waiting. Signed and SignatureSkipped are the outcomes of a
''' signature work item and are sent by name. Integer-based, so a filter can use -1 for "any".
''' The work item tools' names are aliases: NotStarted, Waiting and WaitingForApproval are Pending,
''' Approved and Passed are Completed, Underway (Skip) is Skipped; placed so that ToString gives
''' the first names. AddedByReceiptOrMeeting, Removed, ResponseNeeded and None have no stored status.
''' </summary>
Public Enum ResolutionApprovalStatus
    Pending = 10
    Final = 100
    Rejected = 110
    Completed = 120
    Skipped = 130
    NotStarted = Pending
    Signed = 140
    Passed = Completed
    AddedByReceiptOrMeeting = 1
    Removed = 6
    Approved = Completed
    SignatureSkipped = 150
    ResponseNeeded = 7
    Waiting = Pending
    None = 3
    Underway = Skipped
    WaitingForApproval = Pending
End Enum

''' <summary>
''' The UserTypeID of a user account. Clerk and Digital_Board_Member are normal (internal) users
''' and Admin is a system account: a clerk is a normal user with clerk permissions. Sponsor and
''' Boards (the accounts the legislative file's sponsors are chosen from) are normal users too, and
''' Viewer (the anonymous connection of the boardroom viewer) is a web user. The order keeps
''' NormalUser, PublicUser and Admin what ToString gives.
''' </summary>
Public Enum UserType As Byte
    <Description("Unknown")> Unknown = 0
    <Description("Clerk")> Clerk = 10
    <Description("Digital Board Member")> Digital_Board_Member = 10
    <Description("eCitizen")> WebUser = 20
    <Description("System")> SystemUser = 30
    <Description("Encoder")> ServiceUser = 40
    Sponsor = Clerk
    User = 10
    Viewer = WebUser
    PublicUser = 20
    <Description("Administrator")> Admin = 30
    Normal = 10
    <Description("Normal")> NormalUser = 10
    Boards = Clerk
End Enum

''' <summary>
''' Work item kinds of the approval workflow. MeetingGroup items route a file to a meeting group,
''' PackageApproval items approve a whole meeting packet.
''' Attachment (an attachment's signing step) is eSignature; MeetingApproval, ITM_VOTE and
''' ReferralToCommittee (meeting steps) are Meeting; ReviewDocument (the review of an attached
''' document, 011's AttachmentReview) is Attach. OrdinanceApproval, ReviewComment and ITM_SUBST
''' match no stored type. The order after OutboundMail is one under which ToString gives the
''' first names.
''' </summary>
Public Enum WorkItemType As Byte
    Review = 10
    Meeting = 20
    Attach = 30
    Sign = 40
    DocSign = 45
    AttachSign = 50
    eSignature = 60
    MeetingGroup = 70
    PackageApproval = 80
    ResolutionApproval = 90
    CalculateTime = 100
    Other = 200
    OutboundMail = 100
    MeetingApproval = Meeting
    ReferralToCommittee = Meeting
    ITM_VOTE = Meeting
    ReviewDocument = Attach
    Attachment = eSignature
    OrdinanceApproval = 3
    ReviewComment = 5
    ITM_SUBST = 7
End Enum

''' <summary>
''' The special destinations of a workflow step; Normal (0) is an ordinary work item.
''' </summary>
Public Enum WorkItemSpecialType
    Normal = 0
    All = 1
    Submitter = 2
    Finished = 3
End Enum

''' <summary>
''' Flags of the ClerkPermission column of UserAccount. All is Full, every bit; MinutesMaker is
''' Minutes.
''' </summary>
<Flags()>
Public Enum ClerkPermissions As Byte
    <Description("None")> None = 0
    <Description("Agenda")> Agenda = 1
    MinutesMaker = 2
    <Description("Minutes")> Minutes = 2
    <Description("Letter Factory")> LetterFactory = 4
    <Description("BoardTraq")> BoardTraq = 8
    All = 255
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

''' <summary>
''' The clerk flags of ClerkPermissionsModel, the same bits as ClerkPermissions.
''' </summary>
<Flags()>
Public Enum ClerkPermission As Byte
    None = 0
    AgendaClerk = 1
    MinutesClerk = 2
    LetterFactoryClerk = 4
End Enum

Public Enum ClerkInRoutingEditPermissions
    CanNotEdit = 10
    CanAlwaysEdit = 20
    CanEditIfNotLockedByOther = 30
    Always = CanAlwaysEdit
    IfNotLockedByOther = CanEditIfNotLockedByOther
    Never = CanNotEdit
End Enum

Public Enum OutlineFormat
    None = 0
    Automatic = 10
    [Default] = Automatic ' an unset format, as in OutlineFormatInfo
    RomanNumeralUpper = 20
    RomanNumeralLower = 25
    LetterUpper = 40
    LetterLower = 45
    Number = 60
    NotSpecified = 2
End Enum

''' <summary>
''' Stored as a Byte. Complete is Available and Recording24x7 is Live24x7; Paused and Live are
''' the states of a recording that is held or being broadcast. InstantVideo is Available too: the
''' finished media that the encoder panel's viewer list offers and opens on demand. As in
''' MinuteTraqMisc: Recorded is Available, LiveStrmOK Live, Archiving and PublishMsg Processing,
''' Ready Uploaded; NoMedia stands for no stored status.
''' </summary>
Public Enum MediaStatus As Byte
    Live = 35
    Recording = 40
    Recording24x7 = 45
    Live24x7 = 45
    Processing = 50
    Uploading = 60
    Archiving = Processing
    InstantVideo = 100 ' Available; this and the order of Recorded, Starting and Paused keep ToString's names (Complete for 100)
    Recorded = 100
    Starting = 20
    Paused = 30
    UploadError = 65
    [Error] = 65
    Uploaded = 70
    Available = 100
    Complete = 100
    Archived = 200
    [Stopped] = 220
    LiveStrmOK = Live
    NoMedia = 4
    PublishMsg = Processing
    Ready = Uploaded
End Enum

''' <summary>
''' A meeting range is either one of these or a year (see Model.Abstraction.MeetingRange), so
''' values stay below 1. DateRange is Specific: a range given by its dates.
''' </summary>
Public Enum MeetingRangeType
    All = 0
    Recent = 1
    Upcoming = 2
    [Past] = 3
    Specific = 4
    DateRange = 4
    HistoryDefault = 5
    Scheduled = 6
    CurrentMonth = 7
    None = 8
End Enum

Public Enum TranscriptLineType As Byte
    Text = 10
    URL = 20
    Time = 30
    Pause = 40
    Unrecognized = 100
    PausedForAccommodation = Pause
End Enum

Public Enum VoterRole
    Mover = 10
    Seconder = 20
    Voter = 30
    Clerk = 1
    Maker = Mover
    President = 3
    Secretary = 4
End Enum

Public Enum MeetingStatus
    Scheduled = 10
    NeedsResolution = 20
    Cancelled = 110
    Closed = 120
    Active = Scheduled
    Complete = Closed
    Minutes = Scheduled
    RecapMinutes = 4
    ' Minutes pending approval: a meeting still Scheduled (stored as such), which the minutes tools open first.
    PendingApproval = 10
End Enum

''' <summary>
''' The RecordTypeID of a History row. AgendaGen and AgendaRecord (an agenda's history) are Agenda,
''' MinutesGen is Minutes; CDROM matches no stored type.
''' </summary>
Public Enum RecordType As Byte
    LegislativeFile = 10
    PublicHearing = 20
    Agenda = 30
    Minutes = 40
    LegalNotice = 50
    Document = 60
    Attachment = 70
    Task = 80
    Media = 90
    ContentFile = 100
    Communication = 110
    Template = 120
    TemplateSet = 125
    Transcript = 130
    MediaEncoder = 140
    <Description("Application")> Application = 150
    <Description("User info")> UserAccount = 160
    ApplicationWorkflowStep = 170
    <Description("Department")> Department = 180
    Position = 181
    CustomField = 182
    <Description("Appointment")> Appointment = 190
    <Description("Member info")> BoardMember = 200
    <Description("Settings")> Settings = 210
    Email = 211
    MediaEvent = 220
    GPEvent = 230
    GPClip = 231
    AgendaGen = Agenda
    AgendaRecord = Agenda
    CDROM = 3
    MinutesGen = Minutes
End Enum

Public Enum ClientType
    MinuteTraq = 0
    MediaTraqG1 = 1
    MediaTraqG2 = 2
    iPadApp = 3
    Web = 4
    Other = 5
    [Default] = 6
    MediaTraqG3 = 7
End Enum

''' <summary>
''' Both is Full plus Public. _BothPublic is Both; it names the case where the public version is
''' uploaded alongside the full one.
''' </summary>
Public Enum WebUploadVersions As Byte
    Both = 30
    _BothPublic = 30
    Full = 10
    [Public] = 20
End Enum

''' <summary>
''' Pending (a notice the Minutes Maker makes with its publish date) is Ready.
''' </summary>
Public Enum LegalNoticeStatus As Byte
    Draft = 10
    Ready = 20
    Published = 110
    Pending = Ready
End Enum

''' <summary>
''' Which version of an agenda or minutes a template set item (header, packet, page numbering)
''' belongs to. The names of the form FullAgenda, PublicAgenda... are older names of AgendaFull,
''' AgendaPublic...; Agenda and Minutes are the full versions. The packets of a version (AgendaPackets...) are
''' that version, which 011 generates (GeneratingAgenda, GetPageNumColName); Auto is the board's version (it
''' keeps the confidential files, as the board's does) and GA (general audience) the public one.
''' The letters' Word generation reads a letter's items as Law (legal notice letters) and Committee, 011
''' as Ordinance and Letter; the agenda's supplemental report is generated as Report, the minutes' as Minutes.
''' </summary>
Public Enum TemplateSetDocType
    FullAgenda = 10
    AgendaFull = 10
    Agenda = 10
    PublicAgenda = 11
    AgendaPublic = 11
    BoardAgenda = 12
    AgendaBoard = 12
    AgendaStaff = 13
    StaffAgenda = 13
    AgendaAuto = 12
    AgendaCC = 15
    AgendaGA = 11
    FullAgendaPortrait = 17
    PublicAgendaPortrait = 18
    BoardsAgenda = 19
    Minutes = 20
    FullMinutes = 20
    MinutesFull = 20
    MinutesPublic = 21
    PublicMinutes = 21
    MinutesBoard = 22
    BoardMinutes = 22
    MinutesStaff = 23
    StaffMinutes = 23
    MinutesAuto = 22
    MinutesCC = 25
    MinutesGA = 21
    Full = 30
    [Public] = 31
    Board = 32
    Staff = 33
    Appendix = 34
    PublicAppendix = 35
    StaffAppendix = 36
    AgendaPackets = 10
    AgendaPacketFull = 10
    PublicAgendaPackets = 11
    AgendaPacketPublic = 11
    AgendaPacketBoardMember = 12
    BoardAgendaPackets = 12
    StaffAgendaPackets = 13
    AgendaPacketStaff = 13
    MinutesPackets = 20
    MinutesPacketFull = 20
    PublicMinutesPackets = 21
    MinutesPacketPublic = 21
    MinutesPacketBoardMember = 22
    BoardMinutesPackets = 22
    MinutesPacketStaff = 23
    StaffMinutesPackets = 23
    PublicMeetingPacket = 48
    BoardMeetingPacket = 49
    StaffMeetingPacket = 50
    CurrentPublicMeeting = 51
    CurrentBoardMeeting = 52
    CurrentStaffMeeting = 53
    CurrentBoardMinutes = 54
    AgendaItemBoardReport = 60
    AgendaItemStaffReport = 61
    MinutesItemBoardReport = 62
    MinutesItemStaffReport = 63
    CommunicationPacket = 64
    RollCallList = 65
    Letter = 70
    SignoffLetter = 71
    ActionLetter = 71
    TranslationDeliveryLetter = 73
    MemoCommunication = 74
    LettersLegalNotices = 75
    LettersLegiFiles = 76
    Law = 71
    Ordinance = 71
    Resolution = 79
    Committee = 70
    Report = 10
    CityCouncilMonthlyReport = 82
    YoungBlood = 83
    FormerActions = 84
    FormerActionsMinutes = 85
    FutureActions = 86
    FutureActionsMinutes = 87
    OldBusiness = 88
    OldBusinessMinutes = 89
    WebSession = 90
    AdminFees = 91
End Enum

''' <summary>
''' The TemplateTypeID of a template: the document it generates (Minutes, Resolution, Letter...)
''' or the outline item it is inserted for (Insert...). NoType (0) is a template of no type.
''' The header and insert types are the template set item types 011 asks for (agenda header 30,
''' minutes header 40, letter header 50...), numbered as 017's DefaultTemplates, whose supplied
''' template DefaultTemplateFromType takes for a type; the Word generation's names for the same
''' items (Minutes, Letter, Section, Motion, Legal...) are their aliases. A legislative file
''' template is 10 (020 OpenTemplate), an enhanced template 135 (WordUtil, DBUtil). The aliases
''' stand in the order that makes Mono's ToString give the Header/Insert name (OutlineItem.Kind
''' reads it) and Resolution.
''' </summary>
Public Enum TemplateType
    NoType = 0
    none = 0
    Minutes = 40
    HeaderMinutes = 40
    MinutesArchiveIndex = 12
    HeaderArchiveIndex = 13
    MinutesComments = 14
    MinutesVoteComments = 15
    AgendaRCMinutes = 17
    SingleRollCallMinuteEntry = 18
    HeaderAgenda = 30
    CallToOrder = 21
    Cover = 23
    SupplementalReports = 24
    Resolution_Body = 10
    LegiFile = 10
    ResolutionPrintout = 10
    Resolution = 10
    Resolution_Comments = 31
    Resolution_Discussion = 32
    LegiFileDiscussion = 32
    HeaderLegislativeFile = 35
    NewLegislativeFile = 36
    NewLegislativeBody = 37
    NewLegislativeComments = 38
    NewLegislativeDiscussion = 39
    HeaderLetter = 50
    Letter = 50
    Form_SignOff = 55
    InsertSignOffSheet = 55
    ResolutionInsert = 59
    InsertLegislativeFile = 59
    InsertPublicHearing = 51
    InsertMinutesAcceptance = 105
    MinutesAcceptance = 105
    Communication = 90
    InsertRollCall = 120
    InsertConsentAgenda = 130
    ConsentAgenda = 130
    InsertLegalNotice = 75
    Legal = 75
    PublicHearing = 51
    PublicHearingHeading = 51
    InsertCommunication = 90
    InsertStatement = 110
    Statement = 110
    NewMinutesStatement = 64
    InsertMotion = 115
    Motion = 115
    NewMinutesMotion = 85
    InsertSection = 100
    Section = 100
    RollCall = 120
    Attachment = 70
    General = 71
    ItemText = 72
    Extended = 73
    EnhancedTemplate = 135
    HTMLTemplate = 81
    HTMLTemplateMotion = 82
    ApplicationPrintout = 92
    AppointmentPrintout = 91
End Enum

''' <summary>
''' What an outline item's template is used for.
''' </summary>
Public Enum TemplateKind
    [Default] = 0
    NewTemplate = 10
    GeneratingTemplate = 20
    LanguageGuideTemplate = 30
    ContentSegment = 40
    ItemTemplate = 50
    UserReport = 60
End Enum

''' <summary>
''' How the names of several people (sponsors, voters) are shortened in a sentence. Auto shortens
''' by count; the longer names are older names of the same options.
''' </summary>
Public Enum NameCondenseOption
    [Default] = 0
    Auto = 0
    NeverCondense = 10
    None = 10
    Never = 10
    AlwaysCondense = 20
    Always = 20
    CondenseUnanimous = 25
    FullNameAndTitle = 30
    FullNameTitle = 30
    LastNameAndTitle = 40
    TitleLastName = 40
    TitleLast = 40
    Last = 50
    LastName = 50
    FirstMiddleLastName = 60
    FullName = 60
    List = 70
    Tally = 80
End Enum

''' <summary>
''' How a unanimous vote is written in the minutes.
''' </summary>
Public Enum UnanimousVoteOption As Byte
    No = 0
    AllPresent = 10
    Yes = 10
    AllMembers = 20
    NoneOpposed = 30
    AyeNaysOnly = 40
    Unanimous = 50
    ShowUnanimous = 50
End Enum

''' <summary>
''' Severity of a reported error, matched to the message box icons.
''' </summary>
Public Enum MTErrorLevel
    Normal = 0
    Debug = 1
    Informational = 10
    Information = 10
    Exclamation = 20
    Warning = 20
    Warn = 20
    Err = 30
    [Error] = 30
    ErrorQuiet = 35
    Critical = 40
    CriticalError = 40
End Enum

Public Enum MinutesStatus As Byte
    Draft = 10
    AuthorSubmittedRev1 = 20
    AuthorApproved = 30
    PhysicallySubmittedAtClerksOffice = 40
    Finalized = 100
End Enum

''' <summary>
''' Visibility of an attachment, as in the AttachmentVisibility table.
''' </summary>
Public Enum AttachmentVisibilityX As Byte
    [Private] = 20
    Departmental = 40
    Confidential = 50
    Internal = 60
    [Public] = 80
End Enum

''' <summary>
''' Kind of an attachment, as in the AttachmentType table.
''' </summary>
Public Enum AttachmentTypeX As Byte
    File = 10
    FileLink = 20
    Note = 30
    WebLink = 40
End Enum

''' <summary>
''' Whether a lookup may return Nothing (Normal) or returns an empty object instead (NeverNull).
''' </summary>
Public Enum NullOption
    Normal = 0
    NeverNull = 1
End Enum

''' <summary>
''' Which previous minutes a new agenda's minutes acceptance item is filled with.
''' </summary>
Public Enum MinutesAutoFillOption As Byte
    Never = 0
    Finalized = 10
    Any = 20
End Enum

''' <summary>
''' What the minutes acceptance item carries into the packets: nothing, the minutes or the
''' supporting document.
''' </summary>
Public Enum MinutesAcceptanceInclude As Byte
    Exclude = 0
    None = 0
    Never = 0
    Minutes = 10
    Full = 10
    FullMinutes = 10
    Draft = 20
    Supporting = 30
End Enum

''' <summary>
''' How two legislative files are linked, as in the ResLinkType table.
''' </summary>
Public Enum ResLinkType As Byte
    Link = 10
    Reference = 20
    Origin = 30
    Amend = 40
    Replace = 50
    Rescind = 60
End Enum

Public Enum TranscodeMode As Byte
    Off = 0
    [On] = 10
End Enum

Public Enum PasswordStrength
    None = 0
    Low = 10
    Medium = 20
    High = 30
End Enum

Public Enum RecordUpdateAction
    Created = 1
    Updated = 2
End Enum

''' <summary>
''' Pages of the web portal that MasterData.GetWebURL links to.
''' </summary>
Public Enum WebPages
    Home = 0
    MeetingDetail = 10
    PublicMeetingDetails = 11
    Transcript = 20
    AgencyReports = 30
    PreLiveDatePurge = 40
    History = 50
End Enum

''' <summary>
''' The feeds of the portal's RSS service; the name is sent in the Feed= query.
''' </summary>
Public Enum RSSFeeds
    Meetings = 10
    Agendas = 20
    Minutes = 30
    Media = 40
End Enum

Public Enum WebPortalVisibility
    Hidden = 0
    Internal = 10
    InternalOnly = 10
    [Public] = 20
End Enum

Public Enum WebPortalDiscussionVisibility
    Off = 0
    Internal = 10
    [Public] = 20
End Enum

Public Enum WebPortalMeetingGroupPortraitType
    None = 0
    MeetingOrganizer = 10
End Enum

Public Enum WebPortalPublicCommentsNotificationType
    None = 0
    Clerks = 10
End Enum

Public Enum WebPortalLegiFileMinutesItemCommentsVisibility
    None = 0
    Any = 10
End Enum

Public Enum WebPortalBoardMemberDetailPage
    Disabled = 0
    Enabled = 1
End Enum

''' <summary>
''' What a vote result sends the item on to, as in the VoteResultRouting table.
''' </summary>
Public Enum VoteResultRouting As Byte
    NoReconsideration = 10
    PassToMeeting = 20
    PassToWorkItem = 30
    MeetingNumber = 1
    NoRerouting = 2
End Enum

''' <summary>
''' A member's vote, with the values of MinuteTraqMisc.Enums.Vote; Aye and Nay are Yes and No.
''' </summary>
Public Enum dpc_Vote As Byte
    NoVote = 0
    Aye = 10
    Yes = 10
    No = 20
    Nay = 20
    Abstain = 30
    Absent = 40
    Away = 50
    Excused = 60
    Recused = 70
    OutOfOrder = 80
    Guest = 90
End Enum

''' <summary>
''' What the payload of an outline item on the portal refers to.
''' </summary>
Public Enum GPPayloadType
    None = 0
    DocumentReference = 10
End Enum

''' <summary>
''' When a legislative file type's formal numbers start again.
''' </summary>
Public Enum FormalNumberResetPolicyX
    Yearly = 10
    Monthly = 20
    Daily = 30
    OperatingYear = 40
    None = 50
End Enum

''' <summary>
''' The change state of a LiteRow.
''' </summary>
Public Enum RowState
    Unchanged = 0
    Added = 1
    Changed = 2
End Enum

Namespace Enums
    ''' <summary>
    ''' The kinds of entity that hold data files.
    ''' </summary>
    Public Enum EntityTypes
        Meeting = 1
        Agenda = 2
        Minutes = 3
    End Enum
End Namespace

Namespace MediaTraq
    ''' <summary>
    ''' The status an encoder reports, with the values of MinuteTraqMisc.Enums.MediaEncoderStatus.
    ''' </summary>
    Public Enum MediaEncoderStatusOld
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
        Live24x7 = 90
    End Enum
End Namespace

''' <summary>
''' The OutlineFormatID of an agenda, minutes or item: Normal (0) keeps the default numbering, any
''' other value is the OutlineFormat with the same number.
''' </summary>
Public Enum OutlineFormatEnum
    Normal = 0
    Automatic = 10
    RomanNumeralUpper = 20
    RomanNumeralLower = 25
    LetterUpper = 40
    LetterLower = 45
    Number = 60
End Enum

''' <summary>
''' Status of a public hearing, as in the PublicHearingStatus table.
''' </summary>
Public Enum PublicHearingStatus As Byte
    NewHearing = 10
    Noticed = 20
End Enum

''' <summary>
''' Kind of a project, as in the ProjectType table.
''' </summary>
Public Enum ProjectType As Byte
    Project = 10
End Enum

''' <summary>
''' Priority of a task, as in the TaskPriority table.
''' </summary>
Public Enum TaskPriority As Byte
    Normal = 20
End Enum

''' <summary>
''' Status of a task, as in the TaskStatus table.
''' </summary>
Public Enum TaskStatus As Byte
    NotStarted = 10
    Completed = 100
End Enum

''' <summary>
''' TaskStatusID values that the task lists filter on; a task that is not started yet
''' (TaskStatus.NotStarted) is pending.
''' </summary>
Public Enum TaskStatusID As Byte
    Pending = 10
End Enum

''' <summary>
''' Rows of the VotePassBasis table; NA is the basis of an item without a vote.
''' </summary>
Public Enum VotePassBasisType As Byte
    NA = 10
End Enum

''' <summary>
''' The AttachmentVisibilityID values (see AttachmentVisibilityX).
''' </summary>
Public Enum AttachmentVisibilityType As Byte
    [Private] = 20
    Departmental = 40
    Confidential = 50
    Internal = 60
    [Public] = 80
End Enum

''' <summary>
''' The VoteResultRoutingID values (see VoteResultRouting); Continuation carries the item on to a
''' later meeting.
''' </summary>
Public Enum VoteResultRoutingType As Byte
    NoReconsideration = 10
    PassToMeeting = 20
    PassToWorkItem = 30
    Continuation = 40
End Enum

''' <summary>
''' The WorkItemTypeID of the work item that carries a continued item to its next meeting.
''' </summary>
Public Enum WorkItemTypeType As Byte
    Continuation = 100
End Enum

''' <summary>
''' Meeting group names that stand for an ID without a department lookup.
''' </summary>
Public Enum MeetingGroupSpecial
    None = 0
End Enum

''' <summary>
''' The predefined templates M2Common names, with the values of MinuteTraqMisc.Enums.DefaultTemplates.
''' </summary>
Public Enum DefaultTemplates
    MinutesIndex = 60
End Enum

''' <summary>
''' What a generator run produces: a preview, a printout or the document inserted into an agenda
''' or minutes.
''' </summary>
Public Enum GenerateMode
    Normal = 0
    Printout = 10
    Print = 11
    PrintPreview = 12
    PreviewPDF = 13
    Resolution = 20
    ResolutionRaw = 21
    Agenda = 30
    Minutes = 40
End Enum

''' <summary>
''' Which template a legislative file printout uses.
''' </summary>
Public Enum ResolutionTemplateSetting
    None = 0
    [Default] = 10
    UseResolutionLayout = 20
    PrintoutTemplate = 30
    Appendix = 40
    AppendixTemplate = 50
End Enum

''' <summary>
''' The WorkItemTypeID of a workflow step; MeetingReview is a meeting step (WorkItemType.Meeting).
''' </summary>
Public Enum WorkflowWorkItemType As Byte
    MeetingReview = 20
End Enum

Namespace Enums
''' <summary>
''' GetDataFiles passes a value of this type to the data folder lookup.
''' </summary>
Public Enum DataFileType
    Null
    MarkdownFile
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
    MiniPacket = 82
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
    ResolutionDoc = 101
    ResolutionPrint = 102
    SessionContent = 103
    SnapshotPrint = 104
    SpeakerSignupPacket = 105
    StaffAgendaHeaderFooter = 106
    StaffMinutesHeaderFooter = 107
End Enum
End Namespace

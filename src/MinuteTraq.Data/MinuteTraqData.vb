' Declares the fields, events and string constants of a data class that inherits
' MinuteTraqService.Data_1_0 and contains no methods. The private fields hold a noise-word list, a
' debug switch, a backup-retention count, a temp root path, network byte counters, a connection
' flag, a program version and a source address, and each starts at its type's default value
' (Nothing, False or 0) until assigned. Subscribers attach to the public events to hear about
' connection changes, large-file transfers, request changes and module refreshes. The constants
' supply fixed codes for file formats, MRU types, work item destinations, portal themes and list
' names.
Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

#Region " Class Data Structures "

    ''' <summary>
    ''' Starts as Nothing, so code that reads it before it is assigned must test for Nothing before
    ''' calling String methods on it.
    ''' </summary>
    Private msFullTextNoiseList As String

    Private mfDebugMode As Boolean

    ' file retention considerations
    Private miBackupFileRetention As Integer
    
    ''' <summary>
    ''' Holds Nothing until assigned, so it cannot be passed to path-combining calls before then.
    ''' </summary>
    Private msPathTempRoot As String
    
    ' Network traffic tracking
    ' Last Response was the previous response before getting another response
    Private miLastResponse As Long
    ''' <summary>
    ''' Every counter in this group starts at 0 and is a 64-bit Long.
    ''' </summary>
    Private miLastResponseDecompressed As Long
    ''' <summary>
    ''' Running totals are Long because an Integer would overflow past 2,147,483,647 bytes, which is
    ''' about 2 GB of traffic.
    ''' </summary>
    Private miTotalResponse As Long
    Private miTotalResponseDecompressed As Long
    Private miLastRequest As Long
    Private miTotalRequest As Long


#End Region

#Region " Custom Synchronization Object Access "

#End Region

#Region " Events "
    ''' <summary>
    ''' Outside code can subscribe to these events with AddHandler or WithEvents, but only this
    ''' class itself can raise them with RaiseEvent; a derived class cannot.
    ''' </summary>
    Public Event ConnectionChanged As ConnectionChangedEventHandler
    Public Event BigFileNeeded As BigFileNeededEventHandler
    Public Event BigFileNeededMulti As BigFileNeededMultiEventHandler
    Public Event BigFileUpload As BigFileUploadEventHandler
    Public Event BigFileUploadMulti As BigFileUploadMultiEventHandler

    Public Event NetRequestChanged As NetRequestChangedEventHandler

#Region " Module Refresh Events "
    ' Module refresh events for plugin containers, etc.
    Public Event RefreshNetStatistics As RefreshNetStatisticsEventHandler
    Public Event RefreshAgencySettings As RefreshAgencySettingsEventHandler
    Public Event RefreshAgendas As RefreshAgendasEventHandler
    Public Event RefreshAttachments As RefreshAttachmentsEventHandler
    Public Event RefreshBudgetSources As RefreshBudgetSourcesEventHandler

#End Region

#End Region

#Region " Constants - Enumerations "

#Region " File Formats "

    ''' <summary>
    ''' Const fields are implicitly Shared and are copied into calling assemblies at compile time,
    ''' so a changed value reaches those callers only after they are recompiled.
    ''' </summary>
    Public Const FileFormatText As String = "txt"
    Public Const FileFormatRichText As String = "rtf"
    Public Const FileFormatWord As String = "doc"
    Public Const FileFormatWord2008 As String = "docx"

    Public Const FileFormatPDF As String = "pdf"
    Public Const FileFormatWMV As String = "wmv"
    Public Const FileFormatWMA As String = "wma"

#End Region

    ''' <summary>
    ''' These two sit outside the File Formats region but have the same lowercase, dot-free
    ''' extension form as the values above.
    ''' </summary>
    Public Const FileFormatXML As String = "xml"
    Public Const FileFormatISMV As String = "ismv"

#Region " User MRU Types "
    ''' <summary>
    ''' Each code is one letter, but not always the type's initial: Attachment is "T" and Task is
    ''' "K".
    ''' </summary>
    Public Const UserMRUTypeResolution As String = "R"
    Public Const UserMRUTypeAgenda As String = "A"
    Public Const UserMRUTypeMinutes As String = "M"
    Public Const UserMRUTypeDocument As String = "D"
    Public Const UserMRUTypeLegalNotice As String = "L"
    Public Const UserMRUTypeAttachment As String = "T"
    Public Const UserMRUTypeTask As String = "K"
#End Region

#Region " Work Item Special Destinations "
    ''' <summary>
    ''' Codes are one or two characters long, and "T" also appears as UserMRUTypeAttachment, so a
    ''' code means something only together with the set it belongs to.
    ''' </summary>
    Public Const WorkItemSpecialDestinationSponsors As String = "S"                'Sponsors
    Public Const WorkItemSpecialDestinationInitiator As String = "I"               'Initiator
    Public Const WorkItemSpecialDestinationTargetMeeting As String = "T"           'Target Meeting Attendees
    Public Const WorkItemSpecialDestinationUserUser1 As String = "U1"              'Workitem User 1
    Public Const WorkItemSpecialDestinationUserUser2 As String = "U2"              'Workitem User 2
    Public Const WorkItemSpecialDestinationUserDept1 As String = "D1"              'Workitem Department 1
    Public Const WorkItemSpecialDestinationUserDept2 As String = "D2"              'Workitem Department 2
    Public Const WorkItemSpecialDestinationOriginatingDepartment As String = "OD"  'Originating Department
#End Region

#Region " WebPortal Theme Names "
    ''' <summary>
    ''' Each value is the constant's name without the WebPortalTheme prefix, in PascalCase with no
    ''' spaces; for example, WebPortalThemePurpleSage holds "PurpleSage".
    ''' </summary>
    Public Const WebPortalThemeAqua As String = "Aqua"
    Public Const WebPortalThemeBlue As String = "Blue"
    Public Const WebPortalThemeBlueberry As String = "Blueberry"
    Public Const WebPortalThemeBrightBlue As String = "BrightBlue"
    Public Const WebPortalThemeBrown As String = "Brown"
    Public Const WebPortalThemeBurgundy As String = "Burgundy"
    Public Const WebPortalThemeGray As String = "Gray"
    Public Const WebPortalThemeGreen As String = "Green"
    Public Const WebPortalThemeMahogany As String = "Mahogany"
    Public Const WebPortalThemeOlive As String = "Olive"
    Public Const WebPortalThemeOrange As String = "Orange"
    Public Const WebPortalThemePlum As String = "Plum"
    Public Const WebPortalThemePurpleSage As String = "PurpleSage"
    Public Const WebPortalThemeRed As String = "Red"
    Public Const WebPortalThemeSlate As String = "Slate"
    Public Const WebPortalThemeTurquoise As String = "Turquoise"
#End Region

    ' Flags
    Public Const BigFileFlag As String = "~~BIGFILE~~"

#End Region

#Region " Class Instance : Data Parameters "

    ''' <summary>
    ''' Stays Nothing until assigned, so reading Major or Minor before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private moProgramVersion As System.Version

    ''' <summary>
    ''' Starts False, so the instance counts as not connected until this field is set.
    ''' </summary>
    Private _Connected As Boolean

    Private mSourceAddress As String

#End Region

#Region " List Types "

#Region " Shared List Types "
    ''' <summary>
    ''' Each value is the constant's name with the "List" prefix removed; for example,
    ''' ListResolutionCategoryApproval holds "ResolutionCategoryApproval", and a new entry should
    ''' follow the same pattern.
    ''' </summary>
    Public Const ListAgencySetting As String = "AgencySetting"
    Public Const ListAttendanceStatus As String = "AttendanceStatus"
    Public Const ListBudgetSource As String = "BudgetSource"
    Public Const ListCommunicationStatus As String = "CommunicationStatus"
    Public Const ListCommunicationType As String = "CommunicationType"
    Public Const ListContentFile As String = "ContentFile"
    Public Const ListDepartment As String = "Department"
    Public Const ListDocumentLookup As String = "DocumentLookup"
    Public Const ListDocumentType As String = "DocumentType"
    Public Const ListDistributionList As String = "DistributionList"
    Public Const ListFunctionalCategory As String = "FunctionalCategory"
    Public Const ListFileFormat As String = "FileFormat"
    Public Const ListLegalNoticeStatus As String = "LegalNoticeStatus"
    Public Const ListLegalNoticeType As String = "LegalNoticeType"
    Public Const ListLegiFileType As String = "LegiFileType"
    Public Const ListLetterType As String = "LetterType"
    Public Const ListMedia As String = "Media"
    Public Const ListMediaEncoder As String = "MediaEncoder"
    Public Const ListMediaStatus As String = "MediaStatus"
    Public Const ListMeeting As String = "Meeting"
    Public Const ListMeetingLocation As String = "MeetingLocation"
    Public Const ListMeetingStatus As String = "MeetingStatus"
    Public Const ListMeetingType As String = "MeetingType"
    Public Const ListMinutesItemType As String = "MinutesItemType"
    Public Const ListMinutesStatus As String = "MinutesStatus"
    Public Const ListProject As String = "Project"
    Public Const ListProjectType As String = "ProjectType"
    Public Const ListPublicHearingStatus As String = "PublicHearingStatus"
    Public Const ListResolutionApprovalStatus As String = "ResolutionApprovalStatus"
    Public Const ListResolutionBudgetLine As String = "ResolutionBudgetLine"
    Public Const ListResolutionCategory As String = "ResolutionCategory"
    Public Const ListResolutionCategoryApproval As String = "ResolutionCategoryApproval"
    Public Const ListResolutionLinkType As String = "ResolutionLinkType"
    Public Const ListResolutionSaveReason As String = "ResolutionSaveReason"
    Public Const ListResolutionStatus As String = "ResolutionStatus"
    Public Const ListSavedView As String = "SavedView"
    Public Const ListTaidenConfig As String = "TaidenConfig"
    Public Const ListTemplate As String = "Template"
    Public Const ListTemplateSet As String = "TemplateSet"
    Public Const ListTemplateType As String = "TemplateType"
    Public Const ListVoteResult As String = "VoteResult"
    Public Const ListVote As String = "Vote"
    Public Const ListVoterRole As String = "VoterRole"
#End Region

#End Region

End Class

Imports M2Common.Model.Abstraction

' M2Common's own interfaces. The members are the ones the implementing classes of M2Common map with
' Implements and the ones callers read through the interface.

''' <summary>
''' A row of a table: its ID and the table it belongs to.
''' </summary>
Public Interface IDataRow
    ReadOnly Property ID As Long
    ReadOnly Property TableType As M2Table
End Interface

''' <summary>
''' A row with a display name.
''' </summary>
Public Interface INamedDataRow
    Inherits IDataRow
    ReadOnly Property Name As String
End Interface

''' <summary>
''' Creation and update times of a record.
''' </summary>
Public Interface IDatedItem
    Property Created As Date
    Property Updated As Date
End Interface

''' <summary>
''' Something that keeps files of one or more data file types and knows each one's format.
''' </summary>
Public Interface IFileStore
    Function GetFileFormat(ByVal iDataFileType As DataFileType) As String
End Interface

''' <summary>
''' A row that holds data files. The supported types list the files it can hold; a file's data is
''' replaced through SetFileData.
''' </summary>
Public Interface IWithFile
    Inherits IDataRow, IFileStore
    Function GetFileUpdated(ByVal iDataFileType As DataFileType) As Date
    Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte)
    Function SupportedDataFileTypes() As DataFileType()
End Interface

''' <summary>
''' A document with a title, as written into its PDF.
''' </summary>
Public Interface ITitledItem
    Inherits IWithFile
    Function GetTitle(ByVal iDataFileType As DataFileType, Optional ByVal fFullTitle As Boolean = False) As String
    Property DocumentLastUpdated As Date
End Interface

''' <summary>
''' A record that refers to one child row of one of the supported tables.
''' </summary>
Public Interface IWithSingleChild
    Property Child As IDataRow
    ReadOnly Property SupportedTableTypes As M2Table()
End Interface

''' <summary>
''' A document that can carry annotations (sticky notes) of the current user.
''' </summary>
Public Interface IWithAnnotations
    Function GetAnnotationGroup() As Model.Abstraction.IAnnotationGroup
End Interface

''' <summary>
''' Resolves IDs to the rows (or files) they name.
''' </summary>
Public Interface ILookupResolver
    Function GetDataFile(ByVal oRow As IDataRow, Optional ByVal iFileType As DataFileType = DataFileType.Unknown) As DataFile
    Function GetLegiFileType(ByVal id As Short) As INamedDataRow
    Function GetDepartment(ByVal id As Integer) As INamedDataRow
End Interface

''' <summary>
''' The dates that tell whether an agenda changed after it was published.
''' </summary>
Public Interface IAgendaReviseHelper
    ReadOnly Property AgendaGenerated As Date?
    ReadOnly Property AgendaPublished As Date?
    ReadOnly Property MeetingDate As Date
End Interface

''' <summary>
''' An agenda or minutes header of the data pool.
''' </summary>
Public Interface IAgendaOrMinutesX
    ReadOnly Property MeetingGroup As Department
    ReadOnly Property Name As String
    ReadOnly Property PublishedDate As Date?
    ReadOnly Property WebUploadVersions As WebUploadVersions
    Function GetFileFormat(ByVal iType As AgendaMinutesType) As String
End Interface

''' <summary>
''' A tombstone flag: the item was removed, and a merge leaves it out.
''' </summary>
Public Interface IWasDeleted
    Property WasDeleted As Boolean
End Interface

''' <summary>
''' An item of a list that can be merged with a newer copy of the list (see MergeUtil).
''' </summary>
Public Interface IMergeable(Of T)
    Inherits IWasDeleted
    Function IsSameItem(ByVal other As IMergeable(Of T)) As Boolean
    Function MergeNewValue(ByVal other As IMergeable(Of T)) As IMergeable(Of T)
    ReadOnly Property Value As T
End Interface

''' <summary>
''' Runs a query command and returns its rows.
''' </summary>
Public Interface ISQLExecutor
    Function SQLExec(ByVal oCommand As System.Data.SqlClient.SqlCommand) As DataTable
End Interface

''' <summary>
''' A value that Recoverable can hold, validate and build again.
''' </summary>
Public Interface IRecoverable
End Interface

''' <summary>
''' Item with a text ID and a name, as listed in a filter.
''' </summary>
Public Interface IHasTextIDAndName
    ReadOnly Property ID As String
    ReadOnly Property Name As String
End Interface

''' <summary>
''' Where FileTransactionManager writes its log and temporary files, and for whom.
''' </summary>
Public Interface IFileTransactionLogger
    ReadOnly Property CurrentTransactionUser As DB_1_0.UserAccountRow
    ReadOnly Property LogDirectory As String
    ReadOnly Property TempFileDirectory As String
End Interface

''' <summary>
''' A record that carries clerk permission flags.
''' </summary>
Public Interface IWithClerkPermissions
    Function GetClerkPermissions() As ClerkPermissions
End Interface

Namespace Model.Abstraction

    ''' <summary>
    ''' One annotation on a page of a document.
    ''' </summary>
    Public Interface IAnnotation
        ReadOnly Property ID As Integer
        ReadOnly Property Group As IAnnotationGroup
        ReadOnly Property AnnotationType As AnnotationType
        ReadOnly Property Contents As String
        ReadOnly Property Created As DateTime
        ReadOnly Property PageNum As Integer
        ReadOnly Property Rectangle As System.Drawing.RectangleF
    End Interface

    ''' <summary>
    ''' The annotations one user made on one document (the group's child).
    ''' </summary>
    Public Interface IAnnotationGroup
        Inherits IWithSingleChild
        ReadOnly Property ID As Integer
        ReadOnly Property ChildFileUpdated As DateTime
        ReadOnly Property CreatedUserID As Integer
        ReadOnly Property MeetingID As Integer
        ReadOnly Property AgendaVersion As AgendaMinutesType
        ReadOnly Property Items As IEnumerable(Of IAnnotation)
        Function GetAnnotations() As IEnumerable(Of IAnnotation)
        Sub RemoveItem(ByVal oItem As IAnnotation)
    End Interface

    ''' <summary>
    ''' An agenda or minutes document with its outline.
    ''' </summary>
    Public Interface IAgendaOrMinutes
        Inherits IWithFile
        Property Published As DateTime?
        Property Finalized As DateTime?
        Property Generated As DateTime?
        ReadOnly Property MeetingInfo As MeetingSummaryView
        Function GetTopLevelItems() As IEnumerable(Of AgendaOrMinutesItem)
        Function GetAnnotationGroup(ByVal iVersion As AgendaMinutesType) As IAnnotationGroup
    End Interface

    ''' <summary>
    ''' A document that is placed in a meeting as an item of the given type.
    ''' </summary>
    Public Interface IMeetingDetailItem
        Inherits IDataRow
        ReadOnly Property ItemType As MinutesItemType
    End Interface

    ''' <summary>
    ''' A node of an outline: the root or an item, with its children.
    ''' </summary>
    Public Interface IOutlineNode
        Property ID As Long
        Property ParentItemID As Long?
        Property Children As OutlineItem()
        ReadOnly Property IsRoot As Boolean
        Function GetParent(ByVal root As OutlineRoot) As IOutlineNode
        Function GetSiblingOrder(ByVal parent As IOutlineNode) As Integer
    End Interface

    ''' <summary>
    ''' A template that can be offered for a usage.
    ''' </summary>
    Public Interface ITemplate
        Inherits IDataRow
        ReadOnly Property Name As String
        Property Description As String
        Property TemplateType As TemplateType
        Property Department As DepartmentLookup
        Property LegiFileType As LegiFileTypeLookup
        Function GetUsableTemplateTypes(Optional ByVal Strict As Boolean = False) As IEnumerable(Of TemplateType)
        Function MatchesUsage(ByVal Usage As TemplateUsage) As Boolean
        Function GetUsableReportNames() As IEnumerable(Of String)
    End Interface

    ''' <summary>
    ''' A template chosen for one report.
    ''' </summary>
    Public Interface ITemplateUsage
        Inherits IDataRow
        ReadOnly Property Template As ITemplate
        ReadOnly Property ReportName As String
    End Interface

    ''' <summary>
    ''' A media encoder as shown to a remote control.
    ''' </summary>
    Public Interface IMediaEncoder
        Inherits INamedDataRow
        Shadows ReadOnly Property ID As Long
        Shadows ReadOnly Property Name As String
        ReadOnly Property MediaStatus As MediaStatus
        ReadOnly Property Status As MediaTraq.MediaEncoderStatusOld
        ReadOnly Property TranscriptUpdated As Date
        ReadOnly Property MediaUpdated As Date
        ReadOnly Property MostRecentRecordedMeeting As MeetingLookup
        ReadOnly Property NetworkInfo As EncoderNetworkInfo
        ReadOnly Property IsG2Encoder As Boolean
    End Interface

    ''' <summary>
    ''' A media recording: its file and where it can be watched.
    ''' </summary>
    Public Interface IMedia
        ReadOnly Property ID As Long
        ReadOnly Property FileFormat As String
        ReadOnly Property FileUpdated As Date
        ReadOnly Property Encoder As IMediaEncoder
        ReadOnly Property Status As MediaStatus
        ReadOnly Property URLInfo As MediaURLInfo
    End Interface

    ''' <summary>
    ''' The file types a media view offers.
    ''' </summary>
    Public Interface IMitsView
        Function SupportedDataFileTypes() As DataFileType()
    End Interface

    ''' <summary>
    ''' A media recording with its files.
    ''' </summary>
    Public Interface IMediaView
        Inherits IMedia, IMitsView, IFileStore
        Function GetFileUpdated(ByVal iDataFileType As DataFileType) As Date
    End Interface

    ''' <summary>
    ''' A media recording with its meeting and transcript, for finding positions in the video.
    ''' </summary>
    Public Interface IMediaTranscriptView
        Inherits IMediaView, IDataRow, IDatedItem
        ReadOnly Property Meeting As MeetingLookup
        ReadOnly Property Transcript As ITranscript
    End Interface

End Namespace

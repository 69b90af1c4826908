' Declares the contracts that entity, outline, file, merge-field and printout-generator classes
' implement. Entities expose a read-only Long ID through IEntity, and the derived interfaces add
' table mapping, audit fields, timestamps and parent or child links. Merge fields flow through
' IWithMergeFields: ReplaceMergeFields takes a MergeFieldReplacer and returns a
' MergeFieldReplaceResult, and SaveChanges returns a MergeDocumentSaveResult.
' IGenerator.LoadDocument yields such a document from a FileToken. An ILocalFileHelperService is
' passed into these calls to resolve data, temp and log paths.
Imports System.Text.RegularExpressions
Imports M2Common
Imports MinuteTraqMisc.Enums

#Region "Entity Interfaces"
''' <summary>
''' The base entity type for all entities
''' </summary>
Public Interface IEntity
    ''' <summary>
    ''' The ID is read-only and always Long here, while IWithIDLong and IWithIDInt expose a settable
    ''' ID of Long or Integer width.
    ''' </summary>
    ReadOnly Property ID As Long
End Interface

Public Interface IWithIDLong
    Property ID As Long
End Interface

Public Interface IWithIDInt
    Property ID As Integer
End Interface

Public Interface INamedItem
    Inherits IEntity
    Property Name As String
End Interface

''' <summary>
''' TableType is an M2Table, whose aliases share numbers (User and UserAccount are both 16), so
''' comparing two table types matches either name.
''' </summary>
Public Interface IEntityWithTable
    Inherits IEntity
    ''' <summary>
    ''' The M2Table for this entity
    ''' </summary>
    ''' <value>The table this entity type maps to</value>
    ''' <returns>The table this entity type maps to</returns>
    ReadOnly Property TableType As MinuteTraqMisc.Enums.M2Table
End Interface

''' <summary>
''' Created and Updated are non-nullable Date, so an unset value reads as Date's default rather than
''' Nothing. The user IDs are Integer, although the entity ID is Long.
''' </summary>
Public Interface IDatedItem
    Inherits IEntity
    Property Created As Date
    Property Updated As Date
    Property CreatedUserID As Integer
    Property UpdatedUserID As Integer
End Interface

Public Interface IHasInactiveField
    ''' <summary>
    ''' For entities that may be explicity flagged as inactive
    ''' </summary>
    Property RecordInactive As Boolean
End Interface

Public Interface IHasTimestamp
    ''' <summary>
    ''' For items that may have a relative time or media timestamp, or duration
    ''' </summary>
    Property StartTime As Date?
    ''' <summary>
    ''' Each part is nullable, so an item can carry any subset of start time, duration and media
    ''' position, with Nothing meaning not set.
    ''' </summary>
    Property Duration As Integer?
    Property MediaPosition As Decimal?
End Interface

Public Interface IWithSingleChild
    ''' <summary>
    ''' Holds a child entity generically
    ''' </summary>
    Property Child As IEntity
    ''' <summary>
    ''' Because M2Table aliases share values, a check against this array matches either name of a
    ''' table.
    ''' </summary>
    ReadOnly Property SupportedTableTypes As MinuteTraqMisc.Enums.M2Table()
End Interface

Public Interface IWithSingleNamedChild
    ''' <summary>
    ''' Holds a child entity generically
    ''' </summary>
    Property Child As INamedItem
    ReadOnly Property SupportedTableTypes As MinuteTraqMisc.Enums.M2Table()
End Interface

''' <summary>
''' The outline tree is changed only through AddChild, RemoveChild and Remove, since Children is
''' read-only. Parent links each item back up the tree.
''' </summary>
Public Interface IOutlineItem
    Inherits IWithSingleNamedChild, INamedItem, IEntityWithTable, IHasTimestamp

    Property OverrideTitle As String
    ReadOnly Property ItemType As MinuteTraqMisc.Enums.MinutesItemType
    Property Parent As IOutlineItem
    ReadOnly Property Children As IEnumerable(Of IOutlineItem)

    ''' <summary>
    ''' Nullable, so an item can leave its signup policy unset.
    ''' </summary>
    Property SpeakerSignupPolicy As MinuteTraqMisc.Enums.SpeakerSignupPolicy?
    Property IsSpeakerSignupDefault As Boolean
    ''' <summary>
    ''' Both sort orders are Short, which caps positions at 32767.
    ''' </summary>
    Property RelativeSortOrder As Short
    Property GlobalSortOrder As Short
    ReadOnly Property FormatInfo As OutlineFormatInfo
    Property ClerkComments As DataFile
    ReadOnly Property ClerkCommentsDataFileType As Enums.DataFileType
    Sub AddChild(ByVal child As IOutlineItem)
    Sub RemoveChild(ByVal child As IOutlineItem)
    Sub Remove()
    ReadOnly Property WasRemoved As Boolean
    Sub SetDoNotNumber(ByVal value As Boolean)
    Sub SetOutlineFormat(ByVal value As Enums.OutlineFormat)
    Sub SetContinousNumbering(ByVal value As Boolean)
End Interface

Public Interface IWithOutlineItems
    Inherits IEntity
    Function RootOutlineItems() As IOutlineItem()
    ReadOnly Property FormatInfo As OutlineFormatInfo
End Interface

''' <summary>
''' For objects that contain an address object
''' </summary>
Public Interface IWithAddress
    Function GetAddress() As Address
End Interface

Public Interface IWithExternalKey
    Function GetExternalKey() As ExternalKeyView
End Interface

Public Interface IWithFileTokens
    Function GetFiles() As IEnumerable(Of FileToken)
End Interface

''' <summary>
''' Defines an object that holds a datafile, but cannot directly change out the datafile object.
''' Instead you have to call SetDataFile to replace the existing datafile object
''' </summary>
Public Interface IWithFile
    Inherits IEntity

    ''' <summary>
    ''' DataFileType has aliases that share a value (Unknown and Undefined are both 255, and
    ''' ResolutionDoc equals ResolutionBody), so either name selects the same file.
    ''' </summary>
    Function GetDataFile(ByVal dataFileType As Enums.DataFileType) As DataFile
    Sub SetDataFile(ByVal file As DataFile)
    Function SupportedDataFileTypes() As Enums.DataFileType()
End Interface
#End Region

Public Interface IWithNameAndLink
    Property Name As String
    Property URL As String
End Interface

Public Interface IMergeFieldResolver
    ReadOnly Property FileHelperService As ILocalFileHelperService
    ''' <summary>
    ''' IsMergeField lets a caller test a match before it asks ResolveMergeField for its
    ''' replacement.
    ''' </summary>
    Function ResolveMergeField(ByVal mergeField As IMergeFieldInstance) As MergeFieldReplacement
    Function IsMergeField(ByVal possibleMergeField As IMergeFieldInstance) As Boolean
End Interface

Public Interface IMergeFieldInstance
    ReadOnly Property Match As Match
    ReadOnly Property Name As String()
    ReadOnly Property Modifiers As String()
    ''' <summary>
    ''' A Replaced_Yes_FirstInstance result means only the first field of a text was replaced, so
    ''' the caller looks for the next one rather than stopping.
    ''' </summary>
    Function ReplaceText(ByVal replacement As MergeFieldReplacement) As MergeFieldReplaceResult
End Interface

Public Interface IWithMergeFields
    Function ReplaceMergeFields(ByVal LocalFileHelper As ILocalFileHelperService,
                                ByVal Replacer As MergeFieldReplacer) As MergeFieldReplaceResult
    ''' <summary>
    ''' The default value 0 of the result is Success. NoChanges means the merge fields were replaced
    ''' in place and there is nothing to save.
    ''' </summary>
    Function SaveChanges(ByVal LocalFileHelper As ILocalFileHelperService) As MergeDocumentSaveResult
End Interface

Public Interface IFileTransactionLogger
    Sub LogMove(ByVal sourcePath As String, ByVal destinationPath As String)
    Sub LogDelete(ByVal path As String)
    Sub LogUpdate(ByVal path As String)
    ''' <summary>
    ''' The move, delete and update calls record entries, and WriteLogToDisk writes the recorded
    ''' log.
    ''' </summary>
    Sub WriteLogToDisk()
End Interface

''' <summary>
''' Internal helper for consolidating online, offline code 
''' </summary>
Public Interface ILocalFileHelperService
    ''' <summary>
    ''' The High and HiDef presets are both 20, so either name yields the same profile file.
    ''' </summary>
    Function GetEncoderProfileFileInfo(ByVal Profile As MediaEncoderPreset) As IO.FileInfo
    Function GetLogsFolder() As String
    Function GetDataFilePath(ByVal FileType As Enums.DataFileType, ByVal ID As Long, ByVal Format As String) As String
    Function GetDataFolder(ByVal FileType As Enums.DataFileType, ByVal ID As Long) As String
    Function GetWebRootPath() As String
    Function GetTempFilePath(ByVal Filename As String, ByVal Format As String) As String
    ''' <summary>
    ''' An overload of the above that takes no separate format.
    ''' </summary>
    Function GetTempFilePath(ByVal FileName As String) As String
End Interface

#Region "Report Interfaces"

Public Interface IFormattable
    Function GetKeywords() As Dictionary(Of String, String)
    Function Format(pattern As String) As String
End Interface

Public Interface IPrintable
    Property BaseDocument As LookupModels.DataFileLookup
    ReadOnly Property PrintoutTitle As String
    ''' <summary>
    ''' The printout's file name is indexed by the output MIME type, so one model can give a
    ''' different name per format.
    ''' </summary>
    ReadOnly Property PrintoutFilename(ByVal Format As MimeTypes) As String
End Interface

''' <summary>
''' Generators are IDisposable, so whoever creates one must dispose it.
''' </summary>
Public Interface IGenerator
    Inherits IDisposable

    ''' <summary>
    ''' The model must implement IPrintable, which supplies the base document, title and file name
    ''' that are used for the printout.
    ''' </summary>
    Function GeneratePrintoutFromModel(Of T As IPrintable)(ByVal model As T, ByVal outputStream As IO.Stream) As Boolean

    Function LoadDocument(ByVal file As FileToken, ByVal localFileHelper As ILocalFileHelperService) As IWithMergeFields

End Interface

Public Interface IGeneratorInterop
    'Pars Path Retreival
    Sub RegisterGenerator(ByVal oGenerator As IGenerator)
    Function CreateTempFile(ByVal sFormat As String, sPrefix As String) As String

    Function GetResolutionPath(ByVal iResolutionID As Long) As String
    Function GetResolutionCommentsPath(ByVal iResolutionID As Long) As String
    Function GetResolutionDiscussionPath(ByVal iResolutionID As Long) As String
    Function GetContentFilePath(ByVal iContentFileID As Integer, ByVal sFormat As String) As String
    Function GetLegalNoticePath(ByVal iLegalNoticeID As Integer) As String
    ''' <summary>
    ''' When iLegiFileType is omitted, it defaults to 0.
    ''' </summary>
    Function GetTemplateSetItemPath(ByVal TemplateType As Integer, Optional ByVal iLegiFileType As Integer = 0) As String
    Function GetTemplatePath(ByVal iTemplateID As Long) As String

    ''' <summary>
    ''' When FileFormat is omitted, it is Nothing.
    ''' </summary>
    Function GetMinutesItemCachedFilePath(ByVal ID As Long, Optional ByVal FileFormat As String = Nothing) As String

    ' [3.13.44] renamed to reflect all datafile packet printouts
    Function GetPacketHeaderPath(ByVal TemplateSetDocType As Int32, ByVal id As Long) As String
    Function GetSnapshotPath(ByVal iSnapshotID As Long, ByVal dtSnapshots As DataTable) As String

    ' [3.13.36] functions to handle using the minutesitem as the source for where to find the meetingdoc's data file for purposes of printing and report generation
    Function GetDataFilePath(ByVal DataFileType As Integer, ByVal id As Long, ByVal FileFormat As String) As String
    Function GetTempWorkFilePath(ByVal sFilename As String) As String

    Function ResolutionGet(ByVal iResolutionID As Integer) As M2Common.DB
    Function TemplateGet(ByVal iTemplateID As Integer, ByVal TemplateType As String) As M2Common.DB

    ' Progress/ Interrupt Interface
    Sub ProgressBegin(ByVal sMessage As String)
    ''' <summary>
    ''' This is called between ProgressBegin and ProgressEnd, with iPercentage as the completion
    ''' percentage.
    ''' </summary>
    Sub ProgressUpdate(ByVal iPercentage As Integer)
    Sub ProgressEnd()

    Sub OpenDocument(ByVal path As String)

#Region "New API Model Data"
    ''' <summary>
    ''' Hands the generator its model data from the new API as one object.
    ''' </summary>
    Function GetNewAPIData() As NewApiModelsForOldGenerator
#End Region

End Interface
#End Region

' Defines DB_1_0, a strongly typed ADO.NET DataSet: it holds one private typed table field per
' entity and one DataRelation field per link between tables, and it answers ILookupResolver
' requests from its own loaded rows. GetDataFile switches on a row's TableType, finds the matching
' row in this DataSet by ID and turns it into a DataFile view. GetLegiFileType and GetDepartment
' are single-key lookups that return INamedDataRow. The constructor wraps InitClass in BeginInit
' and EndInit and only then subscribes SchemaChanged to both the Tables and Relations collections.
' Every lookup reads rows already held in this instance, so callers must load the needed tables
' before resolving anything. Option Strict Off lets the file use late binding and implicit
' narrowing conversions without compile errors.
Option Strict Off
Option Explicit On

#Region "Namespaces"
Imports M2Common.Model
Imports M2Common.Model.Logic
#End Region

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DB_1_0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    ''' <summary>
    ''' Each tableXxx field from here down holds the typed DataTable for one entity of this DataSet.
    ''' The fields are private, so outside code reaches a table only through the class's own
    ''' members. Reads such as Department.FindByDepartmentID in GetDepartment act on the row
    ''' collection of one of these typed tables.
    ''' </summary>
    Private tableDepartment As DepartmentDataTable
    
    ''' <summary>
    ''' Like every other table field, this holds a typed table whose row type and key columns are
    ''' fixed by its own class. Loading data into this DataSet means filling these tables, not
    ''' adding new DataTable objects of the same name.
    ''' </summary>
    Private tableAgencySetting As AgencySettingDataTable
    
    Private tableMeetingType As MeetingTypeDataTable
    
    Private tableMeetingLocation As MeetingLocationDataTable
    
    Private tablePublicHearingStatus As PublicHearingStatusDataTable
    
    Private tableResolutionApprovalStatus As ResolutionApprovalStatusDataTable
    
    Private tableResolutionStatus As ResolutionStatusDataTable
    
    Private tableAttendanceStatus As AttendanceStatusDataTable
    
    Private tableUserAccount As UserAccountDataTable
    
    Private tableUserDepartment As UserDepartmentDataTable
    
    Private tableUserDelegate As UserDelegateDataTable
    
    Private tableResolutionCategory As ResolutionCategoryDataTable
    
    Private tableResolutionSaveReason As ResolutionSaveReasonDataTable
    
    Private tableMeeting As MeetingDataTable
    
    Private tableFileFormat As FileFormatDataTable
    
    Private tableTemplateType As TemplateTypeDataTable
    
    Private tableTemplate As TemplateDataTable
    
    Private tableMeetingStatus As MeetingStatusDataTable
    
    ''' <summary>
    ''' GetDataFile and the lookup methods search rows by primary key in tables like this one. A row
    ''' that exists in the database but was never loaded into this instance is not found.
    ''' </summary>
    Private tableResolution As ResolutionDataTable
    
    Private tableResolutionApproval As ResolutionApprovalDataTable
    
    Private tableResLinkType As ResLinkTypeDataTable
    
    Private tableUserMRU As UserMRUDataTable
    
    Private tableCommunicationType As CommunicationTypeDataTable
    
    Private tableCommunication As CommunicationDataTable
    
    Private tableAgenda As AgendaDataTable
    
    Private tableAgendaItem As AgendaItemDataTable
    
    Private tablePublicHearing As PublicHearingDataTable
    
    Private tableAttendance As AttendanceDataTable
    
    Private tableMinutes As MinutesDataTable
    
    Private tableMinutesItem As MinutesItemDataTable
    
    Private tableMinutesItemType As MinutesItemTypeDataTable
    
    Private tableMinutesItemVote As MinutesItemVoteDataTable
    
    Private tableVote As VoteDataTable
    
    Private tableVoteResult As VoteResultDataTable
    
    Private tableVoterRole As VoterRoleDataTable
    
    Private tableMinutesStatus As MinutesStatusDataTable
    
    Private tableRecipient As RecipientDataTable
    
    Private tableDistributionList As DistributionListDataTable
    
    Private tableDistributionListRecipient As DistributionListRecipientDataTable
    
    Private tableResolutionRecipient As ResolutionRecipientDataTable
    
    Private tableCommunicationStatus As CommunicationStatusDataTable
    
    ''' <summary>
    ''' The Document, DocumentType and DocumentLookup tables are three separate typed tables. Each
    ''' needs its own load before rows from it can be found or related.
    ''' </summary>
    Private tableDocument As DocumentDataTable
    
    Private tableDocumentType As DocumentTypeDataTable
    
    Private tableDocumentLookup As DocumentLookupDataTable
    
    Private tableLegalNoticeType As LegalNoticeTypeDataTable
    
    Private tableLegalNotice As LegalNoticeDataTable
    
    Private tableLegalNoticeStatus As LegalNoticeStatusDataTable
    
    Private tableLetterType As LetterTypeDataTable
    
    Private tableLetter As LetterDataTable
    
    Private tableLetterItem As LetterItemDataTable
    
    Private tableFunctionalCategory As FunctionalCategoryDataTable
    
    Private tableProjectType As ProjectTypeDataTable
    
    Private tableProject As ProjectDataTable
    
    Private tableBudgetSource As BudgetSourceDataTable
    
    Private tableResolutionBudgetLine As ResolutionBudgetLineDataTable
    
    Private tableAttachment As AttachmentDataTable
    
    Private tableUserType As UserTypeDataTable
    
    Private tableUserConnection As UserConnectionDataTable
    
    Private tableUserConnectionStatus As UserConnectionStatusDataTable
    
    Private tableUserSetting As UserSettingDataTable
    
    Private tableResolutionSponsor As ResolutionSponsorDataTable
    
    Private tableAgency As AgencyDataTable
    
    Private tableAccessLog As AccessLogDataTable
    
    Private tableRecordType As RecordTypeDataTable
    
    Private tableAttachmentIncludeOption As AttachmentIncludeOptionDataTable
    
    Private tableAttachmentType As AttachmentTypeDataTable
    
    Private tableAttachmentVisibility As AttachmentVisibilityDataTable
    
    Private tableLegiFileType As LegiFileTypeDataTable
    
    Private tableTask As TaskDataTable
    
    Private tableTaskStatus As TaskStatusDataTable
    
    Private tableTaskPriority As TaskPriorityDataTable
    
    Private tableBigFile As BigFileDataTable
    
    Private tableOrgGroupType As OrgGroupTypeDataTable
    
    Private tableContentFile As ContentFileDataTable
    
    Private tableContentFileType As ContentFileTypeDataTable
    
    Private tableWorkItemType As WorkItemTypeDataTable
    
    Private tableCategoryWorkItem As CategoryWorkItemDataTable
    
    Private tableMeetingSegment As MeetingSegmentDataTable
    
    Private tableOutlineFormat As OutlineFormatDataTable
    
    Private tableMedia As MediaDataTable
    
    Private tableMediaStatus As MediaStatusDataTable
    
    Private tableMediaEncoder As MediaEncoderDataTable
    
    Private tableRecipientType As RecipientTypeDataTable
    
    Private tableTemplateSet As TemplateSetDataTable
    
    Private tableTemplateSetDocType As TemplateSetDocTypeDataTable
    
    Private tableTemplateSetItem As TemplateSetItemDataTable
    
    Private tableTemplateSetTypeUsage As TemplateSetTypeUsageDataTable
    
    Private tableTemplateSetSetting As TemplateSetSettingDataTable
    
    Private tableTaidenConfig As TaidenConfigDataTable
    
    Private tableTaidenMic As TaidenMicDataTable
    
    Private tableMediaEventType As MediaEventTypeDataTable
    
    Private tableMediaEvent As MediaEventDataTable
    
    Private tableLegiLookup As LegiLookupDataTable
    
    Private tableSavedView As SavedViewDataTable
    
    Private tableViewType As ViewTypeDataTable
    
    Private tableVisibility As VisibilityDataTable
    
    Private tableFlagStatus As FlagStatusDataTable
    
    Private tableMediaRouting As MediaRoutingDataTable
    
    Private tableResolutionFunction As ResolutionFunctionDataTable
    
    Private tableResolutionProject As ResolutionProjectDataTable
    
    Private tableAttachmentReviewStatus As AttachmentReviewStatusDataTable
    
    Private tableAttachmentReview As AttachmentReviewDataTable
    
    Private tableResLink As ResLinkDataTable
    
    Private tableResLog As ResLogDataTable
    
    Private tableDocRevision As DocRevisionDataTable
    
    Private tableSecurityLockOut As SecurityLockOutDataTable
    
    Private tableCategoryVisibility As CategoryVisibilityDataTable
    
    Private tableFunctionVisibility As FunctionVisibilityDataTable
    
    Private tableTranscript As TranscriptDataTable
    
    Private tableTranscriptLineType As TranscriptLineTypeDataTable
    
    Private tableTranscriptLine As TranscriptLineDataTable
    
    Private tableUserComment As UserCommentDataTable
    
    Private tableTranscodeStatus As TranscodeStatusDataTable
    
    Private tableTag As TagDataTable
    
    Private tableMediaVaultStatus As MediaVaultStatusDataTable
    
    Private tableMediaServerType As MediaServerTypeDataTable
    
    Private tableErrorTranslation As ErrorTranslationDataTable
    
    Private tableWorkItemNotice As WorkItemNoticeDataTable
    
    Private tableUserDiscussion As UserDiscussionDataTable
    
    Private tableUserDiscussionVisibility As UserDiscussionVisibilityDataTable
    
    Private tableSpeakerSignup As SpeakerSignupDataTable
    
    Private tableMediaEncoderStatus As MediaEncoderStatusDataTable
    
    Private tableSnapshot As SnapshotDataTable
    
    Private tableHistory As HistoryDataTable
    
    Private tableAgendaUpdateRequest As AgendaUpdateRequestDataTable
    
    Private tableVotePassBasis As VotePassBasisDataTable
    
    Private tableTerminology As TerminologyDataTable
    
    Private tableFullNumResetPolicy As FullNumResetPolicyDataTable
    
    Private tableTemplateUsage As TemplateUsageDataTable
    
    Private tableSnapshotUsage As SnapshotUsageDataTable
    
    Private tableTaskAssignment As TaskAssignmentDataTable
    
    Private tableAttachmentCategory As AttachmentCategoryDataTable
    
    Private tableVoteResultRouting As VoteResultRoutingDataTable
    
    Private tableMediaEncoderProfile As MediaEncoderProfileDataTable
    
    Private tableMediaServer As MediaServerDataTable
    
    Private tableSvcMediaRouting As SvcMediaRoutingDataTable
    
    Private tableServiceSetting As ServiceSettingDataTable
    
    Private tableTempFile As TempFileDataTable
    
    Private tableUserAgent As UserAgentDataTable
    
    Private tableAnnotationGroup As AnnotationGroupDataTable
    
    Private tableAnnotation As AnnotationDataTable
    
    ''' <summary>
    ''' Each relationXxx field from here down holds one System.Data.DataRelation between two tables
    ''' of this DataSet. Code that navigates with GetChildRows or GetParentRow follows these
    ''' objects. If a relation carries a ForeignKeyConstraint and EnforceConstraints is True, a
    ''' child row whose key has no parent row makes the add or load fail.
    ''' </summary>
    Private relationFK_VotePassBasis_Department As Global.System.Data.DataRelation
    
    Private relationTemplateSetDepartment As Global.System.Data.DataRelation
    
    Private relationUserAccountDepartment As Global.System.Data.DataRelation
    
    Private relationOrgGroupTypeDepartment As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' This is a distinct DataRelation field. Navigation through it follows exactly the parent and
    ''' child columns it was built with, not the ones its name might suggest.
    ''' </summary>
    Private relationDepartmentIDParentDepartmentID As Global.System.Data.DataRelation
    
    Private relationFK_VotePassBasis_MeetingType As Global.System.Data.DataRelation
    
    Private relationTemplateSetMeetingType As Global.System.Data.DataRelation
    
    Private relationDepartmentMeetingType As Global.System.Data.DataRelation
    
    Private relationMediaEncoderMeetingLocation As Global.System.Data.DataRelation
    
    Private relationRecipientUserAccount As Global.System.Data.DataRelation
    
    Private relationContentFileUserAccount As Global.System.Data.DataRelation
    
    Private relationUserTypeUserAccount As Global.System.Data.DataRelation
    
    Private relationContentFile_UserAccount_Signature As Global.System.Data.DataRelation
    
    Private relationDepartmentUserDepartment As Global.System.Data.DataRelation
    
    Private relationUserAccountUserDepartment As Global.System.Data.DataRelation
    
    Private relationUserAccountUserDelegate_Delegate As Global.System.Data.DataRelation
    
    Private relationUserAccountUserDelegate As Global.System.Data.DataRelation
    
    Private relationFK_VotePassBasis_ResolutionCategory As Global.System.Data.DataRelation
    
    Private relationFunctionalCategoryResolutionCategory As Global.System.Data.DataRelation
    
    Private relationDistributionListResolutionCategory As Global.System.Data.DataRelation
    
    Private relationLegalNoticeTypeResolutionCategory As Global.System.Data.DataRelation
    
    Private relationDepartmentMeeting As Global.System.Data.DataRelation
    
    Private relationMeetingStatusMeeting As Global.System.Data.DataRelation
    
    Private relationMeetingLocationMeeting As Global.System.Data.DataRelation
    
    Private relationMeetingTypeMeeting As Global.System.Data.DataRelation
    
    Private relationLegiFileTypeTemplate As Global.System.Data.DataRelation
    
    Private relationDepartmentTemplate As Global.System.Data.DataRelation
    
    Private relationFileFormatTemplate As Global.System.Data.DataRelation
    
    Private relationTemplateTypeTemplate As Global.System.Data.DataRelation
    
    Private relationFK_VotePassBasis_Resolution As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' relationLegiLookupResolution1 through relationLegiLookupResolution4 are four separate
    ''' DataRelation objects. Navigating from a Resolution row through the wrong one follows a
    ''' different relation and returns a different parent row, or Nothing.
    ''' </summary>
    Private relationLegiLookupResolution4 As Global.System.Data.DataRelation
    
    Private relationLegiLookupResolution3 As Global.System.Data.DataRelation
    
    Private relationLegiLookupResolution2 As Global.System.Data.DataRelation
    
    Private relationLegiLookupResolution1 As Global.System.Data.DataRelation
    
    Private relationDepartmentResolution_MeetingGroup As Global.System.Data.DataRelation
    
    Private relationLegiFileTypeResolution As Global.System.Data.DataRelation
    
    Private relationResolutionStatusResolution As Global.System.Data.DataRelation
    
    Private relationResolutionCategoryResolution As Global.System.Data.DataRelation
    
    Private relationDepartmentResolution As Global.System.Data.DataRelation
    
    Private relationMeetingResolution As Global.System.Data.DataRelation
    
    Private relationFK_MinutesItem_ResolutionApproval As Global.System.Data.DataRelation
    
    Private relationAttachmentResolutionApproval As Global.System.Data.DataRelation
    
    Private relationMeetingSegmentResolutionApproval As Global.System.Data.DataRelation
    
    Private relationResolutionResolutionApproval As Global.System.Data.DataRelation
    
    Private relationWorkItemTypeResolutionApproval As Global.System.Data.DataRelation
    
    Private relationMeetingResolutionApproval As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' relationUserAccountResolutionApproval_Updated and relationUserAccountResolutionApproval are
    ''' two separate relations whose names carry the same pair of tables. Code must choose the field
    ''' that matches the column it needs.
    ''' </summary>
    Private relationUserAccountResolutionApproval_Updated As Global.System.Data.DataRelation
    
    Private relationUserAccountResolutionApproval As Global.System.Data.DataRelation
    
    Private relationDepartmentResolutionApproval As Global.System.Data.DataRelation
    
    Private relationUserAccountUserMRU As Global.System.Data.DataRelation
    
    Private relationCommunicationStatusCommunication As Global.System.Data.DataRelation
    
    Private relationMeetingCommunication As Global.System.Data.DataRelation
    
    Private relationCommunicationTypeCommunication As Global.System.Data.DataRelation
    
    Private relationOutlineFormatAgenda As Global.System.Data.DataRelation
    
    Private relationMeetingAgenda As Global.System.Data.DataRelation
    
    Private relationFileFormatAgenda As Global.System.Data.DataRelation
    
    Private relationAttachmentAgendaItem As Global.System.Data.DataRelation
    
    Private relationOutlineFormatAgendaItem As Global.System.Data.DataRelation
    
    Private relationMinutesItemTypeAgendaItem As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' This field and relationMinutesItemMinutesItem repeat one table name twice. Use them as they
    ''' stand and check the columns each was built with before relying on their direction.
    ''' </summary>
    Private relationAgendaItemAgendaItem As Global.System.Data.DataRelation
    
    Private relationAgendaAgendaItem As Global.System.Data.DataRelation
    
    Private relationFK_SpeakerSignup_AgendaItem As Global.System.Data.DataRelation
    
    Private relationResolutionPublicHearing As Global.System.Data.DataRelation
    
    Private relationPublicHearingStatusPublicHearing As Global.System.Data.DataRelation
    
    Private relationMeetingPublicHearing As Global.System.Data.DataRelation
    
    Private relationUserAccountAttendance As Global.System.Data.DataRelation
    
    Private relationMeetingAttendance As Global.System.Data.DataRelation
    
    Private relationAttendanceStatusAttendance As Global.System.Data.DataRelation
    
    Private relationOutlineFormatMinutes As Global.System.Data.DataRelation
    
    Private relationUserAccountMinutes_Opened As Global.System.Data.DataRelation
    
    Private relationMeetingMinutes_Accept As Global.System.Data.DataRelation
    
    Private relationMinutesStatusMinutes As Global.System.Data.DataRelation
    
    Private relationMeetingMinutes As Global.System.Data.DataRelation
    
    Private relationFlagStatusMinutesItem As Global.System.Data.DataRelation
    
    Private relationOutlineFormatMinutesItem As Global.System.Data.DataRelation
    
    Private relationAttachmentMinutesItem As Global.System.Data.DataRelation
    
    Private relationResolutionMinutesItem As Global.System.Data.DataRelation
    
    Private relationMinutesItemMinutesItem As Global.System.Data.DataRelation
    
    Private relationVoteResultMinutesItem As Global.System.Data.DataRelation
    
    Private relationMinutesItemTypeMinutesItem As Global.System.Data.DataRelation
    
    Private relationMinutesMinutesItem As Global.System.Data.DataRelation
    
    Private relationFK_SpeakerSignup_MinutesItem As Global.System.Data.DataRelation
    
    Private relationTemplateTypeMinutesItemType As Global.System.Data.DataRelation
    
    Private relationUserAccountMinutesItemVote As Global.System.Data.DataRelation
    
    Private relationVoterRoleMinutesItemVote As Global.System.Data.DataRelation
    
    Private relationVoteMinutesItemVote As Global.System.Data.DataRelation
    
    Private relationMinutesItemMinutesItemVote As Global.System.Data.DataRelation
    
    Private relationLegiFileTypeVoteResult As Global.System.Data.DataRelation
    
    Private relationMinutesItemTypeVoteResult As Global.System.Data.DataRelation
    
    Private relationFK_VoteResultRouting_VoteResult As Global.System.Data.DataRelation
    
    Private relationRecipientTypeRecipient As Global.System.Data.DataRelation
    
    Private relationRecipientDistributionListRecipient As Global.System.Data.DataRelation
    
    Private relationDistributionListDistributionListRecipient As Global.System.Data.DataRelation
    
    Private relationRecipientResolutionRecipient As Global.System.Data.DataRelation
    
    Private relationResolutionResolutionRecipient As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' relationDocumentLookupDocument_RefLookup2 and _RefLookup1 are two separate relations whose
    ''' names carry the same pair of tables. Each GetParentRow call must name the one it means.
    ''' </summary>
    Private relationDocumentLookupDocument_RefLookup2 As Global.System.Data.DataRelation
    
    Private relationDocumentLookupDocument_RefLookup1 As Global.System.Data.DataRelation
    
    Private relationDocumentTypeDocument As Global.System.Data.DataRelation
    
    Private relationFileFormatDocumentType As Global.System.Data.DataRelation
    
    Private relationDocumentTypeDocumentLookup As Global.System.Data.DataRelation
    
    Private relationDistributionListLegalNoticeType As Global.System.Data.DataRelation
    
    Private relationLegalNoticeStatusLegalNotice As Global.System.Data.DataRelation
    
    Private relationResolutionLegalNotice As Global.System.Data.DataRelation
    
    Private relationLegalNoticeTypeLegalNotice As Global.System.Data.DataRelation
    
    Private relationRecipientLetter As Global.System.Data.DataRelation
    
    Private relationMinutesLetter As Global.System.Data.DataRelation
    
    Private relationLetterTypeLetter As Global.System.Data.DataRelation
    
    Private relationLegalNoticeLetterItem As Global.System.Data.DataRelation
    
    Private relationResolutionLetterItem As Global.System.Data.DataRelation
    
    Private relationLetterLetterItem As Global.System.Data.DataRelation
    
    Private relationDepartmentProject As Global.System.Data.DataRelation
    
    Private relationProjectTypeProject As Global.System.Data.DataRelation
    
    Private relationResolutionResolutionBudgetLine As Global.System.Data.DataRelation
    
    Private relationBudgetLineSourceResolutionBudgetLine As Global.System.Data.DataRelation
    
    Private relationFK_AttachmentCategory_Attachment As Global.System.Data.DataRelation
    
    Private relationDepartmentAttachment As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' The Attachment table has several relation fields with suffixes such as _Updated, _Created,
    ''' _Letter and _Agenda. Each is its own DataRelation object, so swapping one for another
    ''' navigates a different relation.
    ''' </summary>
    Private relationUserAccountAttachment_Updated As Global.System.Data.DataRelation
    
    Private relationAttachmentVisibilityAttachment As Global.System.Data.DataRelation
    
    Private relationAttachmentTypeAttachment As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' relationAttachmentIncludeOptionAttachment_Letter and
    ''' relationAttachmentIncludeOptionAttachment_Agenda are two separate DataRelation objects whose
    ''' names carry the same pair of tables.
    ''' </summary>
    Private relationAttachmentIncludeOptionAttachment_Letter As Global.System.Data.DataRelation
    
    Private relationAttachmentIncludeOptionAttachment_Agenda As Global.System.Data.DataRelation
    
    Private relationFileFormatAttachment As Global.System.Data.DataRelation
    
    Private relationUserAccountAttachment_Created As Global.System.Data.DataRelation
    
    Private relationResolutionAttachment As Global.System.Data.DataRelation
    
    Private relationFK_UserAgent_UserConnection As Global.System.Data.DataRelation
    
    Private relationUserConnectionStatusUserConnection As Global.System.Data.DataRelation
    
    Private relationUserAccountUserConnection As Global.System.Data.DataRelation
    
    Private relationUserAccountUserSetting As Global.System.Data.DataRelation
    
    Private relationUserAccountResolutionSponsor As Global.System.Data.DataRelation
    
    Private relationResolutionResolutionSponsor As Global.System.Data.DataRelation
    
    Private relationRecordTypeAccessLog As Global.System.Data.DataRelation
    
    Private relationUserAccountAccessLog As Global.System.Data.DataRelation
    
    Private relationFK_VotePassBasis_LegiFileType As Global.System.Data.DataRelation
    
    Private relationFK_FullNumResetPolicy_LegiFileType As Global.System.Data.DataRelation
    
    Private relationDepartmentLegiFileType As Global.System.Data.DataRelation
    
    Private relationTemplateLegiFileType_Appendix As Global.System.Data.DataRelation
    
    Private relationTemplateLegiFileType_Printout As Global.System.Data.DataRelation
    
    Private relationUserAccountTask_Updated As Global.System.Data.DataRelation
    
    Private relationUserAccountTask_Created As Global.System.Data.DataRelation
    
    Private relationResolutionTask As Global.System.Data.DataRelation
    
    Private relationTaskPriorityTask As Global.System.Data.DataRelation
    
    Private relationTaskStatusTask As Global.System.Data.DataRelation
    
    Private relationContentFileTypeContentFile As Global.System.Data.DataRelation
    
    Private relationFunctionalCategoryCategoryWorkItem As Global.System.Data.DataRelation
    
    Private relationProjectCategoryWorkItem As Global.System.Data.DataRelation
    
    Private relationDepartmentCategoryWorkItem_From As Global.System.Data.DataRelation
    
    Private relationUserAccountCategoryWorkItem As Global.System.Data.DataRelation
    
    Private relationDepartmentCategoryWorkItem As Global.System.Data.DataRelation
    
    Private relationWorkItemTypeCategoryWorkItem As Global.System.Data.DataRelation
    
    Private relationResolutionCategoryCategoryWorkItem As Global.System.Data.DataRelation
    
    Private relationMeetingTypeMeetingSegment As Global.System.Data.DataRelation
    
    Private relationMediaEventMedia As Global.System.Data.DataRelation
    
    Private relationMeetingMedia As Global.System.Data.DataRelation
    
    Private relationUserAccountMedia_Updated As Global.System.Data.DataRelation
    
    Private relationUserAccountMedia_Created As Global.System.Data.DataRelation
    
    Private relationMediaStatusMedia As Global.System.Data.DataRelation
    
    Private relationMediaEncoderMedia As Global.System.Data.DataRelation
    
    Private relationFK_MediaVaultStatus_Media As Global.System.Data.DataRelation
    
    Private relationFK_MediaEncoderStatus_MediaEncoder As Global.System.Data.DataRelation
    
    Private relationFK_MediaEncoderProfile_MediaEncoder As Global.System.Data.DataRelation
    
    Private relationDepartmentTemplateSet As Global.System.Data.DataRelation
    
    Private relationTemplateTemplateSetItem As Global.System.Data.DataRelation
    
    Private relationTemplateSetDocTypeTemplateSetItem As Global.System.Data.DataRelation
    
    Private relationTemplateTypeTemplateSetItem As Global.System.Data.DataRelation
    
    Private relationTemplateSetTemplateSetItem As Global.System.Data.DataRelation
    
    Private relationTemplateTypeTemplateSetTypeUsage As Global.System.Data.DataRelation
    
    Private relationTemplateSetDocTypeTemplateSetTypeUsage As Global.System.Data.DataRelation
    
    Private relationTemplateSetTemplateSetSetting As Global.System.Data.DataRelation
    
    Private relationUserAccountTaidenMic As Global.System.Data.DataRelation
    
    Private relationTaidenConfigTaidenMic As Global.System.Data.DataRelation
    
    Private relationMediaEventTypeMediaEvent As Global.System.Data.DataRelation
    
    Private relationLegiFileTypeLegiLookup As Global.System.Data.DataRelation
    
    Private relationVisibilitySavedView As Global.System.Data.DataRelation
    
    Private relationViewTypeSavedView As Global.System.Data.DataRelation
    
    Private relationDepartmentSavedView As Global.System.Data.DataRelation
    
    Private relationMediaEncoderMediaRouting As Global.System.Data.DataRelation
    
    Private relationFK_MediaEncoder_MediaRouting As Global.System.Data.DataRelation
    
    Private relationFunctionalCategoryResolutionFunction As Global.System.Data.DataRelation
    
    Private relationResolutionResolutionFunction As Global.System.Data.DataRelation
    
    Private relationProjectResolutionProject As Global.System.Data.DataRelation
    
    Private relationResolutionResolutionProject As Global.System.Data.DataRelation
    
    Private relationAttachmentReviewStatusAttachmentReview As Global.System.Data.DataRelation
    
    Private relationUserAccountAttachmentReview As Global.System.Data.DataRelation
    
    Private relationDepartmentAttachmentReview As Global.System.Data.DataRelation
    
    Private relationAttachmentAttachmentReview As Global.System.Data.DataRelation
    
    Private relationResolutionLinkTypeResolutionLink As Global.System.Data.DataRelation
    
    Private relationResolutionResLink As Global.System.Data.DataRelation
    
    Private relationUserAccountResLog As Global.System.Data.DataRelation
    
    Private relationResolutionSaveReasonResLog As Global.System.Data.DataRelation
    
    Private relationAttachmentResLog As Global.System.Data.DataRelation
    
    Private relationResolutionResLog As Global.System.Data.DataRelation
    
    Private relationFK_Template_DocRevision As Global.System.Data.DataRelation
    
    Private relationAttachmentDocRevision As Global.System.Data.DataRelation
    
    Private relationResolutionDocRevision As Global.System.Data.DataRelation
    
    Private relationFK_ResolutionCategory_CategoryVisibility As Global.System.Data.DataRelation
    
    Private relationFK_LegiFileType_CategoryVisibility As Global.System.Data.DataRelation
    
    Private relationFK_Department_CategoryVisibility As Global.System.Data.DataRelation
    
    Private relationFK_FunctionalCategory_FunctionVisibility As Global.System.Data.DataRelation
    
    Private relationFK_ResolutionCategory_FunctionVisibility As Global.System.Data.DataRelation
    
    Private relationFK_Department_FunctionVisibility As Global.System.Data.DataRelation
    
    Private relationFK_TranscriptLine_Transcript As Global.System.Data.DataRelation
    
    Private relationFK_ResolutionApproval_WorkItemNotice As Global.System.Data.DataRelation
    
    Private relationFK_LegalNotice_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_UserAccount_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_Communication_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_PublicHearing_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_Meeting_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_Resolution_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_UserDiscussionVisibility_UserDiscussion As Global.System.Data.DataRelation
    
    Private relationFK_Resolution_Snapshot As Global.System.Data.DataRelation
    
    Private relationFK_Communication_Snapshot As Global.System.Data.DataRelation
    
    Private relationFK_Attachment_Snapshot As Global.System.Data.DataRelation
    
    Private relationFK_Template_History As Global.System.Data.DataRelation
    
    Private relationFK_Minutes_History As Global.System.Data.DataRelation
    
    Private relationFK_Agenda_History As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' relationFK_UserAccount_AgendaUpdateRequest1 and relationFK_UserAccount_AgendaUpdateRequest
    ''' are two separate relations whose names carry the same pair of tables. The trailing 1 is the
    ''' only thing that tells their field names apart.
    ''' </summary>
    Private relationFK_UserAccount_AgendaUpdateRequest1 As Global.System.Data.DataRelation
    
    Private relationFK_UserAccount_AgendaUpdateRequest As Global.System.Data.DataRelation
    
    Private relationFK_AgendaItem_AgendaUpdateRequest As Global.System.Data.DataRelation
    
    Private relationFK_Agenda_AgendaUpdateRequest As Global.System.Data.DataRelation
    
    Private relationFK_TemplateType_TemplateUsage As Global.System.Data.DataRelation
    
    Private relationFK_Template_TemplateUsage As Global.System.Data.DataRelation
    
    Private relationFK_MinutesItem_SnapshotUsage As Global.System.Data.DataRelation
    
    Private relationFK_AgendaItem_SnapshotUsage As Global.System.Data.DataRelation
    
    Private relationFK_SnapshotUsage_Snapshot As Global.System.Data.DataRelation
    
    Private relationFK_Task_TaskAssignment As Global.System.Data.DataRelation
    
    Private relationFK_FullNumResetPolicy_AttachmentCategory As Global.System.Data.DataRelation
    
    Private relationFK_AnnotationGroup_Annotation As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' The relations from here to the end of the list follow a different naming form from the FK_
    ''' ones above. Removing or renaming any relation field also means changing the class's own
    ''' setup code, which is outside this file.
    ''' </summary>
    Private relationUserAccount_SecurityLockOut As Global.System.Data.DataRelation
    
    Private relationFK_TranscriptLine_TranscriptLineType As Global.System.Data.DataRelation
    
    Private relationMediaEvent_Transcript As Global.System.Data.DataRelation
    
    Private relationMeeting_Transcript As Global.System.Data.DataRelation
    
    Private relationUserAccount_WorkItemNotice As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' With IncludeSchema, serializing this DataSet writes its full schema alongside the data.
    ''' ADO.NET lets a typed DataSet use ExcludeSchema, which shrinks the payload, but then both
    ''' ends must hold a matching DB_1_0 definition.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
#Region "Functions"

    ''' <summary>
    ''' Turns any supported row into a DataFile view. The row is found in this DataSet's own table
    ''' by oRow.ID, so it must already be loaded here. For Attachment, Resolution and Communication
    ''' rows the file type is fixed and iFileType is ignored. For Agenda, Minutes and Meeting rows
    ''' the caller's iFileType is passed through unchanged. Any other TableType gives Nothing, so
    ''' callers must check for Nothing before using the result.
    ''' </summary>
    Public Function GetDataFile(oRow As IDataRow, Optional iFileType As DataFileType = DataFileType.Unknown) As Abstraction.DataFile Implements ILookupResolver.GetDataFile
        ' The branch depends only on TableType, which is an M2Table value read from the interface.
        ' The row object itself is not used beyond its ID, so a row from another DataSet with the
        ' same ID resolves to this DataSet's copy.
        Select Case oRow.TableType
            Case M2Table.Attachment
                ' The lookup reuses oRow.ID as the AttachmentID key. The view type is always
                ' DataFileType.Attachment, whatever the caller asked for.
                Return Attachment.FindByAttachmentID(oRow.ID).ToDataFileView(DataFileType.Attachment)
            Case M2Table.Resolution
                ' Resolutions always map to ResolutionPrintout. For example, a Resolution row with
                ' ID 42 passed with iFileType set to anything else still yields the ResolutionID
                ' 42 printout view, because the parameter is never read on this path.
                Return Resolution.FindByResolutionID(oRow.ID).ToDataFileView(DataFileType.ResolutionPrintout)
            Case M2Table.Communication
                ' The view type is pinned to DataFileType.Communication. Only the key lookup
                ' varies with the input row.
                Return Communication.FindByCommunicationID(oRow.ID).ToDataFileView(DataFileType.Communication)
            Case M2Table.Agenda
                ' An Agenda row has more than one possible file, so the caller's iFileType decides
                ' which view is built. If the caller omits the argument, DataFileType.Unknown is
                ' passed through as is, and what ToDataFileView does with Unknown is up to that
                ' method.
                Return Agenda.FindByAgendaID(oRow.ID).ToDataFileView(iFileType)
            Case M2Table.Minutes
                ' Minutes rows follow the same rule as Agenda rows: the caller's file type selects
                ' the view, and the default is DataFileType.Unknown.
                Return Minutes.FindByMinutesID(oRow.ID).ToDataFileView(iFileType)
            Case M2Table.Meeting
                ' Meeting rows also take the caller's file type, so one MeetingID can give
                ' different DataFile views depending on iFileType.
                Return Meeting.FindByMeetingID(oRow.ID).ToDataFileView(iFileType)
            Case Else
                ' Every other table type, for example a Department or Task row, has no file, so
                ' Nothing is returned without any lookup.
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Resolves a LegiFileType key to its row through the INamedDataRow interface. The key is a
    ''' Short, so callers holding an Integer ID must narrow it, and under Option Strict Off that
    ''' narrowing is implicit and can overflow at run time for values above 32767.
    ''' </summary>
    Public Function GetLegiFileType(id As Short) As INamedDataRow Implements ILookupResolver.GetLegiFileType
        ' The typed FindBy lookup searches only the rows loaded into this DataSet's LegiFileType
        ' table, and it returns Nothing when no row has that key.
        Return LegiFileType.FindByLegiFileTypeID(id)
    End Function

    ''' <summary>
    ''' Resolves a DepartmentID to its row, seen as INamedDataRow. Unlike GetLegiFileType, it takes
    ''' an Integer key.
    ''' </summary>
    Public Function GetDepartment(id As Integer) As INamedDataRow Implements ILookupResolver.GetDepartment
        ' The key is matched against the Department table's primary key in this instance only. An
        ' ID not loaded here gives Nothing rather than an exception from this call.
        Return Department.FindByDepartmentID(id)
    End Function

#End Region

    ''' <summary>
    ''' Builds an empty DB_1_0 with its full table and relation schema in place. InitClass runs
    ''' between BeginInit and EndInit, and the SchemaChanged handler is attached only afterwards.
    ''' The DebuggerNonUserCode attribute makes the debugger step over this constructor by default.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        ' The base DataSet constructor creates the empty Tables and Relations collections that the
        ' following steps fill in and watch.
        MyBase.New
        ' From here until EndInit, the DataSet is in initialization mode, as ISupportInitialize
        ' defines, so it can defer finishing schema work until everything InitClass adds is in
        ' place.
        Me.BeginInit
        ' InitClass runs before any handler is attached, so whatever it adds to Tables or
        ' Relations never reaches SchemaChanged. Moving the AddHandler lines above it would make
        ' SchemaChanged fire for each table and relation added during setup.
        Me.InitClass
        ' One delegate instance serves both collections. SchemaChanged therefore receives
        ' CollectionChanged events from Tables and from Relations through the same handler.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' After construction, adding a table to or removing one from Tables raises
        ' CollectionChanged, which calls SchemaChanged.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' Changes to Relations go to the same handler. Code that adds or removes relations at run
        ' time triggers SchemaChanged just as table changes do.
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        ' Ends initialization mode. Any schema work the DataSet deferred since BeginInit finishes
        ' here, after the handlers are already attached.
        Me.EndInit
    End Sub
    
End Class

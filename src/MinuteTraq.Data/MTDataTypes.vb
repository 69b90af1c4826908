' Declares two Integer enums whose values come from declaration order. MTDataAction names
' operations such as AgendaGet and AgendaDelete, mostly in per-entity groups of Delete, Update,
' Get and sometimes Find, numbered from 0, and then adds seven explicit names at 189 to 195.
' MTDataObject lists names carrying PK_, FK_ and IX_ prefixes, numbered from 0 in the order
' written. Because each value is a position, inserting, removing or moving a member renumbers
' every member after it. Unknown comes first in both, so a default value of either enum is
' Unknown.
Imports M2Common

''' <summary>
''' Unknown is 0 and each later name is one more than the one before it, so BigFileNeeded is 1 and
''' AgendaDelete is 10.
''' </summary>
Public Enum MTDataAction
  Unknown

  BigFileNeeded
  BigFileUpload

  Connect

  StartupDataGet
  AccessLogGet

  AgencySettingGet
  AgencySettingUpdate
  AgencyGet
  AgencyFind

  ''' <summary>
  ''' Blank lines do not affect numbering: AgendaDelete, AgendaUpdate and AgendaGet are 10, 11 and
  ''' 12.
  ''' </summary>
  AgendaDelete
  AgendaUpdate
  AgendaGet

  AttachmentDelete
  AttachmentUpdate
  AttachmentGet
  AttachmentLock
  AttachmentUnlock

  BudgetSourceDelete
  BudgetSourceUpdate
  BudgetSourceGet


  ''' <summary>
  ''' The double blank line leaves no gap in values either; CategoryWorkItemDelete is 21, right
  ''' after BudgetSourceGet at 20.
  ''' </summary>
  CategoryWorkItemDelete
  CategoryWorkItemUpdate
  CategoryWorkItemGet

  CommunicationDelete
  CommunicationUpdate
  CommunicationGet
  CommunicationFind

  CommunicationTypeDelete
  CommunicationTypeUpdate
  CommunicationTypeGet

  ContentFileUpdate
  ContentFileGet
  ContentFileDelete

  DashboardGet

  DepartmentDelete
  DepartmentUpdate
  DepartmentGet

  DistributionListDelete
  DistributionListUpdate
  DistributionListGet

  DocumentDelete
  DocumentUpdate
  DocumentGet
  DocumentFind

  DocumentTypeDelete
  DocumentTypeUpdate
  DocumentTypeGet

  DocRevisionGet

  EmailSend

  FunctionalCategoryDelete
  FunctionalCategoryUpdate
  FunctionalCategoryGet

  LegalNoticeDelete
  LegalNoticeUpdate
  LegalNoticeGet
  LegalNoticeFind

  LegalNoticeTypeDelete
  LegalNoticeTypeUpdate
  LegalNoticeTypeGet

  LegiFileTypeDelete
  LegiFileTypeUpdate
  LegiFileTypeGet

  LegiLookupDelete
  LegiLookupUpdate
  LegiLookupGet

  LetterDelete
  LetterUpdate
  LetterGet

  LicenseDecode
  LicenseUpdate

  ListGet

  MediaDelete
  MediaUpdate
  MediaGet

  MediaEncoderDelete
  MediaEncoderUpdate
  MediaEncoderGet

  MediaEventDelete
  MediaEventUpdate
  MediaEventGet

  MediaEventTypeDelete
  MediaEventTypeUpdate
  MediaEventTypeGet

  MediaRoutingUpdate
  MediaRoutingGet

  MeetingDelete
  MeetingUpdate
  MeetingGet

  MeetingLocationDelete
  MeetingLocationUpdate
  MeetingLocationGet

  MeetingTypeDelete
  MeetingTypeUpdate
  MeetingTypeGet


  MinutesDelete
  MinutesUpdate
  MinutesFind
  MinutesGet
  MinutesGetItemHistory
  MinutesGetUnaccepted
  MinutesItemFind

  MinutesIndexArchive
  MinutesArchive

  MinutesWebUpload

  OrgGroupTypeDelete
  OrgGroupTypeUpdate
  OrgGroupTypeGet

  ProjectDelete
  ProjectUpdate
  ProjectGet

  PublicHearingDelete
  PublicHearingUpdate
  PublicHearingGet


  RecipientDelete
  RecipientUpdate
  RecipientGet
  RecipientFind
  RecipientMerge

  ''' <summary>
  ''' The Resolution names run from ResolutionDelete at 119 to ResolutionCompleted at 132, with
  ''' ResolutionGet at 121.
  ''' </summary>
  ResolutionDelete
  ResolutionUpdate
  ResolutionGet
  ResolutionGetHistory
  ResolutionGetResolutionNums
  ResolutionGetLinkHistory
  ResolutionGetMeetingHistory
  ResolutionFind

  ResolutionSubmit
  ResolutionReset
  ResolutionLock
  ResolutionUnlock
  ResolutionAbandon
  ResolutionCompleted

  ResolutionCategoryDelete
  ResolutionCategoryUpdate
  ResolutionCategoryGet

  ResolutionSaveReasonDelete
  ResolutionSaveReasonUpdate
  ResolutionSaveReasonGet

  ResolutionApprovalUpdate

  SavedViewDelete
  SavedViewUpdate
  SavedViewGet

  TagDelete
  TagUpdate
  TagGet

  TaidenConfigDelete
  TaidenConfigUpdate
  TaidenConfigGet

  TaskDelete
  TaskGet
  TaskFind
  TaskUpdate

  TemplateDelete
  TemplateUpdate
  TemplateGet
  TemplateDuplicate

  TemplateSetDelete
  TemplateSetUpdate
  TemplateSetGet
  TemplateSetDuplicate

  TranscriptDelete
  TranscriptUpdate
  TranscriptGet

  UserAccountDelete
  UserAccountUpdate
  UserAccountGet
  UserAccountSetPassword
  UserAccountDisconnect

  UserMRUUpdate
  UserMRUGet

  UserSettingUpdate
  UserSettingGet

  VoteResultGet
  VoteResultUpdate
  VoteResultDelete

  WebUserForgotUserName
  WebUserGet
  WebUserGetSecretQuestion
  WebUserUpdate
  WebUserSetPassword

  WebsiteDashboardGet
  WebsiteMediaCenterGet
  WebsiteMeetingDetailGet
  WebsiteWebcastGet

  MakeInactive
  MakeActive

  VerifyMissing

  ''' <summary>
  ''' QuickFind is the last implicit name, and the 188 names before it, counting Unknown, hold 0 to
  ''' 187, so QuickFind is 188.
  ''' </summary>
  QuickFind
    ''' <summary>
    ''' The explicit values start at 189, one above QuickFind, so they continue the sequence. Adding
    ''' any implicit name above this point would make QuickFind 189, the same value as DataModified,
    ''' because Visual Basic accepts duplicate enum values.
    ''' </summary>
    DataModified = 189
    Delete = 190
    DeleteAttachment = 191
    Edited = 192
    GetByPage = 193
    ''' <summary>
    ''' None is 194, not 0, so a default MTDataAction is Unknown and matches None only when None is
    ''' assigned explicitly.
    ''' </summary>
    None = 194
    Save = 195
End Enum

''' <summary>
''' Numbering is implicit again: Unknown is 0, and the 135 names after it take 1 to 135 in the order
''' written.
''' </summary>
Public Enum MTDataObject
  Unknown

  ''' <summary>
  ''' PK_ResolutionLink, the only PK_ name, is 1.
  ''' </summary>
  PK_ResolutionLink
  ''' <summary>
  ''' The FK_ names fill 2 to 104, from FK_Agenda_FileFormat to FK_VoteResult_MinutesItemType.
  ''' </summary>
  FK_Agenda_FileFormat
  FK_Agenda_Meeting
  FK_Agenda_UserAccount
  FK_AgendaItem_Agenda
  FK_AgendaItem_Communication
  FK_AgendaItem_Minutes
  FK_AgendaItem_PublicHearing
  FK_AgendaItem_Resolution
  FK_Attendance_AttendanceStatus
  FK_Attendance_Meeting
  FK_Attendance_UserAccount
  FK_Communication_CommunicationStatus
  FK_Communication_CommunicationType
  FK_Communication_FileFormat
  FK_Communication_Meeting
  FK_DistributionListRecipient_DistributionList
  FK_DistributionListRecipient_Recipient
  FK_Document_DocumentLookup_RefLookup1
  FK_Document_DocumentLookup_RefLookup2
  FK_Document_DocumentType
  FK_Document_FileFormat
  FK_Document_UserAccount_Created
  FK_Document_UserAccount_Updated
  FK_DocumentLookup_DocumentType
  FK_DocumentType_FileFormat
  FK_LegalNotice_FileFormat
  FK_LegalNotice_LegalNoticeStatus
  FK_LegalNotice_LegalNoticeType
  FK_LegalNotice_Resolution
  FK_LegalNoticeType_DistributionList
  FK_Letter_LetterType
  FK_Letter_Minutes
  FK_Letter_Recipient
  FK_LetterItem_LegalNotice
  FK_LetterItem_Letter
  FK_LetterItem_Resolution
  FK_Media_MediaType
  FK_Media_Meeting
  FK_MediaIndex_Media
  FK_MediaIndex_MinutesItem
  FK_Meeting_MeetingLocation
  FK_Meeting_MeetingStatus
  FK_Meeting_MeetingType
  FK_Minutes_FileFormat
  FK_Minutes_Meeting
  FK_Minutes_Meeting_Accept
  FK_Minutes_MinutesStatus
  FK_Minutes_UserAccount
  FK_Minutes_UserAccount1
  FK_MinutesItem_Communication
  FK_MinutesItem_FileFormat
  FK_MinutesItem_Meeting
  FK_MinutesItem_Minutes
  FK_MinutesItem_Minutes_Accept
  FK_MinutesItem_MinutesItemType
  FK_MinutesItem_PublicHearing
  FK_MinutesItem_Resolution
  FK_MinutesItem_VoteResult
  FK_MinutesItemVote_MinutesItem
  FK_MinutesItemVote_UserAccount
  FK_MinutesItemVote_Vote
  FK_MinutesItemVote_VoterRole
  FK_PublicHearing_Meeting
  FK_PublicHearing_PublicHearingStatus
  FK_PublicHearing_Resolution
  FK_Recipient_Department
  FK_Resolution_Department
  FK_Resolution_FileFormat
  FK_Resolution_FunctionalCategory
  FK_Resolution_Meeting_Target
  FK_Resolution_ResolutionCategory
  FK_Resolution_ResolutionLinkType
  FK_Resolution_ResolutionStatus
  FK_Resolution_UserAccount_Initiator
  FK_Resolution_UserAccount_Locked
  FK_Resolution_UserAccount_Preparer
  FK_Resolution_UserAccount_Updated
  FK_ResolutionApproval_Department
  FK_ResolutionApproval_Resolution
  FK_ResolutionApproval_ResolutionApprovalStatus
  FK_ResolutionApproval_UserAccount
  FK_ResolutionApproval_UserAccount_Updated
  FK_ResolutionCategory_DistributionList
  FK_ResolutionCategory_LegalNoticeType
  FK_ResolutionCategoryApproval_Department
  FK_ResolutionCategoryApproval_ResolutionCategory
  FK_ResolutionLink_Resolution
  FK_ResolutionLink_Resolution_To
  FK_ResolutionLog_Resolution
  FK_ResolutionLog_ResolutionSaveReason
  FK_ResolutionLog_UserAccount
  FK_ResolutionRecipient_Recipient
  FK_ResolutionRecipient_Resolution
  FK_Template_Department
  FK_Template_FileFormat
  FK_Template_TemplateType
  FK_UserDepartment_Department
  FK_UserDepartment_UserAccount
  ''' <summary>
  ''' The FK_ names are not strictly alphabetical, since FK_UserDelegate follows FK_UserDepartment,
  ''' so a value cannot be worked out by sorting the names.
  ''' </summary>
  FK_UserDelegate_UserAccount
  FK_UserDelegate_UserAccount_Delegate
  FK_UserLog_UserAccount
  FK_UserMRU_UserAccount
  FK_VoteResult_MinutesItemType
  ''' <summary>
  ''' The IX_ names fill 105 to 135; a new FK_ name inserted above would shift every IX_ value up by
  ''' one.
  ''' </summary>
  IX_Agenda_Meeting
  IX_AgendaItem_Agenda
  IX_Attendance_MeetingFullName
  IX_Department_Name
  IX_DistributionList_Name
  IX_DocumentLookup_Type_Field_Name
  IX_LegalNoticeType_Name
  IX_LetterItem_ResolutionLegalNotice
  IX_Meeting_MeetingDate
  IX_MeetingLocation_Name
  IX_MeetingStatus_Name
  IX_MeetingType_Name
  IX_Minutes_Meeting
  IX_MinutesItemVote_MinutesItemUser
  IX_PublicHearing_OriginResolution
  IX_PublicHearingStatus_Name
  IX_Recipient_Name
  IX_Resolution_Num
  IX_Resolution_ShortTitle
  IX_ResolutionApproval_Department
  IX_ResolutionApproval_OnlyOnce
  IX_ResolutionApproval_Resolution
  IX_ResolutionApprovalStatus_Name
  IX_ResolutionCategory_Name
  IX_ResolutionLink
  IX_ResolutionLink_To
  IX_ResolutionSaveReason_Name
  IX_ResolutionStatus_Name
  IX_Template_Name
  IX_UserAccount_Name
  ''' <summary>
  ''' IX_vwResolutionNum_Unique is the last name and, at 135, the highest value in MTDataObject.
  ''' </summary>
  IX_vwResolutionNum_Unique
End Enum

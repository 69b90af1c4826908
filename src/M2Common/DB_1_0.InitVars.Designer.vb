Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDepartment = CType(MyBase.Tables("Department"),DepartmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDepartment) Is Nothing) Then
                Me.tableDepartment.InitVars
            End If
        End If
        Me.tableAgencySetting = CType(MyBase.Tables("AgencySetting"),AgencySettingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgencySetting) Is Nothing) Then
                Me.tableAgencySetting.InitVars
            End If
        End If
        Me.tableMeetingType = CType(MyBase.Tables("MeetingType"),MeetingTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMeetingType) Is Nothing) Then
                Me.tableMeetingType.InitVars
            End If
        End If
        Me.tableMeetingLocation = CType(MyBase.Tables("MeetingLocation"),MeetingLocationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMeetingLocation) Is Nothing) Then
                Me.tableMeetingLocation.InitVars
            End If
        End If
        Me.tablePublicHearingStatus = CType(MyBase.Tables("PublicHearingStatus"),PublicHearingStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePublicHearingStatus) Is Nothing) Then
                Me.tablePublicHearingStatus.InitVars
            End If
        End If
        Me.tableResolutionApprovalStatus = CType(MyBase.Tables("ResolutionApprovalStatus"),ResolutionApprovalStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionApprovalStatus) Is Nothing) Then
                Me.tableResolutionApprovalStatus.InitVars
            End If
        End If
        Me.tableResolutionStatus = CType(MyBase.Tables("ResolutionStatus"),ResolutionStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionStatus) Is Nothing) Then
                Me.tableResolutionStatus.InitVars
            End If
        End If
        Me.tableAttendanceStatus = CType(MyBase.Tables("AttendanceStatus"),AttendanceStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttendanceStatus) Is Nothing) Then
                Me.tableAttendanceStatus.InitVars
            End If
        End If
        Me.tableUserAccount = CType(MyBase.Tables("UserAccount"),UserAccountDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserAccount) Is Nothing) Then
                Me.tableUserAccount.InitVars
            End If
        End If
        Me.tableUserDepartment = CType(MyBase.Tables("UserDepartment"),UserDepartmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserDepartment) Is Nothing) Then
                Me.tableUserDepartment.InitVars
            End If
        End If
        Me.tableUserDelegate = CType(MyBase.Tables("UserDelegate"),UserDelegateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserDelegate) Is Nothing) Then
                Me.tableUserDelegate.InitVars
            End If
        End If
        Me.tableResolutionCategory = CType(MyBase.Tables("ResolutionCategory"),ResolutionCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionCategory) Is Nothing) Then
                Me.tableResolutionCategory.InitVars
            End If
        End If
        Me.tableResolutionSaveReason = CType(MyBase.Tables("ResolutionSaveReason"),ResolutionSaveReasonDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionSaveReason) Is Nothing) Then
                Me.tableResolutionSaveReason.InitVars
            End If
        End If
        Me.tableMeeting = CType(MyBase.Tables("Meeting"),MeetingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMeeting) Is Nothing) Then
                Me.tableMeeting.InitVars
            End If
        End If
        Me.tableFileFormat = CType(MyBase.Tables("FileFormat"),FileFormatDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFileFormat) Is Nothing) Then
                Me.tableFileFormat.InitVars
            End If
        End If
        Me.tableTemplateType = CType(MyBase.Tables("TemplateType"),TemplateTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateType) Is Nothing) Then
                Me.tableTemplateType.InitVars
            End If
        End If
        Me.tableTemplate = CType(MyBase.Tables("Template"),TemplateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplate) Is Nothing) Then
                Me.tableTemplate.InitVars
            End If
        End If
        Me.tableMeetingStatus = CType(MyBase.Tables("MeetingStatus"),MeetingStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMeetingStatus) Is Nothing) Then
                Me.tableMeetingStatus.InitVars
            End If
        End If
        Me.tableResolution = CType(MyBase.Tables("Resolution"),ResolutionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolution) Is Nothing) Then
                Me.tableResolution.InitVars
            End If
        End If
        Me.tableResolutionApproval = CType(MyBase.Tables("ResolutionApproval"),ResolutionApprovalDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionApproval) Is Nothing) Then
                Me.tableResolutionApproval.InitVars
            End If
        End If
        Me.tableResLinkType = CType(MyBase.Tables("ResLinkType"),ResLinkTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResLinkType) Is Nothing) Then
                Me.tableResLinkType.InitVars
            End If
        End If
        Me.tableUserMRU = CType(MyBase.Tables("UserMRU"),UserMRUDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserMRU) Is Nothing) Then
                Me.tableUserMRU.InitVars
            End If
        End If
        Me.tableCommunicationType = CType(MyBase.Tables("CommunicationType"),CommunicationTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommunicationType) Is Nothing) Then
                Me.tableCommunicationType.InitVars
            End If
        End If
        Me.tableCommunication = CType(MyBase.Tables("Communication"),CommunicationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommunication) Is Nothing) Then
                Me.tableCommunication.InitVars
            End If
        End If
        Me.tableAgenda = CType(MyBase.Tables("Agenda"),AgendaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgenda) Is Nothing) Then
                Me.tableAgenda.InitVars
            End If
        End If
        Me.tableAgendaItem = CType(MyBase.Tables("AgendaItem"),AgendaItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgendaItem) Is Nothing) Then
                Me.tableAgendaItem.InitVars
            End If
        End If
        Me.tablePublicHearing = CType(MyBase.Tables("PublicHearing"),PublicHearingDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePublicHearing) Is Nothing) Then
                Me.tablePublicHearing.InitVars
            End If
        End If
        Me.tableAttendance = CType(MyBase.Tables("Attendance"),AttendanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttendance) Is Nothing) Then
                Me.tableAttendance.InitVars
            End If
        End If
        Me.tableMinutes = CType(MyBase.Tables("Minutes"),MinutesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinutes) Is Nothing) Then
                Me.tableMinutes.InitVars
            End If
        End If
        Me.tableMinutesItem = CType(MyBase.Tables("MinutesItem"),MinutesItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinutesItem) Is Nothing) Then
                Me.tableMinutesItem.InitVars
            End If
        End If
        Me.tableMinutesItemType = CType(MyBase.Tables("MinutesItemType"),MinutesItemTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinutesItemType) Is Nothing) Then
                Me.tableMinutesItemType.InitVars
            End If
        End If
        Me.tableMinutesItemVote = CType(MyBase.Tables("MinutesItemVote"),MinutesItemVoteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinutesItemVote) Is Nothing) Then
                Me.tableMinutesItemVote.InitVars
            End If
        End If
        Me.tableVote = CType(MyBase.Tables("Vote"),VoteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVote) Is Nothing) Then
                Me.tableVote.InitVars
            End If
        End If
        Me.tableVoteResult = CType(MyBase.Tables("VoteResult"),VoteResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVoteResult) Is Nothing) Then
                Me.tableVoteResult.InitVars
            End If
        End If
        Me.tableVoterRole = CType(MyBase.Tables("VoterRole"),VoterRoleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVoterRole) Is Nothing) Then
                Me.tableVoterRole.InitVars
            End If
        End If
        Me.tableMinutesStatus = CType(MyBase.Tables("MinutesStatus"),MinutesStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinutesStatus) Is Nothing) Then
                Me.tableMinutesStatus.InitVars
            End If
        End If
        Me.tableRecipient = CType(MyBase.Tables("Recipient"),RecipientDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipient) Is Nothing) Then
                Me.tableRecipient.InitVars
            End If
        End If
        Me.tableDistributionList = CType(MyBase.Tables("DistributionList"),DistributionListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDistributionList) Is Nothing) Then
                Me.tableDistributionList.InitVars
            End If
        End If
        Me.tableDistributionListRecipient = CType(MyBase.Tables("DistributionListRecipient"),DistributionListRecipientDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDistributionListRecipient) Is Nothing) Then
                Me.tableDistributionListRecipient.InitVars
            End If
        End If
        Me.tableResolutionRecipient = CType(MyBase.Tables("ResolutionRecipient"),ResolutionRecipientDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionRecipient) Is Nothing) Then
                Me.tableResolutionRecipient.InitVars
            End If
        End If
        Me.tableCommunicationStatus = CType(MyBase.Tables("CommunicationStatus"),CommunicationStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommunicationStatus) Is Nothing) Then
                Me.tableCommunicationStatus.InitVars
            End If
        End If
        Me.tableDocument = CType(MyBase.Tables("Document"),DocumentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocument) Is Nothing) Then
                Me.tableDocument.InitVars
            End If
        End If
        Me.tableDocumentType = CType(MyBase.Tables("DocumentType"),DocumentTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocumentType) Is Nothing) Then
                Me.tableDocumentType.InitVars
            End If
        End If
        Me.tableDocumentLookup = CType(MyBase.Tables("DocumentLookup"),DocumentLookupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocumentLookup) Is Nothing) Then
                Me.tableDocumentLookup.InitVars
            End If
        End If
        Me.tableLegalNoticeType = CType(MyBase.Tables("LegalNoticeType"),LegalNoticeTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLegalNoticeType) Is Nothing) Then
                Me.tableLegalNoticeType.InitVars
            End If
        End If
        Me.tableLegalNotice = CType(MyBase.Tables("LegalNotice"),LegalNoticeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLegalNotice) Is Nothing) Then
                Me.tableLegalNotice.InitVars
            End If
        End If
        Me.tableLegalNoticeStatus = CType(MyBase.Tables("LegalNoticeStatus"),LegalNoticeStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLegalNoticeStatus) Is Nothing) Then
                Me.tableLegalNoticeStatus.InitVars
            End If
        End If
        Me.tableLetterType = CType(MyBase.Tables("LetterType"),LetterTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLetterType) Is Nothing) Then
                Me.tableLetterType.InitVars
            End If
        End If
        Me.tableLetter = CType(MyBase.Tables("Letter"),LetterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLetter) Is Nothing) Then
                Me.tableLetter.InitVars
            End If
        End If
        Me.tableLetterItem = CType(MyBase.Tables("LetterItem"),LetterItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLetterItem) Is Nothing) Then
                Me.tableLetterItem.InitVars
            End If
        End If
        Me.tableFunctionalCategory = CType(MyBase.Tables("FunctionalCategory"),FunctionalCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFunctionalCategory) Is Nothing) Then
                Me.tableFunctionalCategory.InitVars
            End If
        End If
        Me.tableProjectType = CType(MyBase.Tables("ProjectType"),ProjectTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjectType) Is Nothing) Then
                Me.tableProjectType.InitVars
            End If
        End If
        Me.tableProject = CType(MyBase.Tables("Project"),ProjectDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProject) Is Nothing) Then
                Me.tableProject.InitVars
            End If
        End If
        Me.tableBudgetSource = CType(MyBase.Tables("BudgetSource"),BudgetSourceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBudgetSource) Is Nothing) Then
                Me.tableBudgetSource.InitVars
            End If
        End If
        Me.tableResolutionBudgetLine = CType(MyBase.Tables("ResolutionBudgetLine"),ResolutionBudgetLineDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionBudgetLine) Is Nothing) Then
                Me.tableResolutionBudgetLine.InitVars
            End If
        End If
        Me.tableAttachment = CType(MyBase.Tables("Attachment"),AttachmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachment) Is Nothing) Then
                Me.tableAttachment.InitVars
            End If
        End If
        Me.tableUserType = CType(MyBase.Tables("UserType"),UserTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserType) Is Nothing) Then
                Me.tableUserType.InitVars
            End If
        End If
        Me.tableUserConnection = CType(MyBase.Tables("UserConnection"),UserConnectionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserConnection) Is Nothing) Then
                Me.tableUserConnection.InitVars
            End If
        End If
        Me.tableUserConnectionStatus = CType(MyBase.Tables("UserConnectionStatus"),UserConnectionStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserConnectionStatus) Is Nothing) Then
                Me.tableUserConnectionStatus.InitVars
            End If
        End If
        Me.tableUserSetting = CType(MyBase.Tables("UserSetting"),UserSettingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserSetting) Is Nothing) Then
                Me.tableUserSetting.InitVars
            End If
        End If
        Me.tableResolutionSponsor = CType(MyBase.Tables("ResolutionSponsor"),ResolutionSponsorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionSponsor) Is Nothing) Then
                Me.tableResolutionSponsor.InitVars
            End If
        End If
        Me.tableAgency = CType(MyBase.Tables("Agency"),AgencyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgency) Is Nothing) Then
                Me.tableAgency.InitVars
            End If
        End If
        Me.tableAccessLog = CType(MyBase.Tables("AccessLog"),AccessLogDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAccessLog) Is Nothing) Then
                Me.tableAccessLog.InitVars
            End If
        End If
        Me.tableRecordType = CType(MyBase.Tables("RecordType"),RecordTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecordType) Is Nothing) Then
                Me.tableRecordType.InitVars
            End If
        End If
        Me.tableAttachmentIncludeOption = CType(MyBase.Tables("AttachmentIncludeOption"),AttachmentIncludeOptionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachmentIncludeOption) Is Nothing) Then
                Me.tableAttachmentIncludeOption.InitVars
            End If
        End If
        Me.tableAttachmentType = CType(MyBase.Tables("AttachmentType"),AttachmentTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachmentType) Is Nothing) Then
                Me.tableAttachmentType.InitVars
            End If
        End If
        Me.tableAttachmentVisibility = CType(MyBase.Tables("AttachmentVisibility"),AttachmentVisibilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachmentVisibility) Is Nothing) Then
                Me.tableAttachmentVisibility.InitVars
            End If
        End If
        Me.tableLegiFileType = CType(MyBase.Tables("LegiFileType"),LegiFileTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLegiFileType) Is Nothing) Then
                Me.tableLegiFileType.InitVars
            End If
        End If
        Me.tableTask = CType(MyBase.Tables("Task"),TaskDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTask) Is Nothing) Then
                Me.tableTask.InitVars
            End If
        End If
        Me.tableTaskStatus = CType(MyBase.Tables("TaskStatus"),TaskStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTaskStatus) Is Nothing) Then
                Me.tableTaskStatus.InitVars
            End If
        End If
        Me.tableTaskPriority = CType(MyBase.Tables("TaskPriority"),TaskPriorityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTaskPriority) Is Nothing) Then
                Me.tableTaskPriority.InitVars
            End If
        End If
        Me.tableBigFile = CType(MyBase.Tables("BigFile"),BigFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBigFile) Is Nothing) Then
                Me.tableBigFile.InitVars
            End If
        End If
        Me.tableOrgGroupType = CType(MyBase.Tables("OrgGroupType"),OrgGroupTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrgGroupType) Is Nothing) Then
                Me.tableOrgGroupType.InitVars
            End If
        End If
        Me.tableContentFile = CType(MyBase.Tables("ContentFile"),ContentFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContentFile) Is Nothing) Then
                Me.tableContentFile.InitVars
            End If
        End If
        Me.tableContentFileType = CType(MyBase.Tables("ContentFileType"),ContentFileTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContentFileType) Is Nothing) Then
                Me.tableContentFileType.InitVars
            End If
        End If
        Me.tableWorkItemType = CType(MyBase.Tables("WorkItemType"),WorkItemTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWorkItemType) Is Nothing) Then
                Me.tableWorkItemType.InitVars
            End If
        End If
        Me.tableCategoryWorkItem = CType(MyBase.Tables("CategoryWorkItem"),CategoryWorkItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCategoryWorkItem) Is Nothing) Then
                Me.tableCategoryWorkItem.InitVars
            End If
        End If
        Me.tableMeetingSegment = CType(MyBase.Tables("MeetingSegment"),MeetingSegmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMeetingSegment) Is Nothing) Then
                Me.tableMeetingSegment.InitVars
            End If
        End If
        Me.tableOutlineFormat = CType(MyBase.Tables("OutlineFormat"),OutlineFormatDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOutlineFormat) Is Nothing) Then
                Me.tableOutlineFormat.InitVars
            End If
        End If
        Me.tableMedia = CType(MyBase.Tables("Media"),MediaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMedia) Is Nothing) Then
                Me.tableMedia.InitVars
            End If
        End If
        Me.tableMediaStatus = CType(MyBase.Tables("MediaStatus"),MediaStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaStatus) Is Nothing) Then
                Me.tableMediaStatus.InitVars
            End If
        End If
        Me.tableMediaEncoder = CType(MyBase.Tables("MediaEncoder"),MediaEncoderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaEncoder) Is Nothing) Then
                Me.tableMediaEncoder.InitVars
            End If
        End If
        Me.tableRecipientType = CType(MyBase.Tables("RecipientType"),RecipientTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipientType) Is Nothing) Then
                Me.tableRecipientType.InitVars
            End If
        End If
        Me.tableTemplateSet = CType(MyBase.Tables("TemplateSet"),TemplateSetDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateSet) Is Nothing) Then
                Me.tableTemplateSet.InitVars
            End If
        End If
        Me.tableTemplateSetDocType = CType(MyBase.Tables("TemplateSetDocType"),TemplateSetDocTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateSetDocType) Is Nothing) Then
                Me.tableTemplateSetDocType.InitVars
            End If
        End If
        Me.tableTemplateSetItem = CType(MyBase.Tables("TemplateSetItem"),TemplateSetItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateSetItem) Is Nothing) Then
                Me.tableTemplateSetItem.InitVars
            End If
        End If
        Me.tableTemplateSetTypeUsage = CType(MyBase.Tables("TemplateSetTypeUsage"),TemplateSetTypeUsageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateSetTypeUsage) Is Nothing) Then
                Me.tableTemplateSetTypeUsage.InitVars
            End If
        End If
        Me.tableTemplateSetSetting = CType(MyBase.Tables("TemplateSetSetting"),TemplateSetSettingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateSetSetting) Is Nothing) Then
                Me.tableTemplateSetSetting.InitVars
            End If
        End If
        Me.tableTaidenConfig = CType(MyBase.Tables("TaidenConfig"),TaidenConfigDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTaidenConfig) Is Nothing) Then
                Me.tableTaidenConfig.InitVars
            End If
        End If
        Me.tableTaidenMic = CType(MyBase.Tables("TaidenMic"),TaidenMicDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTaidenMic) Is Nothing) Then
                Me.tableTaidenMic.InitVars
            End If
        End If
        Me.tableMediaEventType = CType(MyBase.Tables("MediaEventType"),MediaEventTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaEventType) Is Nothing) Then
                Me.tableMediaEventType.InitVars
            End If
        End If
        Me.tableMediaEvent = CType(MyBase.Tables("MediaEvent"),MediaEventDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaEvent) Is Nothing) Then
                Me.tableMediaEvent.InitVars
            End If
        End If
        Me.tableLegiLookup = CType(MyBase.Tables("LegiLookup"),LegiLookupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLegiLookup) Is Nothing) Then
                Me.tableLegiLookup.InitVars
            End If
        End If
        Me.tableSavedView = CType(MyBase.Tables("SavedView"),SavedViewDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSavedView) Is Nothing) Then
                Me.tableSavedView.InitVars
            End If
        End If
        Me.tableViewType = CType(MyBase.Tables("ViewType"),ViewTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableViewType) Is Nothing) Then
                Me.tableViewType.InitVars
            End If
        End If
        Me.tableVisibility = CType(MyBase.Tables("Visibility"),VisibilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVisibility) Is Nothing) Then
                Me.tableVisibility.InitVars
            End If
        End If
        Me.tableFlagStatus = CType(MyBase.Tables("FlagStatus"),FlagStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFlagStatus) Is Nothing) Then
                Me.tableFlagStatus.InitVars
            End If
        End If
        Me.tableMediaRouting = CType(MyBase.Tables("MediaRouting"),MediaRoutingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaRouting) Is Nothing) Then
                Me.tableMediaRouting.InitVars
            End If
        End If
        Me.tableResolutionFunction = CType(MyBase.Tables("ResolutionFunction"),ResolutionFunctionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionFunction) Is Nothing) Then
                Me.tableResolutionFunction.InitVars
            End If
        End If
        Me.tableResolutionProject = CType(MyBase.Tables("ResolutionProject"),ResolutionProjectDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResolutionProject) Is Nothing) Then
                Me.tableResolutionProject.InitVars
            End If
        End If
        Me.tableAttachmentReviewStatus = CType(MyBase.Tables("AttachmentReviewStatus"),AttachmentReviewStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachmentReviewStatus) Is Nothing) Then
                Me.tableAttachmentReviewStatus.InitVars
            End If
        End If
        Me.tableAttachmentReview = CType(MyBase.Tables("AttachmentReview"),AttachmentReviewDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachmentReview) Is Nothing) Then
                Me.tableAttachmentReview.InitVars
            End If
        End If
        Me.tableResLink = CType(MyBase.Tables("ResLink"),ResLinkDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResLink) Is Nothing) Then
                Me.tableResLink.InitVars
            End If
        End If
        Me.tableResLog = CType(MyBase.Tables("ResLog"),ResLogDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResLog) Is Nothing) Then
                Me.tableResLog.InitVars
            End If
        End If
        Me.tableDocRevision = CType(MyBase.Tables("DocRevision"),DocRevisionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocRevision) Is Nothing) Then
                Me.tableDocRevision.InitVars
            End If
        End If
        Me.tableSecurityLockOut = CType(MyBase.Tables("SecurityLockOut"),SecurityLockOutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSecurityLockOut) Is Nothing) Then
                Me.tableSecurityLockOut.InitVars
            End If
        End If
        Me.tableCategoryVisibility = CType(MyBase.Tables("CategoryVisibility"),CategoryVisibilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCategoryVisibility) Is Nothing) Then
                Me.tableCategoryVisibility.InitVars
            End If
        End If
        Me.tableFunctionVisibility = CType(MyBase.Tables("FunctionVisibility"),FunctionVisibilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFunctionVisibility) Is Nothing) Then
                Me.tableFunctionVisibility.InitVars
            End If
        End If
        Me.tableTranscript = CType(MyBase.Tables("Transcript"),TranscriptDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTranscript) Is Nothing) Then
                Me.tableTranscript.InitVars
            End If
        End If
        Me.tableTranscriptLineType = CType(MyBase.Tables("TranscriptLineType"),TranscriptLineTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTranscriptLineType) Is Nothing) Then
                Me.tableTranscriptLineType.InitVars
            End If
        End If
        Me.tableTranscriptLine = CType(MyBase.Tables("TranscriptLine"),TranscriptLineDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTranscriptLine) Is Nothing) Then
                Me.tableTranscriptLine.InitVars
            End If
        End If
        Me.tableUserComment = CType(MyBase.Tables("UserComment"),UserCommentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserComment) Is Nothing) Then
                Me.tableUserComment.InitVars
            End If
        End If
        Me.tableTranscodeStatus = CType(MyBase.Tables("TranscodeStatus"),TranscodeStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTranscodeStatus) Is Nothing) Then
                Me.tableTranscodeStatus.InitVars
            End If
        End If
        Me.tableTag = CType(MyBase.Tables("Tag"),TagDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTag) Is Nothing) Then
                Me.tableTag.InitVars
            End If
        End If
        Me.tableMediaVaultStatus = CType(MyBase.Tables("MediaVaultStatus"),MediaVaultStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaVaultStatus) Is Nothing) Then
                Me.tableMediaVaultStatus.InitVars
            End If
        End If
        Me.tableMediaServerType = CType(MyBase.Tables("MediaServerType"),MediaServerTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaServerType) Is Nothing) Then
                Me.tableMediaServerType.InitVars
            End If
        End If
        Me.tableErrorTranslation = CType(MyBase.Tables("ErrorTranslation"),ErrorTranslationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableErrorTranslation) Is Nothing) Then
                Me.tableErrorTranslation.InitVars
            End If
        End If
        Me.tableWorkItemNotice = CType(MyBase.Tables("WorkItemNotice"),WorkItemNoticeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWorkItemNotice) Is Nothing) Then
                Me.tableWorkItemNotice.InitVars
            End If
        End If
        Me.tableUserDiscussion = CType(MyBase.Tables("UserDiscussion"),UserDiscussionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserDiscussion) Is Nothing) Then
                Me.tableUserDiscussion.InitVars
            End If
        End If
        Me.tableUserDiscussionVisibility = CType(MyBase.Tables("UserDiscussionVisibility"),UserDiscussionVisibilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserDiscussionVisibility) Is Nothing) Then
                Me.tableUserDiscussionVisibility.InitVars
            End If
        End If
        Me.tableSpeakerSignup = CType(MyBase.Tables("SpeakerSignup"),SpeakerSignupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSpeakerSignup) Is Nothing) Then
                Me.tableSpeakerSignup.InitVars
            End If
        End If
        Me.tableMediaEncoderStatus = CType(MyBase.Tables("MediaEncoderStatus"),MediaEncoderStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaEncoderStatus) Is Nothing) Then
                Me.tableMediaEncoderStatus.InitVars
            End If
        End If
        Me.tableSnapshot = CType(MyBase.Tables("Snapshot"),SnapshotDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSnapshot) Is Nothing) Then
                Me.tableSnapshot.InitVars
            End If
        End If
        Me.tableHistory = CType(MyBase.Tables("History"),HistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHistory) Is Nothing) Then
                Me.tableHistory.InitVars
            End If
        End If
        Me.tableAgendaUpdateRequest = CType(MyBase.Tables("AgendaUpdateRequest"),AgendaUpdateRequestDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgendaUpdateRequest) Is Nothing) Then
                Me.tableAgendaUpdateRequest.InitVars
            End If
        End If
        Me.tableVotePassBasis = CType(MyBase.Tables("VotePassBasis"),VotePassBasisDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVotePassBasis) Is Nothing) Then
                Me.tableVotePassBasis.InitVars
            End If
        End If
        Me.tableTerminology = CType(MyBase.Tables("Terminology"),TerminologyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTerminology) Is Nothing) Then
                Me.tableTerminology.InitVars
            End If
        End If
        Me.tableFullNumResetPolicy = CType(MyBase.Tables("FullNumResetPolicy"),FullNumResetPolicyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFullNumResetPolicy) Is Nothing) Then
                Me.tableFullNumResetPolicy.InitVars
            End If
        End If
        Me.tableTemplateUsage = CType(MyBase.Tables("TemplateUsage"),TemplateUsageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplateUsage) Is Nothing) Then
                Me.tableTemplateUsage.InitVars
            End If
        End If
        Me.tableSnapshotUsage = CType(MyBase.Tables("SnapshotUsage"),SnapshotUsageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSnapshotUsage) Is Nothing) Then
                Me.tableSnapshotUsage.InitVars
            End If
        End If
        Me.tableTaskAssignment = CType(MyBase.Tables("TaskAssignment"),TaskAssignmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTaskAssignment) Is Nothing) Then
                Me.tableTaskAssignment.InitVars
            End If
        End If
        Me.tableAttachmentCategory = CType(MyBase.Tables("AttachmentCategory"),AttachmentCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttachmentCategory) Is Nothing) Then
                Me.tableAttachmentCategory.InitVars
            End If
        End If
        Me.tableVoteResultRouting = CType(MyBase.Tables("VoteResultRouting"),VoteResultRoutingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVoteResultRouting) Is Nothing) Then
                Me.tableVoteResultRouting.InitVars
            End If
        End If
        Me.tableMediaEncoderProfile = CType(MyBase.Tables("MediaEncoderProfile"),MediaEncoderProfileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaEncoderProfile) Is Nothing) Then
                Me.tableMediaEncoderProfile.InitVars
            End If
        End If
        Me.tableMediaServer = CType(MyBase.Tables("MediaServer"),MediaServerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMediaServer) Is Nothing) Then
                Me.tableMediaServer.InitVars
            End If
        End If
        Me.tableSvcMediaRouting = CType(MyBase.Tables("SvcMediaRouting"),SvcMediaRoutingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSvcMediaRouting) Is Nothing) Then
                Me.tableSvcMediaRouting.InitVars
            End If
        End If
        Me.tableServiceSetting = CType(MyBase.Tables("ServiceSetting"),ServiceSettingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableServiceSetting) Is Nothing) Then
                Me.tableServiceSetting.InitVars
            End If
        End If
        Me.tableTempFile = CType(MyBase.Tables("TempFile"),TempFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTempFile) Is Nothing) Then
                Me.tableTempFile.InitVars
            End If
        End If
        Me.tableUserAgent = CType(MyBase.Tables("UserAgent"),UserAgentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserAgent) Is Nothing) Then
                Me.tableUserAgent.InitVars
            End If
        End If
        Me.tableAnnotationGroup = CType(MyBase.Tables("AnnotationGroup"),AnnotationGroupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAnnotationGroup) Is Nothing) Then
                Me.tableAnnotationGroup.InitVars
            End If
        End If
        Me.tableAnnotation = CType(MyBase.Tables("Annotation"),AnnotationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAnnotation) Is Nothing) Then
                Me.tableAnnotation.InitVars
            End If
        End If
        Me.relationFK_VotePassBasis_Department = Me.Relations("FK_VotePassBasis_Department")
        Me.relationTemplateSetDepartment = Me.Relations("TemplateSetDepartment")
        Me.relationUserAccountDepartment = Me.Relations("UserAccountDepartment")
        Me.relationOrgGroupTypeDepartment = Me.Relations("OrgGroupTypeDepartment")
        Me.relationDepartmentIDParentDepartmentID = Me.Relations("DepartmentIDParentDepartmentID")
        Me.relationFK_VotePassBasis_MeetingType = Me.Relations("FK_VotePassBasis_MeetingType")
        Me.relationTemplateSetMeetingType = Me.Relations("TemplateSetMeetingType")
        Me.relationDepartmentMeetingType = Me.Relations("DepartmentMeetingType")
        Me.relationMediaEncoderMeetingLocation = Me.Relations("MediaEncoderMeetingLocation")
        Me.relationRecipientUserAccount = Me.Relations("RecipientUserAccount")
        Me.relationContentFileUserAccount = Me.Relations("ContentFileUserAccount")
        Me.relationUserTypeUserAccount = Me.Relations("UserTypeUserAccount")
        Me.relationContentFile_UserAccount_Signature = Me.Relations("ContentFile_UserAccount_Signature")
        Me.relationDepartmentUserDepartment = Me.Relations("DepartmentUserDepartment")
        Me.relationUserAccountUserDepartment = Me.Relations("UserAccountUserDepartment")
        Me.relationUserAccountUserDelegate_Delegate = Me.Relations("UserAccountUserDelegate_Delegate")
        Me.relationUserAccountUserDelegate = Me.Relations("UserAccountUserDelegate")
        Me.relationFK_VotePassBasis_ResolutionCategory = Me.Relations("FK_VotePassBasis_ResolutionCategory")
        Me.relationFunctionalCategoryResolutionCategory = Me.Relations("FunctionalCategoryResolutionCategory")
        Me.relationDistributionListResolutionCategory = Me.Relations("DistributionListResolutionCategory")
        Me.relationLegalNoticeTypeResolutionCategory = Me.Relations("LegalNoticeTypeResolutionCategory")
        Me.relationDepartmentMeeting = Me.Relations("DepartmentMeeting")
        Me.relationMeetingStatusMeeting = Me.Relations("MeetingStatusMeeting")
        Me.relationMeetingLocationMeeting = Me.Relations("MeetingLocationMeeting")
        Me.relationMeetingTypeMeeting = Me.Relations("MeetingTypeMeeting")
        Me.relationLegiFileTypeTemplate = Me.Relations("LegiFileTypeTemplate")
        Me.relationDepartmentTemplate = Me.Relations("DepartmentTemplate")
        Me.relationFileFormatTemplate = Me.Relations("FileFormatTemplate")
        Me.relationTemplateTypeTemplate = Me.Relations("TemplateTypeTemplate")
        Me.relationFK_VotePassBasis_Resolution = Me.Relations("FK_VotePassBasis_Resolution")
        Me.relationLegiLookupResolution4 = Me.Relations("LegiLookupResolution4")
        Me.relationLegiLookupResolution3 = Me.Relations("LegiLookupResolution3")
        Me.relationLegiLookupResolution2 = Me.Relations("LegiLookupResolution2")
        Me.relationLegiLookupResolution1 = Me.Relations("LegiLookupResolution1")
        Me.relationDepartmentResolution_MeetingGroup = Me.Relations("DepartmentResolution_MeetingGroup")
        Me.relationLegiFileTypeResolution = Me.Relations("LegiFileTypeResolution")
        Me.relationResolutionStatusResolution = Me.Relations("ResolutionStatusResolution")
        Me.relationResolutionCategoryResolution = Me.Relations("ResolutionCategoryResolution")
        Me.relationDepartmentResolution = Me.Relations("DepartmentResolution")
        Me.relationMeetingResolution = Me.Relations("MeetingResolution")
        Me.relationFK_MinutesItem_ResolutionApproval = Me.Relations("FK_MinutesItem_ResolutionApproval")
        Me.relationAttachmentResolutionApproval = Me.Relations("AttachmentResolutionApproval")
        Me.relationMeetingSegmentResolutionApproval = Me.Relations("MeetingSegmentResolutionApproval")
        Me.relationResolutionResolutionApproval = Me.Relations("ResolutionResolutionApproval")
        Me.relationWorkItemTypeResolutionApproval = Me.Relations("WorkItemTypeResolutionApproval")
        Me.relationMeetingResolutionApproval = Me.Relations("MeetingResolutionApproval")
        Me.relationUserAccountResolutionApproval_Updated = Me.Relations("UserAccountResolutionApproval_Updated")
        Me.relationUserAccountResolutionApproval = Me.Relations("UserAccountResolutionApproval")
        Me.relationDepartmentResolutionApproval = Me.Relations("DepartmentResolutionApproval")
        Me.relationUserAccountUserMRU = Me.Relations("UserAccountUserMRU")
        Me.relationCommunicationStatusCommunication = Me.Relations("CommunicationStatusCommunication")
        Me.relationMeetingCommunication = Me.Relations("MeetingCommunication")
        Me.relationCommunicationTypeCommunication = Me.Relations("CommunicationTypeCommunication")
        Me.relationOutlineFormatAgenda = Me.Relations("OutlineFormatAgenda")
        Me.relationMeetingAgenda = Me.Relations("MeetingAgenda")
        Me.relationFileFormatAgenda = Me.Relations("FileFormatAgenda")
        Me.relationAttachmentAgendaItem = Me.Relations("AttachmentAgendaItem")
        Me.relationOutlineFormatAgendaItem = Me.Relations("OutlineFormatAgendaItem")
        Me.relationMinutesItemTypeAgendaItem = Me.Relations("MinutesItemTypeAgendaItem")
        Me.relationAgendaItemAgendaItem = Me.Relations("AgendaItemAgendaItem")
        Me.relationAgendaAgendaItem = Me.Relations("AgendaAgendaItem")
        Me.relationFK_SpeakerSignup_AgendaItem = Me.Relations("FK_SpeakerSignup_AgendaItem")
        Me.relationResolutionPublicHearing = Me.Relations("ResolutionPublicHearing")
        Me.relationPublicHearingStatusPublicHearing = Me.Relations("PublicHearingStatusPublicHearing")
        Me.relationMeetingPublicHearing = Me.Relations("MeetingPublicHearing")
        Me.relationUserAccountAttendance = Me.Relations("UserAccountAttendance")
        Me.relationMeetingAttendance = Me.Relations("MeetingAttendance")
        Me.relationAttendanceStatusAttendance = Me.Relations("AttendanceStatusAttendance")
        Me.relationOutlineFormatMinutes = Me.Relations("OutlineFormatMinutes")
        Me.relationUserAccountMinutes_Opened = Me.Relations("UserAccountMinutes_Opened")
        Me.relationMeetingMinutes_Accept = Me.Relations("MeetingMinutes_Accept")
        Me.relationMinutesStatusMinutes = Me.Relations("MinutesStatusMinutes")
        Me.relationMeetingMinutes = Me.Relations("MeetingMinutes")
        Me.relationFlagStatusMinutesItem = Me.Relations("FlagStatusMinutesItem")
        Me.relationOutlineFormatMinutesItem = Me.Relations("OutlineFormatMinutesItem")
        Me.relationAttachmentMinutesItem = Me.Relations("AttachmentMinutesItem")
        Me.relationResolutionMinutesItem = Me.Relations("ResolutionMinutesItem")
        Me.relationMinutesItemMinutesItem = Me.Relations("MinutesItemMinutesItem")
        Me.relationVoteResultMinutesItem = Me.Relations("VoteResultMinutesItem")
        Me.relationMinutesItemTypeMinutesItem = Me.Relations("MinutesItemTypeMinutesItem")
        Me.relationMinutesMinutesItem = Me.Relations("MinutesMinutesItem")
        Me.relationFK_SpeakerSignup_MinutesItem = Me.Relations("FK_SpeakerSignup_MinutesItem")
        Me.relationTemplateTypeMinutesItemType = Me.Relations("TemplateTypeMinutesItemType")
        Me.relationUserAccountMinutesItemVote = Me.Relations("UserAccountMinutesItemVote")
        Me.relationVoterRoleMinutesItemVote = Me.Relations("VoterRoleMinutesItemVote")
        Me.relationVoteMinutesItemVote = Me.Relations("VoteMinutesItemVote")
        Me.relationMinutesItemMinutesItemVote = Me.Relations("MinutesItemMinutesItemVote")
        Me.relationLegiFileTypeVoteResult = Me.Relations("LegiFileTypeVoteResult")
        Me.relationMinutesItemTypeVoteResult = Me.Relations("MinutesItemTypeVoteResult")
        Me.relationFK_VoteResultRouting_VoteResult = Me.Relations("FK_VoteResultRouting_VoteResult")
        Me.relationRecipientTypeRecipient = Me.Relations("RecipientTypeRecipient")
        Me.relationRecipientDistributionListRecipient = Me.Relations("RecipientDistributionListRecipient")
        Me.relationDistributionListDistributionListRecipient = Me.Relations("DistributionListDistributionListRecipient")
        Me.relationRecipientResolutionRecipient = Me.Relations("RecipientResolutionRecipient")
        Me.relationResolutionResolutionRecipient = Me.Relations("ResolutionResolutionRecipient")
        Me.relationDocumentLookupDocument_RefLookup2 = Me.Relations("DocumentLookupDocument_RefLookup2")
        Me.relationDocumentLookupDocument_RefLookup1 = Me.Relations("DocumentLookupDocument_RefLookup1")
        Me.relationDocumentTypeDocument = Me.Relations("DocumentTypeDocument")
        Me.relationFileFormatDocumentType = Me.Relations("FileFormatDocumentType")
        Me.relationDocumentTypeDocumentLookup = Me.Relations("DocumentTypeDocumentLookup")
        Me.relationDistributionListLegalNoticeType = Me.Relations("DistributionListLegalNoticeType")
        Me.relationLegalNoticeStatusLegalNotice = Me.Relations("LegalNoticeStatusLegalNotice")
        Me.relationResolutionLegalNotice = Me.Relations("ResolutionLegalNotice")
        Me.relationLegalNoticeTypeLegalNotice = Me.Relations("LegalNoticeTypeLegalNotice")
        Me.relationRecipientLetter = Me.Relations("RecipientLetter")
        Me.relationMinutesLetter = Me.Relations("MinutesLetter")
        Me.relationLetterTypeLetter = Me.Relations("LetterTypeLetter")
        Me.relationLegalNoticeLetterItem = Me.Relations("LegalNoticeLetterItem")
        Me.relationResolutionLetterItem = Me.Relations("ResolutionLetterItem")
        Me.relationLetterLetterItem = Me.Relations("LetterLetterItem")
        Me.relationDepartmentProject = Me.Relations("DepartmentProject")
        Me.relationProjectTypeProject = Me.Relations("ProjectTypeProject")
        Me.relationResolutionResolutionBudgetLine = Me.Relations("ResolutionResolutionBudgetLine")
        Me.relationBudgetLineSourceResolutionBudgetLine = Me.Relations("BudgetLineSourceResolutionBudgetLine")
        Me.relationFK_AttachmentCategory_Attachment = Me.Relations("FK_AttachmentCategory_Attachment")
        Me.relationDepartmentAttachment = Me.Relations("DepartmentAttachment")
        Me.relationUserAccountAttachment_Updated = Me.Relations("UserAccountAttachment_Updated")
        Me.relationAttachmentVisibilityAttachment = Me.Relations("AttachmentVisibilityAttachment")
        Me.relationAttachmentTypeAttachment = Me.Relations("AttachmentTypeAttachment")
        Me.relationAttachmentIncludeOptionAttachment_Letter = Me.Relations("AttachmentIncludeOptionAttachment_Letter")
        Me.relationAttachmentIncludeOptionAttachment_Agenda = Me.Relations("AttachmentIncludeOptionAttachment_Agenda")
        Me.relationFileFormatAttachment = Me.Relations("FileFormatAttachment")
        Me.relationUserAccountAttachment_Created = Me.Relations("UserAccountAttachment_Created")
        Me.relationResolutionAttachment = Me.Relations("ResolutionAttachment")
        Me.relationFK_UserAgent_UserConnection = Me.Relations("FK_UserAgent_UserConnection")
        Me.relationUserConnectionStatusUserConnection = Me.Relations("UserConnectionStatusUserConnection")
        Me.relationUserAccountUserConnection = Me.Relations("UserAccountUserConnection")
        Me.relationUserAccountUserSetting = Me.Relations("UserAccountUserSetting")
        Me.relationUserAccountResolutionSponsor = Me.Relations("UserAccountResolutionSponsor")
        Me.relationResolutionResolutionSponsor = Me.Relations("ResolutionResolutionSponsor")
        Me.relationRecordTypeAccessLog = Me.Relations("RecordTypeAccessLog")
        Me.relationUserAccountAccessLog = Me.Relations("UserAccountAccessLog")
        Me.relationFK_VotePassBasis_LegiFileType = Me.Relations("FK_VotePassBasis_LegiFileType")
        Me.relationFK_FullNumResetPolicy_LegiFileType = Me.Relations("FK_FullNumResetPolicy_LegiFileType")
        Me.relationDepartmentLegiFileType = Me.Relations("DepartmentLegiFileType")
        Me.relationTemplateLegiFileType_Appendix = Me.Relations("TemplateLegiFileType_Appendix")
        Me.relationTemplateLegiFileType_Printout = Me.Relations("TemplateLegiFileType_Printout")
        Me.relationUserAccountTask_Updated = Me.Relations("UserAccountTask_Updated")
        Me.relationUserAccountTask_Created = Me.Relations("UserAccountTask_Created")
        Me.relationResolutionTask = Me.Relations("ResolutionTask")
        Me.relationTaskPriorityTask = Me.Relations("TaskPriorityTask")
        Me.relationTaskStatusTask = Me.Relations("TaskStatusTask")
        Me.relationContentFileTypeContentFile = Me.Relations("ContentFileTypeContentFile")
        Me.relationFunctionalCategoryCategoryWorkItem = Me.Relations("FunctionalCategoryCategoryWorkItem")
        Me.relationProjectCategoryWorkItem = Me.Relations("ProjectCategoryWorkItem")
        Me.relationDepartmentCategoryWorkItem_From = Me.Relations("DepartmentCategoryWorkItem_From")
        Me.relationUserAccountCategoryWorkItem = Me.Relations("UserAccountCategoryWorkItem")
        Me.relationDepartmentCategoryWorkItem = Me.Relations("DepartmentCategoryWorkItem")
        Me.relationWorkItemTypeCategoryWorkItem = Me.Relations("WorkItemTypeCategoryWorkItem")
        Me.relationResolutionCategoryCategoryWorkItem = Me.Relations("ResolutionCategoryCategoryWorkItem")
        Me.relationMeetingTypeMeetingSegment = Me.Relations("MeetingTypeMeetingSegment")
        Me.relationMediaEventMedia = Me.Relations("MediaEventMedia")
        Me.relationMeetingMedia = Me.Relations("MeetingMedia")
        Me.relationUserAccountMedia_Updated = Me.Relations("UserAccountMedia_Updated")
        Me.relationUserAccountMedia_Created = Me.Relations("UserAccountMedia_Created")
        Me.relationMediaStatusMedia = Me.Relations("MediaStatusMedia")
        Me.relationMediaEncoderMedia = Me.Relations("MediaEncoderMedia")
        Me.relationFK_MediaVaultStatus_Media = Me.Relations("FK_MediaVaultStatus_Media")
        Me.relationFK_MediaEncoderStatus_MediaEncoder = Me.Relations("FK_MediaEncoderStatus_MediaEncoder")
        Me.relationFK_MediaEncoderProfile_MediaEncoder = Me.Relations("FK_MediaEncoderProfile_MediaEncoder")
        Me.relationDepartmentTemplateSet = Me.Relations("DepartmentTemplateSet")
        Me.relationTemplateTemplateSetItem = Me.Relations("TemplateTemplateSetItem")
        Me.relationTemplateSetDocTypeTemplateSetItem = Me.Relations("TemplateSetDocTypeTemplateSetItem")
        Me.relationTemplateTypeTemplateSetItem = Me.Relations("TemplateTypeTemplateSetItem")
        Me.relationTemplateSetTemplateSetItem = Me.Relations("TemplateSetTemplateSetItem")
        Me.relationTemplateTypeTemplateSetTypeUsage = Me.Relations("TemplateTypeTemplateSetTypeUsage")
        Me.relationTemplateSetDocTypeTemplateSetTypeUsage = Me.Relations("TemplateSetDocTypeTemplateSetTypeUsage")
        Me.relationTemplateSetTemplateSetSetting = Me.Relations("TemplateSetTemplateSetSetting")
        Me.relationUserAccountTaidenMic = Me.Relations("UserAccountTaidenMic")
        Me.relationTaidenConfigTaidenMic = Me.Relations("TaidenConfigTaidenMic")
        Me.relationMediaEventTypeMediaEvent = Me.Relations("MediaEventTypeMediaEvent")
        Me.relationLegiFileTypeLegiLookup = Me.Relations("LegiFileTypeLegiLookup")
        Me.relationVisibilitySavedView = Me.Relations("VisibilitySavedView")
        Me.relationViewTypeSavedView = Me.Relations("ViewTypeSavedView")
        Me.relationDepartmentSavedView = Me.Relations("DepartmentSavedView")
        Me.relationMediaEncoderMediaRouting = Me.Relations("MediaEncoderMediaRouting")
        Me.relationFK_MediaEncoder_MediaRouting = Me.Relations("FK_MediaEncoder_MediaRouting")
        Me.relationFunctionalCategoryResolutionFunction = Me.Relations("FunctionalCategoryResolutionFunction")
        Me.relationResolutionResolutionFunction = Me.Relations("ResolutionResolutionFunction")
        Me.relationProjectResolutionProject = Me.Relations("ProjectResolutionProject")
        Me.relationResolutionResolutionProject = Me.Relations("ResolutionResolutionProject")
        Me.relationAttachmentReviewStatusAttachmentReview = Me.Relations("AttachmentReviewStatusAttachmentReview")
        Me.relationUserAccountAttachmentReview = Me.Relations("UserAccountAttachmentReview")
        Me.relationDepartmentAttachmentReview = Me.Relations("DepartmentAttachmentReview")
        Me.relationAttachmentAttachmentReview = Me.Relations("AttachmentAttachmentReview")
        Me.relationResolutionLinkTypeResolutionLink = Me.Relations("ResolutionLinkTypeResolutionLink")
        Me.relationResolutionResLink = Me.Relations("ResolutionResLink")
        Me.relationUserAccountResLog = Me.Relations("UserAccountResLog")
        Me.relationResolutionSaveReasonResLog = Me.Relations("ResolutionSaveReasonResLog")
        Me.relationAttachmentResLog = Me.Relations("AttachmentResLog")
        Me.relationResolutionResLog = Me.Relations("ResolutionResLog")
        Me.relationFK_Template_DocRevision = Me.Relations("FK_Template_DocRevision")
        Me.relationAttachmentDocRevision = Me.Relations("AttachmentDocRevision")
        Me.relationResolutionDocRevision = Me.Relations("ResolutionDocRevision")
        Me.relationFK_ResolutionCategory_CategoryVisibility = Me.Relations("FK_ResolutionCategory_CategoryVisibility")
        Me.relationFK_LegiFileType_CategoryVisibility = Me.Relations("FK_LegiFileType_CategoryVisibility")
        Me.relationFK_Department_CategoryVisibility = Me.Relations("FK_Department_CategoryVisibility")
        Me.relationFK_FunctionalCategory_FunctionVisibility = Me.Relations("FK_FunctionalCategory_FunctionVisibility")
        Me.relationFK_ResolutionCategory_FunctionVisibility = Me.Relations("FK_ResolutionCategory_FunctionVisibility")
        Me.relationFK_Department_FunctionVisibility = Me.Relations("FK_Department_FunctionVisibility")
        Me.relationFK_TranscriptLine_Transcript = Me.Relations("FK_TranscriptLine_Transcript")
        Me.relationFK_ResolutionApproval_WorkItemNotice = Me.Relations("FK_ResolutionApproval_WorkItemNotice")
        Me.relationFK_LegalNotice_UserDiscussion = Me.Relations("FK_LegalNotice_UserDiscussion")
        Me.relationFK_UserAccount_UserDiscussion = Me.Relations("FK_UserAccount_UserDiscussion")
        Me.relationFK_Communication_UserDiscussion = Me.Relations("FK_Communication_UserDiscussion")
        Me.relationFK_PublicHearing_UserDiscussion = Me.Relations("FK_PublicHearing_UserDiscussion")
        Me.relationFK_Meeting_UserDiscussion = Me.Relations("FK_Meeting_UserDiscussion")
        Me.relationFK_Resolution_UserDiscussion = Me.Relations("FK_Resolution_UserDiscussion")
        Me.relationFK_UserDiscussionVisibility_UserDiscussion = Me.Relations("FK_UserDiscussionVisibility_UserDiscussion")
        Me.relationFK_Resolution_Snapshot = Me.Relations("FK_Resolution_Snapshot")
        Me.relationFK_Communication_Snapshot = Me.Relations("FK_Communication_Snapshot")
        Me.relationFK_Attachment_Snapshot = Me.Relations("FK_Attachment_Snapshot")
        Me.relationFK_Template_History = Me.Relations("FK_Template_History")
        Me.relationFK_Minutes_History = Me.Relations("FK_Minutes_History")
        Me.relationFK_Agenda_History = Me.Relations("FK_Agenda_History")
        Me.relationFK_UserAccount_AgendaUpdateRequest1 = Me.Relations("FK_UserAccount_AgendaUpdateRequest1")
        Me.relationFK_UserAccount_AgendaUpdateRequest = Me.Relations("FK_UserAccount_AgendaUpdateRequest")
        Me.relationFK_AgendaItem_AgendaUpdateRequest = Me.Relations("FK_AgendaItem_AgendaUpdateRequest")
        Me.relationFK_Agenda_AgendaUpdateRequest = Me.Relations("FK_Agenda_AgendaUpdateRequest")
        Me.relationFK_TemplateType_TemplateUsage = Me.Relations("FK_TemplateType_TemplateUsage")
        Me.relationFK_Template_TemplateUsage = Me.Relations("FK_Template_TemplateUsage")
        Me.relationFK_MinutesItem_SnapshotUsage = Me.Relations("FK_MinutesItem_SnapshotUsage")
        Me.relationFK_AgendaItem_SnapshotUsage = Me.Relations("FK_AgendaItem_SnapshotUsage")
        Me.relationFK_SnapshotUsage_Snapshot = Me.Relations("FK_SnapshotUsage_Snapshot")
        Me.relationFK_Task_TaskAssignment = Me.Relations("FK_Task_TaskAssignment")
        Me.relationFK_FullNumResetPolicy_AttachmentCategory = Me.Relations("FK_FullNumResetPolicy_AttachmentCategory")
        Me.relationFK_AnnotationGroup_Annotation = Me.Relations("FK_AnnotationGroup_Annotation")
        Me.relationUserAccount_SecurityLockOut = Me.Relations("UserAccount_SecurityLockOut")
        Me.relationFK_TranscriptLine_TranscriptLineType = Me.Relations("FK_TranscriptLine_TranscriptLineType")
        Me.relationMediaEvent_Transcript = Me.Relations("MediaEvent_Transcript")
        Me.relationMeeting_Transcript = Me.Relations("Meeting_Transcript")
        Me.relationUserAccount_WorkItemNotice = Me.Relations("UserAccount_WorkItemNotice")
    End Sub
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Department")) Is Nothing) Then
                MyBase.Tables.Add(New DepartmentDataTable(ds.Tables("Department")))
            End If
            If (Not (ds.Tables("AgencySetting")) Is Nothing) Then
                MyBase.Tables.Add(New AgencySettingDataTable(ds.Tables("AgencySetting")))
            End If
            If (Not (ds.Tables("MeetingType")) Is Nothing) Then
                MyBase.Tables.Add(New MeetingTypeDataTable(ds.Tables("MeetingType")))
            End If
            If (Not (ds.Tables("MeetingLocation")) Is Nothing) Then
                MyBase.Tables.Add(New MeetingLocationDataTable(ds.Tables("MeetingLocation")))
            End If
            If (Not (ds.Tables("PublicHearingStatus")) Is Nothing) Then
                MyBase.Tables.Add(New PublicHearingStatusDataTable(ds.Tables("PublicHearingStatus")))
            End If
            If (Not (ds.Tables("ResolutionApprovalStatus")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionApprovalStatusDataTable(ds.Tables("ResolutionApprovalStatus")))
            End If
            If (Not (ds.Tables("ResolutionStatus")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionStatusDataTable(ds.Tables("ResolutionStatus")))
            End If
            If (Not (ds.Tables("AttendanceStatus")) Is Nothing) Then
                MyBase.Tables.Add(New AttendanceStatusDataTable(ds.Tables("AttendanceStatus")))
            End If
            If (Not (ds.Tables("UserAccount")) Is Nothing) Then
                MyBase.Tables.Add(New UserAccountDataTable(ds.Tables("UserAccount")))
            End If
            If (Not (ds.Tables("UserDepartment")) Is Nothing) Then
                MyBase.Tables.Add(New UserDepartmentDataTable(ds.Tables("UserDepartment")))
            End If
            If (Not (ds.Tables("UserDelegate")) Is Nothing) Then
                MyBase.Tables.Add(New UserDelegateDataTable(ds.Tables("UserDelegate")))
            End If
            If (Not (ds.Tables("ResolutionCategory")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionCategoryDataTable(ds.Tables("ResolutionCategory")))
            End If
            If (Not (ds.Tables("ResolutionSaveReason")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionSaveReasonDataTable(ds.Tables("ResolutionSaveReason")))
            End If
            If (Not (ds.Tables("Meeting")) Is Nothing) Then
                MyBase.Tables.Add(New MeetingDataTable(ds.Tables("Meeting")))
            End If
            If (Not (ds.Tables("FileFormat")) Is Nothing) Then
                MyBase.Tables.Add(New FileFormatDataTable(ds.Tables("FileFormat")))
            End If
            If (Not (ds.Tables("TemplateType")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateTypeDataTable(ds.Tables("TemplateType")))
            End If
            If (Not (ds.Tables("Template")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateDataTable(ds.Tables("Template")))
            End If
            If (Not (ds.Tables("MeetingStatus")) Is Nothing) Then
                MyBase.Tables.Add(New MeetingStatusDataTable(ds.Tables("MeetingStatus")))
            End If
            If (Not (ds.Tables("Resolution")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionDataTable(ds.Tables("Resolution")))
            End If
            If (Not (ds.Tables("ResolutionApproval")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionApprovalDataTable(ds.Tables("ResolutionApproval")))
            End If
            If (Not (ds.Tables("ResLinkType")) Is Nothing) Then
                MyBase.Tables.Add(New ResLinkTypeDataTable(ds.Tables("ResLinkType")))
            End If
            If (Not (ds.Tables("UserMRU")) Is Nothing) Then
                MyBase.Tables.Add(New UserMRUDataTable(ds.Tables("UserMRU")))
            End If
            If (Not (ds.Tables("CommunicationType")) Is Nothing) Then
                MyBase.Tables.Add(New CommunicationTypeDataTable(ds.Tables("CommunicationType")))
            End If
            If (Not (ds.Tables("Communication")) Is Nothing) Then
                MyBase.Tables.Add(New CommunicationDataTable(ds.Tables("Communication")))
            End If
            If (Not (ds.Tables("Agenda")) Is Nothing) Then
                MyBase.Tables.Add(New AgendaDataTable(ds.Tables("Agenda")))
            End If
            If (Not (ds.Tables("AgendaItem")) Is Nothing) Then
                MyBase.Tables.Add(New AgendaItemDataTable(ds.Tables("AgendaItem")))
            End If
            If (Not (ds.Tables("PublicHearing")) Is Nothing) Then
                MyBase.Tables.Add(New PublicHearingDataTable(ds.Tables("PublicHearing")))
            End If
            If (Not (ds.Tables("Attendance")) Is Nothing) Then
                MyBase.Tables.Add(New AttendanceDataTable(ds.Tables("Attendance")))
            End If
            If (Not (ds.Tables("Minutes")) Is Nothing) Then
                MyBase.Tables.Add(New MinutesDataTable(ds.Tables("Minutes")))
            End If
            If (Not (ds.Tables("MinutesItem")) Is Nothing) Then
                MyBase.Tables.Add(New MinutesItemDataTable(ds.Tables("MinutesItem")))
            End If
            If (Not (ds.Tables("MinutesItemType")) Is Nothing) Then
                MyBase.Tables.Add(New MinutesItemTypeDataTable(ds.Tables("MinutesItemType")))
            End If
            If (Not (ds.Tables("MinutesItemVote")) Is Nothing) Then
                MyBase.Tables.Add(New MinutesItemVoteDataTable(ds.Tables("MinutesItemVote")))
            End If
            If (Not (ds.Tables("Vote")) Is Nothing) Then
                MyBase.Tables.Add(New VoteDataTable(ds.Tables("Vote")))
            End If
            If (Not (ds.Tables("VoteResult")) Is Nothing) Then
                MyBase.Tables.Add(New VoteResultDataTable(ds.Tables("VoteResult")))
            End If
            If (Not (ds.Tables("VoterRole")) Is Nothing) Then
                MyBase.Tables.Add(New VoterRoleDataTable(ds.Tables("VoterRole")))
            End If
            If (Not (ds.Tables("MinutesStatus")) Is Nothing) Then
                MyBase.Tables.Add(New MinutesStatusDataTable(ds.Tables("MinutesStatus")))
            End If
            If (Not (ds.Tables("Recipient")) Is Nothing) Then
                MyBase.Tables.Add(New RecipientDataTable(ds.Tables("Recipient")))
            End If
            If (Not (ds.Tables("DistributionList")) Is Nothing) Then
                MyBase.Tables.Add(New DistributionListDataTable(ds.Tables("DistributionList")))
            End If
            If (Not (ds.Tables("DistributionListRecipient")) Is Nothing) Then
                MyBase.Tables.Add(New DistributionListRecipientDataTable(ds.Tables("DistributionListRecipient")))
            End If
            If (Not (ds.Tables("ResolutionRecipient")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionRecipientDataTable(ds.Tables("ResolutionRecipient")))
            End If
            If (Not (ds.Tables("CommunicationStatus")) Is Nothing) Then
                MyBase.Tables.Add(New CommunicationStatusDataTable(ds.Tables("CommunicationStatus")))
            End If
            If (Not (ds.Tables("Document")) Is Nothing) Then
                MyBase.Tables.Add(New DocumentDataTable(ds.Tables("Document")))
            End If
            If (Not (ds.Tables("DocumentType")) Is Nothing) Then
                MyBase.Tables.Add(New DocumentTypeDataTable(ds.Tables("DocumentType")))
            End If
            If (Not (ds.Tables("DocumentLookup")) Is Nothing) Then
                MyBase.Tables.Add(New DocumentLookupDataTable(ds.Tables("DocumentLookup")))
            End If
            If (Not (ds.Tables("LegalNoticeType")) Is Nothing) Then
                MyBase.Tables.Add(New LegalNoticeTypeDataTable(ds.Tables("LegalNoticeType")))
            End If
            If (Not (ds.Tables("LegalNotice")) Is Nothing) Then
                MyBase.Tables.Add(New LegalNoticeDataTable(ds.Tables("LegalNotice")))
            End If
            If (Not (ds.Tables("LegalNoticeStatus")) Is Nothing) Then
                MyBase.Tables.Add(New LegalNoticeStatusDataTable(ds.Tables("LegalNoticeStatus")))
            End If
            If (Not (ds.Tables("LetterType")) Is Nothing) Then
                MyBase.Tables.Add(New LetterTypeDataTable(ds.Tables("LetterType")))
            End If
            If (Not (ds.Tables("Letter")) Is Nothing) Then
                MyBase.Tables.Add(New LetterDataTable(ds.Tables("Letter")))
            End If
            If (Not (ds.Tables("LetterItem")) Is Nothing) Then
                MyBase.Tables.Add(New LetterItemDataTable(ds.Tables("LetterItem")))
            End If
            If (Not (ds.Tables("FunctionalCategory")) Is Nothing) Then
                MyBase.Tables.Add(New FunctionalCategoryDataTable(ds.Tables("FunctionalCategory")))
            End If
            If (Not (ds.Tables("ProjectType")) Is Nothing) Then
                MyBase.Tables.Add(New ProjectTypeDataTable(ds.Tables("ProjectType")))
            End If
            If (Not (ds.Tables("Project")) Is Nothing) Then
                MyBase.Tables.Add(New ProjectDataTable(ds.Tables("Project")))
            End If
            If (Not (ds.Tables("BudgetSource")) Is Nothing) Then
                MyBase.Tables.Add(New BudgetSourceDataTable(ds.Tables("BudgetSource")))
            End If
            If (Not (ds.Tables("ResolutionBudgetLine")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionBudgetLineDataTable(ds.Tables("ResolutionBudgetLine")))
            End If
            If (Not (ds.Tables("Attachment")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentDataTable(ds.Tables("Attachment")))
            End If
            If (Not (ds.Tables("UserType")) Is Nothing) Then
                MyBase.Tables.Add(New UserTypeDataTable(ds.Tables("UserType")))
            End If
            If (Not (ds.Tables("UserConnection")) Is Nothing) Then
                MyBase.Tables.Add(New UserConnectionDataTable(ds.Tables("UserConnection")))
            End If
            If (Not (ds.Tables("UserConnectionStatus")) Is Nothing) Then
                MyBase.Tables.Add(New UserConnectionStatusDataTable(ds.Tables("UserConnectionStatus")))
            End If
            If (Not (ds.Tables("UserSetting")) Is Nothing) Then
                MyBase.Tables.Add(New UserSettingDataTable(ds.Tables("UserSetting")))
            End If
            If (Not (ds.Tables("ResolutionSponsor")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionSponsorDataTable(ds.Tables("ResolutionSponsor")))
            End If
            If (Not (ds.Tables("Agency")) Is Nothing) Then
                MyBase.Tables.Add(New AgencyDataTable(ds.Tables("Agency")))
            End If
            If (Not (ds.Tables("AccessLog")) Is Nothing) Then
                MyBase.Tables.Add(New AccessLogDataTable(ds.Tables("AccessLog")))
            End If
            If (Not (ds.Tables("RecordType")) Is Nothing) Then
                MyBase.Tables.Add(New RecordTypeDataTable(ds.Tables("RecordType")))
            End If
            If (Not (ds.Tables("AttachmentIncludeOption")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentIncludeOptionDataTable(ds.Tables("AttachmentIncludeOption")))
            End If
            If (Not (ds.Tables("AttachmentType")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentTypeDataTable(ds.Tables("AttachmentType")))
            End If
            If (Not (ds.Tables("AttachmentVisibility")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentVisibilityDataTable(ds.Tables("AttachmentVisibility")))
            End If
            If (Not (ds.Tables("LegiFileType")) Is Nothing) Then
                MyBase.Tables.Add(New LegiFileTypeDataTable(ds.Tables("LegiFileType")))
            End If
            If (Not (ds.Tables("Task")) Is Nothing) Then
                MyBase.Tables.Add(New TaskDataTable(ds.Tables("Task")))
            End If
            If (Not (ds.Tables("TaskStatus")) Is Nothing) Then
                MyBase.Tables.Add(New TaskStatusDataTable(ds.Tables("TaskStatus")))
            End If
            If (Not (ds.Tables("TaskPriority")) Is Nothing) Then
                MyBase.Tables.Add(New TaskPriorityDataTable(ds.Tables("TaskPriority")))
            End If
            If (Not (ds.Tables("BigFile")) Is Nothing) Then
                MyBase.Tables.Add(New BigFileDataTable(ds.Tables("BigFile")))
            End If
            If (Not (ds.Tables("OrgGroupType")) Is Nothing) Then
                MyBase.Tables.Add(New OrgGroupTypeDataTable(ds.Tables("OrgGroupType")))
            End If
            If (Not (ds.Tables("ContentFile")) Is Nothing) Then
                MyBase.Tables.Add(New ContentFileDataTable(ds.Tables("ContentFile")))
            End If
            If (Not (ds.Tables("ContentFileType")) Is Nothing) Then
                MyBase.Tables.Add(New ContentFileTypeDataTable(ds.Tables("ContentFileType")))
            End If
            If (Not (ds.Tables("WorkItemType")) Is Nothing) Then
                MyBase.Tables.Add(New WorkItemTypeDataTable(ds.Tables("WorkItemType")))
            End If
            If (Not (ds.Tables("CategoryWorkItem")) Is Nothing) Then
                MyBase.Tables.Add(New CategoryWorkItemDataTable(ds.Tables("CategoryWorkItem")))
            End If
            If (Not (ds.Tables("MeetingSegment")) Is Nothing) Then
                MyBase.Tables.Add(New MeetingSegmentDataTable(ds.Tables("MeetingSegment")))
            End If
            If (Not (ds.Tables("OutlineFormat")) Is Nothing) Then
                MyBase.Tables.Add(New OutlineFormatDataTable(ds.Tables("OutlineFormat")))
            End If
            If (Not (ds.Tables("Media")) Is Nothing) Then
                MyBase.Tables.Add(New MediaDataTable(ds.Tables("Media")))
            End If
            If (Not (ds.Tables("MediaStatus")) Is Nothing) Then
                MyBase.Tables.Add(New MediaStatusDataTable(ds.Tables("MediaStatus")))
            End If
            If (Not (ds.Tables("MediaEncoder")) Is Nothing) Then
                MyBase.Tables.Add(New MediaEncoderDataTable(ds.Tables("MediaEncoder")))
            End If
            If (Not (ds.Tables("RecipientType")) Is Nothing) Then
                MyBase.Tables.Add(New RecipientTypeDataTable(ds.Tables("RecipientType")))
            End If
            If (Not (ds.Tables("TemplateSet")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateSetDataTable(ds.Tables("TemplateSet")))
            End If
            If (Not (ds.Tables("TemplateSetDocType")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateSetDocTypeDataTable(ds.Tables("TemplateSetDocType")))
            End If
            If (Not (ds.Tables("TemplateSetItem")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateSetItemDataTable(ds.Tables("TemplateSetItem")))
            End If
            If (Not (ds.Tables("TemplateSetTypeUsage")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateSetTypeUsageDataTable(ds.Tables("TemplateSetTypeUsage")))
            End If
            If (Not (ds.Tables("TemplateSetSetting")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateSetSettingDataTable(ds.Tables("TemplateSetSetting")))
            End If
            If (Not (ds.Tables("TaidenConfig")) Is Nothing) Then
                MyBase.Tables.Add(New TaidenConfigDataTable(ds.Tables("TaidenConfig")))
            End If
            If (Not (ds.Tables("TaidenMic")) Is Nothing) Then
                MyBase.Tables.Add(New TaidenMicDataTable(ds.Tables("TaidenMic")))
            End If
            If (Not (ds.Tables("MediaEventType")) Is Nothing) Then
                MyBase.Tables.Add(New MediaEventTypeDataTable(ds.Tables("MediaEventType")))
            End If
            If (Not (ds.Tables("MediaEvent")) Is Nothing) Then
                MyBase.Tables.Add(New MediaEventDataTable(ds.Tables("MediaEvent")))
            End If
            If (Not (ds.Tables("LegiLookup")) Is Nothing) Then
                MyBase.Tables.Add(New LegiLookupDataTable(ds.Tables("LegiLookup")))
            End If
            If (Not (ds.Tables("SavedView")) Is Nothing) Then
                MyBase.Tables.Add(New SavedViewDataTable(ds.Tables("SavedView")))
            End If
            If (Not (ds.Tables("ViewType")) Is Nothing) Then
                MyBase.Tables.Add(New ViewTypeDataTable(ds.Tables("ViewType")))
            End If
            If (Not (ds.Tables("Visibility")) Is Nothing) Then
                MyBase.Tables.Add(New VisibilityDataTable(ds.Tables("Visibility")))
            End If
            If (Not (ds.Tables("FlagStatus")) Is Nothing) Then
                MyBase.Tables.Add(New FlagStatusDataTable(ds.Tables("FlagStatus")))
            End If
            If (Not (ds.Tables("MediaRouting")) Is Nothing) Then
                MyBase.Tables.Add(New MediaRoutingDataTable(ds.Tables("MediaRouting")))
            End If
            If (Not (ds.Tables("ResolutionFunction")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionFunctionDataTable(ds.Tables("ResolutionFunction")))
            End If
            If (Not (ds.Tables("ResolutionProject")) Is Nothing) Then
                MyBase.Tables.Add(New ResolutionProjectDataTable(ds.Tables("ResolutionProject")))
            End If
            If (Not (ds.Tables("AttachmentReviewStatus")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentReviewStatusDataTable(ds.Tables("AttachmentReviewStatus")))
            End If
            If (Not (ds.Tables("AttachmentReview")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentReviewDataTable(ds.Tables("AttachmentReview")))
            End If
            If (Not (ds.Tables("ResLink")) Is Nothing) Then
                MyBase.Tables.Add(New ResLinkDataTable(ds.Tables("ResLink")))
            End If
            If (Not (ds.Tables("ResLog")) Is Nothing) Then
                MyBase.Tables.Add(New ResLogDataTable(ds.Tables("ResLog")))
            End If
            If (Not (ds.Tables("DocRevision")) Is Nothing) Then
                MyBase.Tables.Add(New DocRevisionDataTable(ds.Tables("DocRevision")))
            End If
            If (Not (ds.Tables("SecurityLockOut")) Is Nothing) Then
                MyBase.Tables.Add(New SecurityLockOutDataTable(ds.Tables("SecurityLockOut")))
            End If
            If (Not (ds.Tables("CategoryVisibility")) Is Nothing) Then
                MyBase.Tables.Add(New CategoryVisibilityDataTable(ds.Tables("CategoryVisibility")))
            End If
            If (Not (ds.Tables("FunctionVisibility")) Is Nothing) Then
                MyBase.Tables.Add(New FunctionVisibilityDataTable(ds.Tables("FunctionVisibility")))
            End If
            If (Not (ds.Tables("Transcript")) Is Nothing) Then
                MyBase.Tables.Add(New TranscriptDataTable(ds.Tables("Transcript")))
            End If
            If (Not (ds.Tables("TranscriptLineType")) Is Nothing) Then
                MyBase.Tables.Add(New TranscriptLineTypeDataTable(ds.Tables("TranscriptLineType")))
            End If
            If (Not (ds.Tables("TranscriptLine")) Is Nothing) Then
                MyBase.Tables.Add(New TranscriptLineDataTable(ds.Tables("TranscriptLine")))
            End If
            If (Not (ds.Tables("UserComment")) Is Nothing) Then
                MyBase.Tables.Add(New UserCommentDataTable(ds.Tables("UserComment")))
            End If
            If (Not (ds.Tables("TranscodeStatus")) Is Nothing) Then
                MyBase.Tables.Add(New TranscodeStatusDataTable(ds.Tables("TranscodeStatus")))
            End If
            If (Not (ds.Tables("Tag")) Is Nothing) Then
                MyBase.Tables.Add(New TagDataTable(ds.Tables("Tag")))
            End If
            If (Not (ds.Tables("MediaVaultStatus")) Is Nothing) Then
                MyBase.Tables.Add(New MediaVaultStatusDataTable(ds.Tables("MediaVaultStatus")))
            End If
            If (Not (ds.Tables("MediaServerType")) Is Nothing) Then
                MyBase.Tables.Add(New MediaServerTypeDataTable(ds.Tables("MediaServerType")))
            End If
            If (Not (ds.Tables("ErrorTranslation")) Is Nothing) Then
                MyBase.Tables.Add(New ErrorTranslationDataTable(ds.Tables("ErrorTranslation")))
            End If
            If (Not (ds.Tables("WorkItemNotice")) Is Nothing) Then
                MyBase.Tables.Add(New WorkItemNoticeDataTable(ds.Tables("WorkItemNotice")))
            End If
            If (Not (ds.Tables("UserDiscussion")) Is Nothing) Then
                MyBase.Tables.Add(New UserDiscussionDataTable(ds.Tables("UserDiscussion")))
            End If
            If (Not (ds.Tables("UserDiscussionVisibility")) Is Nothing) Then
                MyBase.Tables.Add(New UserDiscussionVisibilityDataTable(ds.Tables("UserDiscussionVisibility")))
            End If
            If (Not (ds.Tables("SpeakerSignup")) Is Nothing) Then
                MyBase.Tables.Add(New SpeakerSignupDataTable(ds.Tables("SpeakerSignup")))
            End If
            If (Not (ds.Tables("MediaEncoderStatus")) Is Nothing) Then
                MyBase.Tables.Add(New MediaEncoderStatusDataTable(ds.Tables("MediaEncoderStatus")))
            End If
            If (Not (ds.Tables("Snapshot")) Is Nothing) Then
                MyBase.Tables.Add(New SnapshotDataTable(ds.Tables("Snapshot")))
            End If
            If (Not (ds.Tables("History")) Is Nothing) Then
                MyBase.Tables.Add(New HistoryDataTable(ds.Tables("History")))
            End If
            If (Not (ds.Tables("AgendaUpdateRequest")) Is Nothing) Then
                MyBase.Tables.Add(New AgendaUpdateRequestDataTable(ds.Tables("AgendaUpdateRequest")))
            End If
            If (Not (ds.Tables("VotePassBasis")) Is Nothing) Then
                MyBase.Tables.Add(New VotePassBasisDataTable(ds.Tables("VotePassBasis")))
            End If
            If (Not (ds.Tables("Terminology")) Is Nothing) Then
                MyBase.Tables.Add(New TerminologyDataTable(ds.Tables("Terminology")))
            End If
            If (Not (ds.Tables("FullNumResetPolicy")) Is Nothing) Then
                MyBase.Tables.Add(New FullNumResetPolicyDataTable(ds.Tables("FullNumResetPolicy")))
            End If
            If (Not (ds.Tables("TemplateUsage")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateUsageDataTable(ds.Tables("TemplateUsage")))
            End If
            If (Not (ds.Tables("SnapshotUsage")) Is Nothing) Then
                MyBase.Tables.Add(New SnapshotUsageDataTable(ds.Tables("SnapshotUsage")))
            End If
            If (Not (ds.Tables("TaskAssignment")) Is Nothing) Then
                MyBase.Tables.Add(New TaskAssignmentDataTable(ds.Tables("TaskAssignment")))
            End If
            If (Not (ds.Tables("AttachmentCategory")) Is Nothing) Then
                MyBase.Tables.Add(New AttachmentCategoryDataTable(ds.Tables("AttachmentCategory")))
            End If
            If (Not (ds.Tables("VoteResultRouting")) Is Nothing) Then
                MyBase.Tables.Add(New VoteResultRoutingDataTable(ds.Tables("VoteResultRouting")))
            End If
            If (Not (ds.Tables("MediaEncoderProfile")) Is Nothing) Then
                MyBase.Tables.Add(New MediaEncoderProfileDataTable(ds.Tables("MediaEncoderProfile")))
            End If
            If (Not (ds.Tables("MediaServer")) Is Nothing) Then
                MyBase.Tables.Add(New MediaServerDataTable(ds.Tables("MediaServer")))
            End If
            If (Not (ds.Tables("SvcMediaRouting")) Is Nothing) Then
                MyBase.Tables.Add(New SvcMediaRoutingDataTable(ds.Tables("SvcMediaRouting")))
            End If
            If (Not (ds.Tables("ServiceSetting")) Is Nothing) Then
                MyBase.Tables.Add(New ServiceSettingDataTable(ds.Tables("ServiceSetting")))
            End If
            If (Not (ds.Tables("TempFile")) Is Nothing) Then
                MyBase.Tables.Add(New TempFileDataTable(ds.Tables("TempFile")))
            End If
            If (Not (ds.Tables("UserAgent")) Is Nothing) Then
                MyBase.Tables.Add(New UserAgentDataTable(ds.Tables("UserAgent")))
            End If
            If (Not (ds.Tables("AnnotationGroup")) Is Nothing) Then
                MyBase.Tables.Add(New AnnotationGroupDataTable(ds.Tables("AnnotationGroup")))
            End If
            If (Not (ds.Tables("Annotation")) Is Nothing) Then
                MyBase.Tables.Add(New AnnotationDataTable(ds.Tables("Annotation")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MeetingLocation() As MeetingLocationDataTable
        Get
            Return Me.tableMeetingLocation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PublicHearingStatus() As PublicHearingStatusDataTable
        Get
            Return Me.tablePublicHearingStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionApprovalStatus() As ResolutionApprovalStatusDataTable
        Get
            Return Me.tableResolutionApprovalStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionStatus() As ResolutionStatusDataTable
        Get
            Return Me.tableResolutionStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttendanceStatus() As AttendanceStatusDataTable
        Get
            Return Me.tableAttendanceStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserAccount() As UserAccountDataTable
        Get
            Return Me.tableUserAccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserDepartment() As UserDepartmentDataTable
        Get
            Return Me.tableUserDepartment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserDelegate() As UserDelegateDataTable
        Get
            Return Me.tableUserDelegate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionCategory() As ResolutionCategoryDataTable
        Get
            Return Me.tableResolutionCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionSaveReason() As ResolutionSaveReasonDataTable
        Get
            Return Me.tableResolutionSaveReason
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Meeting() As MeetingDataTable
        Get
            Return Me.tableMeeting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FileFormat() As FileFormatDataTable
        Get
            Return Me.tableFileFormat
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateType() As TemplateTypeDataTable
        Get
            Return Me.tableTemplateType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Template() As TemplateDataTable
        Get
            Return Me.tableTemplate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MeetingStatus() As MeetingStatusDataTable
        Get
            Return Me.tableMeetingStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Resolution() As ResolutionDataTable
        Get
            Return Me.tableResolution
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionApproval() As ResolutionApprovalDataTable
        Get
            Return Me.tableResolutionApproval
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResLinkType() As ResLinkTypeDataTable
        Get
            Return Me.tableResLinkType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserMRU() As UserMRUDataTable
        Get
            Return Me.tableUserMRU
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CommunicationType() As CommunicationTypeDataTable
        Get
            Return Me.tableCommunicationType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Communication() As CommunicationDataTable
        Get
            Return Me.tableCommunication
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Agenda() As AgendaDataTable
        Get
            Return Me.tableAgenda
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AgendaItem() As AgendaItemDataTable
        Get
            Return Me.tableAgendaItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PublicHearing() As PublicHearingDataTable
        Get
            Return Me.tablePublicHearing
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Attendance() As AttendanceDataTable
        Get
            Return Me.tableAttendance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Minutes() As MinutesDataTable
        Get
            Return Me.tableMinutes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MinutesItem() As MinutesItemDataTable
        Get
            Return Me.tableMinutesItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MinutesItemType() As MinutesItemTypeDataTable
        Get
            Return Me.tableMinutesItemType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MinutesItemVote() As MinutesItemVoteDataTable
        Get
            Return Me.tableMinutesItemVote
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Vote() As VoteDataTable
        Get
            Return Me.tableVote
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VoteResult() As VoteResultDataTable
        Get
            Return Me.tableVoteResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VoterRole() As VoterRoleDataTable
        Get
            Return Me.tableVoterRole
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MinutesStatus() As MinutesStatusDataTable
        Get
            Return Me.tableMinutesStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Recipient() As RecipientDataTable
        Get
            Return Me.tableRecipient
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DistributionList() As DistributionListDataTable
        Get
            Return Me.tableDistributionList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DistributionListRecipient() As DistributionListRecipientDataTable
        Get
            Return Me.tableDistributionListRecipient
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionRecipient() As ResolutionRecipientDataTable
        Get
            Return Me.tableResolutionRecipient
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CommunicationStatus() As CommunicationStatusDataTable
        Get
            Return Me.tableCommunicationStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Document() As DocumentDataTable
        Get
            Return Me.tableDocument
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocumentType() As DocumentTypeDataTable
        Get
            Return Me.tableDocumentType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocumentLookup() As DocumentLookupDataTable
        Get
            Return Me.tableDocumentLookup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LegalNoticeType() As LegalNoticeTypeDataTable
        Get
            Return Me.tableLegalNoticeType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LegalNotice() As LegalNoticeDataTable
        Get
            Return Me.tableLegalNotice
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LegalNoticeStatus() As LegalNoticeStatusDataTable
        Get
            Return Me.tableLegalNoticeStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LetterType() As LetterTypeDataTable
        Get
            Return Me.tableLetterType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Letter() As LetterDataTable
        Get
            Return Me.tableLetter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LetterItem() As LetterItemDataTable
        Get
            Return Me.tableLetterItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FunctionalCategory() As FunctionalCategoryDataTable
        Get
            Return Me.tableFunctionalCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProjectType() As ProjectTypeDataTable
        Get
            Return Me.tableProjectType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Project() As ProjectDataTable
        Get
            Return Me.tableProject
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BudgetSource() As BudgetSourceDataTable
        Get
            Return Me.tableBudgetSource
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionBudgetLine() As ResolutionBudgetLineDataTable
        Get
            Return Me.tableResolutionBudgetLine
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Attachment() As AttachmentDataTable
        Get
            Return Me.tableAttachment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserType() As UserTypeDataTable
        Get
            Return Me.tableUserType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserConnection() As UserConnectionDataTable
        Get
            Return Me.tableUserConnection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserConnectionStatus() As UserConnectionStatusDataTable
        Get
            Return Me.tableUserConnectionStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserSetting() As UserSettingDataTable
        Get
            Return Me.tableUserSetting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionSponsor() As ResolutionSponsorDataTable
        Get
            Return Me.tableResolutionSponsor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Agency() As AgencyDataTable
        Get
            Return Me.tableAgency
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccessLog() As AccessLogDataTable
        Get
            Return Me.tableAccessLog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RecordType() As RecordTypeDataTable
        Get
            Return Me.tableRecordType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttachmentIncludeOption() As AttachmentIncludeOptionDataTable
        Get
            Return Me.tableAttachmentIncludeOption
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttachmentType() As AttachmentTypeDataTable
        Get
            Return Me.tableAttachmentType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttachmentVisibility() As AttachmentVisibilityDataTable
        Get
            Return Me.tableAttachmentVisibility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LegiFileType() As LegiFileTypeDataTable
        Get
            Return Me.tableLegiFileType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Task() As TaskDataTable
        Get
            Return Me.tableTask
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaskStatus() As TaskStatusDataTable
        Get
            Return Me.tableTaskStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaskPriority() As TaskPriorityDataTable
        Get
            Return Me.tableTaskPriority
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BigFile() As BigFileDataTable
        Get
            Return Me.tableBigFile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrgGroupType() As OrgGroupTypeDataTable
        Get
            Return Me.tableOrgGroupType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ContentFile() As ContentFileDataTable
        Get
            Return Me.tableContentFile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ContentFileType() As ContentFileTypeDataTable
        Get
            Return Me.tableContentFileType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WorkItemType() As WorkItemTypeDataTable
        Get
            Return Me.tableWorkItemType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CategoryWorkItem() As CategoryWorkItemDataTable
        Get
            Return Me.tableCategoryWorkItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MeetingSegment() As MeetingSegmentDataTable
        Get
            Return Me.tableMeetingSegment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OutlineFormat() As OutlineFormatDataTable
        Get
            Return Me.tableOutlineFormat
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Media() As MediaDataTable
        Get
            Return Me.tableMedia
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaStatus() As MediaStatusDataTable
        Get
            Return Me.tableMediaStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaEncoder() As MediaEncoderDataTable
        Get
            Return Me.tableMediaEncoder
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RecipientType() As RecipientTypeDataTable
        Get
            Return Me.tableRecipientType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateSet() As TemplateSetDataTable
        Get
            Return Me.tableTemplateSet
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateSetDocType() As TemplateSetDocTypeDataTable
        Get
            Return Me.tableTemplateSetDocType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateSetItem() As TemplateSetItemDataTable
        Get
            Return Me.tableTemplateSetItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateSetTypeUsage() As TemplateSetTypeUsageDataTable
        Get
            Return Me.tableTemplateSetTypeUsage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateSetSetting() As TemplateSetSettingDataTable
        Get
            Return Me.tableTemplateSetSetting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaidenConfig() As TaidenConfigDataTable
        Get
            Return Me.tableTaidenConfig
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaidenMic() As TaidenMicDataTable
        Get
            Return Me.tableTaidenMic
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaEventType() As MediaEventTypeDataTable
        Get
            Return Me.tableMediaEventType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaEvent() As MediaEventDataTable
        Get
            Return Me.tableMediaEvent
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LegiLookup() As LegiLookupDataTable
        Get
            Return Me.tableLegiLookup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SavedView() As SavedViewDataTable
        Get
            Return Me.tableSavedView
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewType() As ViewTypeDataTable
        Get
            Return Me.tableViewType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Visibility() As VisibilityDataTable
        Get
            Return Me.tableVisibility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FlagStatus() As FlagStatusDataTable
        Get
            Return Me.tableFlagStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaRouting() As MediaRoutingDataTable
        Get
            Return Me.tableMediaRouting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionFunction() As ResolutionFunctionDataTable
        Get
            Return Me.tableResolutionFunction
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResolutionProject() As ResolutionProjectDataTable
        Get
            Return Me.tableResolutionProject
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttachmentReviewStatus() As AttachmentReviewStatusDataTable
        Get
            Return Me.tableAttachmentReviewStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttachmentReview() As AttachmentReviewDataTable
        Get
            Return Me.tableAttachmentReview
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResLink() As ResLinkDataTable
        Get
            Return Me.tableResLink
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ResLog() As ResLogDataTable
        Get
            Return Me.tableResLog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocRevision() As DocRevisionDataTable
        Get
            Return Me.tableDocRevision
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SecurityLockOut() As SecurityLockOutDataTable
        Get
            Return Me.tableSecurityLockOut
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CategoryVisibility() As CategoryVisibilityDataTable
        Get
            Return Me.tableCategoryVisibility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FunctionVisibility() As FunctionVisibilityDataTable
        Get
            Return Me.tableFunctionVisibility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Transcript() As TranscriptDataTable
        Get
            Return Me.tableTranscript
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TranscriptLineType() As TranscriptLineTypeDataTable
        Get
            Return Me.tableTranscriptLineType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TranscriptLine() As TranscriptLineDataTable
        Get
            Return Me.tableTranscriptLine
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserComment() As UserCommentDataTable
        Get
            Return Me.tableUserComment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TranscodeStatus() As TranscodeStatusDataTable
        Get
            Return Me.tableTranscodeStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tag() As TagDataTable
        Get
            Return Me.tableTag
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaVaultStatus() As MediaVaultStatusDataTable
        Get
            Return Me.tableMediaVaultStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaServerType() As MediaServerTypeDataTable
        Get
            Return Me.tableMediaServerType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ErrorTranslation() As ErrorTranslationDataTable
        Get
            Return Me.tableErrorTranslation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WorkItemNotice() As WorkItemNoticeDataTable
        Get
            Return Me.tableWorkItemNotice
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserDiscussion() As UserDiscussionDataTable
        Get
            Return Me.tableUserDiscussion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserDiscussionVisibility() As UserDiscussionVisibilityDataTable
        Get
            Return Me.tableUserDiscussionVisibility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SpeakerSignup() As SpeakerSignupDataTable
        Get
            Return Me.tableSpeakerSignup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaEncoderStatus() As MediaEncoderStatusDataTable
        Get
            Return Me.tableMediaEncoderStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Snapshot() As SnapshotDataTable
        Get
            Return Me.tableSnapshot
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property History() As HistoryDataTable
        Get
            Return Me.tableHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AgendaUpdateRequest() As AgendaUpdateRequestDataTable
        Get
            Return Me.tableAgendaUpdateRequest
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VotePassBasis() As VotePassBasisDataTable
        Get
            Return Me.tableVotePassBasis
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Terminology() As TerminologyDataTable
        Get
            Return Me.tableTerminology
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FullNumResetPolicy() As FullNumResetPolicyDataTable
        Get
            Return Me.tableFullNumResetPolicy
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TemplateUsage() As TemplateUsageDataTable
        Get
            Return Me.tableTemplateUsage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SnapshotUsage() As SnapshotUsageDataTable
        Get
            Return Me.tableSnapshotUsage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaskAssignment() As TaskAssignmentDataTable
        Get
            Return Me.tableTaskAssignment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttachmentCategory() As AttachmentCategoryDataTable
        Get
            Return Me.tableAttachmentCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VoteResultRouting() As VoteResultRoutingDataTable
        Get
            Return Me.tableVoteResultRouting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaEncoderProfile() As MediaEncoderProfileDataTable
        Get
            Return Me.tableMediaEncoderProfile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MediaServer() As MediaServerDataTable
        Get
            Return Me.tableMediaServer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SvcMediaRouting() As SvcMediaRoutingDataTable
        Get
            Return Me.tableSvcMediaRouting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiceSetting() As ServiceSettingDataTable
        Get
            Return Me.tableServiceSetting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TempFile() As TempFileDataTable
        Get
            Return Me.tableTempFile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserAgent() As UserAgentDataTable
        Get
            Return Me.tableUserAgent
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AnnotationGroup() As AnnotationGroupDataTable
        Get
            Return Me.tableAnnotationGroup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Annotation() As AnnotationDataTable
        Get
            Return Me.tableAnnotation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DB_1_0 = CType(MyBase.Clone,DB_1_0)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DB_1_0"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DB_1_0.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDepartment = New DepartmentDataTable()
        MyBase.Tables.Add(Me.tableDepartment)
        Me.tableAgencySetting = New AgencySettingDataTable()
        MyBase.Tables.Add(Me.tableAgencySetting)
        Me.tableMeetingType = New MeetingTypeDataTable()
        MyBase.Tables.Add(Me.tableMeetingType)
        Me.tableMeetingLocation = New MeetingLocationDataTable()
        MyBase.Tables.Add(Me.tableMeetingLocation)
        Me.tablePublicHearingStatus = New PublicHearingStatusDataTable()
        MyBase.Tables.Add(Me.tablePublicHearingStatus)
        Me.tableResolutionApprovalStatus = New ResolutionApprovalStatusDataTable()
        MyBase.Tables.Add(Me.tableResolutionApprovalStatus)
        Me.tableResolutionStatus = New ResolutionStatusDataTable()
        MyBase.Tables.Add(Me.tableResolutionStatus)
        Me.tableAttendanceStatus = New AttendanceStatusDataTable()
        MyBase.Tables.Add(Me.tableAttendanceStatus)
        Me.tableUserAccount = New UserAccountDataTable()
        MyBase.Tables.Add(Me.tableUserAccount)
        Me.tableUserDepartment = New UserDepartmentDataTable()
        MyBase.Tables.Add(Me.tableUserDepartment)
        Me.tableUserDelegate = New UserDelegateDataTable()
        MyBase.Tables.Add(Me.tableUserDelegate)
        Me.tableResolutionCategory = New ResolutionCategoryDataTable()
        MyBase.Tables.Add(Me.tableResolutionCategory)
        Me.tableResolutionSaveReason = New ResolutionSaveReasonDataTable()
        MyBase.Tables.Add(Me.tableResolutionSaveReason)
        Me.tableMeeting = New MeetingDataTable()
        MyBase.Tables.Add(Me.tableMeeting)
        Me.tableFileFormat = New FileFormatDataTable()
        MyBase.Tables.Add(Me.tableFileFormat)
        Me.tableTemplateType = New TemplateTypeDataTable()
        MyBase.Tables.Add(Me.tableTemplateType)
        Me.tableTemplate = New TemplateDataTable()
        MyBase.Tables.Add(Me.tableTemplate)
        Me.tableMeetingStatus = New MeetingStatusDataTable()
        MyBase.Tables.Add(Me.tableMeetingStatus)
        Me.tableResolution = New ResolutionDataTable()
        MyBase.Tables.Add(Me.tableResolution)
        Me.tableResolutionApproval = New ResolutionApprovalDataTable()
        MyBase.Tables.Add(Me.tableResolutionApproval)
        Me.tableResLinkType = New ResLinkTypeDataTable()
        MyBase.Tables.Add(Me.tableResLinkType)
        Me.tableUserMRU = New UserMRUDataTable()
        MyBase.Tables.Add(Me.tableUserMRU)
        Me.tableCommunicationType = New CommunicationTypeDataTable()
        MyBase.Tables.Add(Me.tableCommunicationType)
        Me.tableCommunication = New CommunicationDataTable()
        MyBase.Tables.Add(Me.tableCommunication)
        Me.tableAgenda = New AgendaDataTable()
        MyBase.Tables.Add(Me.tableAgenda)
        Me.tableAgendaItem = New AgendaItemDataTable()
        MyBase.Tables.Add(Me.tableAgendaItem)
        Me.tablePublicHearing = New PublicHearingDataTable()
        MyBase.Tables.Add(Me.tablePublicHearing)
        Me.tableAttendance = New AttendanceDataTable()
        MyBase.Tables.Add(Me.tableAttendance)
        Me.tableMinutes = New MinutesDataTable()
        MyBase.Tables.Add(Me.tableMinutes)
        Me.tableMinutesItem = New MinutesItemDataTable()
        MyBase.Tables.Add(Me.tableMinutesItem)
        Me.tableMinutesItemType = New MinutesItemTypeDataTable()
        MyBase.Tables.Add(Me.tableMinutesItemType)
        Me.tableMinutesItemVote = New MinutesItemVoteDataTable()
        MyBase.Tables.Add(Me.tableMinutesItemVote)
        Me.tableVote = New VoteDataTable()
        MyBase.Tables.Add(Me.tableVote)
        Me.tableVoteResult = New VoteResultDataTable()
        MyBase.Tables.Add(Me.tableVoteResult)
        Me.tableVoterRole = New VoterRoleDataTable()
        MyBase.Tables.Add(Me.tableVoterRole)
        Me.tableMinutesStatus = New MinutesStatusDataTable()
        MyBase.Tables.Add(Me.tableMinutesStatus)
        Me.tableRecipient = New RecipientDataTable()
        MyBase.Tables.Add(Me.tableRecipient)
        Me.tableDistributionList = New DistributionListDataTable()
        MyBase.Tables.Add(Me.tableDistributionList)
        Me.tableDistributionListRecipient = New DistributionListRecipientDataTable()
        MyBase.Tables.Add(Me.tableDistributionListRecipient)
        Me.tableResolutionRecipient = New ResolutionRecipientDataTable()
        MyBase.Tables.Add(Me.tableResolutionRecipient)
        Me.tableCommunicationStatus = New CommunicationStatusDataTable()
        MyBase.Tables.Add(Me.tableCommunicationStatus)
        Me.tableDocument = New DocumentDataTable()
        MyBase.Tables.Add(Me.tableDocument)
        Me.tableDocumentType = New DocumentTypeDataTable()
        MyBase.Tables.Add(Me.tableDocumentType)
        Me.tableDocumentLookup = New DocumentLookupDataTable()
        MyBase.Tables.Add(Me.tableDocumentLookup)
        Me.tableLegalNoticeType = New LegalNoticeTypeDataTable()
        MyBase.Tables.Add(Me.tableLegalNoticeType)
        Me.tableLegalNotice = New LegalNoticeDataTable()
        MyBase.Tables.Add(Me.tableLegalNotice)
        Me.tableLegalNoticeStatus = New LegalNoticeStatusDataTable()
        MyBase.Tables.Add(Me.tableLegalNoticeStatus)
        Me.tableLetterType = New LetterTypeDataTable()
        MyBase.Tables.Add(Me.tableLetterType)
        Me.tableLetter = New LetterDataTable()
        MyBase.Tables.Add(Me.tableLetter)
        Me.tableLetterItem = New LetterItemDataTable()
        MyBase.Tables.Add(Me.tableLetterItem)
        Me.tableFunctionalCategory = New FunctionalCategoryDataTable()
        MyBase.Tables.Add(Me.tableFunctionalCategory)
        Me.tableProjectType = New ProjectTypeDataTable()
        MyBase.Tables.Add(Me.tableProjectType)
        Me.tableProject = New ProjectDataTable()
        MyBase.Tables.Add(Me.tableProject)
        Me.tableBudgetSource = New BudgetSourceDataTable()
        MyBase.Tables.Add(Me.tableBudgetSource)
        Me.tableResolutionBudgetLine = New ResolutionBudgetLineDataTable()
        MyBase.Tables.Add(Me.tableResolutionBudgetLine)
        Me.tableAttachment = New AttachmentDataTable()
        MyBase.Tables.Add(Me.tableAttachment)
        Me.tableUserType = New UserTypeDataTable()
        MyBase.Tables.Add(Me.tableUserType)
        Me.tableUserConnection = New UserConnectionDataTable()
        MyBase.Tables.Add(Me.tableUserConnection)
        Me.tableUserConnectionStatus = New UserConnectionStatusDataTable()
        MyBase.Tables.Add(Me.tableUserConnectionStatus)
        Me.tableUserSetting = New UserSettingDataTable()
        MyBase.Tables.Add(Me.tableUserSetting)
        Me.tableResolutionSponsor = New ResolutionSponsorDataTable()
        MyBase.Tables.Add(Me.tableResolutionSponsor)
        Me.tableAgency = New AgencyDataTable()
        MyBase.Tables.Add(Me.tableAgency)
        Me.tableAccessLog = New AccessLogDataTable()
        MyBase.Tables.Add(Me.tableAccessLog)
        Me.tableRecordType = New RecordTypeDataTable()
        MyBase.Tables.Add(Me.tableRecordType)
        Me.tableAttachmentIncludeOption = New AttachmentIncludeOptionDataTable()
        MyBase.Tables.Add(Me.tableAttachmentIncludeOption)
        Me.tableAttachmentType = New AttachmentTypeDataTable()
        MyBase.Tables.Add(Me.tableAttachmentType)
        Me.tableAttachmentVisibility = New AttachmentVisibilityDataTable()
        MyBase.Tables.Add(Me.tableAttachmentVisibility)
        Me.tableLegiFileType = New LegiFileTypeDataTable()
        MyBase.Tables.Add(Me.tableLegiFileType)
        Me.tableTask = New TaskDataTable()
        MyBase.Tables.Add(Me.tableTask)
        Me.tableTaskStatus = New TaskStatusDataTable()
        MyBase.Tables.Add(Me.tableTaskStatus)
        Me.tableTaskPriority = New TaskPriorityDataTable()
        MyBase.Tables.Add(Me.tableTaskPriority)
        Me.tableBigFile = New BigFileDataTable()
        MyBase.Tables.Add(Me.tableBigFile)
        Me.tableOrgGroupType = New OrgGroupTypeDataTable()
        MyBase.Tables.Add(Me.tableOrgGroupType)
        Me.tableContentFile = New ContentFileDataTable()
        MyBase.Tables.Add(Me.tableContentFile)
        Me.tableContentFileType = New ContentFileTypeDataTable()
        MyBase.Tables.Add(Me.tableContentFileType)
        Me.tableWorkItemType = New WorkItemTypeDataTable()
        MyBase.Tables.Add(Me.tableWorkItemType)
        Me.tableCategoryWorkItem = New CategoryWorkItemDataTable()
        MyBase.Tables.Add(Me.tableCategoryWorkItem)
        Me.tableMeetingSegment = New MeetingSegmentDataTable()
        MyBase.Tables.Add(Me.tableMeetingSegment)
        Me.tableOutlineFormat = New OutlineFormatDataTable()
        MyBase.Tables.Add(Me.tableOutlineFormat)
        Me.tableMedia = New MediaDataTable()
        MyBase.Tables.Add(Me.tableMedia)
        Me.tableMediaStatus = New MediaStatusDataTable()
        MyBase.Tables.Add(Me.tableMediaStatus)
        Me.tableMediaEncoder = New MediaEncoderDataTable()
        MyBase.Tables.Add(Me.tableMediaEncoder)
        Me.tableRecipientType = New RecipientTypeDataTable()
        MyBase.Tables.Add(Me.tableRecipientType)
        Me.tableTemplateSet = New TemplateSetDataTable()
        MyBase.Tables.Add(Me.tableTemplateSet)
        Me.tableTemplateSetDocType = New TemplateSetDocTypeDataTable()
        MyBase.Tables.Add(Me.tableTemplateSetDocType)
        Me.tableTemplateSetItem = New TemplateSetItemDataTable()
        MyBase.Tables.Add(Me.tableTemplateSetItem)
        Me.tableTemplateSetTypeUsage = New TemplateSetTypeUsageDataTable()
        MyBase.Tables.Add(Me.tableTemplateSetTypeUsage)
        Me.tableTemplateSetSetting = New TemplateSetSettingDataTable()
        MyBase.Tables.Add(Me.tableTemplateSetSetting)
        Me.tableTaidenConfig = New TaidenConfigDataTable()
        MyBase.Tables.Add(Me.tableTaidenConfig)
        Me.tableTaidenMic = New TaidenMicDataTable()
        MyBase.Tables.Add(Me.tableTaidenMic)
        Me.tableMediaEventType = New MediaEventTypeDataTable()
        MyBase.Tables.Add(Me.tableMediaEventType)
        Me.tableMediaEvent = New MediaEventDataTable()
        MyBase.Tables.Add(Me.tableMediaEvent)
        Me.tableLegiLookup = New LegiLookupDataTable()
        MyBase.Tables.Add(Me.tableLegiLookup)
        Me.tableSavedView = New SavedViewDataTable()
        MyBase.Tables.Add(Me.tableSavedView)
        Me.tableViewType = New ViewTypeDataTable()
        MyBase.Tables.Add(Me.tableViewType)
        Me.tableVisibility = New VisibilityDataTable()
        MyBase.Tables.Add(Me.tableVisibility)
        Me.tableFlagStatus = New FlagStatusDataTable()
        MyBase.Tables.Add(Me.tableFlagStatus)
        Me.tableMediaRouting = New MediaRoutingDataTable()
        MyBase.Tables.Add(Me.tableMediaRouting)
        Me.tableResolutionFunction = New ResolutionFunctionDataTable()
        MyBase.Tables.Add(Me.tableResolutionFunction)
        Me.tableResolutionProject = New ResolutionProjectDataTable()
        MyBase.Tables.Add(Me.tableResolutionProject)
        Me.tableAttachmentReviewStatus = New AttachmentReviewStatusDataTable()
        MyBase.Tables.Add(Me.tableAttachmentReviewStatus)
        Me.tableAttachmentReview = New AttachmentReviewDataTable()
        MyBase.Tables.Add(Me.tableAttachmentReview)
        Me.tableResLink = New ResLinkDataTable()
        MyBase.Tables.Add(Me.tableResLink)
        Me.tableResLog = New ResLogDataTable()
        MyBase.Tables.Add(Me.tableResLog)
        Me.tableDocRevision = New DocRevisionDataTable()
        MyBase.Tables.Add(Me.tableDocRevision)
        Me.tableSecurityLockOut = New SecurityLockOutDataTable()
        MyBase.Tables.Add(Me.tableSecurityLockOut)
        Me.tableCategoryVisibility = New CategoryVisibilityDataTable()
        MyBase.Tables.Add(Me.tableCategoryVisibility)
        Me.tableFunctionVisibility = New FunctionVisibilityDataTable()
        MyBase.Tables.Add(Me.tableFunctionVisibility)
        Me.tableTranscript = New TranscriptDataTable()
        MyBase.Tables.Add(Me.tableTranscript)
        Me.tableTranscriptLineType = New TranscriptLineTypeDataTable()
        MyBase.Tables.Add(Me.tableTranscriptLineType)
        Me.tableTranscriptLine = New TranscriptLineDataTable()
        MyBase.Tables.Add(Me.tableTranscriptLine)
        Me.tableUserComment = New UserCommentDataTable()
        MyBase.Tables.Add(Me.tableUserComment)
        Me.tableTranscodeStatus = New TranscodeStatusDataTable()
        MyBase.Tables.Add(Me.tableTranscodeStatus)
        Me.tableTag = New TagDataTable()
        MyBase.Tables.Add(Me.tableTag)
        Me.tableMediaVaultStatus = New MediaVaultStatusDataTable()
        MyBase.Tables.Add(Me.tableMediaVaultStatus)
        Me.tableMediaServerType = New MediaServerTypeDataTable()
        MyBase.Tables.Add(Me.tableMediaServerType)
        Me.tableErrorTranslation = New ErrorTranslationDataTable()
        MyBase.Tables.Add(Me.tableErrorTranslation)
        Me.tableWorkItemNotice = New WorkItemNoticeDataTable()
        MyBase.Tables.Add(Me.tableWorkItemNotice)
        Me.tableUserDiscussion = New UserDiscussionDataTable()
        MyBase.Tables.Add(Me.tableUserDiscussion)
        Me.tableUserDiscussionVisibility = New UserDiscussionVisibilityDataTable()
        MyBase.Tables.Add(Me.tableUserDiscussionVisibility)
        Me.tableSpeakerSignup = New SpeakerSignupDataTable()
        MyBase.Tables.Add(Me.tableSpeakerSignup)
        Me.tableMediaEncoderStatus = New MediaEncoderStatusDataTable()
        MyBase.Tables.Add(Me.tableMediaEncoderStatus)
        Me.tableSnapshot = New SnapshotDataTable()
        MyBase.Tables.Add(Me.tableSnapshot)
        Me.tableHistory = New HistoryDataTable()
        MyBase.Tables.Add(Me.tableHistory)
        Me.tableAgendaUpdateRequest = New AgendaUpdateRequestDataTable()
        MyBase.Tables.Add(Me.tableAgendaUpdateRequest)
        Me.tableVotePassBasis = New VotePassBasisDataTable()
        MyBase.Tables.Add(Me.tableVotePassBasis)
        Me.tableTerminology = New TerminologyDataTable()
        MyBase.Tables.Add(Me.tableTerminology)
        Me.tableFullNumResetPolicy = New FullNumResetPolicyDataTable()
        MyBase.Tables.Add(Me.tableFullNumResetPolicy)
        Me.tableTemplateUsage = New TemplateUsageDataTable()
        MyBase.Tables.Add(Me.tableTemplateUsage)
        Me.tableSnapshotUsage = New SnapshotUsageDataTable()
        MyBase.Tables.Add(Me.tableSnapshotUsage)
        Me.tableTaskAssignment = New TaskAssignmentDataTable()
        MyBase.Tables.Add(Me.tableTaskAssignment)
        Me.tableAttachmentCategory = New AttachmentCategoryDataTable()
        MyBase.Tables.Add(Me.tableAttachmentCategory)
        Me.tableVoteResultRouting = New VoteResultRoutingDataTable()
        MyBase.Tables.Add(Me.tableVoteResultRouting)
        Me.tableMediaEncoderProfile = New MediaEncoderProfileDataTable()
        MyBase.Tables.Add(Me.tableMediaEncoderProfile)
        Me.tableMediaServer = New MediaServerDataTable()
        MyBase.Tables.Add(Me.tableMediaServer)
        Me.tableSvcMediaRouting = New SvcMediaRoutingDataTable()
        MyBase.Tables.Add(Me.tableSvcMediaRouting)
        Me.tableServiceSetting = New ServiceSettingDataTable()
        MyBase.Tables.Add(Me.tableServiceSetting)
        Me.tableTempFile = New TempFileDataTable()
        MyBase.Tables.Add(Me.tableTempFile)
        Me.tableUserAgent = New UserAgentDataTable()
        MyBase.Tables.Add(Me.tableUserAgent)
        Me.tableAnnotationGroup = New AnnotationGroupDataTable()
        MyBase.Tables.Add(Me.tableAnnotationGroup)
        Me.tableAnnotation = New AnnotationDataTable()
        MyBase.Tables.Add(Me.tableAnnotation)
        Me.relationFK_VotePassBasis_Department = New Global.System.Data.DataRelation("FK_VotePassBasis_Department", New Global.System.Data.DataColumn() {Me.tableVotePassBasis.VotePassBasisIDColumn}, New Global.System.Data.DataColumn() {Me.tableDepartment.VotePassBasisIDColumn}, false)
        Me.Relations.Add(Me.relationFK_VotePassBasis_Department)
        Me.relationTemplateSetDepartment = New Global.System.Data.DataRelation("TemplateSetDepartment", New Global.System.Data.DataColumn() {Me.tableTemplateSet.TemplateSetIDColumn}, New Global.System.Data.DataColumn() {Me.tableDepartment.TemplateSetIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateSetDepartment)
        Me.relationUserAccountDepartment = New Global.System.Data.DataRelation("UserAccountDepartment", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableDepartment.OrganizerUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountDepartment)
        Me.relationOrgGroupTypeDepartment = New Global.System.Data.DataRelation("OrgGroupTypeDepartment", New Global.System.Data.DataColumn() {Me.tableOrgGroupType.OrgGroupTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableDepartment.OrgGroupTypeIDColumn}, false)
        Me.Relations.Add(Me.relationOrgGroupTypeDepartment)
        Me.relationDepartmentIDParentDepartmentID = New Global.System.Data.DataRelation("DepartmentIDParentDepartmentID", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDepartment.ParentDepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentIDParentDepartmentID)
        Me.relationFK_VotePassBasis_MeetingType = New Global.System.Data.DataRelation("FK_VotePassBasis_MeetingType", New Global.System.Data.DataColumn() {Me.tableVotePassBasis.VotePassBasisIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeetingType.VotePassBasisIDColumn}, false)
        Me.Relations.Add(Me.relationFK_VotePassBasis_MeetingType)
        Me.relationTemplateSetMeetingType = New Global.System.Data.DataRelation("TemplateSetMeetingType", New Global.System.Data.DataColumn() {Me.tableTemplateSet.TemplateSetIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeetingType.TemplateSetIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateSetMeetingType)
        Me.relationDepartmentMeetingType = New Global.System.Data.DataRelation("DepartmentMeetingType", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeetingType.MeetingGroupIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentMeetingType)
        Me.relationMediaEncoderMeetingLocation = New Global.System.Data.DataRelation("MediaEncoderMeetingLocation", New Global.System.Data.DataColumn() {Me.tableMediaEncoder.MediaEncoderIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeetingLocation.MediaEncoderIDColumn}, false)
        Me.Relations.Add(Me.relationMediaEncoderMeetingLocation)
        Me.relationRecipientUserAccount = New Global.System.Data.DataRelation("RecipientUserAccount", New Global.System.Data.DataColumn() {Me.tableRecipient.RecipientIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserAccount.RecipientIDColumn}, false)
        Me.Relations.Add(Me.relationRecipientUserAccount)
        Me.relationContentFileUserAccount = New Global.System.Data.DataRelation("ContentFileUserAccount", New Global.System.Data.DataColumn() {Me.tableContentFile.ContentFileIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserAccount.PortraitCFIDColumn}, false)
        Me.Relations.Add(Me.relationContentFileUserAccount)
        Me.relationUserTypeUserAccount = New Global.System.Data.DataRelation("UserTypeUserAccount", New Global.System.Data.DataColumn() {Me.tableUserType.UserTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserAccount.UserTypeIDColumn}, false)
        Me.Relations.Add(Me.relationUserTypeUserAccount)
        Me.relationContentFile_UserAccount_Signature = New Global.System.Data.DataRelation("ContentFile_UserAccount_Signature", New Global.System.Data.DataColumn() {Me.tableContentFile.ContentFileIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserAccount.SignatureCFIDColumn}, false)
        Me.Relations.Add(Me.relationContentFile_UserAccount_Signature)
        Me.relationDepartmentUserDepartment = New Global.System.Data.DataRelation("DepartmentUserDepartment", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDepartment.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentUserDepartment)
        Me.relationUserAccountUserDepartment = New Global.System.Data.DataRelation("UserAccountUserDepartment", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDepartment.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountUserDepartment)
        Me.relationUserAccountUserDelegate_Delegate = New Global.System.Data.DataRelation("UserAccountUserDelegate_Delegate", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDelegate.DelegateUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountUserDelegate_Delegate)
        Me.relationUserAccountUserDelegate = New Global.System.Data.DataRelation("UserAccountUserDelegate", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDelegate.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountUserDelegate)
        Me.relationFK_VotePassBasis_ResolutionCategory = New Global.System.Data.DataRelation("FK_VotePassBasis_ResolutionCategory", New Global.System.Data.DataColumn() {Me.tableVotePassBasis.VotePassBasisIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionCategory.VotePassBasisIDColumn}, false)
        Me.Relations.Add(Me.relationFK_VotePassBasis_ResolutionCategory)
        Me.relationFunctionalCategoryResolutionCategory = New Global.System.Data.DataRelation("FunctionalCategoryResolutionCategory", New Global.System.Data.DataColumn() {Me.tableFunctionalCategory.FunctionalCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionCategory.FunctionalCategoryIDColumn}, false)
        Me.Relations.Add(Me.relationFunctionalCategoryResolutionCategory)
        Me.relationDistributionListResolutionCategory = New Global.System.Data.DataRelation("DistributionListResolutionCategory", New Global.System.Data.DataColumn() {Me.tableDistributionList.DistributionListIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionCategory.LetterDistributionListIDColumn}, false)
        Me.Relations.Add(Me.relationDistributionListResolutionCategory)
        Me.relationLegalNoticeTypeResolutionCategory = New Global.System.Data.DataRelation("LegalNoticeTypeResolutionCategory", New Global.System.Data.DataColumn() {Me.tableLegalNoticeType.LegalNoticeTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionCategory.LegalNoticeTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLegalNoticeTypeResolutionCategory)
        Me.relationDepartmentMeeting = New Global.System.Data.DataRelation("DepartmentMeeting", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeeting.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentMeeting)
        Me.relationMeetingStatusMeeting = New Global.System.Data.DataRelation("MeetingStatusMeeting", New Global.System.Data.DataColumn() {Me.tableMeetingStatus.MeetingStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingStatusIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingStatusMeeting)
        Me.relationMeetingLocationMeeting = New Global.System.Data.DataRelation("MeetingLocationMeeting", New Global.System.Data.DataColumn() {Me.tableMeetingLocation.MeetingLocationIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingLocationIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingLocationMeeting)
        Me.relationMeetingTypeMeeting = New Global.System.Data.DataRelation("MeetingTypeMeeting", New Global.System.Data.DataColumn() {Me.tableMeetingType.MeetingTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingTypeIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingTypeMeeting)
        Me.relationLegiFileTypeTemplate = New Global.System.Data.DataRelation("LegiFileTypeTemplate", New Global.System.Data.DataColumn() {Me.tableLegiFileType.LegiFileTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplate.LegiFileTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLegiFileTypeTemplate)
        Me.relationDepartmentTemplate = New Global.System.Data.DataRelation("DepartmentTemplate", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplate.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentTemplate)
        Me.relationFileFormatTemplate = New Global.System.Data.DataRelation("FileFormatTemplate", New Global.System.Data.DataColumn() {Me.tableFileFormat.FileFormatColumn}, New Global.System.Data.DataColumn() {Me.tableTemplate.FileFormatColumn}, false)
        Me.Relations.Add(Me.relationFileFormatTemplate)
        Me.relationTemplateTypeTemplate = New Global.System.Data.DataRelation("TemplateTypeTemplate", New Global.System.Data.DataColumn() {Me.tableTemplateType.TemplateTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateTypeIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateTypeTemplate)
        Me.relationFK_VotePassBasis_Resolution = New Global.System.Data.DataRelation("FK_VotePassBasis_Resolution", New Global.System.Data.DataColumn() {Me.tableVotePassBasis.VotePassBasisIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.VotePassBasisIDColumn}, false)
        Me.Relations.Add(Me.relationFK_VotePassBasis_Resolution)
        Me.relationLegiLookupResolution4 = New Global.System.Data.DataRelation("LegiLookupResolution4", New Global.System.Data.DataColumn() {Me.tableLegiLookup.LegiLookupIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.UserLookup4Column}, false)
        Me.Relations.Add(Me.relationLegiLookupResolution4)
        Me.relationLegiLookupResolution3 = New Global.System.Data.DataRelation("LegiLookupResolution3", New Global.System.Data.DataColumn() {Me.tableLegiLookup.LegiLookupIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.UserLookup3Column}, false)
        Me.Relations.Add(Me.relationLegiLookupResolution3)
        Me.relationLegiLookupResolution2 = New Global.System.Data.DataRelation("LegiLookupResolution2", New Global.System.Data.DataColumn() {Me.tableLegiLookup.LegiLookupIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.UserLookup2Column}, false)
        Me.Relations.Add(Me.relationLegiLookupResolution2)
        Me.relationLegiLookupResolution1 = New Global.System.Data.DataRelation("LegiLookupResolution1", New Global.System.Data.DataColumn() {Me.tableLegiLookup.LegiLookupIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.UserLookup1Column}, false)
        Me.Relations.Add(Me.relationLegiLookupResolution1)
        Me.relationDepartmentResolution_MeetingGroup = New Global.System.Data.DataRelation("DepartmentResolution_MeetingGroup", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.MeetingGroupIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentResolution_MeetingGroup)
        Me.relationLegiFileTypeResolution = New Global.System.Data.DataRelation("LegiFileTypeResolution", New Global.System.Data.DataColumn() {Me.tableLegiFileType.LegiFileTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.LegiFileTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLegiFileTypeResolution)
        Me.relationResolutionStatusResolution = New Global.System.Data.DataRelation("ResolutionStatusResolution", New Global.System.Data.DataColumn() {Me.tableResolutionStatus.ResolutionStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionStatusIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionStatusResolution)
        Me.relationResolutionCategoryResolution = New Global.System.Data.DataRelation("ResolutionCategoryResolution", New Global.System.Data.DataColumn() {Me.tableResolutionCategory.ResolutionCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionCategoryIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionCategoryResolution)
        Me.relationDepartmentResolution = New Global.System.Data.DataRelation("DepartmentResolution", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentResolution)
        Me.relationMeetingResolution = New Global.System.Data.DataRelation("MeetingResolution", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolution.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingResolution)
        Me.relationFK_MinutesItem_ResolutionApproval = New Global.System.Data.DataRelation("FK_MinutesItem_ResolutionApproval", New Global.System.Data.DataColumn() {Me.tableMinutesItem.MinutesItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.OriginMinutesItemIDColumn}, false)
        Me.Relations.Add(Me.relationFK_MinutesItem_ResolutionApproval)
        Me.relationAttachmentResolutionApproval = New Global.System.Data.DataRelation("AttachmentResolutionApproval", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentResolutionApproval)
        Me.relationMeetingSegmentResolutionApproval = New Global.System.Data.DataRelation("MeetingSegmentResolutionApproval", New Global.System.Data.DataColumn() {Me.tableMeetingSegment.MeetingSegmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.MeetingSegmentIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingSegmentResolutionApproval)
        Me.relationResolutionResolutionApproval = New Global.System.Data.DataRelation("ResolutionResolutionApproval", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResolutionApproval)
        Me.relationWorkItemTypeResolutionApproval = New Global.System.Data.DataRelation("WorkItemTypeResolutionApproval", New Global.System.Data.DataColumn() {Me.tableWorkItemType.WorkItemTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.WorkItemTypeIDColumn}, false)
        Me.Relations.Add(Me.relationWorkItemTypeResolutionApproval)
        Me.relationMeetingResolutionApproval = New Global.System.Data.DataRelation("MeetingResolutionApproval", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingResolutionApproval)
        Me.relationUserAccountResolutionApproval_Updated = New Global.System.Data.DataRelation("UserAccountResolutionApproval_Updated", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.UpdatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountResolutionApproval_Updated)
        Me.relationUserAccountResolutionApproval = New Global.System.Data.DataRelation("UserAccountResolutionApproval", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountResolutionApproval)
        Me.relationDepartmentResolutionApproval = New Global.System.Data.DataRelation("DepartmentResolutionApproval", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionApproval.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentResolutionApproval)
        Me.relationUserAccountUserMRU = New Global.System.Data.DataRelation("UserAccountUserMRU", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserMRU.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountUserMRU)
        Me.relationCommunicationStatusCommunication = New Global.System.Data.DataRelation("CommunicationStatusCommunication", New Global.System.Data.DataColumn() {Me.tableCommunicationStatus.CommunicationStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableCommunication.CommunicationStatusIDColumn}, false)
        Me.Relations.Add(Me.relationCommunicationStatusCommunication)
        Me.relationMeetingCommunication = New Global.System.Data.DataRelation("MeetingCommunication", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableCommunication.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingCommunication)
        Me.relationCommunicationTypeCommunication = New Global.System.Data.DataRelation("CommunicationTypeCommunication", New Global.System.Data.DataColumn() {Me.tableCommunicationType.CommunicationTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableCommunication.CommunicationTypeIDColumn}, false)
        Me.Relations.Add(Me.relationCommunicationTypeCommunication)
        Me.relationOutlineFormatAgenda = New Global.System.Data.DataRelation("OutlineFormatAgenda", New Global.System.Data.DataColumn() {Me.tableOutlineFormat.OutlineFormatIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgenda.OutlineFormatIDColumn}, false)
        Me.Relations.Add(Me.relationOutlineFormatAgenda)
        Me.relationMeetingAgenda = New Global.System.Data.DataRelation("MeetingAgenda", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgenda.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingAgenda)
        Me.relationFileFormatAgenda = New Global.System.Data.DataRelation("FileFormatAgenda", New Global.System.Data.DataColumn() {Me.tableFileFormat.FileFormatColumn}, New Global.System.Data.DataColumn() {Me.tableAgenda.FileFormatColumn}, false)
        Me.Relations.Add(Me.relationFileFormatAgenda)
        Me.relationAttachmentAgendaItem = New Global.System.Data.DataRelation("AttachmentAgendaItem", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaItem.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentAgendaItem)
        Me.relationOutlineFormatAgendaItem = New Global.System.Data.DataRelation("OutlineFormatAgendaItem", New Global.System.Data.DataColumn() {Me.tableOutlineFormat.OutlineFormatIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaItem.OutlineFormatIDColumn}, false)
        Me.Relations.Add(Me.relationOutlineFormatAgendaItem)
        Me.relationMinutesItemTypeAgendaItem = New Global.System.Data.DataRelation("MinutesItemTypeAgendaItem", New Global.System.Data.DataColumn() {Me.tableMinutesItemType.MinutesItemTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaItem.MinutesItemTypeIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesItemTypeAgendaItem)
        Me.relationAgendaItemAgendaItem = New Global.System.Data.DataRelation("AgendaItemAgendaItem", New Global.System.Data.DataColumn() {Me.tableAgendaItem.AgendaItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaItem.ParentItemIDColumn}, false)
        Me.Relations.Add(Me.relationAgendaItemAgendaItem)
        Me.relationAgendaAgendaItem = New Global.System.Data.DataRelation("AgendaAgendaItem", New Global.System.Data.DataColumn() {Me.tableAgenda.AgendaIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaItem.AgendaIDColumn}, false)
        Me.Relations.Add(Me.relationAgendaAgendaItem)
        Me.relationFK_SpeakerSignup_AgendaItem = New Global.System.Data.DataRelation("FK_SpeakerSignup_AgendaItem", New Global.System.Data.DataColumn() {Me.tableSpeakerSignup.SpeakerSignupIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaItem.SpeakerSignupIDColumn}, false)
        Me.Relations.Add(Me.relationFK_SpeakerSignup_AgendaItem)
        Me.relationResolutionPublicHearing = New Global.System.Data.DataRelation("ResolutionPublicHearing", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tablePublicHearing.OriginResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionPublicHearing)
        Me.relationPublicHearingStatusPublicHearing = New Global.System.Data.DataRelation("PublicHearingStatusPublicHearing", New Global.System.Data.DataColumn() {Me.tablePublicHearingStatus.PublicHearingStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tablePublicHearing.PublicHearingStatusIDColumn}, false)
        Me.Relations.Add(Me.relationPublicHearingStatusPublicHearing)
        Me.relationMeetingPublicHearing = New Global.System.Data.DataRelation("MeetingPublicHearing", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tablePublicHearing.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingPublicHearing)
        Me.relationUserAccountAttendance = New Global.System.Data.DataRelation("UserAccountAttendance", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttendance.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountAttendance)
        Me.relationMeetingAttendance = New Global.System.Data.DataRelation("MeetingAttendance", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttendance.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingAttendance)
        Me.relationAttendanceStatusAttendance = New Global.System.Data.DataRelation("AttendanceStatusAttendance", New Global.System.Data.DataColumn() {Me.tableAttendanceStatus.AttendanceStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttendance.AttendanceStatusIDColumn}, false)
        Me.Relations.Add(Me.relationAttendanceStatusAttendance)
        Me.relationOutlineFormatMinutes = New Global.System.Data.DataRelation("OutlineFormatMinutes", New Global.System.Data.DataColumn() {Me.tableOutlineFormat.OutlineFormatIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutes.OutlineFormatIDColumn}, false)
        Me.Relations.Add(Me.relationOutlineFormatMinutes)
        Me.relationUserAccountMinutes_Opened = New Global.System.Data.DataRelation("UserAccountMinutes_Opened", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutes.OpenedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountMinutes_Opened)
        Me.relationMeetingMinutes_Accept = New Global.System.Data.DataRelation("MeetingMinutes_Accept", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutes.AcceptMeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingMinutes_Accept)
        Me.relationMinutesStatusMinutes = New Global.System.Data.DataRelation("MinutesStatusMinutes", New Global.System.Data.DataColumn() {Me.tableMinutesStatus.MinutesStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutes.MinutesStatusIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesStatusMinutes)
        Me.relationMeetingMinutes = New Global.System.Data.DataRelation("MeetingMinutes", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutes.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingMinutes)
        Me.relationFlagStatusMinutesItem = New Global.System.Data.DataRelation("FlagStatusMinutesItem", New Global.System.Data.DataColumn() {Me.tableFlagStatus.FlagStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.FlagStatusIDColumn}, false)
        Me.Relations.Add(Me.relationFlagStatusMinutesItem)
        Me.relationOutlineFormatMinutesItem = New Global.System.Data.DataRelation("OutlineFormatMinutesItem", New Global.System.Data.DataColumn() {Me.tableOutlineFormat.OutlineFormatIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.OutlineFormatIDColumn}, false)
        Me.Relations.Add(Me.relationOutlineFormatMinutesItem)
        Me.relationAttachmentMinutesItem = New Global.System.Data.DataRelation("AttachmentMinutesItem", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentMinutesItem)
        Me.relationResolutionMinutesItem = New Global.System.Data.DataRelation("ResolutionMinutesItem", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionMinutesItem)
        Me.relationMinutesItemMinutesItem = New Global.System.Data.DataRelation("MinutesItemMinutesItem", New Global.System.Data.DataColumn() {Me.tableMinutesItem.MinutesItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.ParentItemIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesItemMinutesItem)
        Me.relationVoteResultMinutesItem = New Global.System.Data.DataRelation("VoteResultMinutesItem", New Global.System.Data.DataColumn() {Me.tableVoteResult.VoteResultIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.VoteResultIDColumn}, false)
        Me.Relations.Add(Me.relationVoteResultMinutesItem)
        Me.relationMinutesItemTypeMinutesItem = New Global.System.Data.DataRelation("MinutesItemTypeMinutesItem", New Global.System.Data.DataColumn() {Me.tableMinutesItemType.MinutesItemTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.MinutesItemTypeIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesItemTypeMinutesItem)
        Me.relationMinutesMinutesItem = New Global.System.Data.DataRelation("MinutesMinutesItem", New Global.System.Data.DataColumn() {Me.tableMinutes.MinutesIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.MinutesIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesMinutesItem)
        Me.relationFK_SpeakerSignup_MinutesItem = New Global.System.Data.DataRelation("FK_SpeakerSignup_MinutesItem", New Global.System.Data.DataColumn() {Me.tableSpeakerSignup.SpeakerSignupIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItem.SpeakerSignupIDColumn}, false)
        Me.Relations.Add(Me.relationFK_SpeakerSignup_MinutesItem)
        Me.relationTemplateTypeMinutesItemType = New Global.System.Data.DataRelation("TemplateTypeMinutesItemType", New Global.System.Data.DataColumn() {Me.tableTemplateType.TemplateTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItemType.TemplateTypeIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateTypeMinutesItemType)
        Me.relationUserAccountMinutesItemVote = New Global.System.Data.DataRelation("UserAccountMinutesItemVote", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItemVote.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountMinutesItemVote)
        Me.relationVoterRoleMinutesItemVote = New Global.System.Data.DataRelation("VoterRoleMinutesItemVote", New Global.System.Data.DataColumn() {Me.tableVoterRole.VoterRoleIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItemVote.VoterRoleIDColumn}, false)
        Me.Relations.Add(Me.relationVoterRoleMinutesItemVote)
        Me.relationVoteMinutesItemVote = New Global.System.Data.DataRelation("VoteMinutesItemVote", New Global.System.Data.DataColumn() {Me.tableVote.VoteIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItemVote.VoteIDColumn}, false)
        Me.Relations.Add(Me.relationVoteMinutesItemVote)
        Me.relationMinutesItemMinutesItemVote = New Global.System.Data.DataRelation("MinutesItemMinutesItemVote", New Global.System.Data.DataColumn() {Me.tableMinutesItem.MinutesItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableMinutesItemVote.MinutesItemIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesItemMinutesItemVote)
        Me.relationLegiFileTypeVoteResult = New Global.System.Data.DataRelation("LegiFileTypeVoteResult", New Global.System.Data.DataColumn() {Me.tableLegiFileType.LegiFileTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableVoteResult.LegiFileTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLegiFileTypeVoteResult)
        Me.relationMinutesItemTypeVoteResult = New Global.System.Data.DataRelation("MinutesItemTypeVoteResult", New Global.System.Data.DataColumn() {Me.tableMinutesItemType.MinutesItemTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableVoteResult.MinutesItemTypeIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesItemTypeVoteResult)
        Me.relationFK_VoteResultRouting_VoteResult = New Global.System.Data.DataRelation("FK_VoteResultRouting_VoteResult", New Global.System.Data.DataColumn() {Me.tableVoteResultRouting.VoteResultRoutingIDColumn}, New Global.System.Data.DataColumn() {Me.tableVoteResult.VoteResultRoutingIDColumn}, false)
        Me.Relations.Add(Me.relationFK_VoteResultRouting_VoteResult)
        Me.relationRecipientTypeRecipient = New Global.System.Data.DataRelation("RecipientTypeRecipient", New Global.System.Data.DataColumn() {Me.tableRecipientType.RecipientTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableRecipient.RecipientTypeIDColumn}, false)
        Me.Relations.Add(Me.relationRecipientTypeRecipient)
        Me.relationRecipientDistributionListRecipient = New Global.System.Data.DataRelation("RecipientDistributionListRecipient", New Global.System.Data.DataColumn() {Me.tableRecipient.RecipientIDColumn}, New Global.System.Data.DataColumn() {Me.tableDistributionListRecipient.RecipientIDColumn}, false)
        Me.Relations.Add(Me.relationRecipientDistributionListRecipient)
        Me.relationDistributionListDistributionListRecipient = New Global.System.Data.DataRelation("DistributionListDistributionListRecipient", New Global.System.Data.DataColumn() {Me.tableDistributionList.DistributionListIDColumn}, New Global.System.Data.DataColumn() {Me.tableDistributionListRecipient.DistributionListIDColumn}, false)
        Me.Relations.Add(Me.relationDistributionListDistributionListRecipient)
        Me.relationRecipientResolutionRecipient = New Global.System.Data.DataRelation("RecipientResolutionRecipient", New Global.System.Data.DataColumn() {Me.tableRecipient.RecipientIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionRecipient.RecipientIDColumn}, false)
        Me.Relations.Add(Me.relationRecipientResolutionRecipient)
        Me.relationResolutionResolutionRecipient = New Global.System.Data.DataRelation("ResolutionResolutionRecipient", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionRecipient.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResolutionRecipient)
        Me.relationDocumentLookupDocument_RefLookup2 = New Global.System.Data.DataRelation("DocumentLookupDocument_RefLookup2", New Global.System.Data.DataColumn() {Me.tableDocumentLookup.DocumentLookupIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocument.RefLookup2Column}, false)
        Me.Relations.Add(Me.relationDocumentLookupDocument_RefLookup2)
        Me.relationDocumentLookupDocument_RefLookup1 = New Global.System.Data.DataRelation("DocumentLookupDocument_RefLookup1", New Global.System.Data.DataColumn() {Me.tableDocumentLookup.DocumentLookupIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocument.RefLookup1Column}, false)
        Me.Relations.Add(Me.relationDocumentLookupDocument_RefLookup1)
        Me.relationDocumentTypeDocument = New Global.System.Data.DataRelation("DocumentTypeDocument", New Global.System.Data.DataColumn() {Me.tableDocumentType.DocumentTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocument.DocumentTypeIDColumn}, false)
        Me.Relations.Add(Me.relationDocumentTypeDocument)
        Me.relationFileFormatDocumentType = New Global.System.Data.DataRelation("FileFormatDocumentType", New Global.System.Data.DataColumn() {Me.tableFileFormat.FileFormatColumn}, New Global.System.Data.DataColumn() {Me.tableDocumentType.FileFormatColumn}, false)
        Me.Relations.Add(Me.relationFileFormatDocumentType)
        Me.relationDocumentTypeDocumentLookup = New Global.System.Data.DataRelation("DocumentTypeDocumentLookup", New Global.System.Data.DataColumn() {Me.tableDocumentType.DocumentTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocumentLookup.DocumentTypeIDColumn}, false)
        Me.Relations.Add(Me.relationDocumentTypeDocumentLookup)
        Me.relationDistributionListLegalNoticeType = New Global.System.Data.DataRelation("DistributionListLegalNoticeType", New Global.System.Data.DataColumn() {Me.tableDistributionList.DistributionListIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegalNoticeType.DistributionListIDColumn}, false)
        Me.Relations.Add(Me.relationDistributionListLegalNoticeType)
        Me.relationLegalNoticeStatusLegalNotice = New Global.System.Data.DataRelation("LegalNoticeStatusLegalNotice", New Global.System.Data.DataColumn() {Me.tableLegalNoticeStatus.LegalNoticeStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegalNotice.LegalNoticeStatusIDColumn}, false)
        Me.Relations.Add(Me.relationLegalNoticeStatusLegalNotice)
        Me.relationResolutionLegalNotice = New Global.System.Data.DataRelation("ResolutionLegalNotice", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegalNotice.OriginResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionLegalNotice)
        Me.relationLegalNoticeTypeLegalNotice = New Global.System.Data.DataRelation("LegalNoticeTypeLegalNotice", New Global.System.Data.DataColumn() {Me.tableLegalNoticeType.LegalNoticeTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegalNotice.LegalNoticeTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLegalNoticeTypeLegalNotice)
        Me.relationRecipientLetter = New Global.System.Data.DataRelation("RecipientLetter", New Global.System.Data.DataColumn() {Me.tableRecipient.RecipientIDColumn}, New Global.System.Data.DataColumn() {Me.tableLetter.RecipientIDColumn}, false)
        Me.Relations.Add(Me.relationRecipientLetter)
        Me.relationMinutesLetter = New Global.System.Data.DataRelation("MinutesLetter", New Global.System.Data.DataColumn() {Me.tableMinutes.MinutesIDColumn}, New Global.System.Data.DataColumn() {Me.tableLetter.MinutesIDColumn}, false)
        Me.Relations.Add(Me.relationMinutesLetter)
        Me.relationLetterTypeLetter = New Global.System.Data.DataRelation("LetterTypeLetter", New Global.System.Data.DataColumn() {Me.tableLetterType.LetterTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableLetter.LetterTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLetterTypeLetter)
        Me.relationLegalNoticeLetterItem = New Global.System.Data.DataRelation("LegalNoticeLetterItem", New Global.System.Data.DataColumn() {Me.tableLegalNotice.LegalNoticeIDColumn}, New Global.System.Data.DataColumn() {Me.tableLetterItem.LegalNoticeIDColumn}, false)
        Me.Relations.Add(Me.relationLegalNoticeLetterItem)
        Me.relationResolutionLetterItem = New Global.System.Data.DataRelation("ResolutionLetterItem", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableLetterItem.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionLetterItem)
        Me.relationLetterLetterItem = New Global.System.Data.DataRelation("LetterLetterItem", New Global.System.Data.DataColumn() {Me.tableLetter.LetterIDColumn}, New Global.System.Data.DataColumn() {Me.tableLetterItem.LetterIDColumn}, false)
        Me.Relations.Add(Me.relationLetterLetterItem)
        Me.relationDepartmentProject = New Global.System.Data.DataRelation("DepartmentProject", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableProject.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentProject)
        Me.relationProjectTypeProject = New Global.System.Data.DataRelation("ProjectTypeProject", New Global.System.Data.DataColumn() {Me.tableProjectType.ProjectTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableProject.ProjectTypeIDColumn}, false)
        Me.Relations.Add(Me.relationProjectTypeProject)
        Me.relationResolutionResolutionBudgetLine = New Global.System.Data.DataRelation("ResolutionResolutionBudgetLine", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionBudgetLine.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResolutionBudgetLine)
        Me.relationBudgetLineSourceResolutionBudgetLine = New Global.System.Data.DataRelation("BudgetLineSourceResolutionBudgetLine", New Global.System.Data.DataColumn() {Me.tableBudgetSource.BudgetSourceIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionBudgetLine.BudgetSourceIDColumn}, false)
        Me.Relations.Add(Me.relationBudgetLineSourceResolutionBudgetLine)
        Me.relationFK_AttachmentCategory_Attachment = New Global.System.Data.DataRelation("FK_AttachmentCategory_Attachment", New Global.System.Data.DataColumn() {Me.tableAttachmentCategory.AttachmentCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentCategoryIDColumn}, false)
        Me.Relations.Add(Me.relationFK_AttachmentCategory_Attachment)
        Me.relationDepartmentAttachment = New Global.System.Data.DataRelation("DepartmentAttachment", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentAttachment)
        Me.relationUserAccountAttachment_Updated = New Global.System.Data.DataRelation("UserAccountAttachment_Updated", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.UpdatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountAttachment_Updated)
        Me.relationAttachmentVisibilityAttachment = New Global.System.Data.DataRelation("AttachmentVisibilityAttachment", New Global.System.Data.DataColumn() {Me.tableAttachmentVisibility.AttachmentVisibilityIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentVisibilityIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentVisibilityAttachment)
        Me.relationAttachmentTypeAttachment = New Global.System.Data.DataRelation("AttachmentTypeAttachment", New Global.System.Data.DataColumn() {Me.tableAttachmentType.AttachmentTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentTypeIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentTypeAttachment)
        Me.relationAttachmentIncludeOptionAttachment_Letter = New Global.System.Data.DataRelation("AttachmentIncludeOptionAttachment_Letter", New Global.System.Data.DataColumn() {Me.tableAttachmentIncludeOption.AttachmentIncludeOptionIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.IncludeLetterIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentIncludeOptionAttachment_Letter)
        Me.relationAttachmentIncludeOptionAttachment_Agenda = New Global.System.Data.DataRelation("AttachmentIncludeOptionAttachment_Agenda", New Global.System.Data.DataColumn() {Me.tableAttachmentIncludeOption.AttachmentIncludeOptionIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.IncludeAgendaIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentIncludeOptionAttachment_Agenda)
        Me.relationFileFormatAttachment = New Global.System.Data.DataRelation("FileFormatAttachment", New Global.System.Data.DataColumn() {Me.tableFileFormat.FileFormatColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.FileFormatColumn}, false)
        Me.Relations.Add(Me.relationFileFormatAttachment)
        Me.relationUserAccountAttachment_Created = New Global.System.Data.DataRelation("UserAccountAttachment_Created", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.CreatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountAttachment_Created)
        Me.relationResolutionAttachment = New Global.System.Data.DataRelation("ResolutionAttachment", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachment.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionAttachment)
        Me.relationFK_UserAgent_UserConnection = New Global.System.Data.DataRelation("FK_UserAgent_UserConnection", New Global.System.Data.DataColumn() {Me.tableUserAgent.UserAgentIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserConnection.UserAgentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_UserAgent_UserConnection)
        Me.relationUserConnectionStatusUserConnection = New Global.System.Data.DataRelation("UserConnectionStatusUserConnection", New Global.System.Data.DataColumn() {Me.tableUserConnectionStatus.UserConnectionStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserConnection.UserConnectionStatusIDColumn}, false)
        Me.Relations.Add(Me.relationUserConnectionStatusUserConnection)
        Me.relationUserAccountUserConnection = New Global.System.Data.DataRelation("UserAccountUserConnection", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserConnection.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountUserConnection)
        Me.relationUserAccountUserSetting = New Global.System.Data.DataRelation("UserAccountUserSetting", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserSetting.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountUserSetting)
        Me.relationUserAccountResolutionSponsor = New Global.System.Data.DataRelation("UserAccountResolutionSponsor", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionSponsor.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountResolutionSponsor)
        Me.relationResolutionResolutionSponsor = New Global.System.Data.DataRelation("ResolutionResolutionSponsor", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionSponsor.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResolutionSponsor)
        Me.relationRecordTypeAccessLog = New Global.System.Data.DataRelation("RecordTypeAccessLog", New Global.System.Data.DataColumn() {Me.tableRecordType.RecordTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableAccessLog.RecordTypeIDColumn}, false)
        Me.Relations.Add(Me.relationRecordTypeAccessLog)
        Me.relationUserAccountAccessLog = New Global.System.Data.DataRelation("UserAccountAccessLog", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAccessLog.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountAccessLog)
        Me.relationFK_VotePassBasis_LegiFileType = New Global.System.Data.DataRelation("FK_VotePassBasis_LegiFileType", New Global.System.Data.DataColumn() {Me.tableVotePassBasis.VotePassBasisIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegiFileType.VotePassBasisIDColumn}, false)
        Me.Relations.Add(Me.relationFK_VotePassBasis_LegiFileType)
        Me.relationFK_FullNumResetPolicy_LegiFileType = New Global.System.Data.DataRelation("FK_FullNumResetPolicy_LegiFileType", New Global.System.Data.DataColumn() {Me.tableFullNumResetPolicy.FullNumResetPolicyIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegiFileType.FullNumResetPolicyIDColumn}, false)
        Me.Relations.Add(Me.relationFK_FullNumResetPolicy_LegiFileType)
        Me.relationDepartmentLegiFileType = New Global.System.Data.DataRelation("DepartmentLegiFileType", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegiFileType.MeetingGroupIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentLegiFileType)
        Me.relationTemplateLegiFileType_Appendix = New Global.System.Data.DataRelation("TemplateLegiFileType_Appendix", New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegiFileType.AppendixTemplateIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateLegiFileType_Appendix)
        Me.relationTemplateLegiFileType_Printout = New Global.System.Data.DataRelation("TemplateLegiFileType_Printout", New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegiFileType.PrintoutTemplateIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateLegiFileType_Printout)
        Me.relationUserAccountTask_Updated = New Global.System.Data.DataRelation("UserAccountTask_Updated", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableTask.UpdatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountTask_Updated)
        Me.relationUserAccountTask_Created = New Global.System.Data.DataRelation("UserAccountTask_Created", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableTask.CreatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountTask_Created)
        Me.relationResolutionTask = New Global.System.Data.DataRelation("ResolutionTask", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableTask.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionTask)
        Me.relationTaskPriorityTask = New Global.System.Data.DataRelation("TaskPriorityTask", New Global.System.Data.DataColumn() {Me.tableTaskPriority.TaskPriorityIDColumn}, New Global.System.Data.DataColumn() {Me.tableTask.TaskPriorityIDColumn}, false)
        Me.Relations.Add(Me.relationTaskPriorityTask)
        Me.relationTaskStatusTask = New Global.System.Data.DataRelation("TaskStatusTask", New Global.System.Data.DataColumn() {Me.tableTaskStatus.TaskStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableTask.TaskStatusIDColumn}, false)
        Me.Relations.Add(Me.relationTaskStatusTask)
        Me.relationContentFileTypeContentFile = New Global.System.Data.DataRelation("ContentFileTypeContentFile", New Global.System.Data.DataColumn() {Me.tableContentFileType.ContentFileTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableContentFile.ContentFileTypeIDColumn}, false)
        Me.Relations.Add(Me.relationContentFileTypeContentFile)
        Me.relationFunctionalCategoryCategoryWorkItem = New Global.System.Data.DataRelation("FunctionalCategoryCategoryWorkItem", New Global.System.Data.DataColumn() {Me.tableFunctionalCategory.FunctionalCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.FunctionalCategoryIDColumn}, false)
        Me.Relations.Add(Me.relationFunctionalCategoryCategoryWorkItem)
        Me.relationProjectCategoryWorkItem = New Global.System.Data.DataRelation("ProjectCategoryWorkItem", New Global.System.Data.DataColumn() {Me.tableProject.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.ProjectIDColumn}, false)
        Me.Relations.Add(Me.relationProjectCategoryWorkItem)
        Me.relationDepartmentCategoryWorkItem_From = New Global.System.Data.DataRelation("DepartmentCategoryWorkItem_From", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.FromDepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentCategoryWorkItem_From)
        Me.relationUserAccountCategoryWorkItem = New Global.System.Data.DataRelation("UserAccountCategoryWorkItem", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountCategoryWorkItem)
        Me.relationDepartmentCategoryWorkItem = New Global.System.Data.DataRelation("DepartmentCategoryWorkItem", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentCategoryWorkItem)
        Me.relationWorkItemTypeCategoryWorkItem = New Global.System.Data.DataRelation("WorkItemTypeCategoryWorkItem", New Global.System.Data.DataColumn() {Me.tableWorkItemType.WorkItemTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.WorkItemTypeIDColumn}, false)
        Me.Relations.Add(Me.relationWorkItemTypeCategoryWorkItem)
        Me.relationResolutionCategoryCategoryWorkItem = New Global.System.Data.DataRelation("ResolutionCategoryCategoryWorkItem", New Global.System.Data.DataColumn() {Me.tableResolutionCategory.ResolutionCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryWorkItem.ResolutionCategoryIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionCategoryCategoryWorkItem)
        Me.relationMeetingTypeMeetingSegment = New Global.System.Data.DataRelation("MeetingTypeMeetingSegment", New Global.System.Data.DataColumn() {Me.tableMeetingType.MeetingTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableMeetingSegment.MeetingTypeIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingTypeMeetingSegment)
        Me.relationMediaEventMedia = New Global.System.Data.DataRelation("MediaEventMedia", New Global.System.Data.DataColumn() {Me.tableMediaEvent.MediaEventIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.MediaEventIDColumn}, false)
        Me.Relations.Add(Me.relationMediaEventMedia)
        Me.relationMeetingMedia = New Global.System.Data.DataRelation("MeetingMedia", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeetingMedia)
        Me.relationUserAccountMedia_Updated = New Global.System.Data.DataRelation("UserAccountMedia_Updated", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.UpdatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountMedia_Updated)
        Me.relationUserAccountMedia_Created = New Global.System.Data.DataRelation("UserAccountMedia_Created", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.CreatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountMedia_Created)
        Me.relationMediaStatusMedia = New Global.System.Data.DataRelation("MediaStatusMedia", New Global.System.Data.DataColumn() {Me.tableMediaStatus.MediaStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.MediaStatusIDColumn}, false)
        Me.Relations.Add(Me.relationMediaStatusMedia)
        Me.relationMediaEncoderMedia = New Global.System.Data.DataRelation("MediaEncoderMedia", New Global.System.Data.DataColumn() {Me.tableMediaEncoder.MediaEncoderIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.MediaEncoderIDColumn}, false)
        Me.Relations.Add(Me.relationMediaEncoderMedia)
        Me.relationFK_MediaVaultStatus_Media = New Global.System.Data.DataRelation("FK_MediaVaultStatus_Media", New Global.System.Data.DataColumn() {Me.tableMediaVaultStatus.MediaVaultStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableMedia.LocalVaultStatusIDColumn}, false)
        Me.Relations.Add(Me.relationFK_MediaVaultStatus_Media)
        Me.relationFK_MediaEncoderStatus_MediaEncoder = New Global.System.Data.DataRelation("FK_MediaEncoderStatus_MediaEncoder", New Global.System.Data.DataColumn() {Me.tableMediaEncoderStatus.MediaEncoderStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableMediaEncoder.StatusColumn}, false)
        Me.Relations.Add(Me.relationFK_MediaEncoderStatus_MediaEncoder)
        Me.relationFK_MediaEncoderProfile_MediaEncoder = New Global.System.Data.DataRelation("FK_MediaEncoderProfile_MediaEncoder", New Global.System.Data.DataColumn() {Me.tableMediaEncoderProfile.MediaEncoderProfileIDColumn}, New Global.System.Data.DataColumn() {Me.tableMediaEncoder.MediaEncoderPresetIDColumn}, false)
        Me.Relations.Add(Me.relationFK_MediaEncoderProfile_MediaEncoder)
        Me.relationDepartmentTemplateSet = New Global.System.Data.DataRelation("DepartmentTemplateSet", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSet.MeetingGroupIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentTemplateSet)
        Me.relationTemplateTemplateSetItem = New Global.System.Data.DataRelation("TemplateTemplateSetItem", New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetItem.TemplateIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateTemplateSetItem)
        Me.relationTemplateSetDocTypeTemplateSetItem = New Global.System.Data.DataRelation("TemplateSetDocTypeTemplateSetItem", New Global.System.Data.DataColumn() {Me.tableTemplateSetDocType.TemplateSetDocTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetItem.TemplateSetDocTypeIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateSetDocTypeTemplateSetItem)
        Me.relationTemplateTypeTemplateSetItem = New Global.System.Data.DataRelation("TemplateTypeTemplateSetItem", New Global.System.Data.DataColumn() {Me.tableTemplateType.TemplateTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetItem.TemplateTypeIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateTypeTemplateSetItem)
        Me.relationTemplateSetTemplateSetItem = New Global.System.Data.DataRelation("TemplateSetTemplateSetItem", New Global.System.Data.DataColumn() {Me.tableTemplateSet.TemplateSetIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetItem.TemplateSetIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateSetTemplateSetItem)
        Me.relationTemplateTypeTemplateSetTypeUsage = New Global.System.Data.DataRelation("TemplateTypeTemplateSetTypeUsage", New Global.System.Data.DataColumn() {Me.tableTemplateType.TemplateTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetTypeUsage.TemplateTypeIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateTypeTemplateSetTypeUsage)
        Me.relationTemplateSetDocTypeTemplateSetTypeUsage = New Global.System.Data.DataRelation("TemplateSetDocTypeTemplateSetTypeUsage", New Global.System.Data.DataColumn() {Me.tableTemplateSetDocType.TemplateSetDocTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetTypeUsage.TemplateSetDocTypeIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateSetDocTypeTemplateSetTypeUsage)
        Me.relationTemplateSetTemplateSetSetting = New Global.System.Data.DataRelation("TemplateSetTemplateSetSetting", New Global.System.Data.DataColumn() {Me.tableTemplateSet.TemplateSetIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateSetSetting.TemplateSetIDColumn}, false)
        Me.Relations.Add(Me.relationTemplateSetTemplateSetSetting)
        Me.relationUserAccountTaidenMic = New Global.System.Data.DataRelation("UserAccountTaidenMic", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableTaidenMic.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountTaidenMic)
        Me.relationTaidenConfigTaidenMic = New Global.System.Data.DataRelation("TaidenConfigTaidenMic", New Global.System.Data.DataColumn() {Me.tableTaidenConfig.TaidenConfigIDColumn}, New Global.System.Data.DataColumn() {Me.tableTaidenMic.TaidenConfigIDColumn}, false)
        Me.Relations.Add(Me.relationTaidenConfigTaidenMic)
        Me.relationMediaEventTypeMediaEvent = New Global.System.Data.DataRelation("MediaEventTypeMediaEvent", New Global.System.Data.DataColumn() {Me.tableMediaEventType.MediaEventTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableMediaEvent.MediaEventTypeIDColumn}, false)
        Me.Relations.Add(Me.relationMediaEventTypeMediaEvent)
        Me.relationLegiFileTypeLegiLookup = New Global.System.Data.DataRelation("LegiFileTypeLegiLookup", New Global.System.Data.DataColumn() {Me.tableLegiFileType.LegiFileTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableLegiLookup.LegiFileTypeIDColumn}, false)
        Me.Relations.Add(Me.relationLegiFileTypeLegiLookup)
        Me.relationVisibilitySavedView = New Global.System.Data.DataRelation("VisibilitySavedView", New Global.System.Data.DataColumn() {Me.tableVisibility.VisibilityIDColumn}, New Global.System.Data.DataColumn() {Me.tableSavedView.VisibilityIDColumn}, false)
        Me.Relations.Add(Me.relationVisibilitySavedView)
        Me.relationViewTypeSavedView = New Global.System.Data.DataRelation("ViewTypeSavedView", New Global.System.Data.DataColumn() {Me.tableViewType.ViewTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableSavedView.ViewTypeIDColumn}, false)
        Me.Relations.Add(Me.relationViewTypeSavedView)
        Me.relationDepartmentSavedView = New Global.System.Data.DataRelation("DepartmentSavedView", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableSavedView.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentSavedView)
        Me.relationMediaEncoderMediaRouting = New Global.System.Data.DataRelation("MediaEncoderMediaRouting", New Global.System.Data.DataColumn() {Me.tableMediaEncoder.MediaEncoderIDColumn}, New Global.System.Data.DataColumn() {Me.tableMediaRouting.MediaEncoderIDColumn}, false)
        Me.Relations.Add(Me.relationMediaEncoderMediaRouting)
        Me.relationFK_MediaEncoder_MediaRouting = New Global.System.Data.DataRelation("FK_MediaEncoder_MediaRouting", New Global.System.Data.DataColumn() {Me.tableMediaEncoder.MediaEncoderIDColumn}, New Global.System.Data.DataColumn() {Me.tableMediaRouting.DestinationEncoderIDColumn}, false)
        Me.Relations.Add(Me.relationFK_MediaEncoder_MediaRouting)
        Me.relationFunctionalCategoryResolutionFunction = New Global.System.Data.DataRelation("FunctionalCategoryResolutionFunction", New Global.System.Data.DataColumn() {Me.tableFunctionalCategory.FunctionalCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionFunction.FunctionIDColumn}, false)
        Me.Relations.Add(Me.relationFunctionalCategoryResolutionFunction)
        Me.relationResolutionResolutionFunction = New Global.System.Data.DataRelation("ResolutionResolutionFunction", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionFunction.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResolutionFunction)
        Me.relationProjectResolutionProject = New Global.System.Data.DataRelation("ProjectResolutionProject", New Global.System.Data.DataColumn() {Me.tableProject.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionProject.ProjectIDColumn}, false)
        Me.Relations.Add(Me.relationProjectResolutionProject)
        Me.relationResolutionResolutionProject = New Global.System.Data.DataRelation("ResolutionResolutionProject", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResolutionProject.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResolutionProject)
        Me.relationAttachmentReviewStatusAttachmentReview = New Global.System.Data.DataRelation("AttachmentReviewStatusAttachmentReview", New Global.System.Data.DataColumn() {Me.tableAttachmentReviewStatus.AttachmentReviewStatusIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachmentReview.AttachmentReviewStatusIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentReviewStatusAttachmentReview)
        Me.relationUserAccountAttachmentReview = New Global.System.Data.DataRelation("UserAccountAttachmentReview", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachmentReview.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountAttachmentReview)
        Me.relationDepartmentAttachmentReview = New Global.System.Data.DataRelation("DepartmentAttachmentReview", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachmentReview.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationDepartmentAttachmentReview)
        Me.relationAttachmentAttachmentReview = New Global.System.Data.DataRelation("AttachmentAttachmentReview", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachmentReview.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentAttachmentReview)
        Me.relationResolutionLinkTypeResolutionLink = New Global.System.Data.DataRelation("ResolutionLinkTypeResolutionLink", New Global.System.Data.DataColumn() {Me.tableResLinkType.ResLinkTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableResLink.ResLinkTypeIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionLinkTypeResolutionLink)
        Me.relationResolutionResLink = New Global.System.Data.DataRelation("ResolutionResLink", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResLink.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResLink)
        Me.relationUserAccountResLog = New Global.System.Data.DataRelation("UserAccountResLog", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableResLog.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccountResLog)
        Me.relationResolutionSaveReasonResLog = New Global.System.Data.DataRelation("ResolutionSaveReasonResLog", New Global.System.Data.DataColumn() {Me.tableResolutionSaveReason.ResolutionSaveReasonIDColumn}, New Global.System.Data.DataColumn() {Me.tableResLog.ResolutionSaveReasonIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionSaveReasonResLog)
        Me.relationAttachmentResLog = New Global.System.Data.DataRelation("AttachmentResLog", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableResLog.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentResLog)
        Me.relationResolutionResLog = New Global.System.Data.DataRelation("ResolutionResLog", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableResLog.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionResLog)
        Me.relationFK_Template_DocRevision = New Global.System.Data.DataRelation("FK_Template_DocRevision", New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocRevision.TemplateIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Template_DocRevision)
        Me.relationAttachmentDocRevision = New Global.System.Data.DataRelation("AttachmentDocRevision", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocRevision.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationAttachmentDocRevision)
        Me.relationResolutionDocRevision = New Global.System.Data.DataRelation("ResolutionDocRevision", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableDocRevision.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationResolutionDocRevision)
        Me.relationFK_ResolutionCategory_CategoryVisibility = New Global.System.Data.DataRelation("FK_ResolutionCategory_CategoryVisibility", New Global.System.Data.DataColumn() {Me.tableResolutionCategory.ResolutionCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryVisibility.CategoryIDColumn}, false)
        Me.Relations.Add(Me.relationFK_ResolutionCategory_CategoryVisibility)
        Me.relationFK_LegiFileType_CategoryVisibility = New Global.System.Data.DataRelation("FK_LegiFileType_CategoryVisibility", New Global.System.Data.DataColumn() {Me.tableLegiFileType.LegiFileTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryVisibility.LegiFileTypeIDColumn}, false)
        Me.Relations.Add(Me.relationFK_LegiFileType_CategoryVisibility)
        Me.relationFK_Department_CategoryVisibility = New Global.System.Data.DataRelation("FK_Department_CategoryVisibility", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableCategoryVisibility.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Department_CategoryVisibility)
        Me.relationFK_FunctionalCategory_FunctionVisibility = New Global.System.Data.DataRelation("FK_FunctionalCategory_FunctionVisibility", New Global.System.Data.DataColumn() {Me.tableFunctionalCategory.FunctionalCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableFunctionVisibility.FunctionIDColumn}, false)
        Me.Relations.Add(Me.relationFK_FunctionalCategory_FunctionVisibility)
        Me.relationFK_ResolutionCategory_FunctionVisibility = New Global.System.Data.DataRelation("FK_ResolutionCategory_FunctionVisibility", New Global.System.Data.DataColumn() {Me.tableResolutionCategory.ResolutionCategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableFunctionVisibility.CategoryIDColumn}, false)
        Me.Relations.Add(Me.relationFK_ResolutionCategory_FunctionVisibility)
        Me.relationFK_Department_FunctionVisibility = New Global.System.Data.DataRelation("FK_Department_FunctionVisibility", New Global.System.Data.DataColumn() {Me.tableDepartment.DepartmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableFunctionVisibility.DepartmentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Department_FunctionVisibility)
        Me.relationFK_TranscriptLine_Transcript = New Global.System.Data.DataRelation("FK_TranscriptLine_Transcript", New Global.System.Data.DataColumn() {Me.tableTranscript.TranscriptIDColumn}, New Global.System.Data.DataColumn() {Me.tableTranscriptLine.TranscriptIDColumn}, false)
        Me.Relations.Add(Me.relationFK_TranscriptLine_Transcript)
        Me.relationFK_ResolutionApproval_WorkItemNotice = New Global.System.Data.DataRelation("FK_ResolutionApproval_WorkItemNotice", New Global.System.Data.DataColumn() {Me.tableResolutionApproval.ResolutionApprovalIDColumn}, New Global.System.Data.DataColumn() {Me.tableWorkItemNotice.ResolutionApprovalIDColumn}, false)
        Me.Relations.Add(Me.relationFK_ResolutionApproval_WorkItemNotice)
        Me.relationFK_LegalNotice_UserDiscussion = New Global.System.Data.DataRelation("FK_LegalNotice_UserDiscussion", New Global.System.Data.DataColumn() {Me.tableLegalNotice.LegalNoticeIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.LegalNoticeIDColumn}, false)
        Me.Relations.Add(Me.relationFK_LegalNotice_UserDiscussion)
        Me.relationFK_UserAccount_UserDiscussion = New Global.System.Data.DataRelation("FK_UserAccount_UserDiscussion", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.UserIDColumn}, false)
        Me.Relations.Add(Me.relationFK_UserAccount_UserDiscussion)
        Me.relationFK_Communication_UserDiscussion = New Global.System.Data.DataRelation("FK_Communication_UserDiscussion", New Global.System.Data.DataColumn() {Me.tableCommunication.CommunicationIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.CommunicationIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Communication_UserDiscussion)
        Me.relationFK_PublicHearing_UserDiscussion = New Global.System.Data.DataRelation("FK_PublicHearing_UserDiscussion", New Global.System.Data.DataColumn() {Me.tablePublicHearing.PublicHearingIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.PublicHearingIDColumn}, false)
        Me.Relations.Add(Me.relationFK_PublicHearing_UserDiscussion)
        Me.relationFK_Meeting_UserDiscussion = New Global.System.Data.DataRelation("FK_Meeting_UserDiscussion", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Meeting_UserDiscussion)
        Me.relationFK_Resolution_UserDiscussion = New Global.System.Data.DataRelation("FK_Resolution_UserDiscussion", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Resolution_UserDiscussion)
        Me.relationFK_UserDiscussionVisibility_UserDiscussion = New Global.System.Data.DataRelation("FK_UserDiscussionVisibility_UserDiscussion", New Global.System.Data.DataColumn() {Me.tableUserDiscussionVisibility.UserDiscussionVisibilityIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserDiscussion.UserDiscussionVisibilityColumn}, false)
        Me.Relations.Add(Me.relationFK_UserDiscussionVisibility_UserDiscussion)
        Me.relationFK_Resolution_Snapshot = New Global.System.Data.DataRelation("FK_Resolution_Snapshot", New Global.System.Data.DataColumn() {Me.tableResolution.ResolutionIDColumn}, New Global.System.Data.DataColumn() {Me.tableSnapshot.ResolutionIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Resolution_Snapshot)
        Me.relationFK_Communication_Snapshot = New Global.System.Data.DataRelation("FK_Communication_Snapshot", New Global.System.Data.DataColumn() {Me.tableCommunication.CommunicationIDColumn}, New Global.System.Data.DataColumn() {Me.tableSnapshot.CommunicationIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Communication_Snapshot)
        Me.relationFK_Attachment_Snapshot = New Global.System.Data.DataRelation("FK_Attachment_Snapshot", New Global.System.Data.DataColumn() {Me.tableAttachment.AttachmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableSnapshot.AttachmentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Attachment_Snapshot)
        Me.relationFK_Template_History = New Global.System.Data.DataRelation("FK_Template_History", New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateIDColumn}, New Global.System.Data.DataColumn() {Me.tableHistory.TemplateIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Template_History)
        Me.relationFK_Minutes_History = New Global.System.Data.DataRelation("FK_Minutes_History", New Global.System.Data.DataColumn() {Me.tableMinutes.MinutesIDColumn}, New Global.System.Data.DataColumn() {Me.tableHistory.MinutesIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Minutes_History)
        Me.relationFK_Agenda_History = New Global.System.Data.DataRelation("FK_Agenda_History", New Global.System.Data.DataColumn() {Me.tableAgenda.AgendaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHistory.AgendaIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Agenda_History)
        Me.relationFK_UserAccount_AgendaUpdateRequest1 = New Global.System.Data.DataRelation("FK_UserAccount_AgendaUpdateRequest1", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaUpdateRequest.ClerkUserIDColumn}, false)
        Me.Relations.Add(Me.relationFK_UserAccount_AgendaUpdateRequest1)
        Me.relationFK_UserAccount_AgendaUpdateRequest = New Global.System.Data.DataRelation("FK_UserAccount_AgendaUpdateRequest", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaUpdateRequest.CreatedUserIDColumn}, false)
        Me.Relations.Add(Me.relationFK_UserAccount_AgendaUpdateRequest)
        Me.relationFK_AgendaItem_AgendaUpdateRequest = New Global.System.Data.DataRelation("FK_AgendaItem_AgendaUpdateRequest", New Global.System.Data.DataColumn() {Me.tableAgendaItem.AgendaItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaUpdateRequest.AgendaItemIDColumn}, false)
        Me.Relations.Add(Me.relationFK_AgendaItem_AgendaUpdateRequest)
        Me.relationFK_Agenda_AgendaUpdateRequest = New Global.System.Data.DataRelation("FK_Agenda_AgendaUpdateRequest", New Global.System.Data.DataColumn() {Me.tableAgenda.AgendaIDColumn}, New Global.System.Data.DataColumn() {Me.tableAgendaUpdateRequest.AgendaIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Agenda_AgendaUpdateRequest)
        Me.relationFK_TemplateType_TemplateUsage = New Global.System.Data.DataRelation("FK_TemplateType_TemplateUsage", New Global.System.Data.DataColumn() {Me.tableTemplateType.TemplateTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateUsage.TemplateTypeIDColumn}, false)
        Me.Relations.Add(Me.relationFK_TemplateType_TemplateUsage)
        Me.relationFK_Template_TemplateUsage = New Global.System.Data.DataRelation("FK_Template_TemplateUsage", New Global.System.Data.DataColumn() {Me.tableTemplate.TemplateIDColumn}, New Global.System.Data.DataColumn() {Me.tableTemplateUsage.TemplateIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Template_TemplateUsage)
        Me.relationFK_MinutesItem_SnapshotUsage = New Global.System.Data.DataRelation("FK_MinutesItem_SnapshotUsage", New Global.System.Data.DataColumn() {Me.tableMinutesItem.MinutesItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableSnapshotUsage.MinutesItemIDColumn}, false)
        Me.Relations.Add(Me.relationFK_MinutesItem_SnapshotUsage)
        Me.relationFK_AgendaItem_SnapshotUsage = New Global.System.Data.DataRelation("FK_AgendaItem_SnapshotUsage", New Global.System.Data.DataColumn() {Me.tableAgendaItem.AgendaItemIDColumn}, New Global.System.Data.DataColumn() {Me.tableSnapshotUsage.AgendaItemIDColumn}, false)
        Me.Relations.Add(Me.relationFK_AgendaItem_SnapshotUsage)
        Me.relationFK_SnapshotUsage_Snapshot = New Global.System.Data.DataRelation("FK_SnapshotUsage_Snapshot", New Global.System.Data.DataColumn() {Me.tableSnapshot.SnapshotIDColumn}, New Global.System.Data.DataColumn() {Me.tableSnapshotUsage.SnapshotIDColumn}, false)
        Me.Relations.Add(Me.relationFK_SnapshotUsage_Snapshot)
        Me.relationFK_Task_TaskAssignment = New Global.System.Data.DataRelation("FK_Task_TaskAssignment", New Global.System.Data.DataColumn() {Me.tableTask.TaskIDColumn}, New Global.System.Data.DataColumn() {Me.tableTaskAssignment.TaskIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Task_TaskAssignment)
        Me.relationFK_FullNumResetPolicy_AttachmentCategory = New Global.System.Data.DataRelation("FK_FullNumResetPolicy_AttachmentCategory", New Global.System.Data.DataColumn() {Me.tableFullNumResetPolicy.FullNumResetPolicyIDColumn}, New Global.System.Data.DataColumn() {Me.tableAttachmentCategory.FullNumResetPolicyIDColumn}, false)
        Me.Relations.Add(Me.relationFK_FullNumResetPolicy_AttachmentCategory)
        Me.relationFK_AnnotationGroup_Annotation = New Global.System.Data.DataRelation("FK_AnnotationGroup_Annotation", New Global.System.Data.DataColumn() {Me.tableAnnotationGroup.AnnotationGroupIDColumn}, New Global.System.Data.DataColumn() {Me.tableAnnotation.AnnotationGroupIDColumn}, false)
        Me.Relations.Add(Me.relationFK_AnnotationGroup_Annotation)
        Me.relationUserAccount_SecurityLockOut = New Global.System.Data.DataRelation("UserAccount_SecurityLockOut", New Global.System.Data.DataColumn() {Me.tableSecurityLockOut.SecurityLockOutIDColumn}, New Global.System.Data.DataColumn() {Me.tableUserAccount.SecurityLockOutIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccount_SecurityLockOut)
        Me.relationFK_TranscriptLine_TranscriptLineType = New Global.System.Data.DataRelation("FK_TranscriptLine_TranscriptLineType", New Global.System.Data.DataColumn() {Me.tableTranscriptLineType.TranscriptLineTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTranscriptLine.TranscriptLineTypeIDColumn}, false)
        Me.Relations.Add(Me.relationFK_TranscriptLine_TranscriptLineType)
        Me.relationMediaEvent_Transcript = New Global.System.Data.DataRelation("MediaEvent_Transcript", New Global.System.Data.DataColumn() {Me.tableMediaEvent.MediaEventIDColumn}, New Global.System.Data.DataColumn() {Me.tableTranscript.MediaEventIDColumn}, false)
        Me.Relations.Add(Me.relationMediaEvent_Transcript)
        Me.relationMeeting_Transcript = New Global.System.Data.DataRelation("Meeting_Transcript", New Global.System.Data.DataColumn() {Me.tableMeeting.MeetingIDColumn}, New Global.System.Data.DataColumn() {Me.tableTranscript.MeetingIDColumn}, false)
        Me.Relations.Add(Me.relationMeeting_Transcript)
        Me.relationUserAccount_WorkItemNotice = New Global.System.Data.DataRelation("UserAccount_WorkItemNotice", New Global.System.Data.DataColumn() {Me.tableUserAccount.UserIDColumn}, New Global.System.Data.DataColumn() {Me.tableWorkItemNotice.UserIDColumn}, false)
        Me.Relations.Add(Me.relationUserAccount_WorkItemNotice)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDepartment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAgencySetting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMeetingType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMeetingLocation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePublicHearingStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionApprovalStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttendanceStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserAccount() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserDepartment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserDelegate() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionCategory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionSaveReason() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMeeting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFileFormat() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplate() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMeetingStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolution() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionApproval() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResLinkType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserMRU() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCommunicationType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCommunication() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAgenda() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAgendaItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePublicHearing() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttendance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMinutes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMinutesItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMinutesItemType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMinutesItemVote() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeVote() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeVoteResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeVoterRole() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMinutesStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeRecipient() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDistributionList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDistributionListRecipient() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionRecipient() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCommunicationStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDocument() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDocumentType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDocumentLookup() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLegalNoticeType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLegalNotice() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLegalNoticeStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLetterType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLetter() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLetterItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFunctionalCategory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeProjectType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeProject() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeBudgetSource() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionBudgetLine() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserConnection() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserConnectionStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserSetting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionSponsor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAgency() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAccessLog() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeRecordType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachmentIncludeOption() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachmentType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachmentVisibility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLegiFileType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTask() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTaskStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTaskPriority() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeBigFile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeOrgGroupType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeContentFile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeContentFileType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeWorkItemType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCategoryWorkItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMeetingSegment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeOutlineFormat() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMedia() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaEncoder() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeRecipientType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateSet() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateSetDocType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateSetItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateSetTypeUsage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateSetSetting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTaidenConfig() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTaidenMic() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaEventType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaEvent() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeLegiLookup() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSavedView() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeViewType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeVisibility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFlagStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaRouting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionFunction() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResolutionProject() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachmentReviewStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachmentReview() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResLink() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeResLog() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDocRevision() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSecurityLockOut() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCategoryVisibility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFunctionVisibility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTranscript() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTranscriptLineType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTranscriptLine() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserComment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTranscodeStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTag() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaVaultStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaServerType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeErrorTranslation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeWorkItemNotice() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserDiscussion() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserDiscussionVisibility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSpeakerSignup() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaEncoderStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSnapshot() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAgendaUpdateRequest() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeVotePassBasis() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTerminology() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFullNumResetPolicy() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTemplateUsage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSnapshotUsage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTaskAssignment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAttachmentCategory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeVoteResultRouting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaEncoderProfile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeMediaServer() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSvcMediaRouting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeServiceSetting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeTempFile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUserAgent() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAnnotationGroup() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAnnotation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DB_1_0 = New DB_1_0()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DepartmentRowChangeEventHandler(ByVal sender As Object, ByVal e As DepartmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AgencySettingRowChangeEventHandler(ByVal sender As Object, ByVal e As AgencySettingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MeetingTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MeetingTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MeetingLocationRowChangeEventHandler(ByVal sender As Object, ByVal e As MeetingLocationRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub PublicHearingStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As PublicHearingStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionApprovalStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionApprovalStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttendanceStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As AttendanceStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserAccountRowChangeEventHandler(ByVal sender As Object, ByVal e As UserAccountRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserDepartmentRowChangeEventHandler(ByVal sender As Object, ByVal e As UserDepartmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserDelegateRowChangeEventHandler(ByVal sender As Object, ByVal e As UserDelegateRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionCategoryRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionSaveReasonRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionSaveReasonRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MeetingRowChangeEventHandler(ByVal sender As Object, ByVal e As MeetingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FileFormatRowChangeEventHandler(ByVal sender As Object, ByVal e As FileFormatRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MeetingStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As MeetingStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionApprovalRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionApprovalRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResLinkTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ResLinkTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserMRURowChangeEventHandler(ByVal sender As Object, ByVal e As UserMRURowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CommunicationTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As CommunicationTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CommunicationRowChangeEventHandler(ByVal sender As Object, ByVal e As CommunicationRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AgendaRowChangeEventHandler(ByVal sender As Object, ByVal e As AgendaRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AgendaItemRowChangeEventHandler(ByVal sender As Object, ByVal e As AgendaItemRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub PublicHearingRowChangeEventHandler(ByVal sender As Object, ByVal e As PublicHearingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttendanceRowChangeEventHandler(ByVal sender As Object, ByVal e As AttendanceRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MinutesRowChangeEventHandler(ByVal sender As Object, ByVal e As MinutesRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MinutesItemRowChangeEventHandler(ByVal sender As Object, ByVal e As MinutesItemRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MinutesItemTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MinutesItemTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MinutesItemVoteRowChangeEventHandler(ByVal sender As Object, ByVal e As MinutesItemVoteRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub VoteRowChangeEventHandler(ByVal sender As Object, ByVal e As VoteRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub VoteResultRowChangeEventHandler(ByVal sender As Object, ByVal e As VoteResultRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub VoterRoleRowChangeEventHandler(ByVal sender As Object, ByVal e As VoterRoleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MinutesStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As MinutesStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub RecipientRowChangeEventHandler(ByVal sender As Object, ByVal e As RecipientRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DistributionListRowChangeEventHandler(ByVal sender As Object, ByVal e As DistributionListRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DistributionListRecipientRowChangeEventHandler(ByVal sender As Object, ByVal e As DistributionListRecipientRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionRecipientRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionRecipientRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CommunicationStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As CommunicationStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DocumentRowChangeEventHandler(ByVal sender As Object, ByVal e As DocumentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DocumentTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As DocumentTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DocumentLookupRowChangeEventHandler(ByVal sender As Object, ByVal e As DocumentLookupRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LegalNoticeTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As LegalNoticeTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LegalNoticeRowChangeEventHandler(ByVal sender As Object, ByVal e As LegalNoticeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LegalNoticeStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As LegalNoticeStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LetterTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As LetterTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LetterRowChangeEventHandler(ByVal sender As Object, ByVal e As LetterRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LetterItemRowChangeEventHandler(ByVal sender As Object, ByVal e As LetterItemRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FunctionalCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As FunctionalCategoryRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ProjectTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjectTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ProjectRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjectRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub BudgetSourceRowChangeEventHandler(ByVal sender As Object, ByVal e As BudgetSourceRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionBudgetLineRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionBudgetLineRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As UserTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserConnectionRowChangeEventHandler(ByVal sender As Object, ByVal e As UserConnectionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserConnectionStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As UserConnectionStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserSettingRowChangeEventHandler(ByVal sender As Object, ByVal e As UserSettingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionSponsorRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionSponsorRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AgencyRowChangeEventHandler(ByVal sender As Object, ByVal e As AgencyRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AccessLogRowChangeEventHandler(ByVal sender As Object, ByVal e As AccessLogRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub RecordTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As RecordTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentIncludeOptionRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentIncludeOptionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentVisibilityRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentVisibilityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LegiFileTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As LegiFileTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TaskRowChangeEventHandler(ByVal sender As Object, ByVal e As TaskRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TaskStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As TaskStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TaskPriorityRowChangeEventHandler(ByVal sender As Object, ByVal e As TaskPriorityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub BigFileRowChangeEventHandler(ByVal sender As Object, ByVal e As BigFileRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub OrgGroupTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As OrgGroupTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ContentFileRowChangeEventHandler(ByVal sender As Object, ByVal e As ContentFileRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ContentFileTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ContentFileTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub WorkItemTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As WorkItemTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CategoryWorkItemRowChangeEventHandler(ByVal sender As Object, ByVal e As CategoryWorkItemRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MeetingSegmentRowChangeEventHandler(ByVal sender As Object, ByVal e As MeetingSegmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub OutlineFormatRowChangeEventHandler(ByVal sender As Object, ByVal e As OutlineFormatRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaEncoderRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaEncoderRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub RecipientTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As RecipientTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateSetRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateSetRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateSetDocTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateSetDocTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateSetItemRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateSetItemRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateSetTypeUsageRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateSetTypeUsageRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateSetSettingRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateSetSettingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TaidenConfigRowChangeEventHandler(ByVal sender As Object, ByVal e As TaidenConfigRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TaidenMicRowChangeEventHandler(ByVal sender As Object, ByVal e As TaidenMicRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaEventTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaEventTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaEventRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaEventRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub LegiLookupRowChangeEventHandler(ByVal sender As Object, ByVal e As LegiLookupRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SavedViewRowChangeEventHandler(ByVal sender As Object, ByVal e As SavedViewRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ViewTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ViewTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub VisibilityRowChangeEventHandler(ByVal sender As Object, ByVal e As VisibilityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FlagStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As FlagStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaRoutingRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaRoutingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionFunctionRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionFunctionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResolutionProjectRowChangeEventHandler(ByVal sender As Object, ByVal e As ResolutionProjectRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentReviewStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentReviewStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentReviewRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentReviewRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResLinkRowChangeEventHandler(ByVal sender As Object, ByVal e As ResLinkRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ResLogRowChangeEventHandler(ByVal sender As Object, ByVal e As ResLogRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DocRevisionRowChangeEventHandler(ByVal sender As Object, ByVal e As DocRevisionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SecurityLockOutRowChangeEventHandler(ByVal sender As Object, ByVal e As SecurityLockOutRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CategoryVisibilityRowChangeEventHandler(ByVal sender As Object, ByVal e As CategoryVisibilityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FunctionVisibilityRowChangeEventHandler(ByVal sender As Object, ByVal e As FunctionVisibilityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TranscriptRowChangeEventHandler(ByVal sender As Object, ByVal e As TranscriptRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TranscriptLineTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As TranscriptLineTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TranscriptLineRowChangeEventHandler(ByVal sender As Object, ByVal e As TranscriptLineRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserCommentRowChangeEventHandler(ByVal sender As Object, ByVal e As UserCommentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TranscodeStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As TranscodeStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TagRowChangeEventHandler(ByVal sender As Object, ByVal e As TagRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaVaultStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaVaultStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaServerTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaServerTypeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ErrorTranslationRowChangeEventHandler(ByVal sender As Object, ByVal e As ErrorTranslationRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub WorkItemNoticeRowChangeEventHandler(ByVal sender As Object, ByVal e As WorkItemNoticeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserDiscussionRowChangeEventHandler(ByVal sender As Object, ByVal e As UserDiscussionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserDiscussionVisibilityRowChangeEventHandler(ByVal sender As Object, ByVal e As UserDiscussionVisibilityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SpeakerSignupRowChangeEventHandler(ByVal sender As Object, ByVal e As SpeakerSignupRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaEncoderStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaEncoderStatusRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SnapshotRowChangeEventHandler(ByVal sender As Object, ByVal e As SnapshotRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub HistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As HistoryRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AgendaUpdateRequestRowChangeEventHandler(ByVal sender As Object, ByVal e As AgendaUpdateRequestRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub VotePassBasisRowChangeEventHandler(ByVal sender As Object, ByVal e As VotePassBasisRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TerminologyRowChangeEventHandler(ByVal sender As Object, ByVal e As TerminologyRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FullNumResetPolicyRowChangeEventHandler(ByVal sender As Object, ByVal e As FullNumResetPolicyRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TemplateUsageRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateUsageRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SnapshotUsageRowChangeEventHandler(ByVal sender As Object, ByVal e As SnapshotUsageRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TaskAssignmentRowChangeEventHandler(ByVal sender As Object, ByVal e As TaskAssignmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AttachmentCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As AttachmentCategoryRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub VoteResultRoutingRowChangeEventHandler(ByVal sender As Object, ByVal e As VoteResultRoutingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaEncoderProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaEncoderProfileRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub MediaServerRowChangeEventHandler(ByVal sender As Object, ByVal e As MediaServerRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SvcMediaRoutingRowChangeEventHandler(ByVal sender As Object, ByVal e As SvcMediaRoutingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ServiceSettingRowChangeEventHandler(ByVal sender As Object, ByVal e As ServiceSettingRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub TempFileRowChangeEventHandler(ByVal sender As Object, ByVal e As TempFileRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub UserAgentRowChangeEventHandler(ByVal sender As Object, ByVal e As UserAgentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AnnotationGroupRowChangeEventHandler(ByVal sender As Object, ByVal e As AnnotationGroupRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub AnnotationRowChangeEventHandler(ByVal sender As Object, ByVal e As AnnotationRowChangeEvent)
    
End Class

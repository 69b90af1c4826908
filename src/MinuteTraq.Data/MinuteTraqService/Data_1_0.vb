' Declares Data_1_0, a SOAP client class built on SoapHttpClientProtocol for the Data_1_0Soap
' binding. Its state is one private SendOrPostCallback per remote operation, a Boolean credentials
' flag, and one public completion event per operation; the events match the callback fields by
' name and order. The callbacks are of the type the base class InvokeAsync takes, and the events
' are the public members a caller subscribes to. Option Strict Off permits implicit narrowing, so
' Dim n As Integer = "12" compiles and yields 12, while "x" throws InvalidCastException only at
' run time. Option Explicit On still rejects undeclared variables.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Data_1_0Soap", [Namespace]:="http://tempuri.org/MinuteTraqService/Data_1_0")>  _
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Every field of this delegate type is Nothing when the client is constructed and stays so
        ''' until assigned. Calling Invoke on it while it is Nothing throws NullReferenceException,
        ''' so any code that passes one on must create it first. The three VoteResult fields line up
        ''' with the VoteResultDeleteCompleted, VoteResultGetCompleted and VoteResultUpdateCompleted
        ''' events declared later.
        ''' </summary>
        Private VoteResultDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoteResultGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoteResultUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A SendOrPostCallback target takes a single Object. When such a delegate is given to the
        ''' base class InvokeAsync, that Object is an InvokeCompletedEventArgs holding the Results
        ''' array, Error, Cancelled and the caller's UserState, so a handler has to cast it before
        ''' reading any of them.
        ''' </summary>
        Private VoteTermUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Under Option Strict Off, the cast from Object to InvokeCompletedEventArgs in a handler
        ''' for these VotePassBasis callbacks may be left implicit. Handing it some other object
        ''' then fails as InvalidCastException at run time rather than at compile time.
        ''' </summary>
        Private VotePassBasisGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VotePassBasisUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' InvokeAsync captures the SynchronizationContext that is current when a call starts and
        ''' posts its completion callback there. A Transcript call begun on a Windows Forms or WPF
        ''' UI thread therefore completes back on that thread, where the handler may update controls
        ''' without Invoke or Dispatcher calls.
        ''' </summary>
        Private TranscriptDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TranscriptGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TranscriptUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TranscriptImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TranscriptPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' InvokeAsync rejects a userState object that an unfinished call on the same instance
        ''' already uses, and throws ArgumentException before any request is sent. Concurrent
        ''' UserAccount calls, like any others, each need their own state object.
        ''' </summary>
        Private UserAccountDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountBeginPasswordResetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountSetPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountForgotUserNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountDisconnectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAccountSetMeetingGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These fields are instance members, not Shared. Two Data_1_0 objects therefore keep
        ''' separate UserMRU callbacks and separate subscriber lists for the matching events, and a
        ''' handler attached to one client never hears about calls made through another.
        ''' </summary>
        Private UserMRUGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserMRUUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' On the asynchronous path a failure does not surface as an exception thrown at the call
        ''' site. A transport error, or a SOAP fault from the service arriving as SoapException,
        ''' lands in the Error property of the completion arguments, so a UserSetting handler should
        ''' test Error before touching Results.
        ''' </summary>
        Private UserSettingGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserSettingUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AsyncCompletedEventArgs.RaiseExceptionIfNecessary, inherited by
        ''' InvokeCompletedEventArgs, rethrows a stored Error wrapped in TargetInvocationException.
        ''' When there is no error but Cancelled is True, it throws InvalidOperationException
        ''' instead. UserComment handlers can use this one call to refuse to continue past a failed
        ''' or cancelled request.
        ''' </summary>
        Private UserCommentGetFromListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserCommentGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserCommentUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserCommentDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CancelAsync on the base class, given the userState a Tag call was started with, aborts
        ''' that pending request. Its completion still arrives with Cancelled set to True, so
        ''' handlers must treat cancellation as a normal outcome.
        ''' </summary>
        Private TagDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TagGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TagUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delete, get and update triple seen here for TaidenConfig recurs for Tag above and
        ''' for MeetingLocation, MeetingType, OrgGroupType, Project and many other groups below.
        ''' Each triple keeps the same order in the event list.
        ''' </summary>
        Private TaidenConfigDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaidenConfigGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaidenConfigUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each operation needs three names that agree. The field is the operation plus
        ''' OperationCompleted, the event is the operation plus Completed, and its handler type is
        ''' the operation plus CompletedEventHandler, as TaskFind, TaskFindCompleted and
        ''' TaskFindCompletedEventHandler show. Renaming one without the others breaks the pairing.
        ''' </summary>
        Private TaskDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaskGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaskFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaskUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Underscores in operation names, as in TemplateGet_FromIDList, are kept unchanged in the
        ''' field and in TemplateGet_FromIDListCompleted. Search for the underscored form when
        ''' tracing an operation.
        ''' </summary>
        Private TemplateGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateDuplicateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateSetDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateSetGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateSetUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' When no SynchronizationContext is installed, as in a console program or on a pool
        ''' thread, completions for calls such as TerminologyUpdate run on a thread-pool thread.
        ''' Handlers that touch shared state must then lock it themselves.
        ''' </summary>
        Private TerminologyUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Transcode_CheckStatus and Transcode_SubmitJob fields keep the underscore of their
        ''' operation names. Their events sit in the same relative order, right after
        ''' TerminologyUpdateCompleted.
        ''' </summary>
        Private Transcode_CheckStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Transcode_SubmitJobOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Timeout on the base class, 100000 milliseconds or 100 seconds by default, applies to
        ''' synchronous requests. A Resolution lock or unlock call completing through these
        ''' callbacks is not cut off by it, and CancelAsync is the means to stop one that hangs.
        ''' </summary>
        Private ResolutionLockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionUnlockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionClerkLockOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so the capital L in ResolutionClerkUnLock, unlike
        ''' ResolutionUnlock, does not matter to the compiler. It matters only where the name is
        ''' used as text, such as a SOAP method name, because XML names are case-sensitive.
        ''' </summary>
        Private ResolutionClerkUnLockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionSubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionAbandonOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionResetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionChangePreparerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionRequiresClerkSecurityPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RaiseEvent in Visual Basic does nothing when an event has no subscribers. If a
        ''' ResolutionFind or ResolutionMeetingFind completion is raised before any handler is
        ''' attached, no later handler ever sees that result.
        ''' </summary>
        Private ResolutionFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionMeetingFindOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The base class Invoke method is synchronous, returns its Object array directly and takes
        ''' no callback. Calls made that way bypass these ResolutionCategory fields and their events
        ''' entirely.
        ''' </summary>
        Private ResolutionCategoryDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionCategoryGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionCategoryUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like every callback field here, the ResolutionSaveReason fields are Private, so only
        ''' members of Data_1_0 can assign or pass them. The public events are the only part that
        ''' callers outside the class can reach.
        ''' </summary>
        Private ResolutionSaveReasonDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionSaveReasonGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionSaveReasonUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' When several handlers subscribe to one event, such as SavedViewGetCompleted, Visual
        ''' Basic calls them in the order they were added. Each handler gets the same sender and the
        ''' same arguments object.
        ''' </summary>
        Private SavedViewDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavedViewGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavedViewUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Results array of an InvokeAsync completion carries the method's return value at
        ''' index 0, followed by any out or ByRef parameters in declaration order. For an operation
        ''' returning Integer with one ByRef String, Results(0) is the Integer and Results(1) the
        ''' String.
        ''' </summary>
        Private SnapshotGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Update precedes Get in this pair, unlike most groups, and the
        ''' SpeakerSignupUpdateCompleted and SpeakerSignupGetCompleted events keep that same order.
        ''' Matching by position as well as by name therefore still holds here.
        ''' </summary>
        Private SpeakerSignupUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SpeakerSignupGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublicHearingDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublicHearingGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublicHearingUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A handler for RecipientDeleteCompleted or the other Recipient events can be attached
        ''' with AddHandler and removed with RemoveHandler using the same AddressOf target. It can
        ''' also be bound with a Handles clause on a WithEvents variable of type Data_1_0.
        ''' </summary>
        Private RecipientDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecipientExportToFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecipientImportFromFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecipientGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecipientFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecipientUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecipientMergeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' An exception thrown inside a completion handler is not caught by the client. On a UI
        ''' thread it reaches the application's unhandled-exception path, and on a thread-pool
        ''' thread it ends the process, so handlers for GetHighestResYearCompleted and the rest
        ''' should catch their own errors.
        ''' </summary>
        Private GetHighestResYearOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Twelve resolution query, history and approval callbacks run from
        ''' ResolutionGetResolutionNumsFromRange down to ResolutionApprovalUpdate, apart from the
        ''' lock and category groups earlier in the list. Their events appear in the same order
        ''' after GetHighestResYearCompleted.
        ''' </summary>
        Private ResolutionGetResolutionNumsFromRangeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGetResolutionNumsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGetIDandNameCSVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' MiniPacketGet_FromIDList sits between ResolutionGet and ResolutionGet_FromIDList, and
        ''' its event holds the same place. Position in the list is not a guide to which kind of
        ''' record an operation name refers to.
        ''' </summary>
        Private MiniPacketGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGetHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGetLinkHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionGetMeetingHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolutionApprovalUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingLocationDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingLocationGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingLocationUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Minutes has the largest group of callbacks, fourteen from MinutesDelete to
        ''' MinutesPublish, with MinutesGetMediaPositions kept separately among the Media fields. On
        ''' a UI context every completion handler runs on the UI thread, so long work inside one
        ''' freezes the interface until it returns.
        ''' </summary>
        Private MinutesDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesGet_WizardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesItemFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesGetItemHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesGetUnacceptedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesIndexArchiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesArchiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesWebUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MinutesPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OrgGroupTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OrgGroupTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OrgGroupTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProjectDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProjectGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProjectUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each pending request occupies a connection, and client applications by default allow two
        ''' concurrent connections per host through ServicePointManager.DefaultConnectionLimit. With
        ''' that limit, a third Media call started while two are outstanding waits until one
        ''' finishes.
        ''' </summary>
        Private MediaDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaGetStatusListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaVaultStartupDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaVaultUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' MinutesGetMediaPositions sits among the Media fields rather than in the Minutes group.
        ''' Its event is placed the same way, so each field and its event stay paired by position.
        ''' </summary>
        Private MinutesGetMediaPositionsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completions are posted as requests finish, not in the order they started, so two
        ''' MediaEncoder calls begun as A then B may report B first. Code that depends on order has
        ''' to sequence the calls itself or compare UserState values.
        ''' </summary>
        Private MediaEncoderDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderUpdateRemoteCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderUpdateStatusAndGetCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderGetStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderGetStatusExtendedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderGetLatestErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEncoderUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The UserState passed when a call starts comes back untouched in the completion
        ''' arguments. This lets one handler shared across several MediaEncoder requests tell which
        ''' call a result belongs to.
        ''' </summary>
        Private MediaEncoderStartupDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' MediaEvent and MediaEventType each have delete, get and update callbacks, while
        ''' MediaRouting has only get and update. The events mirror those gaps, so there is no
        ''' MediaRoutingDeleteCompleted event.
        ''' </summary>
        Private MediaEventDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEventGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEventUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEventTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEventTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaEventTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaRoutingGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MediaRoutingUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' An event reaches only the handlers subscribed at the moment it is raised. Attaching to
        ''' MeetingGetCompleted after a call's completion has already run misses that result, so
        ''' subscribe before starting the call.
        ''' </summary>
        Private MeetingDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MeetingUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DocRevision has a single get callback and no delete or update, matched by the lone
        ''' DocRevisionGetCompleted event.
        ''' </summary>
        Private DocRevisionGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' If one of several handlers on an event such as DocumentGetCompleted throws, the
        ''' multicast invocation stops there. Handlers added after it are not called for that
        ''' completion.
        ''' </summary>
        Private DocumentDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EmailSend has one callback and one event, with no get, update or delete counterpart.
        ''' </summary>
        Private EmailSendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A subscribed handler's target object is referenced by the client's event. A form or view
        ''' model attached to FunctionalCategory events therefore stays reachable for as long as the
        ''' Data_1_0 instance does, unless the handler is removed.
        ''' </summary>
        Private FunctionalCategoryDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FunctionalCategoryGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FunctionalCategoryUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' LegalNotice has five callbacks, adding list fetch by ID and find to the usual three.
        ''' LegalNoticeType follows with its own delete, get and update, so keep the two groups
        ''' distinct when adding operations.
        ''' </summary>
        Private LegalNoticeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegalNoticeTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegiFileTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegiFileTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LegiFileTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LetterDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LetterGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LetterUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Six BigFile callbacks cover upload information, delete, append, download information by
        ''' ID list and singly, and download. Their events appear in the same order as these fields.
        ''' </summary>
        Private BigFileGetUploadInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BigFileDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BigFileAppendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BigFileGetDownloadInfoFromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BigFileGetDownloadInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BigFileDownloadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BudgetSourceDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BudgetSourceGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BudgetSourceUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CategoryWorkItemDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CategoryWorkItemGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CategoryWorkItemUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Communication has the same five operations as LegalNotice in a different order, with
        ''' Find before Update. CommunicationType follows with the usual delete, get and update.
        ''' </summary>
        Private CommunicationDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationTypeDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationTypeGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CommunicationTypeUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContentFileDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContentFileGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContentFileUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DashboardGet is a single callback. WebsiteDashboardGet further down is a separate field
        ''' with its own event, and the two are not interchangeable.
        ''' </summary>
        Private DashboardGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Department adds DepartmentLimitValidation after its delete, get and update callbacks,
        ''' and DistributionList follows with just the three.
        ''' </summary>
        Private DepartmentDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DepartmentGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DepartmentUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DepartmentLimitValidationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DistributionListDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DistributionListGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DistributionListUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Agenda has seven callbacks, from AgendaDelete to AgendaPublish, and shares with the
        ''' Minutes group a list fetch by ID, a wizard get, an import and a publish.
        ''' AgendaUpdateRequest follows with its own update and get pair.
        ''' </summary>
        Private AgendaDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaGet_WizardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaUpdateRequestUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgendaUpdateRequestGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Attachment has lock and unlock callbacks after its delete, get, list fetch and update
        ''' callbacks. Each of the six has its own completion event.
        ''' </summary>
        Private AttachmentDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AttachmentGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AttachmentGet_FromIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AttachmentUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AttachmentLockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AttachmentUnlockOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These three Website callbacks and the three after AgencyGet are separate groups in the
        ''' list, and their events keep the same split.
        ''' </summary>
        Private WebsiteMediaCenterGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WebsiteCurrentMeetingByMostRecentMediaGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WebsiteCurrentMeetingGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MakeInactiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MakeActiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyMissingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QuickFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AccessLogGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AgencySetting has get, update and an unrestricted update as three separate callbacks,
        ''' each with its own event. A handler must be attached to each event it needs.
        ''' </summary>
        Private AgencySettingGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgencySettingUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgencySettingUpdateUnrestrictedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutoLoginCredentialsGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutoLoginCredentialsUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgencyFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgencyGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WebsiteDashboardGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WebsiteWebcastGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WebsiteMeetingDetailGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Connect, Disconnect and KeepAlive each have a callback and an event of their own. They
        ''' are separate from UserAccountDisconnect near the top of the list, so the similar names
        ''' refer to different fields.
        ''' </summary>
        Private ConnectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DisconnectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KeepAliveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartupDataGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFullTextNoiseListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetClientUpdateInfo, GetEncoderUpdateInfo and GetEncoderG2UpdateInfo are three distinct
        ''' callbacks whose events keep this order.
        ''' </summary>
        Private GetClientUpdateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEncoderUpdateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEncoderG2UpdateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' LicenseGet and LicenseGetSerial close the list of callbacks, and
        ''' LicenseGetSerialCompleted is likewise the last event declared in the class.
        ''' </summary>
        Private LicenseGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LicenseGetSerialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This Boolean flag starts False, as every Visual Basic Boolean field does until assigned.
        ''' It is the only field here that is not a callback.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Event VoteResultDeleteCompleted As VoteResultDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event VoteResultGetCompleted As VoteResultGetCompletedEventHandler
        
        '''<remarks/>
        Public Event VoteResultUpdateCompleted As VoteResultUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event VoteTermUpdateCompleted As VoteTermUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event VotePassBasisGetCompleted As VotePassBasisGetCompletedEventHandler
        
        '''<remarks/>
        Public Event VotePassBasisUpdateCompleted As VotePassBasisUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TranscriptDeleteCompleted As TranscriptDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TranscriptGetCompleted As TranscriptGetCompletedEventHandler
        
        '''<remarks/>
        Public Event TranscriptUpdateCompleted As TranscriptUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TranscriptImportCompleted As TranscriptImportCompletedEventHandler
        
        '''<remarks/>
        Public Event TranscriptPublishCompleted As TranscriptPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountDeleteCompleted As UserAccountDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountGetCompleted As UserAccountGetCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountUpdateCompleted As UserAccountUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountBeginPasswordResetCompleted As UserAccountBeginPasswordResetCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountSetPasswordCompleted As UserAccountSetPasswordCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountForgotUserNameCompleted As UserAccountForgotUserNameCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountDisconnectCompleted As UserAccountDisconnectCompletedEventHandler
        
        '''<remarks/>
        Public Event UserAccountSetMeetingGroupCompleted As UserAccountSetMeetingGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event UserMRUGetCompleted As UserMRUGetCompletedEventHandler
        
        '''<remarks/>
        Public Event UserMRUUpdateCompleted As UserMRUUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UserSettingGetCompleted As UserSettingGetCompletedEventHandler
        
        '''<remarks/>
        Public Event UserSettingUpdateCompleted As UserSettingUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UserCommentGetFromListCompleted As UserCommentGetFromListCompletedEventHandler
        
        '''<remarks/>
        Public Event UserCommentGetCompleted As UserCommentGetCompletedEventHandler
        
        '''<remarks/>
        Public Event UserCommentUpdateCompleted As UserCommentUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UserCommentDeleteCompleted As UserCommentDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TagDeleteCompleted As TagDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TagGetCompleted As TagGetCompletedEventHandler
        
        '''<remarks/>
        Public Event TagUpdateCompleted As TagUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TaidenConfigDeleteCompleted As TaidenConfigDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TaidenConfigGetCompleted As TaidenConfigGetCompletedEventHandler
        
        '''<remarks/>
        Public Event TaidenConfigUpdateCompleted As TaidenConfigUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TaskDeleteCompleted As TaskDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TaskGetCompleted As TaskGetCompletedEventHandler
        
        '''<remarks/>
        Public Event TaskFindCompleted As TaskFindCompletedEventHandler
        
        '''<remarks/>
        Public Event TaskUpdateCompleted As TaskUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateDeleteCompleted As TemplateDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateGetCompleted As TemplateGetCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateGet_FromIDListCompleted As TemplateGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateDuplicateCompleted As TemplateDuplicateCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateUpdateCompleted As TemplateUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateSetDeleteCompleted As TemplateSetDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateSetGetCompleted As TemplateSetGetCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateSetUpdateCompleted As TemplateSetUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event TerminologyUpdateCompleted As TerminologyUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event Transcode_CheckStatusCompleted As Transcode_CheckStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event Transcode_SubmitJobCompleted As Transcode_SubmitJobCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionLockCompleted As ResolutionLockCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionUnlockCompleted As ResolutionUnlockCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionClerkLockCompleted As ResolutionClerkLockCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionClerkUnLockCompleted As ResolutionClerkUnLockCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionSubmitCompleted As ResolutionSubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionAbandonCompleted As ResolutionAbandonCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionResetCompleted As ResolutionResetCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionChangePreparerCompleted As ResolutionChangePreparerCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionUpdateCompleted As ResolutionUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionRequiresClerkSecurityPasswordCompleted As ResolutionRequiresClerkSecurityPasswordCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionFindCompleted As ResolutionFindCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionMeetingFindCompleted As ResolutionMeetingFindCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionCategoryDeleteCompleted As ResolutionCategoryDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionCategoryGetCompleted As ResolutionCategoryGetCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionCategoryUpdateCompleted As ResolutionCategoryUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionSaveReasonDeleteCompleted As ResolutionSaveReasonDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionSaveReasonGetCompleted As ResolutionSaveReasonGetCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionSaveReasonUpdateCompleted As ResolutionSaveReasonUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event SavedViewDeleteCompleted As SavedViewDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event SavedViewGetCompleted As SavedViewGetCompletedEventHandler
        
        '''<remarks/>
        Public Event SavedViewUpdateCompleted As SavedViewUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event SnapshotGetCompleted As SnapshotGetCompletedEventHandler
        
        '''<remarks/>
        Public Event SpeakerSignupUpdateCompleted As SpeakerSignupUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event SpeakerSignupGetCompleted As SpeakerSignupGetCompletedEventHandler
        
        '''<remarks/>
        Public Event PublicHearingDeleteCompleted As PublicHearingDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PublicHearingGetCompleted As PublicHearingGetCompletedEventHandler
        
        '''<remarks/>
        Public Event PublicHearingUpdateCompleted As PublicHearingUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientDeleteCompleted As RecipientDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientExportToFileCompleted As RecipientExportToFileCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientImportFromFileCompleted As RecipientImportFromFileCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientGetCompleted As RecipientGetCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientFindCompleted As RecipientFindCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientUpdateCompleted As RecipientUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event RecipientMergeCompleted As RecipientMergeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetHighestResYearCompleted As GetHighestResYearCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetResolutionNumsFromRangeCompleted As ResolutionGetResolutionNumsFromRangeCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetResolutionNumsCompleted As ResolutionGetResolutionNumsCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionDeleteCompleted As ResolutionDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionCheckCompleted As ResolutionCheckCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetIDandNameCSVCompleted As ResolutionGetIDandNameCSVCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetCompleted As ResolutionGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MiniPacketGet_FromIDListCompleted As MiniPacketGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGet_FromIDListCompleted As ResolutionGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetHistoryCompleted As ResolutionGetHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetLinkHistoryCompleted As ResolutionGetLinkHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionGetMeetingHistoryCompleted As ResolutionGetMeetingHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event ResolutionApprovalUpdateCompleted As ResolutionApprovalUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingLocationDeleteCompleted As MeetingLocationDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingLocationGetCompleted As MeetingLocationGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingLocationUpdateCompleted As MeetingLocationUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingTypeDeleteCompleted As MeetingTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingTypeGetCompleted As MeetingTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingTypeUpdateCompleted As MeetingTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesDeleteCompleted As MinutesDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesGetCompleted As MinutesGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesGet_FromIDListCompleted As MinutesGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesGet_WizardCompleted As MinutesGet_WizardCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesImportCompleted As MinutesImportCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesItemFindCompleted As MinutesItemFindCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesGetItemHistoryCompleted As MinutesGetItemHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesGetUnacceptedCompleted As MinutesGetUnacceptedCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesUpdateCompleted As MinutesUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesFindCompleted As MinutesFindCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesIndexArchiveCompleted As MinutesIndexArchiveCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesArchiveCompleted As MinutesArchiveCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesWebUploadCompleted As MinutesWebUploadCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesPublishCompleted As MinutesPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event OrgGroupTypeDeleteCompleted As OrgGroupTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event OrgGroupTypeGetCompleted As OrgGroupTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event OrgGroupTypeUpdateCompleted As OrgGroupTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ProjectDeleteCompleted As ProjectDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ProjectGetCompleted As ProjectGetCompletedEventHandler
        
        '''<remarks/>
        Public Event ProjectUpdateCompleted As ProjectUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaDeleteCompleted As MediaDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaGetCompleted As MediaGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaUpdateCompleted As MediaUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaGetStatusListCompleted As MediaGetStatusListCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaVaultStartupDataCompleted As MediaVaultStartupDataCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaVaultUpdateCompleted As MediaVaultUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MinutesGetMediaPositionsCompleted As MinutesGetMediaPositionsCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderDeleteCompleted As MediaEncoderDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderGetCompleted As MediaEncoderGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderUpdateRemoteCommandCompleted As MediaEncoderUpdateRemoteCommandCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderUpdateStatusAndGetCommandCompleted As MediaEncoderUpdateStatusAndGetCommandCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderGetStatusCompleted As MediaEncoderGetStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderGetStatusExtendedCompleted As MediaEncoderGetStatusExtendedCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderGetLatestErrorsCompleted As MediaEncoderGetLatestErrorsCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderUpdateCompleted As MediaEncoderUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEncoderStartupDataCompleted As MediaEncoderStartupDataCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEventDeleteCompleted As MediaEventDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEventGetCompleted As MediaEventGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEventUpdateCompleted As MediaEventUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEventTypeDeleteCompleted As MediaEventTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEventTypeGetCompleted As MediaEventTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaEventTypeUpdateCompleted As MediaEventTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaRoutingGetCompleted As MediaRoutingGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MediaRoutingUpdateCompleted As MediaRoutingUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingDeleteCompleted As MeetingDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingGetCompleted As MeetingGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MeetingUpdateCompleted As MeetingUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event DocRevisionGetCompleted As DocRevisionGetCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentDeleteCompleted As DocumentDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentGetCompleted As DocumentGetCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentUpdateCompleted As DocumentUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentFindCompleted As DocumentFindCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentTypeDeleteCompleted As DocumentTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentTypeGetCompleted As DocumentTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event DocumentTypeUpdateCompleted As DocumentTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event EmailSendCompleted As EmailSendCompletedEventHandler
        
        '''<remarks/>
        Public Event FunctionalCategoryDeleteCompleted As FunctionalCategoryDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event FunctionalCategoryGetCompleted As FunctionalCategoryGetCompletedEventHandler
        
        '''<remarks/>
        Public Event FunctionalCategoryUpdateCompleted As FunctionalCategoryUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeDeleteCompleted As LegalNoticeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeGetCompleted As LegalNoticeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeGet_FromIDListCompleted As LegalNoticeGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeUpdateCompleted As LegalNoticeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeFindCompleted As LegalNoticeFindCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeTypeDeleteCompleted As LegalNoticeTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeTypeGetCompleted As LegalNoticeTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event LegalNoticeTypeUpdateCompleted As LegalNoticeTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event LegiFileTypeDeleteCompleted As LegiFileTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event LegiFileTypeGetCompleted As LegiFileTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event LegiFileTypeUpdateCompleted As LegiFileTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event LetterDeleteCompleted As LetterDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event LetterGetCompleted As LetterGetCompletedEventHandler
        
        '''<remarks/>
        Public Event LetterUpdateCompleted As LetterUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event BigFileGetUploadInfoCompleted As BigFileGetUploadInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event BigFileDeleteCompleted As BigFileDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event BigFileAppendCompleted As BigFileAppendCompletedEventHandler
        
        '''<remarks/>
        Public Event BigFileGetDownloadInfoFromIDListCompleted As BigFileGetDownloadInfoFromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event BigFileGetDownloadInfoCompleted As BigFileGetDownloadInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event BigFileDownloadCompleted As BigFileDownloadCompletedEventHandler
        
        '''<remarks/>
        Public Event BudgetSourceDeleteCompleted As BudgetSourceDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event BudgetSourceGetCompleted As BudgetSourceGetCompletedEventHandler
        
        '''<remarks/>
        Public Event BudgetSourceUpdateCompleted As BudgetSourceUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event CategoryWorkItemDeleteCompleted As CategoryWorkItemDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CategoryWorkItemGetCompleted As CategoryWorkItemGetCompletedEventHandler
        
        '''<remarks/>
        Public Event CategoryWorkItemUpdateCompleted As CategoryWorkItemUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationDeleteCompleted As CommunicationDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationGetCompleted As CommunicationGetCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationGet_FromIDListCompleted As CommunicationGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationFindCompleted As CommunicationFindCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationUpdateCompleted As CommunicationUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationTypeDeleteCompleted As CommunicationTypeDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationTypeGetCompleted As CommunicationTypeGetCompletedEventHandler
        
        '''<remarks/>
        Public Event CommunicationTypeUpdateCompleted As CommunicationTypeUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ContentFileDeleteCompleted As ContentFileDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ContentFileGetCompleted As ContentFileGetCompletedEventHandler
        
        '''<remarks/>
        Public Event ContentFileUpdateCompleted As ContentFileUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event DashboardGetCompleted As DashboardGetCompletedEventHandler
        
        '''<remarks/>
        Public Event DepartmentDeleteCompleted As DepartmentDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DepartmentGetCompleted As DepartmentGetCompletedEventHandler
        
        '''<remarks/>
        Public Event DepartmentUpdateCompleted As DepartmentUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event DepartmentLimitValidationCompleted As DepartmentLimitValidationCompletedEventHandler
        
        '''<remarks/>
        Public Event DistributionListDeleteCompleted As DistributionListDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DistributionListGetCompleted As DistributionListGetCompletedEventHandler
        
        '''<remarks/>
        Public Event DistributionListUpdateCompleted As DistributionListUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaDeleteCompleted As AgendaDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaGetCompleted As AgendaGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaGet_FromIDListCompleted As AgendaGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaGet_WizardCompleted As AgendaGet_WizardCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaImportCompleted As AgendaImportCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaUpdateCompleted As AgendaUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaPublishCompleted As AgendaPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaUpdateRequestUpdateCompleted As AgendaUpdateRequestUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event AgendaUpdateRequestGetCompleted As AgendaUpdateRequestGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachmentDeleteCompleted As AttachmentDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachmentGetCompleted As AttachmentGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachmentGet_FromIDListCompleted As AttachmentGet_FromIDListCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachmentUpdateCompleted As AttachmentUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachmentLockCompleted As AttachmentLockCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachmentUnlockCompleted As AttachmentUnlockCompletedEventHandler
        
        '''<remarks/>
        Public Event WebsiteMediaCenterGetCompleted As WebsiteMediaCenterGetCompletedEventHandler
        
        '''<remarks/>
        Public Event WebsiteCurrentMeetingByMostRecentMediaGetCompleted As WebsiteCurrentMeetingByMostRecentMediaGetCompletedEventHandler
        
        '''<remarks/>
        Public Event WebsiteCurrentMeetingGetCompleted As WebsiteCurrentMeetingGetCompletedEventHandler
        
        '''<remarks/>
        Public Event MakeInactiveCompleted As MakeInactiveCompletedEventHandler
        
        '''<remarks/>
        Public Event MakeActiveCompleted As MakeActiveCompletedEventHandler
        
        '''<remarks/>
        Public Event VerifyMissingCompleted As VerifyMissingCompletedEventHandler
        
        '''<remarks/>
        Public Event QuickFindCompleted As QuickFindCompletedEventHandler
        
        '''<remarks/>
        Public Event ListGetCompleted As ListGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AccessLogGetCompleted As AccessLogGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AgencySettingGetCompleted As AgencySettingGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AgencySettingUpdateCompleted As AgencySettingUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event AgencySettingUpdateUnrestrictedCompleted As AgencySettingUpdateUnrestrictedCompletedEventHandler
        
        '''<remarks/>
        Public Event AutoLoginCredentialsGetCompleted As AutoLoginCredentialsGetCompletedEventHandler
        
        '''<remarks/>
        Public Event AutoLoginCredentialsUpdateCompleted As AutoLoginCredentialsUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event AgencyFindCompleted As AgencyFindCompletedEventHandler
        
        '''<remarks/>
        Public Event AgencyGetCompleted As AgencyGetCompletedEventHandler
        
        '''<remarks/>
        Public Event WebsiteDashboardGetCompleted As WebsiteDashboardGetCompletedEventHandler
        
        '''<remarks/>
        Public Event WebsiteWebcastGetCompleted As WebsiteWebcastGetCompletedEventHandler
        
        '''<remarks/>
        Public Event WebsiteMeetingDetailGetCompleted As WebsiteMeetingDetailGetCompletedEventHandler
        
        '''<remarks/>
        Public Event ConnectCompleted As ConnectCompletedEventHandler
        
        '''<remarks/>
        Public Event DisconnectCompleted As DisconnectCompletedEventHandler
        
        '''<remarks/>
        Public Event KeepAliveCompleted As KeepAliveCompletedEventHandler
        
        '''<remarks/>
        Public Event StartupDataGetCompleted As StartupDataGetCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFullTextNoiseListCompleted As GetFullTextNoiseListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetClientUpdateInfoCompleted As GetClientUpdateInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEncoderUpdateInfoCompleted As GetEncoderUpdateInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEncoderG2UpdateInfoCompleted As GetEncoderG2UpdateInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event LicenseGetCompleted As LicenseGetCompletedEventHandler
        
        '''<remarks/>
        Public Event LicenseGetSerialCompleted As LicenseGetSerialCompletedEventHandler
        
    End Class
    
End Namespace

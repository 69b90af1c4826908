' Holds the state of a GarnoDor.Controls.Form subclass that also implements five interfaces (vote
' refresh, diagnostic scripts, outline, timestamping, meeting cancel). The state includes toolbar,
' tree, tab and grid controls, dataset rows for the meeting and its minutes, remote service
' clients, Word interop handles, caches, work-path timestamps and many Boolean flags. Option
' Explicit On requires every variable to be declared. Option Strict Off lets implicit narrowing
' conversions and late-bound calls compile, which matters when values are read back out of the
' untyped Hashtable fields below.
Option Explicit On
Option Strict Off

Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web
Imports System.Threading
Imports LMClassicServiceClient.LMClassicRemoteServiceClient
Imports M2Common.CollectionHelper
Imports MinutetraqGPTransferUtility
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel
Imports ElteVia.RemoteClient
Imports System.Configuration
Imports ElteVia.Repositories.QueryModels
Imports MinuteTraq.EBoardroomModels
Imports ElteVia.Models
Imports ElteVia.Models.PresentationModels

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop

    Private mEBSettings As EBSettings
    Private mfEBStarted As Boolean
    Private mfrmPresenter As frmEBPresenter
    ''' <summary>
    ''' Hashtable is non-generic, so keys and values are Object and each read relies on implicit
    ''' conversion under Option Strict Off, or on an explicit cast.
    ''' </summary>
    Private moSpeakerTimes As Hashtable
    ''' <summary>
    ''' A Date field with no initializer holds Date.MinValue until it is assigned, so any comparison
    ''' against it before assignment sees the earliest possible date.
    ''' </summary>
    Private mdVoteEnded As Date
    Private moEBMicStartTimes As Hashtable
    Private mfTimerSoundPlayed As Boolean
    Private mEBUserDataNeedsSync As Boolean
    Private mLastUserDataSyncTime As Date
    Private mfInRefresh As Boolean
    ''' <summary>
    ''' It has no initializer, so it stays Nothing until assigned. A SyncLock on Nothing throws, so
    ''' it must be set before it serves as a lock object.
    ''' </summary>
    Private moSendAgendaLock As Object
    Private mfFirstAutoFill As Boolean
    Private miSavingDocVersion As M2Common.TemplateSetDocType
    Private mOutline As OutlineCollection
    Private mfDisableTreeRefreshes As Boolean
    Private mfDatasetListenersInitialized As Boolean
    Private _currentlyRefreshingTree As Boolean
    Private mfMovingTreeItems As Boolean
    Private mfSectionSelected As Boolean
    Private miDraggingAttachmentResID As Long
    Private mfAttachmentSelected As Boolean

#Region " Windows Form Designer generated code "


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach handlers with Handles clauses. Assigning a new instance to
    ''' the field detaches those handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tbForm As GarnoDor.Controls.ToolBarsManager
    Friend WithEvents frmMinutes_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmMinutes_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMinutes_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMinutes_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMinutes_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

#End Region
    ''' <summary>
    ''' As a WithEvents field, replacing this dataset instance moves every Handles-bound dataset
    ''' handler to the new instance.
    ''' </summary>
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents treeMain As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents pgeResolutions As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgePublicHearings As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeCommunications As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeMinutes As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblHeading As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents splitTree As System.Windows.Forms.Splitter
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents cmdNextMeeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPreviousMeeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridPublicHearings As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridCommunications As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tabDetails As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents pgeDetailsShared As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridSpeakers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel1 As GarnoDor.Controls.Panel
    Friend WithEvents Panel2 As GarnoDor.Controls.Panel
    Friend WithEvents btnFail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnWarning As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPass As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblEstSize As GarnoDor.Controls.Label

#Region " Declarations "

    ''' <summary>
    ''' System.Drawing.Color is a structure, so both color fields start as Color.Empty until
    ''' assigned.
    ''' </summary>
    Private CColorError As System.Drawing.Color
    Private CColorWarning As System.Drawing.Color

    ''' <summary>
    ''' No initializer is given, so it is Nothing until a dataset is assigned.
    ''' </summary>
    Private dsReturn As M2Common.DB

    ''' <summary>
    ''' Friend makes the row reachable from any code in the same assembly, not only this class.
    ''' </summary>
    Friend moRecord As M2Common.DB_1_0.MinutesRow
    ''' <summary>
    ''' A class-level Dim declares a Private field, the same as the Private declarations around it.
    ''' </summary>
    Dim moGPClient As TallerioPlatformClient.GPDataClient
    Dim moGPIntegration As TallerioIntegrationPresentationServiceRemote
    Dim moSyncedEvent As ElteVia.Models.PresentationModels.TallerioModels.MeetingSyncReadModel
    Dim moLastEncoderStatus As TallerioPlatformClient.DTO.MeetingServer.GPEncoderStatus
    Dim timestamp As TallerioPlatformClient.Models.TimeStamp
    Dim moGPMedia As MediaPresentationServiceRemote
    Dim msMisconfigurationError As String

    Dim _miMeetingGroupID As Integer
    Dim moMeeting As M2Common.DB_1_0.MeetingRow
    Dim mfQuietClose As Boolean
    Dim mfLoading As Boolean
    Dim miStartingResolutionNum As Long
    Dim mfViewFullTitle As Boolean
    Dim mfViewWrapTitle As Boolean
    Dim mfUserGridNeedsRefresh As Boolean
    ''' <summary>
    ''' This is the only table-typed field here created with New, so it exists as soon as the form
    ''' is constructed and never starts as Nothing, unlike dsReturn or moMeeting.
    ''' </summary>
    Dim moAddedReferralItems As New M2Common.DB_1_0.ResolutionApprovalDataTable
    Dim mfSuppressRefreshTree As Boolean
    Dim mLastGenerateError As String

#End Region

    ''' <summary>
    ''' A class-level Const without a modifier is Private. Each value is fixed at compile time and
    ''' substituted where it is used, so these integers take no per-instance state.
    ''' </summary>
    Const CWeightMinutesSection As Integer = 1
    Const CWeightMinutesFields As Integer = 8
    Const CWeightMinutesAgencyInfo As Integer = 3
    Const CWeightMinutesPageNumbers As Integer = 3
    Const CWeightMinutesSave As Integer = 4
    Const CWeightMinutesHeaders As Integer = 10
    Const CWeightMinutesResolution As Integer = 10
    Const CWeightMinutesCommunication As Integer = 2
    Const CWeightMinutesPublicHearing As Integer = 3
    Const CWeightMinutesMinutes As Integer = 3
    Const CWeightMinutesMotion As Integer = 1
    Const CWeightMinutesConsentAgenda As Integer = 1
    Const CWeightMinutesStatement As Integer = 1
    Const CWeightMinutesElse As Integer = 1

#Region "EBoardApp"
    ''' <summary>
    ''' Boolean fields default to False, so both start cleared for each new form instance.
    ''' </summary>
    Dim mfStartVoteCalled As Boolean
    Dim mfEndVoteCalled As Boolean

#End Region

    Private mSpeakerQueueManager As EBSpeakerQueueManager
    Private mSpeakerQueueSyncHelper As EBSpeakerQueueSyncHelper
    ''' <summary>
    ''' The Global. prefix resolves EBoardroom from the root namespace, which keeps it from binding
    ''' to any EBoardroom name nested inside the current namespace.
    ''' </summary>
    Private mEBMessageHandlers As List(Of Global.EBoardroom.IEBMessageHandler)
    Private moFootPedal As FootPedal
    ''' <summary>
    ''' An enum field holds the enum's zero value until it is first assigned.
    ''' </summary>
    Private LastFootPedalCommand As FootPedal.Commands
    Private mfVoteRecordsFilled As Boolean
    Private mTimeGridHelper As TimeGridHelper
    Private mLoading As Boolean
    ''' <summary>
    ''' Numeric fields start at zero, so running totals built on them begin from zero for each form
    ''' instance.
    ''' </summary>
    Private mTotalSize As Long
    Private mLargeTotalSize As Long
    Private mLargeTotalCount As Integer


    Private mEstPacketSize As Long

    Private mCurrentlyDownloadingTallerioVideo As Boolean
    ''' <summary>
    ''' Each line declares two fields, pairing a path string (Nothing until set) with a Date
    ''' (Date.MinValue until set).
    ''' </summary>
    Private msWorkPath As String, mdWorkPathModified As Date
    Private msWorkPathPublic As String, mdWorkPathPublicModified As Date
    Private msWorkPathBoard As String, mdWorkPathBoardModified As Date
    Private msWorkPathStaff As String, mdWorkPathStaffModified As Date
#Region "Meeting Level Cache Since Loaded it Takes time to process"
    ''' <summary>
    ''' The cached DataView is Nothing until it is first built, so reading code has to treat Nothing
    ''' as an empty cache.
    ''' </summary>
    Private _ResDataViewCache As DataView
#End Region

    ' Ok keeping track fo the curretly displayed Item
    Dim mCurrentItem As MinuteTraqMisc.IOutlineItem

    ''' <summary>
    ''' An array declared without bounds is Nothing, not empty, until it is assigned or sized with
    ''' ReDim, so For Each or Length on it throws before then.
    ''' </summary>
    Dim mCurrentItems() As M2Common.DB_1_0.MinutesItemRow ' Keep track of the Current Item state here

    Private msCurrentItemWorkPath As String

    Private mfLoadingCurrentItem As Boolean
    Private mfSavingCurrentItem As Boolean
    Private mfrmLegalNotice As frmLegalNotice
    Private mMeetingEncoder As ElteVia.PresentationModels.MediaEncoderModels.EncoderRemoteControlView
    Private mMeetingMedia As ElteVia.PresentationModels.MediaModels.MediaRecordingView


#Region "Report Declarates"

    Dim mfDocumentOpen As Boolean
    ''' <summary>
    ''' It holds a COM interop object from Word automation, so it is only meaningful while the Word
    ''' document that owns the table stays open.
    ''' </summary>
    Dim moCurrentCommunicationTable As Microsoft.Office.Interop.Word.Table

    Dim miVersion As M2Common.TemplateSetDocType
    Dim moGenerateParameters As TalraLix.GenerateParams
    ''' <summary>
    ''' Like the other Hashtables here, lookups return Object and rely on implicit conversion to
    ''' their target types.
    ''' </summary>
    Dim moRetrievedTemplates As Hashtable
    Dim miTemplateSetID As Integer
    Dim moTemplateSettings As M2Common.TemplateSetSettings
    Dim mPacketSnapshots As TalraLix.PacketSnapshotCollection

#End Region

    ''' <summary>
    ''' Decimal avoids the rounding error of binary floating point for these two values, and both
    ''' start at zero.
    ''' </summary>
    Dim mdProgress As Decimal
    Dim mdProgressTotal As Decimal
    Dim mfMediaViewerNeedsRefresh As Boolean
    ''' <summary>
    ''' DateTime and Date are the same type in Visual Basic, so this field also starts at
    ''' Date.MinValue.
    ''' </summary>
    Private mdLastErrorRequestTime As DateTime


    Dim mThreadChecker As M2Common.ThreadChecker

#Region "EBserviceModifcations"
    'Class Level setting used in testing
    Dim mEBStressMode As Boolean

#End Region

#Region "Speaker Signup"
    ''' <summary>
    ''' These three fields are Nothing until assigned, so anything reached before they are set must
    ''' check for Nothing.
    ''' </summary>
    Private mSpeakerSignupHandler As SpeakerSignupHandler
    Private mSpeakerSignupTreeHandler As SpeakerSignupTreeHandler
    Private mSpeakerSignupGridHandler As SpeakerSignupGridHelper
#End Region

End Class

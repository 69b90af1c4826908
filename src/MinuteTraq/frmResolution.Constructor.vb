Option Strict On
Option Explicit On
Option Infer Off

Imports Aspose.Words
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.GarnoDor.Win
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Models.PresentationModels.CategoryWorkItemModels
Imports ElteVia.Models.PresentationModels.MeetingDocTypeModels
Imports ElteVia.Models.PresentationModels.StaffUserModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports MinuteTraq.Win.FileMers

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

    ''' <summary>
    ''' Date.MaxValue is later than any real clock time, so the field holds no usable check time
    ''' until it is assigned.
    ''' </summary>
    Private mdAutoUnlockCheckTime As Date = Date.MaxValue
    Private mfClosing As Boolean = False
    Private mESignatureRemoteFolderStatus As New Dictionary(Of Long, ESignatureFolderModel)
    Private mfAutoUnlock As Boolean = False
    Private mfAutoLockDisabled As Boolean = False
    Private mfAutoLockChecking As Boolean = False
    Private msSynchRoutingLastHash As String = String.Empty
    Private mWorkItems As New AsyncResource(Of CategoryWorkItemModel())
    Private mLegiFileType As New AsyncResource(Of MeetingDocTypeModel)
    Private mCustomFields As New AsyncResource(Of ChangeTracked(Of MeetingDocCustomFieldsModel))

#Region "CONSTRUCTORS and DESTRUCTORS ---------------------------------------------------------------------"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.msFileType = "Legislative File" ' set the default file type
        ' This must follow InitializeComponent, because it sizes controls that only exist once the
        ' designer code has run.
        Me.RefreshFormWidths() ' set the widths of our major controls for this form
        ' This is raised last, so RefreshFormWidths above runs before the form is flagged as
        ' loading. The form counts as loading when the constructor returns.
        Me.mfLoading = True

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed parts are disposed only when called from Dispose; on the finalizer path they may
        ' already have been finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Everything below this line runs whether disposing is True or False, so these references
        ' are dropped on both paths.
        MyBase.Dispose(disposing)
        ' get rid of fragments that visually contain things (in event a MSGX is poorly disposed all pointers are nulled)
        Me.fragBody = Nothing
        Me.fragComments = Nothing
        Me.fragDiscussion = Nothing
        ' get rid of controls
        Me.txtTitle = Nothing
        ' Both panels are nulled here, and so is the title box above them. Any handler that can
        ' still fire after disposal must allow these to be Nothing.
        Me.pnlBodyBorder = Nothing
        Me.pnlBody = Nothing
        ' clear up and memory that does not need to stick around any longer
        ' moved to the end of the change record destructor (CRITICALLY IMPORTANT)
        ' but wants to be called here in case we forget
        Me.moRecord = Nothing
        Me.moOriginal = Nothing

        ' get rid of our datasets
        ' needs to be done because collections are reuseable objects
        Me.dsMain = Nothing
        ' Clearing dsOriginal as well as dsMain means neither the working copy nor the baseline
        ' copy is reachable from this form after disposal.
        Me.dsOriginal = Nothing
    End Sub

#End Region


End Class

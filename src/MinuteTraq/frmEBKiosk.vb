#Region " Imports "
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports System.Threading
Imports Infragistics.Win

Imports Windows7.Multitouch

'MinuteTraq Imports
Imports ElteVia
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports MinuteTraq.EBoardroom

Imports log4net

#End Region ' Imports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEBKiosk
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements Infragistics.Win.IUIElementDrawFilter

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdBack_PositionAndComments As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As GarnoDor.Controls.Label
    Friend WithEvents Label9 As GarnoDor.Controls.Label
    Friend WithEvents Label2 As GarnoDor.Controls.Label
    Friend WithEvents lblPositionAndCommentDescription2 As GarnoDor.Controls.Label
    Friend WithEvents Label10 As GarnoDor.Controls.Label
    Friend WithEvents cmdClearFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridSpeakerPositionAndComments As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridItemSelection As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As GarnoDor.Controls.Label
    Friend WithEvents pbItemSelection As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdSignup_NoItems As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNumItemsSelected As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSearchItems As GarnoDor.Controls.TextBox
    Friend WithEvents pgeMeetingSelection As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlMeetings As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As GarnoDor.Controls.Label
    Friend WithEvents pbAgencyLogo_Meeting As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents gridUpcomingMeetings As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlSingleTopicComment As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblSingleTopicComment As GarnoDor.Controls.Label
    Friend WithEvents txtSingleTopicComment As GarnoDor.Controls.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdClearSelection As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCommentRequired As System.Windows.Forms.Label
    Friend WithEvents lblSingleTopicCommentRequired As System.Windows.Forms.Label
    Friend WithEvents cmdMeetings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lvlVersion_Meetings As System.Windows.Forms.Label
    Friend WithEvents lblAgencyInfo As System.Windows.Forms.Label
    Friend WithEvents lblEmail As GarnoDor.Controls.Label
    Friend WithEvents txtEmail As GarnoDor.Controls.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblLiveMeetings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUpdComingMeetings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridUpcomingLiveMeetings As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblMeetingsPlaceHolder_Top As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMeetingsPlaceHolder_Bottom As Infragistics.Win.Misc.UltraLabel

#Region "Class Level Variables/Handlers"
    ' These variables will be used to manage the delay between subsequent touches
    Private mLastTouchedTimeStamp As DateTime?
    ''' <summary>
    ''' The far-future value means no timer is running; SetPage sets the real start time.
    ''' </summary>
    Private mMessageStartTime As DateTime = #12/30/9999#
    Private mLiveMeetingResetTimeStart As DateTime = #12/30/9999#
    ''' <summary>
    ''' Made in InitForm (New).
    ''' </summary>
    Private mKioskPresentationService As KioskPresentationService

    ''' <summary>
    ''' The no-position image is blank, of the size of the thumbs-down image, so a row with no
    ''' position keeps its layout. It is made transparent in New.
    ''' </summary>
    Private ReadOnly mNoPositionImage As Bitmap = New Bitmap(My.Resources.ThumbsDown_Neutral.Width, My.Resources.ThumbsDown_Neutral.Height)
    Private ReadOnly mApproveImage_Selected As Bitmap = My.Resources.ThumbsUp_Selected
    Private ReadOnly mApproveImage_Neutral As Bitmap = My.Resources.ThumbsUp_Neutral
    Private ReadOnly mDisapproveImage_Selected As Bitmap = My.Resources.ThumbsDown_Selected
    Private ReadOnly mDisapproveImage_Neutral As Bitmap = My.Resources.ThumbsDown_Neutral
    Private ReadOnly mCheckBox_Checked As Bitmap = My.Resources.CheckBox_Checked
    Private ReadOnly mCheckBox_Unchecked As Bitmap = My.Resources.CheckBox_Unchecked
    Private ReadOnly mCommentWatermark As Bitmap = My.Resources.CommentWatermark
    Private mRefreshObject As KioskPresentationService.SpeakerSignupRefreshObject
#End Region 'Class Level Variables/Handlers

#Region "TEMP VARIABLES"

    ' THIS REGION WILL BE USED TO DEFINE VARIABLES THAT WILL BE SET BY THE MODEL OBJECTS ONCE IT IS CREATED
    Private Const mMessageSeconds As Integer = 5
    Private Const mLiveRefreshThreshold As Integer = 10
    Private Const mCloudRefreshThreshold As Integer = 30

#End Region 'TEMP VARIABLES

#Region "Private Class Methods"

    ' The alternate color that will be used to alternate the color of rows in the grid
    Private Const ALTER_GRID_COLOR As String = "#DADADA"

    ''' <summary>
    ''' An array field starts as Nothing, so reading its Length or looping over it before assignment
    ''' throws NullReferenceException.
    ''' </summary>
    Private mSignupItems() As _
    ElteVia.PresentationModels.SpeakerSignupModels. _
    SpeakerSignupInfoModel

    Private mAgencyLogo As Bitmap

    ''' <summary>
    ''' Defaults to False until assigned.
    ''' </summary>
    Private mDefaultCommentRequired As Boolean

    ' This is the semapore object used to manage calls to the service layer object to fetch for new
    ' meetings
    Private mLiveRequestGate As New Threading.AutoResetEvent(True)

    ' This is the semaphorce object used to manage individual calls to the service layer object
    ' to fetch for updated meeting data
    Private mRequestGate As New Threading.AutoResetEvent(True)

    ''' <summary>
    ''' Dictionary.Add throws ArgumentException on a key that is already present, while the indexer
    ''' replaces the existing entry. Live and upcoming meetings are kept in separate dictionaries,
    ''' so the same key can appear in both.
    ''' </summary>
    Private mAvailableMeetings As New Dictionary(Of Integer, MinuteTraq.EBoardroom.MeetingsDisplayModel)
    Private mAvailableLiveMeetings As New Dictionary(Of Integer, MinuteTraq.EBoardroom.MeetingsDisplayModel)
    ''' <summary>
    ''' A date near the minimum makes the first staleness check treat the data as old.
    ''' </summary>
    Private mLastMeetingFetchTime As DateTime = #1/2/0001#
    Private mLastItemFetchTime As DateTime = #1/2/0001#
    Private mIsRefreshingServerList As Boolean
    ''' <summary>
    ''' The same duplicate-key rule applies. Adding an item id that is already selected through Add
    ''' throws instead of replacing the entry.
    ''' </summary>
    Private mSelectedItems As Dictionary(Of Long, MinuteTraq.EBoardroom.SpeakerSignupCreateItemDisplayModel)
    ''' <summary>
    ''' Declared as IList, so the cost of Contains depends on the list assigned here. For a List(Of
    ''' Long) it scans every entry.
    ''' </summary>
    Private mSelectedItemLookup As IList(Of Long) = New List(Of Long)
    Private mSelectedItemRows As List(Of Infragistics.Win.UltraWinGrid.UltraGridRow) = New List(Of Infragistics.Win.UltraWinGrid.UltraGridRow)
    Private mScrollBegin As Integer
    Private mMaxScrollPosition As Integer

#End Region 'Private Class Methods

End Class

' Runs the kiosk form that walks a visitor through speaker signup for a meeting: picking a
' meeting, choosing items, setting position and comments, and seeing a closing message. The
' constructor builds a KioskPresentationService and hands it callbacks for agency prompts, client
' messages, setup refreshes and logging, and that service supplies logos, agency details and
' meeting data. Meeting lists are fetched off the UI thread through FetchSignupItemsAsync, and
' each fetch is guarded by an AutoResetEvent that the matching *Sync function sets again when it
' finishes. SetPage switches wizard tabs and records the timestamps that the reset and message
' timers read.
Option Compare Text
Imports MinuteTraq
Imports System.Text
Imports EBoardroom
Imports MIBEVEL.Lib
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Windows7.Multitouch
Imports Windows7.Multitouch.WinForms
Imports MinuteTraq.GarnoDor.Controls
Imports M2Common
Imports MinuteTraq.EBoardroom
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.Win
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports MessageBox = MinuteTraq.GarnoDor.Controls.MessageBox
Namespace Global.MinuteTraq
Partial Public Class frmEBKiosk
    Inherits GarnoDor.Controls.Form
    Implements IUIElementDrawFilter

#Region "Member Variables"

    ''' <summary>
    ''' The far-future value means no timer is running; SetPage sets the real start time.
    ''' </summary>
    ''' <summary>
    ''' Each gate starts signalled so the first fetch is let through. Live and cloud lists have
    ''' separate gates so one slow fetch does not block the other.
    ''' </summary>
    ''' <summary>
    ''' A date near the minimum makes the first staleness check treat the data as old.
    ''' </summary>
    Private mCurrentAgencyName As String

#End Region

#Region "Properties"
    Private ReadOnly Property HasChanges() As Boolean
        Get
            ' Any non-label control in the centre panel that holds text counts as unsaved input,
            ' and the loop stops at the first one found.
            Dim changes = False
            For Each ctrl As Control In pnlKioskCenter.Controls
                If TypeOf ctrl IsNot Label AndAlso TypeOf ctrl IsNot Windows.Forms.Label Then
                    changes = changes OrElse Not String.IsNullOrEmpty(ctrl.Text)
                    If changes Then Exit For
                End If
            Next
            ' AndAlso binds tighter than OrElse, so this reads as (there are selected items)
            ' OrElse (some field has text).
            Return mSelectedItems IsNot Nothing AndAlso mSelectedItems.Any() OrElse changes
        End Get
    End Property
    Private ReadOnly Property SpeakerItemRefrehThreshold() As Integer
        Get
            ' The live threshold applies only while the signup tab is selected, and the cloud
            ' threshold applies on every other page.
            If tabSpeakerSignupWizard.Tabs(pgeSignup.Tab.Key).Selected Then
                Return mLiveRefreshThreshold
            End If

            Return mCloudRefreshThreshold
        End Get
    End Property
    Private ReadOnly Property HasSpeakerItems
        Get
            ' Only the first signup model is checked, so an array whose first entry has no items
            ' counts as empty even if later entries have items.
            Return mSignupItems IsNot Nothing AndAlso mSignupItems.Length > 0 AndAlso mSignupItems(0).Items.Length > 0
        End Get
    End Property
    Private Property CheckReset As Boolean
        Get
            ' This is True only after a touch was recorded and more than 30 seconds have passed.
            ' For example, a touch at 10:00:00 gives True from 10:00:31 onward, and a cleared
            ' (Nothing) timestamp always gives False.
            Return mLastTouchedTimeStamp.HasValue AndAlso (DateTime.Now - mLastTouchedTimeStamp) > TimeSpan.FromSeconds(30)
        End Get
        Set(ByVal value As Boolean)
            ' Setting True records the current time as the last touch, and setting False clears it
            ' so CheckReset reads False until the next touch.
            If value = True Then
                mLastTouchedTimeStamp = DateTime.Now
            Else
                mLastTouchedTimeStamp = Nothing
            End If
        End Set
    End Property
    Private ReadOnly Property CommentsRequired As Boolean
        Get
            ' A live meeting takes its rule from the latest refresh object. Otherwise the agency
            ' default loaded in RefreshAgencyInfo applies.
            If mKioskPresentationService.IsUsingLiveMeeting Then
                Return mRefreshObject.SpeakerSignupCommentRequired
            End If

            Return mDefaultCommentRequired
        End Get
    End Property
#End Region

    Public Sub New()
        ' The placeholder image is made transparent before the designer controls are built.
        mNoPositionImage.MakeTransparent()

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            lvlVersion_Meetings.Text = "v" & Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).ProductVersion
        Catch ex As Exception
            ExLog(ex)
        End Try

        ' InitForm is outside the Try, so any failure while creating the presentation service
        ' reaches the caller instead of being logged.
        InitForm()

    End Sub
    Private Sub frmEBKiosk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load depends on the service created in the constructor. The logo and agency info are
        ' read first, then both meeting lists are requested in the background before the meetings
        ' page is shown.
        CenterControls()

        RefreshAgencyLogo()
        RefreshAgencyInfo()
        FetchSignupItemsAsync(Of Integer?, List(Of MinuteTraq.EBoardroom.MeetingsDisplayModel))(AddressOf FetchLiveSignupMeetingSync, AddressOf OnLiveMeetingsListReceived, mLiveRequestGate)
        FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnMeetingsListReceived, mRequestGate)
        SetPage(KioskPage.MeetingsSelection)
    End Sub
    Private Sub frmEBKiosk_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On Error Resume Next lets the remaining clean-up run even if disposing the service
        ' throws.
        On Error Resume Next

        mKioskPresentationService.Dispose()

        If mSelectedItems IsNot Nothing Then
            mSelectedItems.Clear()
        End If

        mSignupItems = Nothing
        mSelectedItems = Nothing
    End Sub

    Private Sub InitForm()

        ' In windowed mode a fixed border replaces the borderless full-screen layout, and ResizeMe
        ' then centres the form instead of stretching it.
        If Main.NoFullScreenMode Then
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
        End If
        ResizeMe()


        ' The service calls back into this form to prompt for an agency, route client messages,
        ' refresh the setup page and server list, and log errors.
        mKioskPresentationService = New KioskPresentationService(Me, AddressOf GetAgency, AddressOf HandleClientMessages, AddressOf RefreshSetupPage, AddressOf RefreshServerList, AddressOf ExLog)

        SetConnectedStatus()
        ' Setting DrawFilter to Me sends the drawing of these grids through this form's
        ' IUIElementDrawFilter implementation.
        gridSpeakerPositionAndComments.DrawFilter = Me
        gridItemSelection.DrawFilter = Me
        gridUpcomingMeetings.DrawFilter = Me

        ' Touch gesture handlers are created only on Windows NT version 6.1 or later. On older
        ' systems the three handler fields stay unset.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            If Environment.OSVersion.Version.CompareTo(New System.Version(6, 1)) >= 0 Then

                mMeetingsGestureHandler = Factory.CreateHandler(Of GestureHandler)(gridUpcomingMeetings)
                mItemSelectGestureHandler = Factory.CreateHandler(Of GestureHandler)(gridItemSelection)
                mPositionGestureHandler = Factory.CreateHandler(Of GestureHandler)(gridSpeakerPositionAndComments)

            End If

        End If

    End Sub
    Private Sub ResizeMe()
        ' The second screen is used whenever more than one exists, and otherwise the primary
        ' screen is used.
        Dim kioskScreen As Screen = Screen.AllScreens(0)
        If Screen.AllScreens.Length > 1 Then
            kioskScreen = Screen.AllScreens(1)
        End If
        If Main.NoFullScreenMode Then
            If Screen.AllScreens.Length = 1 Then
                ' On a single screen wider than 2000 pixels, the form is centred in the area to
                ' the right of the first 1920 pixels. For example, with a width of 3840 and a
                ' 1000-pixel form, X = left + 1920 + (3840 - 1920 - 1000) \ 2 = left + 2380.
                If kioskScreen.WorkingArea.Width > 2000 Then
                    'for development, there may be a time when this needs to be put on a secondary monitor
                    Me.Location = New Point(kioskScreen.WorkingArea.X + 1920 + (kioskScreen.WorkingArea.Width - 1920 - Me.Width) \ 2, kioskScreen.WorkingArea.Y + (kioskScreen.WorkingArea.Height - Me.Height) \ 2)
                Else
                    'laptop kiosk
                    Me.Location = New Point(kioskScreen.WorkingArea.X + (kioskScreen.WorkingArea.Width - Me.Width) \ 2, kioskScreen.WorkingArea.Y + (kioskScreen.WorkingArea.Height - Me.Height) \ 2)
                End If
            Else
                Me.Location = New Point(kioskScreen.WorkingArea.X + (kioskScreen.WorkingArea.Width - Me.Width) \ 2, kioskScreen.WorkingArea.Y + (kioskScreen.WorkingArea.Height - Me.Height) \ 2)
            End If
        Else

            ' Full-screen mode covers the whole screen bounds, including the taskbar area, instead
            ' of only the working area.
            Me.Location = New Point(kioskScreen.Bounds.X, kioskScreen.Bounds.Y)
            Me.Width = kioskScreen.Bounds.Width
            Me.Height = kioskScreen.Bounds.Height

        End If

    End Sub
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If

            ' The cached images are released whatever the value of disposing, and the Finally
            ' still lets the base form dispose if one of them throws.
            mApproveImage_Neutral.Dispose()
            mApproveImage_Selected.Dispose()
            mDisapproveImage_Neutral.Dispose()
            mDisapproveImage_Selected.Dispose()
            mCheckBox_Checked.Dispose()
            mCheckBox_Unchecked.Dispose()
            mCommentWatermark.Dispose()
            mNoPositionImage.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub HandleClientMessages(ByVal messageType As EBMessageType)
        Try


            Select Case messageType
                Case EBMessageType.Authenticate
                    ' After authentication, if no upcoming meetings are known, the kiosk goes
                    ' straight to signup for the live meeting.
                    mKioskPresentationService.HandleAuthenticate()

                    If Not mAvailableMeetings.Any() Then
                        mKioskPresentationService.CurrentMeeting = mKioskPresentationService.CurrentLiveMeeting
                        SetPage(KioskPage.Signup)
                    End If

                    If mKioskPresentationService.CurrentMeeting IsNot Nothing Then
                        lblSignupMeetingTitle.Text = mKioskPresentationService.CurrentMeeting.Title
                    End If

                    ' Both lists are refreshed after authentication. A fetch whose gate is still
                    ' unsignalled because an earlier request is running is skipped.
                    FetchSignupItemsAsync(Of Integer?, List(Of MinuteTraq.EBoardroom.MeetingsDisplayModel))(AddressOf FetchLiveSignupMeetingSync, AddressOf OnLiveMeetingsListReceived, mLiveRequestGate)
                    FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnMeetingsListReceived, mRequestGate)
                Case EBMessageType.DeAuthenticate

                    ' The kiosk returns to meeting selection when no meeting is selected or the
                    ' selected one is the live meeting. A visitor signing up for a different
                    ' meeting stays where they are.
                    If mKioskPresentationService.CurrentMeeting Is Nothing OrElse (mKioskPresentationService.CurrentLiveMeeting IsNot Nothing AndAlso mKioskPresentationService.CurrentLiveMeeting.Id = mKioskPresentationService.CurrentMeeting.Id) Then
                        SetPage(KioskPage.MeetingsSelection)
                    End If

                    FetchSignupItemsAsync(Of Integer?, List(Of MinuteTraq.EBoardroom.MeetingsDisplayModel))(AddressOf FetchLiveSignupMeetingSync, AddressOf OnLiveMeetingsListReceived, mLiveRequestGate)
                    FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnMeetingsListReceived, mRequestGate)

                ' A logo update also reloads the current meeting's signup items and title, or
                ' clears them when no meeting is selected.
                Case EBMessageType.UpdateLogo
                    ShowAgencyLogo()

            End Select
        Catch ex As Exception
            ExLog(ex)
        End Try

    End Sub
    Private Sub RefreshSetupPage(refreshObject As KioskPresentationService.SpeakerSignupRefreshObject)
        mRefreshObject = refreshObject
        SetConnectedStatus()
        ' These lines run after SetConnectedStatus and overwrite its indicator choice, so the
        ' refresh object's offline flag decides which icon shows.
        pbConnected.Visible = Not mRefreshObject.IsOffline
        pbNotConnected.Visible = mRefreshObject.IsOffline
        lblSetupMessage.Text = mRefreshObject.StatusMessage
        RefreshRequiredStatus()
    End Sub
    Private Sub RefreshRequiredStatus()
        lblCommentRequired.Visible = txtComments.Visible AndAlso CommentsRequired
        lblSingleTopicCommentRequired.Visible = CommentsRequired
        lblPositionAndCommentDescription2.Visible = Not CommentsRequired

        ' When comments are optional, any earlier "required" errors on both comment boxes are
        ' cleared so they do not linger.
        If Not CommentsRequired Then
            txtComments.ErrorProvider.Clear()
            txtSingleTopicComment.ErrorProvider.Clear()
        End If

    End Sub
    Private Function GetAgency(ByVal currentAgency As String, Optional ByVal override As Boolean = False) As String
        Dim origAgency = currentAgency
        Dim origOverride = override
        Dim agencyPrompt As New EBoardroom.AngencyInputDialog(currentAgency)
        ' The prompt repeats until an override is no longer pending and the agency is non-empty.
        ' Pressing OK with blank input loops again. Cancelling restores the original agency only
        ' when this call began as an override with a non-empty agency, and otherwise the dialog
        ' reappears.
        While override OrElse String.IsNullOrEmpty(currentAgency)

            If agencyPrompt.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                override = False
                currentAgency = agencyPrompt.AgencyInput
            ElseIf origOverride AndAlso Not String.IsNullOrEmpty(origAgency) Then
                override = False
                currentAgency = origAgency
            End If
        End While
        Return currentAgency
    End Function
    Private Sub SetConnectedStatus()
        ' The null check covers calls made before the presentation service exists, but the
        ' meetings button is updated either way.
        If mKioskPresentationService IsNot Nothing Then
            lblConnected.Text = mKioskPresentationService.ConnectionStatusMessage
            pbConnected.Visible = mKioskPresentationService.IsConnected
            pbNotConnected.Visible = Not mKioskPresentationService.IsConnected
        End If

        cmdMeetings.Enabled = mAvailableMeetings.Any

    End Sub

    Private Sub ShowAgencyLogo()

        If mKioskPresentationService.CurrentMeeting IsNot Nothing Then
            ' The meeting id is passed, so FetchSignupItemsSync returns a one-element array for
            ' just that meeting, and OnSignupItemsReceived handles it.
            FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnSignupItemsReceived, mRequestGate, mKioskPresentationService.CurrentMeeting.Id)
            lblSignupMeetingTitle.Text = mKioskPresentationService.CurrentMeeting.Title
        Else
            gridItemSelection.DataSource = Nothing
            lblSignupMeetingTitle.Text = String.Empty
        End If

        RefreshAgencyLogo()
    End Sub
    Private Sub SetPage(ByVal iPage As KioskPage)

        CenterControls()
        Select Case iPage
            Case KioskPage.SetUp
                tabSpeakerSignupWizard.Tabs(pgeSetup.Tab.Key).Selected = True
                cboServer.Focus()

            Case KioskPage.Signup
                tabSpeakerSignupWizard.Tabs(pgeSignup.Tab.Key).Selected = True
                txtName.Focus()

            Case KioskPage.Message
                tabSpeakerSignupWizard.Tabs(pgeSignupMessage.Tab.Key).Selected = True
                ' Showing the message page starts its display timer, and the meetings page sets
                ' its own reset start time.
                mMessageStartTime = DateTime.Now
            Case KioskPage.ItemSelection
                tabSpeakerSignupWizard.Tabs(pgeItemSelection.Tab.Key).Selected = True

                Me.gridItemSelection.Focus()

            Case KioskPage.PositionAndComments
                tabSpeakerSignupWizard.Tabs(pgePositionAndComments.Tab.Key).Selected = True

            Case KioskPage.MeetingsSelection
                mLiveMeetingResetTimeStart = DateTime.Now
                tabSpeakerSignupWizard.Tabs(pgeMeetingSelection.Tab.Key).Selected = True
        End Select

    End Sub
    Private Sub CenterControls()
        StandardUtil.CenterInParent(pnlKioskCenter, Me.pnlKiosk)
        StandardUtil.CenterInParent(pnlSignupMessageCenter, pnlSignupMessage)
        StandardUtil.CenterInParent(pnlSetup, pnlSetupBack)
    End Sub

    Private Function GetBindableSignupItems(signupInfoModel As SpeakerSignupInfoModel) As IEnumerable(Of AgendaOrMinutesItemDisplayModel)
        Dim signupItems As IList(Of AgendaOrMinutesItemDisplayModel) = New List(Of AgendaOrMinutesItemDisplayModel)
        For Each item In signupInfoModel.Items
            Dim selectableItem As New AgendaOrMinutesItemDisplayModel(item)
            ' The checkbox image follows each wrapped item's Selected value so the grid shows its
            ' initial state.
            selectableItem.SelectedImage = If(selectableItem.Selected, mCheckBox_Checked, mCheckBox_Unchecked)
            signupItems.Add(selectableItem)
        Next

        Return signupItems
    End Function
    Private Sub gridSpeakerPositionAndComments_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridSpeakerPositionAndComments.InitializeRow


        ' Even rows are white and odd rows use ALTER_GRID_COLOR. For example, row 0 is white and
        ' row 1 is the alternate colour.
        If e.Row.Index Mod 2 = 0 Then

            e.Row.Appearance.BackColor = Drawing.Color.White
        Else
            e.Row.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml(ALTER_GRID_COLOR)
        End If

        ' Child SpeakerPosition rows take their parent's colour, overriding the parity colour set
        ' above, and show the comment watermark.
        If e.Row.Band.Key = "SpeakerPosition" Then
            e.Row.Cells("Comment").Appearance.ImageBackground = mCommentWatermark
            e.Row.Appearance.BackColor = e.Row.ParentRow.Appearance.BackColor
        End If

    End Sub
    Private Sub RefreshCommentField(cell As UltraGridCell)
        If cell.Column.Key = "Comment" Then
            ' A whitespace-only comment is stored as an empty string, and the background image
            ' alpha becomes Transparent. Any real text sets it to Opaque.
            If String.IsNullOrEmpty(cell.Text.Trim) Then
                cell.Appearance.ImageBackgroundAlpha = Infragistics.Win.Alpha.Transparent
                cell.Value = String.Empty
            Else
                cell.Appearance.ImageBackgroundAlpha = Infragistics.Win.Alpha.Opaque
            End If

        End If
    End Sub

    Private Sub RefreshAgencyLogo()
        Dim newLogo As Image = mKioskPresentationService.GetLogo()
        Dim old = mAgencyLogo
        ' Every picture box is pointed at the new logo before the old image is disposed, so no
        ' control is left holding a disposed image.
        mAgencyLogo = newLogo
        Me.pbAgencyLogo_Meeting.Image = mAgencyLogo
        Me.pbLogo.Image = mAgencyLogo
        Me.pbLogo2.Image = mAgencyLogo
        pbPositionAndComments.Image = mAgencyLogo
        pbItemSelection.Image = mAgencyLogo
        If old IsNot Nothing Then
            old.Dispose()
        End If
    End Sub
    Private Sub RefreshAgencyInfo()


        Try
            Dim agencyInfo As AgencySettingInfoModel
            agencyInfo = mKioskPresentationService.GetAgencyInfo()
            ' This default is what CommentsRequired uses when no live meeting is active, which is
            ' why RefreshRequiredStatus runs again after it is stored.
            mDefaultCommentRequired = agencyInfo.DefaultSpeakerSignupCommentRequired

            Dim connInfo As New StringBuilder
            connInfo.AppendLine(agencyInfo.AgencyName)
            connInfo.AppendLine(agencyInfo.AddressLine1)
            ' An empty second address line is left out, so no blank line appears. The city line is
            ' formatted as "City, State Zip".
            If Not String.IsNullOrEmpty(agencyInfo.AddressLine2) Then
                connInfo.AppendLine(agencyInfo.AddressLine2)
            End If
            connInfo.AppendLine(String.Format("{0}, {1} {2}", agencyInfo.City, agencyInfo.State, agencyInfo.Zip))
            connInfo.AppendLine(agencyInfo.Phone)
            connInfo.AppendLine(agencyInfo.WebSite)
            lblAgencyInfo.Text = connInfo.ToString
            RefreshRequiredStatus()
        Catch ex As Exception
            ExLog(ex)
        End Try

    End Sub

    Private Sub ResizeMeetingGrids()
        If mAvailableLiveMeetings.Any Then
            ' The live grid is at most as tall as its rows plus 2, and it is capped so that three
            ' rows' height plus 52 pixels of label and spacing still fit above the bottom
            ' placeholder. For example, with 30-pixel rows, 2 meetings, bottom 700 and top 200,
            ' the value is Min(700 - 142 - 200, 62), which is 62.
            Dim gridheight = Math.Min(lblMeetingsPlaceHolder_Bottom.Bottom - (gridUpcomingLiveMeetings.Rows(0).Height * 3 + 2 + 42 + 8) - gridUpcomingLiveMeetings.Top, gridUpcomingLiveMeetings.Rows(0).Height * mAvailableLiveMeetings.Count + 2)
            gridUpcomingLiveMeetings.Height = gridheight
            lblUpdComingMeetings.Top = gridUpcomingLiveMeetings.Bottom + 8
        Else
            ' With no live meetings, the upcoming heading moves up to the top placeholder so the
            ' hidden live grid leaves no gap.
            lblUpdComingMeetings.Top = lblMeetingsPlaceHolder_Top.Top
        End If
        lblLiveMeetings.Visible = mAvailableLiveMeetings.Any
        gridUpcomingLiveMeetings.Visible = mAvailableLiveMeetings.Any


        gridUpcomingMeetings.Top = lblUpdComingMeetings.Top + 42
        ' The upcoming grid fills the space down to the bottom placeholder, and the height never
        ' goes below zero.
        gridUpcomingMeetings.Height = Math.Max(0, lblMeetingsPlaceHolder_Bottom.Bottom - gridUpcomingMeetings.Top)
    End Sub

#Region "Background Work"
    Private Sub FetchSignupItemsAsync(Of TInput, TResult)(ByVal fetchItems As Func(Of TInput, TResult), ByVal itemsReceived As Action(Of TResult), ByVal requestGate As Threading.AutoResetEvent, Optional ByVal meetingId As TInput = Nothing, Optional ByVal force As Boolean = False)
        ' WaitOne(0) checks the gate without blocking and, if it is signalled, resets it. Because
        ' And does not short-circuit, that check also runs when force is True, so a forced call
        ' still takes a signalled gate.
        If Not force And Not requestGate.WaitOne(0) Then
            Exit Sub
        End If
        ' The fetch delegate runs in the background, and its result is passed to itemsReceived
        ' through StandardUtil.PerformBackgroundOperation, with this form as the owner.
        StandardUtil.PerformBackgroundOperation(Of TInput, TResult)(Me, meetingId, fetchItems, itemsReceived)
    End Sub
    Private Function FetchSignupItemsSync(Optional ByVal meetingId? As Integer = Nothing) As SpeakerSignupInfoModel()
        Dim retVal() As SpeakerSignupInfoModel = Nothing
        Try
            ' With an id only that meeting is fetched and wrapped in a one-element array. Without
            ' one, every meeting's signup info is returned.
            If meetingId.HasValue Then
                retVal = {mKioskPresentationService.GetSpeakerSignupInfo(meetingId.Value)}
            Else
                retVal = mKioskPresentationService.GetSpeakerSignupInfo
            End If
        Finally
            ' This always releases mRequestGate, whichever gate the caller passed. It is released
            ' here, on the background side, before the result handler runs, even if the service
            ' call throws.
            mRequestGate.Set()
        End Try
        ' A Nothing result becomes an empty array, so result handlers never receive Nothing.
        Return If(retVal, New SpeakerSignupInfoModel() {})
    End Function

    ''' <summary>
    ''' meetingId is accepted only to fit the Func(Of Integer?, ...) shape that
    ''' FetchSignupItemsAsync expects, and it is not used.
    ''' </summary>
    Private Function FetchLiveSignupMeetingSync(Optional ByVal meetingId? As Integer = Nothing) As List(Of MeetingsDisplayModel)
        Try
            Dim Meetings = mKioskPresentationService.GetLiveMeetingSignupInfo()
            Return If(Meetings, New List(Of MeetingsDisplayModel))
        Finally
            ' The live gate is released in Finally, so a failed fetch does not stop later live
            ' refreshes.
            mLiveRequestGate.Set()
        End Try
    End Function

#End Region
End Class
End Namespace

' Drives the encoder remote-control panel of the main form: it shows and hides the task-pane
' group, picks the tab page, status text, colour and header icon for the current encoder status,
' and opens the side-bar media viewer for live, DVR or 24x7 media. Data comes from
' Main.App.EncoderRemoteControl. Event handlers from that object marshal onto the UI thread and
' call RefreshDisplay. TimerTick blinks the icon, checks for new errors and handles auto-collapse.
' Errors from AddError and the server's recent errors are merged into one warning dot and popup.
' Static locals carry blink, status and last-seen state between calls.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationModels.MediaModels
Imports Infragistics.Win.UltraWinExplorerBar
Imports MinuteTraq.MTCUtil
Imports ElteVia.PresentationModels.MeetingModels
Imports ElteVia.PresentationModels.MediaEventModels
Imports M2Common
Imports M2Common.CommonUtil
Imports Infragistics.Win.Misc
Imports M2Table = M2Common.M2Table
Imports MediaStatus = M2Common.MediaStatus


Friend Class EncoderRemoteControlUI

    Implements IEncoderRemoteControlUI

#Region "Vars"

    ''' <summary>
    ''' Status label height used on the Ready and Transitioning pages.
    ''' </summary>
    Private Const CStatusHeightTall As Integer = 47
    ''' <summary>
    ''' Status label height used on the 24x7 and Recording pages, which show more content under the
    ''' label.
    ''' </summary>
    Private Const CStatusHeightShort As Integer = 27

    ''' <summary>
    ''' Appended to the encoder name in the group header text.
    ''' </summary>
    Public Const CArrowChar As String = " »"
    ''' <summary>
    ''' Date format used by both GetMediaLabelText overloads.
    ''' </summary>
    Private Const CUserFriendlyDateTimeFormat As String = "MM/dd/yyyy hh:mm tt"

    Private mForm As frmMain

    ''' <summary>
    ''' Makes RefreshDisplay and RefreshIcon verify they run on the UI thread.
    ''' </summary>
    Private mThreadChecker As New ThreadChecker("Remote Control UI")

    ''' <summary>
    ''' Nothing means no collapse is scheduled. TimerTick's comparison against Nothing yields
    ''' Nothing, which If treats as False, so nothing collapses.
    ''' </summary>
    Private mAutoCollapseTime As DateTime?

    'blinking
    Private mImages As New Dictionary(Of MediaEncoderStatus, Bitmap) 'just a mapping of status to full image (not blink)
    ''' <summary>
    ''' Only statuses present here blink. RefreshIcon checks ContainsKey on this map to decide
    ''' whether to toggle.
    ''' </summary>
    Private mImagesBlink As New Dictionary(Of MediaEncoderStatus, Bitmap) 'mapping of status + blink state to image (for blinkers only)

    ''' <summary>
    ''' Errors added by AddError, possibly from other threads, so every access locks this list.
    ''' ShowErrorsPopup drops entries older than five minutes.
    ''' </summary>
    Private mRecentAsyncErrors As New List(Of EncoderErrorView)
    ''' <summary>
    ''' Set by CheckForNewErrors and consumed once by RefreshTabPage, which then shows the error
    ''' button.
    ''' </summary>
    Private mShowErrorWarning As Boolean = False

    'for media viewer
    Private mViewerContextMenu As ContextMenuStrip

#End Region

    Public Sub New(form As frmMain)
        mForm = form
    End Sub

#Region "Public Props"

    ''' <summary>
    ''' Writing this property also clears any scheduled auto-collapse, so a manual or timer-driven
    ''' change cancels it until TimerTick schedules a new one.
    ''' </summary>
    Public Property Expanded As Boolean
        Get
            Return mForm.pnlTaskPane.Groups("MediatraqControl").Expanded
        End Get
        Set(value As Boolean)
            mForm.pnlTaskPane.Groups("MediatraqControl").Expanded = value
            mAutoCollapseTime = Nothing
        End Set
    End Property

    ''' <summary>
    ''' The setter marshals Show/Hide onto the form's thread, so it can be called from any thread.
    ''' </summary>
    Public Property Visible As Boolean Implements IEncoderRemoteControlUI.Visible
        Get
            Return mForm.pnlTaskPane.Groups("MediatraqControl").Visible
        End Get
        Set(value As Boolean)
            If value Then
                MTCUtil.StandardUtil.InvokeIfNeeded(mForm, AddressOf Show)
            Else
                MTCUtil.StandardUtil.InvokeIfNeeded(mForm, AddressOf Hide)
            End If
        End Set
    End Property

#End Region

#Region "Show/Hide"

    ''' <summary>
    ''' Does nothing unless a user is logged in and CanEditMedia(-1) passes. Data is reloaded before
    ''' RefreshDisplay so the first paint reflects fresh data.
    ''' </summary>
    Private Sub Show()
        If M2Common.Main.Master.CurrentUser Is Nothing OrElse Not M2Common.Main.Master.CurrentUser.CanEditMedia(-1) Then Return

        Main.App.EncoderRemoteControl.ReloadData()

        RefreshDisplay() 'reload
        Main.App.EncoderRemoteControl.EnableTimer()

        mForm.pnlTaskPane.Groups("MediatraqControl").Visible = True
        ' Keeps the main toolbar toggle and the minutes form toggle in step with the group's
        ' visibility.
        SetFormCheckTool(mForm.tbMain, "ViewMediatraqControl", True)

        If Main.App.Minutes IsNot Nothing Then
            SetFormCheckTool(Main.App.Minutes.tbForm, "MediaEncoderTool", True)
        End If
    End Sub

    ''' <summary>
    ''' Writes the check state only when it differs, so a tool that already matches is left
    ''' untouched.
    ''' </summary>
    Private Sub SetFormCheckTool(manager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager, key As String, value As Boolean)
        If GetCheckTool(manager, key, True).Checked <> value Then
            SetCheckTool(manager, key, value)
        End If
    End Sub

    ''' <summary>
    ''' Hides the group and unchecks both toggles; data and timer are left as they are.
    ''' </summary>
    Private Sub Hide()
        mForm.pnlTaskPane.Groups("MediatraqControl").Visible = False
        SetFormCheckTool(mForm.tbMain, "ViewMediatraqControl", False)
        If Main.App.Minutes IsNot Nothing Then
            SetFormCheckTool(Main.App.Minutes.tbForm, "MediaEncoderTool", False)
        End If
    End Sub

#End Region

#Region "RefreshDisplay"

    Public Sub HandleResize() Implements IEncoderRemoteControlUI.HandleResize
        RefreshDisplay()
    End Sub

    ''' <summary>
    ''' Header clicks split at 20 pixels from the header's right edge. Example: Rect.X = 10 and
    ''' Width = 200 give a threshold of 190. A cursor 150 pixels right of the form's left opens the
    ''' encoder menu; one at 195 does not, and the collapse proceeds instead.
    ''' </summary>
    Public Sub HandleGroupClick(args As GroupEventArgs) Implements IEncoderRemoteControlUI.HandleGroupClick

        Dim distanceFromLeft As Long = Cursor.Position.X - mForm.Location.X 'how many pixels from the left, minus the left border size
        Dim firstButtonOnLeft As Long = (args.Group.UIElement.Rect.X + args.Group.UIElement.Rect.Width - 20)
        If distanceFromLeft < firstButtonOnLeft Then
            'the user clicked somehwre other than the little button thing on the right. if they clicked the little button,
            'then the collapse will be cancelled. otherwise, we'll show the menu.
            Main.App.EncoderRemoteControl.ShowEncoderMenu(args.Group)
        End If

    End Sub

    ''' <summary>
    ''' Works with HandleGroupClick: a collapse is allowed only when the click lands in the
    ''' rightmost 20 pixels of the header. A group with no UI element is never cancelled.
    ''' </summary>
    Public Sub HandleGroupCollapsing(e As CancelableGroupEventArgs) Implements IEncoderRemoteControlUI.HandleGroupCollapsing

        If e.Group.UIElement Is Nothing Then Return

        Dim distanceFromLeft As Long = Cursor.Position.X - mForm.Location.X 'how many pixels from the left, minus the left border size
        Dim firstButtonOnLeft As Long = (e.Group.UIElement.Rect.X + e.Group.UIElement.Rect.Width - 20)
        If distanceFromLeft < firstButtonOnLeft Then
            'the user clicked somewhere other than the little button thing on the right, so the collapse is cancelled.
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Status events can arrive off the UI thread, so the redraw is marshalled through
    ''' InvokeIfNeeded.
    ''' </summary>
    Public Sub RemoteControl_EncoderStatusChanged(Status As MediaEncoderStatus)
        MTCUtil.StandardUtil.InvokeIfNeeded(mForm, AddressOf RefreshDisplay)
    End Sub

    ''' <summary>
    ''' Marshals the task-pane task refresh onto the form's thread after a media record loads.
    ''' </summary>
    Public Sub RemoteControl_MediaRecordLoaded()
        MTCUtil.StandardUtil.InvokeIfNeeded(mForm, AddressOf Main.App.RefreshTaskPaneTasks)
    End Sub

    ''' <summary>
    ''' Full redraw: verify thread, bail if disconnected, enable the UI timer, open the viewer if
    ''' the media changed, force the icon, update the tab page, then the header text and
    ''' media-viewer bars.
    ''' </summary>
    Public Sub RefreshDisplay() Implements IEncoderRemoteControlUI.RefreshDisplay
        Try
            mThreadChecker.VerifyUIThread("RefreshDisplay")
            If Not Main.Data.Connected Then Return

            mForm.tmrEncoderUI.Enabled = True
            ShowMediaViewerIfNeeded()

            ' Forced so the header image is reapplied even when the status is unchanged since the
            ' last tick.
            RefreshIcon(forceImageUpdate:=True) 'see if the icon needs updating
            RefreshTabPage() 'Errors

            'update name
            If Main.App.EncoderRemoteControl.CurrentEncoder IsNot Nothing Then
                ' The header shows the encoder name plus the arrow; the tooltip adds the status
                ' text.
                mForm.pnlTaskPane.Groups("MediatraqControl").Text = Main.App.EncoderRemoteControl.CurrentEncoder.Name & CArrowChar
                mForm.pnlTaskPane.Groups("MediatraqControl").ToolTipText = Main.App.EncoderRemoteControl.CurrentEncoder.Name & " - " & Main.App.EncoderRemoteControl.CurrentEncoder.Status.ToStringEx
            End If

            'also need to refresh main screen for minutes/event errors.
            If Main.App.MainForm IsNot Nothing Then Main.App.MainForm.SetupMediaViewerBar()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Statuses without a case here, such as ErrorWarning, Unknown and ConnectingToInternet, keep
    ''' black text. RefreshTabPage may overwrite the text afterwards.
    ''' </summary>
    Private Sub RefreshStatusText(label As GarnoDor.Controls.Label)
        Dim Status As String = Main.App.EncoderRemoteControl.CurrentEncoderStatus.ToStringEx
        Dim Color As Color = Drawing.Color.Black
        With Main.App.EncoderRemoteControl
            Select Case .CurrentEncoderStatus
                Case MediaEncoderStatus.ConnectedInactive
                    Color = Drawing.Color.DarkGreen
                Case MediaEncoderStatus.Disconnected, MediaEncoderStatus.Disconnected_MustWaitForEncoderToRestart
                    Color = Drawing.Color.DarkGray
                Case MediaEncoderStatus.ContinuingLive, MediaEncoderStatus.Active24x7
                    Color = Drawing.Color.Green
                Case MediaEncoderStatus.ConnectedRecording
                    Color = Drawing.Color.DarkRed
                Case MediaEncoderStatus.AutoPaused, MediaEncoderStatus.Transitioning
                    Color = Drawing.Color.DarkBlue
                Case MediaEncoderStatus.LiveStarting
                    Color = Drawing.Color.Red
            End Select
        End With
        label.Text = Status
        label.ForeColor = Color
    End Sub

    ''' <summary>
    ''' Uses the loaded media's meeting when the media has a positive ID and a meeting. Otherwise it
    ''' falls back to CurrentMeetingID and blanks the label if that meeting is not found. A negative
    ''' media ID matches neither branch and leaves the label unchanged.
    ''' </summary>
    Private Sub RefreshMediaDescription(label As GarnoDor.Controls.Label)

        If Main.App.EncoderRemoteControl.Media Is Nothing OrElse Main.App.EncoderRemoteControl.Media.ID = 0 OrElse Main.App.EncoderRemoteControl.Media.Meeting Is Nothing Then
            'enqueued
            Dim meeting As MeetingRecordingSummary = Main.App.EncoderRemoteControl.GetMeeting(Main.App.EncoderRemoteControl.CurrentMeetingID)

            If meeting Is Nothing Then
                label.Text = ""
            Else
                ' The two-line text is the standard date, then "Group-Type".
                label.Text = meeting.Date.ToStandardDateFormat & vbCrLf & meeting.MeetingGroup.Name & "-" & meeting.Type.Name
            End If

        ElseIf Main.App.EncoderRemoteControl.Media IsNot Nothing AndAlso Main.App.EncoderRemoteControl.Media.ID > 0 AndAlso Main.App.EncoderRemoteControl.Media.Meeting IsNot Nothing Then
            'MediaStarting / Recording / AutoPaused / etc etc etc
            Dim meetingDetails As MediaRecordingView = Main.App.EncoderRemoteControl.Media
            label.Text = meetingDetails.Meeting.Date.ToStandardDateFormat & vbCrLf & meetingDetails.Meeting.MeetingGroup.Name & "-" & meetingDetails.Meeting.Type.Name

        End If

    End Sub


    ''' <summary>
    ''' Chooses the tab page and button layout for the current status. Statuses without a case keep
    ''' whatever page was last selected.
    ''' </summary>
    Private Sub RefreshTabPage()
        Dim Status As MediaEncoderStatus = Main.App.EncoderRemoteControl.CurrentEncoderStatus

        RefreshStatusText(mForm.lblEncoderStatus)
        RefreshMediaDescription(mForm.lblMediaDescription)
        RefreshMediaDescription(mForm.lblMediaDescription2)


        ' The error button appears on the refresh after new errors are detected; clicking it opens
        ' ShowErrorsPopup.
        If mShowErrorWarning Then
            'first click, just show the dot. second click show the message popup
            mShowErrorWarning = False
            mForm.btnShowEncoderErrors.Visible = True
        End If

        Select Case Status
            Case MediaEncoderStatus.ErrorWarning
                mForm.lblEncoderError.Visible = True
                mForm.lblEncoderStatus.Text = "Error"
                mForm.lblEncoderError.Text = "An error has occured. Please contact support at (555) 010-0199"
                mForm.pgeEncoderError.Tab.Selected = True

            Case MediaEncoderStatus.Disconnected
                ' For the first 10 seconds after the encoder changed, a disconnect shows "Please
                ' wait..." instead of the internet-access hint.
                If Util.SecondsAgo(Main.App.EncoderRemoteControl.EncoderChangedTime) < 10 Then
                    mForm.lblEncoderStatus.Text = "Please wait..."
                    mForm.lblEncoderError.Visible = False

                Else
                    mForm.lblEncoderError.Text = "Please verify your PC has internet access."
                    mForm.lblEncoderError.Visible = True

                End If
                mForm.pgeEncoderError.Tab.Selected = True

            Case MediaEncoderStatus.Disconnected_MustWaitForEncoderToRestart
                mForm.lblEncoderError.Visible = True
                mForm.lblEncoderError.Text = "Please verify your encoder is turned on and has internet access."
                mForm.pgeEncoderError.Tab.Selected = True

            Case MediaEncoderStatus.ConnectedInactive
                'same as 90, but the stop button option is disabled.
                Dim summary As EncoderSummaryView = Main.App.EncoderRemoteControl.CurrentEncoderSummary
                ' An idle encoder that can stream 24x7 gets the 24x7 page with Start, rather than
                ' the plain Ready page.
                If summary IsNot Nothing AndAlso summary.Abilities.CanStream24x7 Then 'if 24x7 is enabled.
                    'same as "active 24x7" cept the stop button doesn't make so much sense
                    mForm.pge24x7.Tab.Selected = True
                    mForm.lblEncoderStatus.Height = CStatusHeightShort
                    mForm.lbl24x7.Text = "Live Streaming will resume shortly..." & vbCrLf & "To start recording a Meeting or Event, press Start."
                    DistributeEvenly(mForm.btnEncoderStart2)
                Else
                    mForm.pgeReady.Tab.Selected = True
                    mForm.btnEncoderStart.Visible = True
                    mForm.lblEncoderStatus.Height = CStatusHeightTall
                    DistributeEvenly(mForm.btnEncoderStart)

                End If

            Case MediaEncoderStatus.Active24x7
                mForm.pge24x7.Tab.Selected = True
                mForm.lblEncoderStatus.Height = CStatusHeightShort
                mForm.lbl24x7.Text = "Live Streaming is ACTIVE." & vbCrLf & vbCrLf & "To start recording a Meeting or Event, press Start."
                DistributeEvenly(mForm.btnEncoderStart2)

            Case MediaEncoderStatus.ContinuingLive, MediaEncoderStatus.Transitioning, MediaEncoderStatus.LiveStarting
                mForm.pgeTransitioning.Tab.Selected = True
                mForm.lblEncoderStatus.Height = CStatusHeightTall

            Case MediaEncoderStatus.AutoPaused, MediaEncoderStatus.ConnectedRecording
                mForm.pgeRecording.Tab.Selected = True
                ' G2 encoders use btnPause and other encoders use btnPauseG1. Resume is moved onto
                ' the pause button's position so exactly one of the two is visible in the same
                ' slot.
                If Main.App.EncoderRemoteControl.CurrentEncoder.IsG2Encoder Then
                    mForm.btnPause.Visible = (Status = MediaEncoderStatus.ConnectedRecording)
                    mForm.btnResume.Visible = (Status = MediaEncoderStatus.AutoPaused)
                    mForm.btnPauseG1.Visible = False
                    DistributeEvenly(mForm.btnPause, mForm.btnStopEncoder)
                    mForm.btnResume.Left = mForm.btnPause.Left 'this win7 form resizing thing is really fucking annoying.
                Else
                    mForm.btnPauseG1.Visible = (Status = MediaEncoderStatus.ConnectedRecording)
                    mForm.btnResume.Visible = (Status = MediaEncoderStatus.AutoPaused)
                    mForm.btnPause.Visible = False
                    DistributeEvenly(mForm.btnPauseG1, mForm.btnStopEncoder)
                    mForm.btnResume.Left = mForm.btnPauseG1.Left 'this win7 form resizing thing is really fucking annoying.
                End If
                mForm.lblEncoderStatus.Height = CStatusHeightShort

        End Select
    End Sub

    Private Sub OnMinutesMakerClosed(MeetingID As Integer)

    End Sub

    ''' <summary>
    ''' Runs on each UI timer tick. The collapse check comes first, then the schedule is updated
    ''' from the status change.
    ''' </summary>
    Public Sub TimerTick() Implements IEncoderRemoteControlUI.TimerTick
        If Not Main.Data.Connected Then Return

        RefreshIcon()
        CheckForNewErrors()

        'auto collapse logic (based on status, everything old is calculated by status)
        If Date.Now >= mAutoCollapseTime Then Me.Expanded = False
        ' Kept across calls; it starts at the enum's default value.
        Static sPreviousStatus As MediaEncoderStatus = Nothing
        Dim currentStatus As MediaEncoderStatus = Main.App.EncoderRemoteControl.CurrentEncoderStatus
        If Not currentStatus.IsActiveStatus Then
            ' An inactive status pushes the collapse time to a far-future value, which disables
            ' it.
            mAutoCollapseTime = New Date(9999, 12, 30) 'disable auto collapse
        ElseIf Not sPreviousStatus.IsActiveStatus AndAlso currentStatus.IsActiveStatus Then
            ' A move from inactive to active schedules a collapse 60 seconds later.
            mAutoCollapseTime = Date.Now.AddSeconds(60)
        End If
        ' Any status change re-expands a collapsed group, and that write clears mAutoCollapseTime
        ' through the Expanded setter.
        If Not Me.Expanded AndAlso currentStatus <> sPreviousStatus Then Me.Expanded = True
        sPreviousStatus = currentStatus
    End Sub

#End Region

#Region "blinks/icon"

    ''' <summary>
    ''' Fills both maps on the first call under a lock on mImages. Lookups use the Dictionary
    ''' indexer, so the status must be one of those added here.
    ''' </summary>
    Private Function GetImage(Status As MediaEncoderStatus, blink As Boolean) As Bitmap
        SyncLock mImages

            'load top images
            If mImages.Keys.IsEmpty Then
                mImages.Add(MediaEncoderStatus.Disconnected_MustWaitForEncoderToRestart, StandardUtil.GetEmbeddedImage("MediaEncoder-Disconnected.png"))
                mImages.Add(MediaEncoderStatus.ErrorWarning, StandardUtil.GetEmbeddedImage("MediaEncoder-Warning.png"))
                mImages.Add(MediaEncoderStatus.ConnectingToInternet, StandardUtil.GetEmbeddedImage("MediaEncoder-Connecting.png"))
                mImages.Add(MediaEncoderStatus.AutoPaused, StandardUtil.GetEmbeddedImage("MediaEncoder-Blue.png"))
                mImages.Add(MediaEncoderStatus.Transitioning, StandardUtil.GetEmbeddedImage("MediaEncoder-Blue.png"))
                mImages.Add(MediaEncoderStatus.ConnectedRecording, StandardUtil.GetEmbeddedImage("MediaEncoder-Red.png"))
                mImages.Add(MediaEncoderStatus.ContinuingLive, StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png"))
                mImages.Add(MediaEncoderStatus.ConnectedInactive, StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png"))
                mImages.Add(MediaEncoderStatus.Active24x7, StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png"))
                mImages.Add(MediaEncoderStatus.LiveStarting, StandardUtil.GetEmbeddedImage("MediaEncoder-Red.png"))
                mImages.Add(MediaEncoderStatus.Disconnected, StandardUtil.GetEmbeddedImage("MediaEncoder-Disconnected.png"))
                ' An encoder that has reported no status yet (Unknown) shows as disconnected.
                mImages.Add(MediaEncoderStatus.Unknown, StandardUtil.GetEmbeddedImage("MediaEncoder-Disconnected.png"))

                'currently used for blinking icon transitions
                mImagesBlink.Add(MediaEncoderStatus.Transitioning, StandardUtil.GetEmbeddedImage("MediaEncoder-BlueOff.png"))
                mImagesBlink.Add(MediaEncoderStatus.ContinuingLive, StandardUtil.GetEmbeddedImage("MediaEncoder-GreenOff.png"))
                mImagesBlink.Add(MediaEncoderStatus.Active24x7, StandardUtil.GetEmbeddedImage("MediaEncoder-GreenOff.png"))
                mImagesBlink.Add(MediaEncoderStatus.ConnectedRecording, StandardUtil.GetEmbeddedImage("MediaEncoder-RedOff.png"))
                ' ErrorWarning blinks between the warning image and the plain red image.
                mImagesBlink.Add(MediaEncoderStatus.ErrorWarning, StandardUtil.GetEmbeddedImage("MediaEncoder-Red.png"))
            End If

            If blink Then
                Return mImagesBlink(Status)
            Else
                Return mImages(Status)
            End If

        End SyncLock
    End Function

    ''' <summary>
    ''' Blinking statuses toggle at most once per 1000 ms, so the actual rate also depends on how
    ''' often TimerTick runs. Example: Transitioning, last toggle 1200 ms ago: the flag flips and
    ''' the image switches between the blink-map and full-map image.
    ''' </summary>
    Private Sub RefreshIcon(Optional forceImageUpdate As Boolean = False)
        mThreadChecker.VerifyUIThread("RefreshIcon")

        'blink
        Static sLastBlinkChange As DateTime = #1/2/0001#
        'status change
        Static sPreviousStatus As MediaEncoderStatus = Nothing
        Static sLightsAreOn As Boolean = False
        Dim BlinkChanged As Boolean

        Dim newStatus As MediaEncoderStatus

        newStatus = Main.App.EncoderRemoteControl.CurrentEncoderStatus

        'blink check
        If mImagesBlink.ContainsKey(newStatus) Then
            If Util.MillisecondsAgo(sLastBlinkChange) > 1000 Then
                sLightsAreOn = Not sLightsAreOn
                BlinkChanged = True
                sLastBlinkChange = DateTime.Now
            End If
        Else
            'none of the active statuses have blinkers anymore, no more state change thanks
            sLightsAreOn = False
        End If

        'status change
        If forceImageUpdate OrElse BlinkChanged OrElse newStatus <> sPreviousStatus Then
            sPreviousStatus = newStatus

            Dim newImage As Bitmap = GetImage(newStatus, sLightsAreOn)
            mForm.pnlTaskPane.Groups("MediatraqControl").Settings.AppearancesSmall.HeaderAppearance.Image = newImage
        End If

    End Sub

#End Region

#Region "Errors"

    ''' <summary>
    ''' Compares the newest local async error and the newest server error with the last-seen
    ''' timestamps. Either being newer raises the warning flag and redraws. Empty lists give the
    ''' default passed to MaxOrDefault, which never exceeds the initial baseline.
    ''' </summary>
    Private Sub CheckForNewErrors()
        Static sLastEncoderErrorDate As Date = New Date(1, 1, 2)
        ' Initialised on the first call, so server errors stamped before then never raise the
        ' warning.
        Static sLastServerErrorDate As DateTime = Date.Now 'Only view server errors that happen after the user logs in.

        SyncLock mRecentAsyncErrors
            ' Read under the list lock because AddError may append from another thread.
            Dim timestamp As Date = mRecentAsyncErrors.Ne.Select(Function(e) e.Timestamp).MaxOrDefault(New Date(1, 1, 2))

            Dim timestamp2 As Date = Main.App.EncoderRemoteControl.RecentEncoderErrors.Ne.Select(Function(e) e.Timestamp).MaxOrDefault(New Date(1, 1, 2))

            If timestamp > sLastEncoderErrorDate Then
                sLastEncoderErrorDate = timestamp
                mShowErrorWarning = True
            End If
            If timestamp2 > sLastServerErrorDate Then
                sLastServerErrorDate = timestamp2
                mShowErrorWarning = True
            End If

            ' Called inside the lock, so RefreshTabPage sees the flag and shows the error button.
            If mShowErrorWarning Then RefreshDisplay()

        End SyncLock
    End Sub

    ''' <summary>
    ''' Prunes local errors older than five minutes, merges them with the server's recent errors,
    ''' and shows the newest five, each trimmed to 240 characters. OK hides the error button; Cancel
    ''' leaves it visible.
    ''' </summary>
    Public Sub ShowErrorsPopup() Implements IEncoderRemoteControlUI.ShowErrorsPopup

        Dim sb As New Text.StringBuilder

        SyncLock mRecentAsyncErrors

            mRecentAsyncErrors.RemoveAll(Function(e) e.Timestamp < Date.Now.AddMinutes(-5)) 'no matter what, clear out all async errors that old.
            Dim allErrors() As EncoderErrorView = mRecentAsyncErrors.Union(Main.App.EncoderRemoteControl.RecentEncoderErrors).OrderByDescending(Function(e) e.Timestamp).Take(5).ToArray

            ' With no errors left after pruning, a generic message is shown.
            If allErrors.Count = 0 Then
                sb.AppendLine("Errors have been encountered by your Encoder, however your Encoder may continue to function normally.")
                sb.AppendLine()
                sb.AppendLine("If you continue to see this warning, please call support at (555) 010-0199.")
            Else
                sb.AppendLine("The following errors have been encountered by your Encoder, however your Encoder may continue to function normally.")
                sb.AppendLine()
                sb.AppendLine("If you continue to see this warning, please call support at (555) 010-0199.")

                For Each moError As EncoderErrorView In allErrors
                    sb.AppendLine()
                    sb.Append(moError.Timestamp.ToString("h:mm:ss tt"))
                    sb.Append(" ")
                    sb.Append(Util.TrimLongString(moError.Message, 240, "..."))
                Next

            End If

        End SyncLock

        If MsgBox(sb.ToString, MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "Encoder Warnings") = MsgBoxResult.Ok Then mForm.btnShowEncoderErrors.Visible = False
    End Sub

    ''' <summary>
    ''' Logs the exception, then records its message with the current time for the popup and
    ''' CheckForNewErrors.
    ''' </summary>
    Public Sub AddError(ex As Exception) Implements IEncoderRemoteControlUI.AddError
        SyncLock mRecentAsyncErrors
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
            mRecentAsyncErrors.Add(New EncoderErrorView With {.Message = ex.Message, .Timestamp = Date.Now})
        End SyncLock
    End Sub

#End Region

#Region "media viewer"

    ''' <summary>
    ''' Used for enabling the "Next" button on the Encoder tab
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CanOpenMediaViewer As Boolean Implements IEncoderRemoteControlUI.CanOpenMediaViewer
        Get
            ' Returns whatever the helper reports for the current encoder's media.
            Return EncoderRemoteControlHelper.IsMediaViewable(Main.App.EncoderRemoteControl.Media)
        End Get
    End Property

    ''' <summary>
    ''' It is called every 250MS.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowMediaViewerIfNeeded()

        Static sLastRecord As Int64 = 0

        ' Reads this panel's group visibility; a hidden panel never opens the viewer.
        If Not Visible Then Exit Sub
        Dim media As MediaRecordingView = Main.App.EncoderRemoteControl.Media
        ' sLastRecord holds the ID the viewer was last opened for, or -1 when a 24x7 channel was
        ' opened with no media.
        If (media IsNot Nothing AndAlso media.ID = sLastRecord) OrElse (media Is Nothing AndAlso sLastRecord = -1) Then Exit Sub 'state change has not happened, no need for work.

        'from here, the media may have been changed.

        'if a minutes indexer is open, don't mess with it. Valid minutes indexer condition will be
        'decided by the server.
        If Main.App.Minutes IsNot Nothing AndAlso Main.App.Minutes.moRecord IsNot Nothing AndAlso Main.App.Minutes.moRecord.MeetingID <> Main.App.EncoderRemoteControl.CurrentMeetingID Then Exit Sub

        'if we are not live and not 24x7, then rescind.
        If Main.App.EncoderRemoteControl.CurrentEncoderStatus <> MediaEncoderStatus.Active24x7 AndAlso Not Main.App.EncoderRemoteControl.CurrentEncoderStatus.IsActiveStatus Then Exit Sub

        'if the encoder has live strem disabled then do nothing.
        If Not Main.App.EncoderRemoteControl.CurrentEncoder.LiveStreamEnabled Then Exit Sub

        ' Prefers a 24x7 channel. If that and the DVR path both fail, it opens viewable media
        ' directly on the form.
        If OpenMediaViewerForLiveOrDVRMeeting(True) Then
            If media IsNot Nothing Then sLastRecord = media.ID Else sLastRecord = -1
        Else
            If EncoderRemoteControlHelper.IsMediaViewable(media) Then
                sLastRecord = media.ID
                mForm.OpenMediaViewerForLiveOrDVRMeeting(media, 0, MediaViewerMode.SideBar, False)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Opens up the media viewer.. unhides it if needed, and puts the media viewer in auto-live mode.
    ''' </summary>
    ''' <returns>True if it succeeded (media was viewable).. false otherwise</returns>
    ''' <remarks></remarks>
    Public Function OpenMediaViewerForLiveOrDVRMeeting(play24x7StreamIfAvailable As Boolean) As Boolean
        Try

            Dim encoder As EncoderRemoteControlView = Main.App.EncoderRemoteControl.CurrentEncoder
            If encoder Is Nothing Then Return False
            Dim dvrMedia As MediaRecordingView = Main.App.EncoderRemoteControl.Media
            Dim activeMedia As IMediaLite = Nothing
            If Main.App.MediaViewer IsNot Nothing Then activeMedia = Main.App.MediaViewer.CurrentMedia

            ' The channel wins when there is no DVR media, nothing is playing, or something else
            ' is playing.
            If play24x7StreamIfAvailable AndAlso (dvrMedia Is Nothing OrElse activeMedia Is Nothing OrElse activeMedia.ID <> dvrMedia.ID) Then
                Dim channel As Live24x7ChannelSummary = Main.App.EncoderRemoteControl.Active24x7Stream
                If channel IsNot Nothing Then
                    If Main.App.MainForm IsNot Nothing Then Main.App.MainForm.OpenMediaViewer(channel, MediaViewerMode.SideBar)
                    Return True
                End If
            End If

            If dvrMedia Is Nothing OrElse dvrMedia.Meeting Is Nothing OrElse Not EncoderRemoteControlHelper.IsMediaViewable(dvrMedia) Then Return False
            If Not ((encoder.Status = MediaEncoderStatus.ConnectedRecording OrElse encoder.Status = MediaEncoderStatus.AutoPaused) OrElse (dvrMedia IsNot Nothing AndAlso dvrMedia.Status.IsRecordingOrUploadingStatus AndAlso encoder.IsG2Encoder)) Then Return False
            ' Fails only when there is no public IP and also either no network name or a zero
            ' broadcast port. A public IP alone is enough.
            If Util.IsNullOrEmpty(encoder.NetworkInfo.PublicIP) AndAlso (Util.IsNullOrEmpty(encoder.NetworkInfo.NetworkName) Or encoder.NetworkInfo.BroadcastPort = 0) Then Return False
            If Main.App.MainForm IsNot Nothing Then Main.App.MainForm.OpenMediaViewer(dvrMedia, 0, MediaViewerMode.SideBar, False)
            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to open Media Viewer")
            Return False

        End Try
    End Function


    ''' <summary>
    ''' Returns the two line text that will appear in the least recently used list, and in the Media Viewer.
    ''' </summary>
    ''' <param name="media"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetMediaLabelText(media As MeetingRecordingSummary, singleLine As Boolean) As String
        Dim sDate As String = media.Date.ToString(CUserFriendlyDateTimeFormat)

        Return sDate & Util.IifT(singleLine, " - ", vbCrLf) & media.MeetingGroup.Name & " - " & media.Type.Name

    End Function

    ''' <summary>
    ''' Same layout as the meeting overload, but the type name is followed by the event title.
    ''' </summary>
    Public Shared Function GetMediaLabelText(media As MediaEventRecordingSummary, singleLine As Boolean) As String
        Dim sDate As String = media.Date.ToString(CUserFriendlyDateTimeFormat)
        Dim sMeetingType As String = media.Type.Name
        Dim sEventName As String = media.Title
        Return sDate & Util.IifT(singleLine, " - ", vbCrLf) & sMeetingType & " - " & sEventName
    End Function

    ''' <summary>
    ''' Call this once.. it sets up all the 8 online viewer bars.. even when the viewer is not notmally live, you can
    ''' click the button to see files that are processing.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetupViewerBar(viewer As MediaViewer, bar As Control, label As UltraLabel) Implements IEncoderRemoteControlUI.SetupViewerBar
        If viewer Is Nothing OrElse viewer.CurrentMedia Is Nothing OrElse viewer.CurrentMedia.Status = MediaStatus.Recording Then
            bar.Visible = False
            Exit Sub
        End If

        Dim meeting As TypedLookup = viewer.CurrentMedia.MeetingOrEvent
        Dim noText As Boolean = False

        If meeting.TableType = M2Table.Meeting Then
            Dim meetingDetails As MeetingRecordingSummary = Main.App.EncoderRemoteControl.GetMeeting(CommonUtilMod.ToInt(viewer.CurrentMedia.MeetingOrEvent.ID))
            If meetingDetails IsNot Nothing Then
                label.Text = GetMediaLabelText(meetingDetails, False)
            Else
                noText = True
            End If

        ElseIf meeting.TableType = M2Table.MediaEvent Then
            Dim media As MediaEventRecordingSummary = Main.App.EncoderRemoteControl.GetMediaEvent(CommonUtilMod.ToInt(viewer.CurrentMedia.MeetingOrEvent.ID))
            If media IsNot Nothing Then
                label.Text = GetMediaLabelText(media, False)
            Else
                noText = True
            End If

        ElseIf viewer.CurrentMedia.Status = MediaStatus.Live Then
            'note: I'm not sure if this is live viewer anymore or live? Not sure when live viewer was meant to be. 
            'assume that a live stream after uspdate v5 could sometimes have a media viewer for a live event, and sometimes had a live viewer
            label.Text = viewer.CurrentMedia.Description

        Else
            'webinar, instant video, whatever..
            noText = True

        End If

        If noText Then  'if meeting or event is null
            bar.Visible = False
            Exit Sub
        End If

        ' Skips the relayout when the bar is already visible at the right height.
        If bar.Visible AndAlso bar.Height = CInt(InfragisticsUtil.MeasureText(label, "", 0).Height + 12) Then Exit Sub

        bar.Visible = True
        bar.Height = CInt(InfragisticsUtil.MeasureText(label, "", 0).Height + 12)

    End Sub

    ''' <summary>
    ''' Rebuilds the menu on each call: 24x7 channels, then recording, then ready, uploading or
    ''' archiving media, then instant videos. Separators count toward the 12-item budget. Example: 3
    ''' channels, "-" plus 2 recording, "-" plus 4 ready make 11, so one instant video is added
    ''' after its separator.
    ''' </summary>
    Public Sub PopupViewerMediaSelector(btn As Control) Implements IEncoderRemoteControlUI.PopupViewerMediaSelector

        If mViewerContextMenu Is Nothing Then mViewerContextMenu = New ContextMenuStrip
        mViewerContextMenu.Items.Clear()
        mViewerContextMenu.ShowImageMargin = False

        Dim recentMedias As MediaListView() = Main.App.EncoderRemoteControl.GetRecentMedia()
        AddItemsToDropdown(Main.App.EncoderRemoteControl.GetActive24x7Channels())
        AddItemsToDropdown(recentMedias.Where(Function(m) m.Status = MediaStatus.Recording).OrderByDescending(Function(m) m.Date))
        AddItemsToDropdown(recentMedias.Where(Function(m) m.Status = MediaStatus.Ready Or m.Status = MediaStatus.Uploading Or m.Status = MediaStatus.Archiving).OrderByDescending(Function(m) m.Date))
        ' Math.Max keeps Take from getting a negative count once 12 items are already present.
        Dim amountToShow As Integer = Math.Max(0, 12 - mViewerContextMenu.Items.Count)
        AddItemsToDropdown(recentMedias.Where(Function(m) m.Status = MediaStatus.InstantVideo).OrderByDescending(Function(m) m.Date).Take(amountToShow))

        ' Opens at the parent's right edge, at the parent's Top.
        mViewerContextMenu.Show(btn.Parent, New System.Drawing.Point(btn.Parent.Width, btn.Parent.Top))

    End Sub

    ''' <summary>
    ''' Channels are added without a separator because this overload runs first, on an empty menu.
    ''' </summary>
    Private Sub AddItemsToDropdown(items As IEnumerable(Of Live24x7ChannelSummary))
        If items.IsEmpty Then Exit Sub
        For Each channelSummary As Live24x7ChannelSummary In items
            mViewerContextMenu.Items.Add(channelSummary.ChannelName, Nothing, AddressOf OnMediaListItemClicked).Tag = channelSummary
        Next
    End Sub

    ''' <summary>
    ''' An empty group adds nothing. Otherwise a separator comes first when earlier items exist.
    ''' </summary>
    Private Sub AddItemsToDropdown(items As IEnumerable(Of MediaListView))
        If items.IsEmpty Then Exit Sub
        If mViewerContextMenu.Items.Count > 0 Then mViewerContextMenu.Items.Add("-")

        For Each media As MediaListView In items
            mViewerContextMenu.Items.Add(media.Date.ToString(media.DateFormat) & " " & media.Description, Nothing, AddressOf OnMediaListItemClicked).Tag = media
        Next
    End Sub

    ''' <summary>
    ''' The item's Tag type decides which SwitchMediaViewer overload runs.
    ''' </summary>
    Private Sub OnMediaListItemClicked(sender As Object, args As EventArgs)
        If sender Is Nothing Then Exit Sub
        Dim item As ToolStripItem = TryCast(sender, ToolStripItem)
        If item Is Nothing OrElse item.Tag Is Nothing Then Exit Sub

        Dim channel As Live24x7ChannelSummary = TryCast(item.Tag, Live24x7ChannelSummary)
        If channel IsNot Nothing Then SwitchMediaViewer(channel)
        Dim media As MediaListView = TryCast(item.Tag, MediaListView)
        If media IsNot Nothing Then SwitchMediaViewer(media)
    End Sub

    Private Sub SwitchMediaViewer(item As Live24x7ChannelSummary)
        ' Remembers the channel's encoder as the last selected before opening it.
        Main.App.LastSelectedMediaEncoderID = CInt(item.Encoder.ID)
        Main.App.MainForm.OpenMediaViewer(item, MediaViewerMode.SideBar)
    End Sub

    ''' <summary>
    ''' Recording, uploading or live items reopen through OpenMediaViewerForLiveOrDVRMeeting(False),
    ''' which shows the current encoder's DVR media rather than the clicked item itself. Instant
    ''' video and status value 200 open the clicked item directly.
    ''' </summary>
    Private Sub SwitchMediaViewer(item As IMediaWithUrls)
        If item.Encoder IsNot Nothing Then Main.App.LastSelectedMediaEncoderID = CInt(item.Encoder.ID)
        If item.Status.IsRecordingOrUploadingStatus Or item.Status = MediaStatus.Live Then
            OpenMediaViewerForLiveOrDVRMeeting(False)

        ElseIf item.Status = MediaStatus.InstantVideo Or CInt(item.Status) = 200 Then
            Main.App.MainForm.OpenMediaViewer(item, 0, MediaViewerMode.SideBar, False)

        End If

    End Sub

#End Region

End Class

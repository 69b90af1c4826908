' Keeps a client-side view of one remotely controlled media encoder and sends it recording
' commands. StartServices builds the remote service clients and ReloadData starts parallel async
' loads. The callbacks fill cached lists (meetings, media events, encoders, 24x7 channels,
' encoding settings, recent media), each swapped in under its own lock. A self-pausing thread
' timer polls encoder status into OnMediaEncoderStatusReceived. That method reconciles the
' reported status with the status expected from the last sent command, refreshes media, records G3
' start-time data and raises the status events the UI listens to. A second timer measures average
' TCP ping to the server, and that average feeds the start-time delta calculation.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationModels.MediaEventModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.MeetingModels
Imports ElteVia.RemoteClient
Imports M2Table = M2Common.M2Table
Imports MediaStatus = M2Common.MediaStatus
Imports MeetingRangeType = MinuteTraqMisc.Enums.MeetingRangeType

Partial Public Class EncoderRemoteControlHelper
    Implements IEncoderRemoteControl

    ''' <summary>
    ''' Guards mEncoder and mMedia, which are read by the UI and written from async callbacks and
    ''' the timer thread.
    ''' </summary>
    Private mDataLock As New Object
    Private mEncoder As New EncoderRemoteControlView
    ''' <summary>
    ''' The meeting or media event being recorded; its TableType says which one, and it is copied
    ''' into every remote command.
    ''' </summary>
    Private mMeetingOrEvent As New TypedLookup
    ''' <summary>
    ''' Pause graphic sent with each command; ExpectedStatus also reads it to predict Paused rather
    ''' than Recording after a start.
    ''' </summary>
    Private mPauseGraphicID As PauseType
    ''' <summary>
    ''' Preset chosen in StartMediaEncoder and sent with every later command, not only the start.
    ''' </summary>
    Private mStartPreset As MediaEncoderPreset
    Private mMedia As MediaRecordingView
#Region "Error Checking"
    ''' <summary>
    ''' Errors reported by the server for the current encoder over the last five minutes, replaced
    ''' wholesale on each check.
    ''' </summary>
    Private mRecentErrors As New List(Of EncoderErrorView)
#End Region
    ''' <summary>
    ''' Year 1, day 2 serves as a "never" value; the same date also appears as the trim default and
    ''' as the update threshold in RefreshMediaAndTranscriptIfNeeded.
    ''' </summary>
    Private mEncoderChangedTime As New Date(1, 1, 2)
    Private mMeetings As New List(Of MeetingRecordingSummary)
    Private mMediaEvents As New List(Of MediaEventRecordingSummary)
    Private mEncoders As New List(Of EncoderSummaryView)
    ''' <summary>
    ''' One settings array per preset, filled by one request per preset in ReloadData and read by
    ''' GetAspectRatio.
    ''' </summary>
    Private mEncodingSettings As New Dictionary(Of MediaEncoderPreset, EncodingSettingsView())
    ''' <summary>
    ''' Per-encoder start timing history, keyed by encoder ID and kept only for G3 encoders.
    ''' </summary>
    Private mEncoderCommandStatusHistory As New Dictionary(Of Integer, EncoderCommandStatusHistory)
    Private mRecentMedia As New List(Of MediaListView)

    Private mChannels As New List(Of Live24x7ChannelSummary)
    ''' <summary>
    ''' Together with mLastSentCommand this drives ExpectedStatus: for 30 seconds after a command,
    ''' polled statuses are judged against the status that command should produce.
    ''' </summary>
    Private mLastCommandSentTime As Date
    Private mLastSentCommand As MediaEncoderRemoteCommand

    ''' <summary>
    ''' True only when the persisted local start info marks a local start for the encoder currently
    ''' loaded, so a start made here for another encoder does not count.
    ''' </summary>
    Private Property StartedLocally() As Boolean
        Get
            Return (LocalStartInfo IsNot Nothing AndAlso CurrentEncoder IsNot Nothing AndAlso
                    LocalStartInfo.StartedLocally AndAlso LocalStartInfo.EncoderID = CurrentEncoder.ID)
        End Get
        Set(ByVal value As Boolean)
            If (value) Then
                ' Setting True builds a record from the current target and encoder and stamps the
                ' current time; assigning LocalStartInfo persists it to user options at once.
                LocalStartInfo = New LocalEncoderStartInfo With _
                {
                    .MeetingID = CInt(mMeetingOrEvent.ID),
                    .EncoderID = CurrentEncoder.ID,
                    .StartTime = Date.Now,
                    .StartedLocally = True
                }
            Else
                ' Clearing keeps only the flag, so ToString yields an empty string and the saved
                ' option is blanked.
                LocalStartInfo = New LocalEncoderStartInfo With {.StartedLocally = False}
            End If
        End Set
    End Property
    ''' <summary>
    ''' Used to assert which thread a method runs on: the UI thread for the Minutes Maker close
    ''' hook, a worker thread for the synchronous media refresh.
    ''' </summary>
    Private mThreadChecker As New M2Common.ThreadChecker("Remote Control")
#Region "ReloadMediaAndTranscriptIfNeeded"
    Private mRefreshMediaAndTranscriptIfNeededLock As New Object
#End Region

#Region "Local Start Info"
    ''' <summary>
    ''' Records which meeting and encoder this client started recording and when, in a
    ''' comma-separated form that survives restarts through the user options.
    ''' </summary>
    Private Class LocalEncoderStartInfo
        Public Property MeetingID As Integer
        Public Property EncoderID As Integer
        Public Property StartTime As Date
        Public Property StartedLocally As Boolean

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Parses "MeetingID,EncoderID,timestamp", the form ToString writes; an empty or null
        ''' string means nothing was started locally. Unparsable IDs become 0, but a string with
        ''' fewer than three parts fails on the array index.
        ''' </summary>
        Public Sub New(ByVal text As String)
            If (Util.IsNullOrEmpty(text)) Then
                StartedLocally = False
            Else
                Dim parts As String() = text.Split(","c)
                MeetingID = Util.TryParseInteger(parts(0), 0)
                EncoderID = Util.TryParseInteger(parts(1), 0)
                ' No format provider is passed, so the current culture supplies the AM/PM
                ' designators, matching ToString, which formats with the same culture.
                StartTime = Date.ParseExact(parts(2), "yyyy-MM-dd hh:mm:ss tt", Nothing)
                StartedLocally = True
            End If
        End Sub

        ''' <summary>
        ''' Writes an empty string when not started locally, which the parsing constructor reads
        ''' back as StartedLocally = False.
        ''' </summary>
        Public Overrides Function ToString() As String
            If (Not StartedLocally) Then
                Return ""
            Else
                Return MeetingID & "," & EncoderID & "," & StartTime.ToString("yyyy-MM-dd hh:mm:ss tt")
            End If
        End Function
    End Class
#End Region
    ''' <summary>
    ''' Construction builds the service clients and immediately fires the first batch of async
    ''' loads.
    ''' </summary>
    Public Sub New()
        StartServices()
    End Sub

    ' Remote Control Data Properties
#Region "Remote Control Data Properties"
    ''' <summary>
    ''' Returns the reference under the lock; callers then change its fields, such as Status,
    ''' without holding the lock.
    ''' </summary>
    Public ReadOnly Property CurrentEncoder() As EncoderRemoteControlView Implements IEncoderRemoteControl.CurrentEncoder
        Get
            SyncLock mDataLock
                Return mEncoder
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Looks up the summary for the loaded encoder in the cached encoder list; it is Nothing until
    ''' that list has loaded.
    ''' </summary>
    Public ReadOnly Property CurrentEncoderSummary() As EncoderSummaryView Implements IEncoderRemoteControl.CurrentEncoderSummary
        Get
            If (mEncoder Is Nothing) Then Return Nothing
            Return GetEncoder(mEncoder.ID)
        End Get
    End Property

    ''' <summary>
    ''' Reports Offline when no encoder is loaded, for example after DisableTimer cleared the data.
    ''' </summary>
    Public ReadOnly Property CurrentEncoderStatus() As MediaEncoderStatus Implements IEncoderRemoteControl.CurrentEncoderStatus
        Get
            If (mEncoder Is Nothing) Then
                Return MediaEncoderStatus.Offline
            End If
            Return CurrentEncoder.Status
        End Get
    End Property

    ''' <summary>
    ''' Yields 0 when the target is a media event rather than a meeting; setting it switches the
    ''' target type to Meeting.
    ''' </summary>
    Public Property CurrentMeetingID() As Integer Implements IEncoderRemoteControl.CurrentMeetingID
        Get
            Return CInt(mMeetingOrEvent.IDIfType(M2Table.Meeting))
        End Get
        Set(ByVal value As Integer)
            mMeetingOrEvent.TableType = M2Table.Meeting
            mMeetingOrEvent.ID = value
        End Set
    End Property

    ''' <summary>
    ''' Mirrors CurrentMeetingID for media events; setting either one replaces the other, because
    ''' both share mMeetingOrEvent.
    ''' </summary>
    Public Property CurrentMediaEventID() As Integer
        Get
            Return CInt(mMeetingOrEvent.IDIfType(M2Table.MediaEvent))
        End Get
        Set(ByVal value As Integer)
            mMeetingOrEvent.TableType = M2Table.MediaEvent
            mMeetingOrEvent.ID = value
        End Set
    End Property

    Public ReadOnly Property Media() As MediaRecordingView Implements IEncoderRemoteControl.Media
        Get
            SyncLock mDataLock
                Return mMedia
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' The cached 24x7 channel whose encoder is the current one, or Nothing; while the encoder is
    ''' actively recording the channel list reads as empty, so this is Nothing then too.
    ''' </summary>
    Public ReadOnly Property Active24x7Stream() As Live24x7ChannelSummary Implements IEncoderRemoteControl.Active24x7Stream
        Get
            Return (From c In GetActive24x7Channels() Where c.Encoder.ID = CurrentEncoder.ID).FirstOrDefault()
        End Get
    End Property

    Public ReadOnly Property EncoderChangedTime() As Date Implements IEncoderRemoteControl.EncoderChangedTime
        Get
            Return mEncoderChangedTime
        End Get
    End Property

    ''' <summary>
    ''' Refreshes every cache. All requests are async and their callbacks run independently, so the
    ''' caches can briefly disagree with one another.
    ''' </summary>
    Public Sub ReloadData() Implements IEncoderRemoteControl.ReloadData
        ' Stamps the change time when the selection no longer matches the loaded encoder. The
        ' stamp is taken as the request goes out, before the new encoder arrives.
        If Not CurrentEncoder Is Nothing AndAlso CurrentEncoder.ID <> Main.App.LastSelectedMediaEncoderID Then
            mEncoderChangedTime = Date.Now
        End If
        ' An ID of 0 or less means nothing is selected, so no encoder view is requested and
        ' mEncoder keeps its previous value.
        If Main.App.LastSelectedMediaEncoderID > 0 Then
            mEncoderService.GetRemoteControlViewAsync(
                CShort(Main.App.LastSelectedMediaEncoderID),
                CurrentMeetingID,
                AddressOf OnEncoderLoaded,
                AddressOf OnAsyncError
            )
        End If
        ReloadMedia()

        ' Requests up to 500 meeting summaries with no date range; OnMeetingsLoaded then filters
        ' them by permission.
        mMeetingService.GetRecordingSummaryListAsync(New MeetingListFilter(MeetingRangeType.None, 0, 500),
                                                     AddressOf OnMeetingsLoaded,
                                                     AddressOf OnAsyncError)
        mMediaEventService.GetRecordingSummaryListAsync(Nothing, AddressOf OnMediaEventsLoaded, AddressOf OnAsyncError)
        mEncoderService.GetListAsync(AddressOf OnEncoderListLoaded, AddressOf OnAsyncError)
        mEncoderService.GetActive24x7ChannelsAsync(False, AddressOf On24x7ChannelsLoaded, AddressOf OnAsyncError)
        ' Each preset gets its own request; the lambda captures that iteration's preset, so every
        ' response is stored under the preset it was asked for.
        For Each Preset As MediaEncoderPreset In GetAvailableProfiles(False)
            mEncoderService.GetEncodingSettingsAsync(Preset,
                                                     Sub(e) OnEncodingSettingsLoaded(Preset, e),
                                                     AddressOf OnAsyncError)
        Next
    End Sub


#Region "Reload Meeting and Media Data"
    ''' <summary>
    ''' The single-meeting media view is fetched only when a meeting is targeted; the recent media
    ''' list is always refreshed.
    ''' </summary>
    Private Sub ReloadMedia()
        If CurrentMeetingID > 0 Then
            mMediaService.GetRecordingViewAsync(CurrentMeetingID,
                                                AddressOf OnMediaLoaded,
                                                AddressOf OnAsyncError)
        End If
        ' The window runs from three months back to five days ahead, so meetings scheduled in the
        ' coming days are included.
        Dim Filter As New MediaListFilter With
            {
                .DateRange = New DateRange With
                {
                    .StartDate = Date.Now.AddMonths(-3),
                    .EndDate = Date.Now.AddDays(5)
                }
            }

        mMediaService.GetListAsync(Filter, AddressOf OnRecentMediaLoaded, AddressOf OnAsyncError)
    End Sub

    ''' <summary>
    ''' Shared error sink for async calls; errors are dropped when no main form exists, for example
    ''' during startup or shutdown.
    ''' </summary>
    Private Sub OnAsyncError(ByVal ex As Exception)
        If Main.App.MainForm IsNot Nothing Then
            Main.App.MainForm.AddErrorToMediaControlPanel(ex)
        End If
    End Sub

    ''' <summary>
    ''' The whole list is replaced under its lock so readers copying it with ToArray never see a
    ''' partial load.
    ''' </summary>
    Private Sub OnRecentMediaLoaded(ByVal media As List(Of MediaListView))
        SyncLock mRecentMedia
            mRecentMedia.Clear()
            mRecentMedia.AddRange(media)
        End SyncLock
    End Sub

    Private Sub On24x7ChannelsLoaded(ByVal Channels As Live24x7ChannelSummary())
        SyncLock mChannels
            mChannels.Clear()
            mChannels.AddRange(Channels)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Adds or overwrites the entry for this preset, so a later reload replaces stale settings.
    ''' </summary>
    Private Sub OnEncodingSettingsLoaded(ByVal Preset As MediaEncoderPreset, ByVal Settings As EncodingSettingsView())
        SyncLock mEncodingSettings
            Util.AddOrSet(mEncodingSettings, Preset, Settings)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Accepts a loaded encoder only if it is still the selected one. If the user picked another
    ''' encoder while this request was in flight, the stale reply is dropped.
    ''' </summary>
    Private Sub OnEncoderLoaded(ByVal Encoder As EncoderRemoteControlView)
        SyncLock mDataLock
            ' A mismatch while a selection exists is logged; with no selection (ID 0 or less) the
            ' reply is dropped silently.
            If Encoder.ID <> Main.App.LastSelectedMediaEncoderID Then
                If (Main.App.LastSelectedMediaEncoderID > 0) Then
                    ExUtil.ExLog("Encoder " & Encoder.ID & " was loaded, but " & Main.App.LastSelectedMediaEncoderID & " was expected")
                End If
                Return
            Else
                Dim status As MediaEncoderStatus
                ' When the same encoder is reloaded, the status already held is kept, because the
                ' 1-second poll and optimistic command updates are newer than this fuller but
                ' slower view.
                If mEncoder IsNot Nothing AndAlso mEncoder.ID = Encoder.ID Then
                    ' Don't overwrite updated status with a (possibly) outdated one
                    status = mEncoder.Status
                    mEncoder = Encoder
                    mEncoder.Status = status
                Else
                    mEncoder = Encoder
                End If
                ' An encoder already recording or paused makes its most recent recorded meeting
                ' the target and loads that meeting's media. An ID of 0 leaves ReloadMedia
                ' skipping the single-meeting fetch.
                If (Encoder.Status.IsActiveStatus) Then
                    CurrentMeetingID = CInt(mEncoder.MostRecentRecordedMeeting.IDOrDefault(0))
                    ReloadMedia()
                End If
            End If
        End SyncLock
        ' Raised outside the lock, and even when the status was kept from the old view, so the UI
        ' refreshes with the new encoder details.
        RaiseEvent EncoderStatusChanged(Encoder.Status)
    End Sub

    Private Sub OnMediaLoaded(ByVal Media As MediaRecordingView)
        SyncLock mDataLock
            mMedia = Media
        End SyncLock
    End Sub

    ''' <summary>
    ''' Media managers see every meeting. Other users see only meetings whose group grants them the
    ''' Media_CreateViewer clerk permission.
    ''' </summary>
    Private Sub OnMeetingsLoaded(ByVal Meetings As List(Of MeetingRecordingSummary))
        SyncLock mMeetings
            mMeetings.Clear()
            If M2Common.Main.Master.CurrentUser.MediaManager Then
                mMeetings.AddRange(Meetings)
            Else
                mMeetings.AddRange(Meetings.Where(Function(m) M2Common.Main.Master.CurrentUserHasClerkPermissions(ClerkPermissions.Media_CreateViewer, m.MeetingGroup.IDInt)))
            End If
        End SyncLock
    End Sub

    Private Sub OnMediaEventsLoaded(ByVal MediaEvents As List(Of MediaEventRecordingSummary))
        SyncLock mMediaEvents
            mMediaEvents.Clear()
            mMediaEvents.AddRange(MediaEvents)
        End SyncLock
    End Sub

    Private Sub OnEncoderListLoaded(ByVal Encoders As EncoderSummaryView())
        SyncLock mEncoders
            mEncoders.Clear()
            mEncoders.AddRange(Encoders)
        End SyncLock
    End Sub
#End Region

#Region "Error Checking"
    ''' <summary>
    ''' Asks for errors from the last five minutes of the current encoder; the result replaces
    ''' mRecentErrors. It reads CurrentEncoder.ID, so an encoder must be loaded.
    ''' </summary>
    Public Sub CheckServerForErrors()
        mEncoderService.GetLatestErrorsAsync(CurrentEncoder.ID, Date.Now.AddMinutes(-5), Date.Now, AddressOf OnEncoderErrorsReceived, AddressOf OnAsyncError)
    End Sub

    Private Sub OnEncoderErrorsReceived(ByVal Errors As EncoderErrorView())
        SyncLock mRecentErrors
            mRecentErrors.Clear()
            mRecentErrors.AddRange(Errors)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns a copy so callers can enumerate while the error callback replaces the list.
    ''' </summary>
    Public ReadOnly Property RecentEncoderErrors() As IEnumerable(Of EncoderErrorView) Implements IEncoderRemoteControl.RecentEncoderErrors
        Get
            SyncLock mRecentErrors
                Return mRecentErrors.ToArray()
            End SyncLock
        End Get
    End Property
#End Region

    ''' <summary>
    ''' False when no media is loaded or the transcript has no lines.
    ''' </summary>
    Public Function CheckIfTranscriptExists() As Boolean Implements IEncoderRemoteControl.CheckIfTranscriptExists
        If (Media Is Nothing) Then Return False
        If (Media.Transcript Is Nothing OrElse Media.Transcript.Lines.Length = 0) Then
            Return False
        End If
        Return (Media.Transcript IsNot Nothing AndAlso Media.Transcript.Lines.Length > 0)
    End Function

    ''' <summary>
    ''' Nothing for the encoder counts as locked, and non-G2 encoders never lock. A G2 encoder locks
    ''' only for "ismv" or "mpeg4" media that has a transcript or is still recording. Example: G2,
    ''' FileFormat "MPEG4", Status Recording gives True; the same with Status Stopped and no
    ''' transcript gives False.
    ''' </summary>
    Public Function AreMediaPointsLocked(ByVal encoder As EncoderRemoteControlView, ByVal media As MediaRecordingView) As Boolean Implements IEncoderRemoteControl.AreMediaPointsLocked
        If encoder Is Nothing Then Return True

        If Not encoder.IsG2Encoder Then
            ' Not G2 encoder
            Return False
        End If
        Dim HasTranscript As Boolean = media IsNot Nothing AndAlso media.HasTranscript
        ' Format names are compared case-insensitively; null media makes all three flags False.
        Dim IsSilverLight As Boolean = media IsNot Nothing AndAlso (
            Util.EqualsIgnoreCase(media.FileFormat, "ismv") OrElse
            Util.EqualsIgnoreCase(media.FileFormat, "mpeg4"))
        Dim MediaRecording As Boolean = media IsNot Nothing AndAlso media.Status = MediaStatus.Recording
        Return IsSilverLight AndAlso ((HasTranscript OrElse MediaRecording))
    End Function

    ''' <summary>
    ''' Asks the server which encoder suits the current meeting; the choice is applied in
    ''' OnBestEncoderSelected.
    ''' </summary>
    Public Sub SelectBestEncoderForMeeting()
        mEncoderService.GetBestEncoderForMeetingAsync(CurrentMeetingID, AddressOf OnBestEncoderSelected, AddressOf OnAsyncError)
    End Sub

    ''' <summary>
    ''' A Nothing reply leaves the selection unchanged; otherwise the selection is stored and the
    ''' media control panel is shown.
    ''' </summary>
    Private Sub OnBestEncoderSelected(ByVal Encoder As EncoderSummaryView)
        If (Encoder IsNot Nothing) Then
            Main.App.LastSelectedMediaEncoderID = Encoder.ID
            If Main.App.MainForm IsNot Nothing Then
                Main.App.MainForm.ShowMediaControlPanel()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Must run on the UI thread because it may open the stop prompt. The prompt appears only if
    ''' this client started the recording and the target is that same meeting.
    ''' </summary>
    Public Sub OnMinutesMakerClosed(ByVal MeetingID As Integer) Implements IEncoderRemoteControl.OnMinutesMakerClosed
        mThreadChecker.VerifyUIThread("OnMinutesMakerClosed")
        If StartedLocally AndAlso mMeetingOrEvent.IDIfType(M2Table.Meeting) = MeetingID Then
            frmMediaEncoderPopup.ShowStopPrompt()
        End If
    End Sub

    ''' <summary>
    ''' Only meetings already in the cached list are considered. A meeting qualifies if it should be
    ''' recorded and falls today, or if its media is already recording; then it becomes the target
    ''' and the best encoder is requested.
    ''' </summary>
    Public Sub CheckAutoShow(ByVal MeetingID As Integer) Implements IEncoderRemoteControl.CheckAutoShow
        Dim MeetingSummary As MeetingRecordingSummary = mMeetings.FirstOrDefault(Function(m) m.ID = MeetingID)
        If (MeetingSummary IsNot Nothing) Then
            If (MeetingSummary.ShouldBeRecorded AndAlso Util.IsToday(MeetingSummary.Date)) OrElse MeetingSummary.Media.Status = MediaStatus.Recording Then
                CurrentMeetingID = MeetingSummary.ID
                SelectBestEncoderForMeeting()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blocking call. When no dashboard data comes back it returns a default System.Version, i.e.
    ''' 0.0.
    ''' </summary>
    Public Function GetEncoderVersion(ByVal encoderId As Integer) As System.Version
        Dim Version As New System.Version
        Dim Result As ElteVia.MediaTraqModels.EncoderDashboardData = mEncoderService.DashboardData(encoderId, False)
        If (Result IsNot Nothing) Then
            Version = Result.Encoder.Version.ToSystemVersion
        End If
        Return Version
    End Function
#End Region

    ''' <summary>
    ''' Two blocking calls: pick the best encoder, then load its view for the meeting. An ID of 0 or
    ''' less yields Nothing.
    ''' </summary>
    Public Function GetMeetingEncoder(ByVal MeetingID As Integer) As EncoderRemoteControlView Implements IEncoderRemoteControl.GetMeetingEncoder
        Dim BestEncoderID As Integer = mEncoderService.GetBestEncoderForMeeting(MeetingID).ID
        If (BestEncoderID <= 0) Then Return Nothing
        Return mEncoderService.GetRemoteControlView(BestEncoderID, MeetingID)
    End Function

    Public Function UpdateRecordingTimestampStart(ByVal mediaId As Integer, ByVal startTime As Date, ByVal startTimeDelta As System.UInt32) As Boolean Implements IEncoderRemoteControl.UpdateRecordingTimestampStart
        Return mMeetingService.UpdateRecordingTimestampStart(mediaId, startTime, startTimeDelta)
    End Function

    ''' <summary>
    ''' Searches the cached list, so it returns Nothing before OnEncoderListLoaded has run or for an
    ''' unknown ID.
    ''' </summary>
    Public Function GetEncoder(ByVal ID As Integer) As EncoderSummaryView Implements IEncoderRemoteControl.GetEncoder
        SyncLock mEncoders
            Return mEncoders.FirstOrDefault(Function(m) m.ID = ID)
        End SyncLock
    End Function

    Public Function GetMeetingMedia(ByVal MeetingID As Integer) As MediaRecordingView Implements IEncoderRemoteControl.GetMeetingMedia
        Return mMediaService.GetRecordingView(MeetingID)
    End Function

    ''' <summary>
    ''' Returns a meeting ID, or 0 when none fits. A meeting open in the Minutes Maker wins
    ''' outright.
    ''' </summary>
    Public Function PickBestMeetingForEncoder() As Integer Implements IEncoderRemoteControl.PickBestMeetingForEncoder
        ' The open meeting's model can be fresher than the cached summaries, so it is preferred
        ' over any summary.
        If (Main.App.Minutes IsNot Nothing AndAlso Main.App.Minutes.moRecord IsNot Nothing) Then
            Return Main.App.Minutes.moRecord.MeetingID
        End If
        SyncLock mMeetings
            ' The meeting summaries are client-only and are retrieved via a quicker query than standard fetching
            ' Thus there is a case where a meeting model loaded in the Minutes Maker will have more recent media and
            ' state than the summaries kept in this list. This continues to exist as a separate data structure
            ' for performance reasons.
            Dim ordered As MeetingRecordingSummary() = mMeetings.Where(Function(m) m.ShouldBeRecorded AndAlso Util.IsToday(m.Date)).OrderBy(Function(m) m.Date).ToArray
            ' If no recordable meeting falls today, all recordable meetings are considered,
            ' whatever their date.
            If (Util.IsEmpty(ordered)) Then
                ordered = mMeetings.Where(Function(m) m.ShouldBeRecorded).OrderBy(Function(m) m.Date).ToArray
            End If
            If (Util.IsEmpty(ordered)) Then Return 0
            ' Picks the meeting closest in time to now, in either direction. Example: meetings
            ' today at 09:00 and 14:00 with now at 12:00 are 3 and 2 hours away, so the 14:00
            ' meeting is chosen.
            Return ordered.MinElement(Function(m) Math.Abs((m.Date - Date.Now).TotalSeconds)).ID
        End SyncLock
    End Function

    ''' <summary>
    ''' Same nearest-in-time rule as meetings, over every cached media event with no date or
    ''' recording filter; an empty list gives 0.
    ''' </summary>
    Public Function PickBestEventForEncoder() As Integer Implements IEncoderRemoteControl.PickBestEventForEncoder
        SyncLock mMediaEvents
            If (Util.IsEmpty(mMediaEvents)) Then Return 0
            Return mMediaEvents.MinElement(Function(e) Math.Abs((e.Date - Date.Now).TotalSeconds)).ID
        End SyncLock
    End Function

    ''' <summary>
    ''' While the current encoder is actively recording, an empty array is returned, so no 24x7
    ''' channel is offered or matched then.
    ''' </summary>
    Public Function GetActive24x7Channels() As Live24x7ChannelSummary() Implements IEncoderRemoteControl.GetActive24x7Channels
        If (CurrentEncoderStatus.IsActiveStatus()) Then Return New Live24x7ChannelSummary() {}

        SyncLock mChannels
            Return mChannels.ToArray()
        End SyncLock
    End Function

    Public Function GetRecentMedia() As MediaListView() Implements IEncoderRemoteControl.GetRecentMedia
        SyncLock mRecentMedia
            Return mRecentMedia.ToArray()
        End SyncLock
    End Function

    ''' <summary>
    ''' Shared helper that reads the application-wide remote control instance rather than any
    ''' particular one. Null media or no loaded encoder means not viewable.
    ''' </summary>
    Public Shared Function IsMediaViewable(ByVal media As MediaRecordingView) As Boolean
        If media Is Nothing OrElse Main.App.EncoderRemoteControl.CurrentEncoder Is Nothing Then Return False

        Dim encoder As EncoderRemoteControlView = Main.App.EncoderRemoteControl.CurrentEncoder
        Dim isViewable As Boolean = media.IsViewable
        ' For G2 encoders that are not also G3, media the server marks unviewable still counts as
        ' viewable if it has any stream URL.
        If Not isViewable AndAlso encoder.IsG2Encoder AndAlso Not encoder.IsG3Encoder Then
            isViewable = media.URLInfo.StreamURLs.Any()
        End If
        Return isViewable
    End Function

#Region "Remote Control Commands"
    ''' <summary>
    ''' Predicts the status the encoder should reach after the last command. Unknown means no
    ''' prediction, either because the command is over 30 seconds old or because it does not map to
    ''' a status.
    ''' </summary>
    Public ReadOnly Property ExpectedStatus() As MediaEncoderStatus
        Get
            ' Example: StopRecording sent 12 seconds ago gives Stopped; 31 seconds after sending,
            ' the result is Unknown whatever the command was.
            If (Util.SecondsAgo(mLastCommandSentTime) > 30) Then Return MediaEncoderStatus.Unknown
            Select Case mLastSentCommand
                Case MediaEncoderRemoteCommand.StartRecording
                    ' A start sent with the Paused graphic is expected to land in Paused, not
                    ' Recording.
                    If (mPauseGraphicID = PauseType.Paused) Then Return MediaEncoderStatus.Paused
                    Return MediaEncoderStatus.Recording
                Case MediaEncoderRemoteCommand.StopRecording
                    Return MediaEncoderStatus.Stopped
                Case MediaEncoderRemoteCommand.PauseRecording
                    Return MediaEncoderStatus.Paused
                Case Else
                    Return MediaEncoderStatus.Unknown
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Fire-and-forget: nothing changes locally, and failures are only logged as warnings. The 24x7
    ''' cache updates on the next ReloadData.
    ''' </summary>
    Public Sub Start24x7Stream(ByVal EncoderID As Integer) Implements IEncoderRemoteControl.Start24x7Stream
        Dim cmd As New EncoderRemoteCommandModel With
            {
                .CommandType = RemoteCommandType.Start24X7
            }
        mEncoderService.SendRemoteCommandAsync(EncoderID, cmd, Sub(ex) ExUtil.ExLog(ex, MTErrorLevel.Warning, True))
    End Sub

    Public Sub Stop24x7Stream(ByVal EncoderID As Integer) Implements IEncoderRemoteControl.Stop24x7Stream
        Dim cmd As New EncoderRemoteCommandModel With
            {
                .CommandType = RemoteCommandType.Stop24X7
            }
        mEncoderService.SendRemoteCommandAsync(EncoderID, cmd, Sub(ex) ExUtil.ExLog(ex, MTErrorLevel.Warning, True))
    End Sub

    ''' <summary>
    ''' Target, pause graphic and preset must be set before sending, because SendRemoteCommand
    ''' copies these fields into the command model.
    ''' </summary>
    Public Sub StartMediaEncoder(ByVal MeetingOrEvent As TypedLookup, ByVal StartPaused As Boolean, ByVal Profile As MediaEncoderPreset) Implements IEncoderRemoteControl.StartMediaEncoder
        mMeetingOrEvent = MeetingOrEvent
        If (StartPaused) Then
            mPauseGraphicID = PauseType.Paused
        Else
            mPauseGraphicID = PauseType.None
        End If
        mStartPreset = Profile

        ' For G3 encoders this resets the start timing history before the command goes out, so
        ' later status reports are timed from this start.
        ReportStartCommand()
        SendRemoteCommand(MediaEncoderRemoteCommand.StartRecording)
    End Sub

    ''' <summary>
    ''' Sends through the shared path, which addresses the current encoder; failures raised while
    ''' building or sending appear in a message box.
    ''' </summary>
    Public Sub RefreshEncoderDevices(ByVal EncoderID As Integer) Implements IEncoderRemoteControl.RefreshEncoderDevices
        Try
            SendRemoteCommand(MediaEncoderRemoteCommand.RefreshDevices)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Performing the Command")
        End Try
    End Sub

    ''' <summary>
    ''' Trim bounds travel only with the stop command; leaving them out sends the same year 1, day 2
    ''' dates that SendRemoteCommand uses as defaults.
    ''' </summary>
    Public Sub StopMediaEncoder(ByVal trimStart As Date, ByVal trimEnd As Date, Optional ByVal trimStartPosMs As Long? = Nothing, Optional ByVal trimEndPosMs As Long? = Nothing) Implements IEncoderRemoteControl.StopMediaEncoder
        Try
            SendRemoteCommand(MediaEncoderRemoteCommand.StopRecording, trimStart, trimEnd, trimStartPosMs, trimEndPosMs)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Performing the Command")
        End Try
    End Sub

    Public Sub PauseMediaEncoder()
        Try
            SendRemoteCommand(MediaEncoderRemoteCommand.PauseRecording)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Performing the Command")
        End Try
    End Sub

    ''' <summary>
    ''' A toggle from no graphic or the Paused graphic switches to the Standard graphic first, so
    ''' the resulting pause or resume carries Standard.
    ''' </summary>
    Public Sub ChangeEncoderState() Implements IEncoderRemoteControl.ChangeEncoderState
        If (mPauseGraphicID = PauseType.Paused Or mPauseGraphicID = PauseType.None) Then
            mPauseGraphicID = PauseType.Standard
        End If
        SendRemoteCommand(MediaEncoderRemoteCommand.PauseStartToggle)
    End Sub

    ''' <summary>
    ''' None is ignored, so this method can change the pause graphic but never clear it.
    ''' </summary>
    Public Sub SetPauseType(ByVal PauseType As PauseType) Implements IEncoderRemoteControl.SetPauseType
        If PauseType <> PauseType.None Then
            mPauseGraphicID = PauseType
        End If
    End Sub

#Region "SendRemoteCommand"
    ''' <summary>
    ''' Single path for recording commands: resolve a toggle, remember the command for
    ''' ExpectedStatus, update the local status optimistically, notify the UI, then send
    ''' asynchronously to the current encoder.
    ''' </summary>
    Private Sub SendRemoteCommand(ByVal Cmd As MediaEncoderRemoteCommand,
                                  Optional ByVal trimStart As Date = #1/2/0001#,
                                  Optional ByVal trimEnd As Date = #1/2/0001#,
                                  Optional ByVal trimStartPosMs As Long? = Nothing,
                                  Optional ByVal trimEndPosMs As Long? = Nothing)
        ' The toggle resolves against the last known status: Recording becomes a pause; every
        ' other status, including Paused and Unknown, becomes a start.
        If Cmd = MediaEncoderRemoteCommand.PauseStartToggle Then
            If mEncoder.Status = MediaEncoderStatus.Recording Then
                Cmd = MediaEncoderRemoteCommand.PauseRecording
            Else
                Cmd = MediaEncoderRemoteCommand.StartRecording
            End If
        End If
        ' Stored after the toggle is resolved, so ExpectedStatus and IsStatusExpected reason about
        ' the real command, never about the toggle.
        mLastCommandSentTime = Date.Now
        mLastSentCommand = Cmd
        ' Any start, including one resolved from a toggle, marks and persists a local start for
        ' the current target and encoder.
        If Cmd = MediaEncoderRemoteCommand.StartRecording Then
            StartedLocally = True
        End If

        Dim Command As New EncoderRemoteCommandModel With
        {
            .CommandType = Cmd,
            .MeetingOrEvent = mMeetingOrEvent,
            .PauseGraphic = New Lookup With
                {
                    .ID = mPauseGraphicID,
                    .Name = mPauseGraphicID.ToString
                },
            .Preset = mStartPreset
        }

        ' The transitional status is set before the server answers so buttons react at once. The
        ' status poll later replaces it, filtered through ExpectedStatus.
        Select Case Cmd
            Case MediaEncoderRemoteCommand.StartRecording
                CurrentEncoder.Status = MediaEncoderStatus.Starting
            Case MediaEncoderRemoteCommand.StopRecording
                CurrentEncoder.Status = MediaEncoderStatus.Stopping
                Command.TrimStart = trimStart
                Command.TrimEnd = trimEnd
                Command.TrimStartPosMs = trimStartPosMs
                Command.TrimEndPosMs = trimEndPosMs
            Case MediaEncoderRemoteCommand.PauseRecording
                CurrentEncoder.Status = MediaEncoderStatus.PauseIntent
        End Select

        ' Raised before the async send, so listeners see the intended status even if the send
        ' later fails; a failure is only logged.
        RaiseEvent EncoderStatusChanged(CurrentEncoder.Status)
        mEncoderService.SendRemoteCommandAsync(CurrentEncoder.ID, Command, Sub(ex) ExUtil.ExLog(ex, MTErrorLevel.Warning, True))
    End Sub
#End Region

    ''' <summary>
    ''' Judges whether a polled status fits the last command. Offline and ClientDisconnected are
    ''' acceptable only when no command is pending.
    ''' </summary>
    Public Function IsStatusExpected(ByVal iStatus As MediaEncoderStatus) As Boolean
        ' Example: after a start 10 seconds ago, Offline is unexpected; after 40 seconds the
        ' expectation has lapsed and Offline is accepted.
        If (iStatus = MediaEncoderStatus.Offline Or iStatus = MediaEncoderStatus.ClientDisconnected) Then
            Return ExpectedStatus = MediaEncoderStatus.Unknown
        End If
        ' While any prediction is pending, every other status is accepted; the suppression of
        ' contradicting steady statuses happens in OnMediaEncoderStatusReceived.
        If (ExpectedStatus <> MediaEncoderStatus.Unknown) Then
            Return True
        End If

        ' Transitional statuses are always accepted.
        If (iStatus = MediaEncoderStatus.Starting Or iStatus = MediaEncoderStatus.Stopping Or iStatus = MediaEncoderStatus.PauseIntent) Then
            Return True
        End If

        If (Util.SecondsAgo(mLastCommandSentTime) < 30) Then
            Select Case mLastSentCommand
                Case MediaEncoderRemoteCommand.StartRecording
                    Return (iStatus = MediaEncoderStatus.Recording)
                Case MediaEncoderRemoteCommand.PauseRecording
                    Return (iStatus = MediaEncoderStatus.Paused)
                Case MediaEncoderRemoteCommand.StopRecording
                    Return (iStatus = MediaEncoderStatus.Stopped)
            End Select
        End If

        Return True
    End Function

    ''' <summary>
    ''' Falls back to 4:3 (about 1.333) when no setting for the preset is available, for example
    ''' before OnEncodingSettingsLoaded has run.
    ''' </summary>
    Public Function GetAspectRatio(ByVal preset As MediaEncoderPreset) As Double Implements IEncoderRemoteControl.GetAspectRatio
        SyncLock mEncodingSettings
            Dim Setting As EncodingSettingsView = Util.TryGet(mEncodingSettings, preset, Nothing).Ne.FirstOrDefault
            ' The first settings entry for the preset decides the ratio.
            If (Setting Is Nothing) Then Return 4 / 3
            Return Setting.AspectRatio
        End SyncLock
    End Function

    ''' <summary>
    ''' G3 only. Starts a fresh history for the current encoder, reusing and clearing an existing
    ''' one so earlier starts cannot skew the estimate.
    ''' </summary>
    Private Sub ReportStartCommand()
        If (CurrentEncoder Is Nothing OrElse Not CurrentEncoder.IsG3Encoder) Then Return

        Dim EncoderID As Integer = CurrentEncoder.ID
        SyncLock mEncoderCommandStatusHistory
            Dim History As EncoderCommandStatusHistory
            If (mEncoderCommandStatusHistory.ContainsKey(EncoderID)) Then
                History = mEncoderCommandStatusHistory(EncoderID)
                History.Clear()
            Else
                History = New EncoderCommandStatusHistory
                mEncoderCommandStatusHistory.Add(EncoderID, History)
            End If
            History.SetStartCommandSent()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Records the switch to Starting, but only into a history created by ReportStartCommand, so
    ''' starts made elsewhere leave no history here.
    ''' </summary>
    Private Sub ReportEncoderStarting()
        If (CurrentEncoder Is Nothing OrElse Not CurrentEncoder.IsG3Encoder) Then Return

        Dim EncoderID As Integer = CurrentEncoder.ID
        SyncLock mEncoderCommandStatusHistory
            If (mEncoderCommandStatusHistory.ContainsKey(EncoderID)) Then
                mEncoderCommandStatusHistory(EncoderID).SetStatusChangedToStartingIfNotNull()
            End If
        End SyncLock
    End Sub

    Private Sub ReportEncoderRecordingOrPaused()
        If (CurrentEncoder Is Nothing OrElse Not CurrentEncoder.IsG3Encoder) Then Return

        Dim EncoderID As Integer = CurrentEncoder.ID
        SyncLock mEncoderCommandStatusHistory
            If (mEncoderCommandStatusHistory.ContainsKey(EncoderID)) Then
                mEncoderCommandStatusHistory(EncoderID).SetStatusChangedToRecordingOrPausedIfNotNull()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' False for non-G3 encoders, when no encoder is loaded, or when no start was sent from this
    ''' client.
    ''' </summary>
    Public Function IsEncoderCommandHistoryValid() As Boolean Implements IEncoderRemoteControl.IsEncoderCommandHistoryValid
        Dim valid As Boolean = False
        If (CurrentEncoder Is Nothing OrElse Not CurrentEncoder.IsG3Encoder) Then Return valid

        Dim EncoderID As Integer = CurrentEncoder.ID
        SyncLock mEncoderCommandStatusHistory
            If (mEncoderCommandStatusHistory.ContainsKey(EncoderID)) Then
                valid = mEncoderCommandStatusHistory(EncoderID).AreValuesValid
            End If
        End SyncLock

        Return valid
    End Function

    ''' <summary>
    ''' Checks a time against the range implied by the recorded start history; without a G3 history
    ''' the answer is False.
    ''' </summary>
    Public Function IsStartTimeWithinExpectedRange(ByVal time As Date) As Boolean Implements IEncoderRemoteControl.IsStartTimeWithinExpectedRange
        Dim inRange As Boolean = False
        If (CurrentEncoder Is Nothing OrElse Not CurrentEncoder.IsG3Encoder) Then Return inRange

        Dim EncoderID As Integer = CurrentEncoder.ID
        SyncLock mEncoderCommandStatusHistory
            If (mEncoderCommandStatusHistory.ContainsKey(EncoderID)) Then
                inRange = mEncoderCommandStatusHistory(EncoderID).TimeIsInExpectedRange(time)
            End If
        End SyncLock

        Return inRange
    End Function

    ''' <summary>
    ''' Returns Nothing unless a G3 history exists; otherwise the history makes the estimate.
    ''' </summary>
    Public Function EstimateEncoderStartTime() As Date? Implements IEncoderRemoteControl.EstimateEncoderStartTime
        Dim time As Date? = Nothing
        If (CurrentEncoder Is Nothing OrElse Not CurrentEncoder.IsG3Encoder) Then Return time

        Dim EncoderID As Integer = CurrentEncoder.ID
        SyncLock mEncoderCommandStatusHistory
            If (mEncoderCommandStatusHistory.ContainsKey(EncoderID)) Then
                time = mEncoderCommandStatusHistory(EncoderID).EstimateEncoderRecordingStartTime()
            End If
        End SyncLock

        Return time
    End Function
#End Region

    ' Remote Control Events
#Region "Remote Control Events"
    ''' <summary>
    ''' Raised from UI calls, async callbacks and the timer thread alike, so handlers may run on any
    ''' thread.
    ''' </summary>
    Public Event EncoderStatusChanged(ByVal EncoderStatus As MediaEncoderStatus) Implements IEncoderRemoteControl.EncoderStatusChanged
    Public Event MediaNowAvailable() Implements IEncoderRemoteControl.MediaNowAvailable
    Public Event MediaRecordLoaded() Implements IEncoderRemoteControl.MediaRecordLoaded
#End Region

#Region "Timer Methods"
    ''' <summary>
    ''' Status polling timer; mTimePeriod is in milliseconds and is both the first interval and the
    ''' delay between ticks.
    ''' </summary>
    Private mTimer As Threading.Timer
    Private mIsTimerRunning As Boolean
    Private mTimePeriod As Integer = 1000

    Public ReadOnly Property IsTimerRunning() As Boolean
        Get
            Return mIsTimerRunning
        End Get
    End Property

    ''' <summary>
    ''' The first tick fires immediately. Calling this again on an existing timer restarts it rather
    ''' than creating a second one.
    ''' </summary>
    Public Sub EnableTimer() Implements IEncoderRemoteControl.EnableTimer
        If (mTimer Is Nothing) Then
            mTimer = New Threading.Timer(AddressOf TimerTick, Nothing, 0, mTimePeriod)
        Else
            mTimer.Change(0, mTimePeriod)
        End If
        mIsTimerRunning = True
    End Sub

    ''' <summary>
    ''' Stops polling and drops cached encoder, media, local start and list data, and flags the
    ''' services for rebuild in ConnectIfNeeded.
    ''' </summary>
    Public Sub DisableTimer() Implements IEncoderRemoteControl.DisableTimer
        If (mTimer IsNot Nothing) Then
            mTimer.Change(-1, -1)
        End If
        mIsTimerRunning = False
        ClearData()
    End Sub

    ''' <summary>
    ''' The flag changes only if the timer accepted the change; pausing an already paused timer
    ''' returns early.
    ''' </summary>
    Public Sub PauseTimer()
        If (mTimer Is Nothing) Then Return
        If (Not mIsTimerRunning) Then Return

        If (mTimer.Change(TimeSpan.FromMilliseconds(-1), TimeSpan.FromMilliseconds(-1))) Then
            mIsTimerRunning = False
        End If
    End Sub

    Public Sub ResumeTimer()
        If (mTimer Is Nothing) Then Return
        If (mIsTimerRunning) Then Return

        ' Re-arms as a one-shot after mTimePeriod rather than periodically, so the next tick comes
        ' only after the current one finishes and ticks cannot overlap.
        If (mTimer.Change(TimeSpan.FromMilliseconds(mTimePeriod), TimeSpan.FromMilliseconds(-1))) Then
            mIsTimerRunning = True
        End If
    End Sub

    ''' <summary>
    ''' Each tick pauses the timer, polls if due, runs the five-minute error check, then resumes.
    ''' Without a loaded encoder no resume happens, and the timer stays stopped until EnableTimer.
    ''' </summary>
    Private Sub TimerTick(ByVal state As Object)
        Dim ex As New Exception
        ' Pausing first keeps a slow synchronous status call from letting another tick start on a
        ' second pool thread.
        PauseTimer()

        ' Query status
        Dim status As EncoderStatusView
        ' Static locals persist across ticks; the year 1 start makes the first tick with an
        ' encoder poll at once.
        Static LastStatusQuery As New Date(1, 1, 2)
        If CurrentEncoder IsNot Nothing Then
            Dim expectedTimeout As Integer
            ' Polls every 2 seconds while a recent command has not yet produced its expected
            ' status, otherwise every 10. Example: a start sent 5 seconds ago with status still
            ' Starting polls at 2 seconds.
            If Util.SecondsAgo(mLastCommandSentTime) < 30 AndAlso CurrentEncoder.Status <> ExpectedStatus Then
                expectedTimeout = 2
            Else
                expectedTimeout = 10
            End If
            If Util.SecondsAgo(LastStatusQuery) >= expectedTimeout Then
                LastStatusQuery = Date.Now
                ' G3 encoders are polled with a blocking call on this worker thread; others use
                ' the async call, whose callback runs later.
                If Main.App.EncoderRemoteControl.CurrentEncoder.IsG3Encoder Then
                    ' Use synchronous call from timer worker thread to avoid performance issues while search/scrolling
                    status = mEncoderService.GetStatusSync(Main.App.LastSelectedMediaEncoderID, ex)
                    If (status IsNot Nothing) Then
                        OnMediaEncoderStatusReceived(status)
                    ElseIf (ex IsNot Nothing) Then
                        OnStatusCheckFailed(ex)
                    End If
                Else
                    ' With the async branch the timer resumes before the reply arrives, so a
                    ' status callback can overlap the next tick.
                    mEncoderService.GetStatusAsync(Main.App.LastSelectedMediaEncoderID, Sub(x) OnMediaEncoderStatusReceived(x), AddressOf OnStatusCheckFailed)
                End If
            End If

            ' Check for errors on the server every 5 minutes
            Static LastServerCheck As New Date(1, 1, 2)
            ' Runs once more than five minutes have passed since the last check; the first tick
            ' triggers it because of the year 1 start.
            If Util.MinutesAgo(LastServerCheck) > 5 Then
                CheckServerForErrors()
                LastServerCheck = Date.Now
            End If

            ' Resumed only inside the encoder check, so a tick without an encoder leaves polling
            ' paused.
            ResumeTimer()
        End If
    End Sub

    ''' <summary>
    ''' Clearing mLocalStartInfo makes the next LocalStartInfo read reload it from the saved user
    ''' options.
    ''' </summary>
    Private Sub ClearData()
        mEncoder = Nothing
        mMedia = Nothing
        mLocalStartInfo = Nothing
        mEncoders.Clear()
        mMeetings.Clear()

        mNeedsReconnect = True
    End Sub

    ''' <summary>
    ''' Replaces only the agency service, so GetAvailableProfiles reads license data from a fresh
    ''' client instance.
    ''' </summary>
    Public Sub ClearStartupData() Implements IEncoderRemoteControl.ClearStartupData
        mAgencyService = New AgencyPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
    End Sub

    ''' <summary>
    ''' Marks the encoder Unknown and tells the UI; it is used both for poll failures and for
    ''' exceptions while applying a status.
    ''' </summary>
    Private Sub OnStatusCheckFailed(ByVal ex As Exception)
        If CurrentEncoder IsNot Nothing Then
            CurrentEncoder.Status = MediaEncoderStatus.Unknown
        End If
        ExUtil.ExLog(ex, MTErrorLevel.Warning, True)
        RaiseEvent EncoderStatusChanged(MediaEncoderStatus.Unknown)
    End Sub

    ''' <summary>
    ''' Local clock time when the G3 start times were captured in OnMediaEncoderStatusReceived.
    ''' </summary>
    Public Property LocalRecordingStartTime() As Date? Implements IEncoderRemoteControl.LocalRecordingStartTime
        Get
            Return mLocalRecordingStartTime
        End Get
        Set
            mLocalRecordingStartTime = Value
        End Set
    End Property
    Private mLocalRecordingStartTime As Date?

    Public Property LocalRecordingStartTimeDelta() As Integer Implements IEncoderRemoteControl.LocalRecordingStartTimeDelta
        Get
            Return mLocalRecordingStartTimeDelta
        End Get
        Set
            mLocalRecordingStartTimeDelta = Value
        End Set
    End Property
    Private mLocalRecordingStartTimeDelta As Integer

    Public Property ServerRecordingStartTime() As Date? Implements IEncoderRemoteControl.ServerRecordingStartTime
        Get
            Return mServerRecordingStartTime
        End Get
        Set
            mServerRecordingStartTime = Value
        End Set
    End Property
    Private mServerRecordingStartTime As Date?

    Public Property ServerTime() As Date?
        Get
            Return mServerTime
        End Get
        Set
            mServerTime = Value
        End Set
    End Property
    Private mServerTime As Date?

    ''' <summary>
    ''' Milliseconds from the server's recording start to the moment this client captured it,
    ''' including local processing time and average ping.
    ''' </summary>
    Public Property ServerTimeDelta() As System.UInt32 Implements IEncoderRemoteControl.ServerTimeDelta
        Get
            Return mServerTimeDelta
        End Get
        Set
            mServerTimeDelta = Value
        End Set
    End Property
    Private mServerTimeDelta As UInt32

    Public Property EncoderRecordingStartTime() As Date? Implements IEncoderRemoteControl.EncoderRecordingStartTime
        Get
            Return mEncoderRecordingStartTime
        End Get
        Set
            mEncoderRecordingStartTime = Value
        End Set
    End Property
    Private mEncoderRecordingStartTime As Date?

    ''' <summary>
    ''' Applies one polled status. Steps: record G3 timing history, drop steady statuses that
    ''' contradict a pending command, fix up known false transitions, store the status and follow
    ''' the encoder's target. Then it refreshes media, clears the local start flag when due, and
    ''' captures G3 start times once.
    ''' </summary>
    Private Sub OnMediaEncoderStatusReceived(ByVal EncoderStatus As EncoderStatusView)
        Dim CurrentMediaStatus As MediaStatus
        If mEncoder IsNot Nothing Then
            ' Save the time immediately prior to updating the status
            Dim EncoderLastCheckInTime As Date = Date.Now

            Try
                ' A Starting report marks the Starting step of the history; Paused, PauseIntent or
                ' Recording marks the recording step.
                If (mEncoder IsNot Nothing AndAlso mEncoder.IsG3Encoder) Then
                    Select Case EncoderStatus.Status
                        Case MediaEncoderStatus.Starting
                            ReportEncoderStarting()
                        Case MediaEncoderStatus.Paused,
                             MediaEncoderStatus.PauseIntent,
                             MediaEncoderStatus.Recording
                            ReportEncoderRecordingOrPaused()
                    End Select
                End If

                ' As a convenience, if the Online status is expected, do not pass this information along to the
                ' rest of the UI. That way, the buttons in the UI do not change to their offline state between 
                ' when a user clicks 'Online/Online Paused' and when the real status changes.

                Dim status As MediaEncoderStatus = EncoderStatus.Status
                ' Example: a start was sent 5 seconds ago, so Recording is expected; a polled
                ' Stopped is dropped and the Sub exits, skipping the refresh and timing blocks
                ' below. A polled Starting passes, because transitional statuses are not filtered.
                If ExpectedStatus <> MediaEncoderStatus.Unknown AndAlso
                    (status = MediaEncoderStatus.Ready Or
                    status = MediaEncoderStatus.Recording Or
                    status = MediaEncoderStatus.Paused Or
                    status = MediaEncoderStatus.Stopped) AndAlso status <> ExpectedStatus Then

                    Return
                End If
                ' Media status before this update, compared in the second block to detect the move
                ' into Stopped.
                CurrentMediaStatus = mEncoder.MediaStatus

                ' Check for errors if we 
                ' a) Receive a status change (other than Client Disconnected, last command may have 
                '    caused the change)
                ' b) have a change in encoder status, which will not cause a service status change 
                '    due to the start procedure.
                If EncoderStatus.Status = MediaEncoderStatus.ClientDisconnected _
                    OrElse mEncoder.Status <> EncoderStatus.Status Then

                    ' Runs when the client lost its connection or the status changed, and happens
                    ' before the fix-ups below alter the reported status.
                    CheckServerForErrors()
                End If

                ' G2 encoders send extra start/stop status changes -> remove them here or get all confused
                ' G3 if the status is stop retain it to stop queues etc

                If Not mEncoder.IsG2Encoder AndAlso EncoderStatus.Status = MediaEncoderStatus.Stopping Then
                    ' For non-G2 encoders, a Stopping report while the local status is Starting or
                    ' Stopped is turned into Starting.
                    If mEncoder.Status = MediaEncoderStatus.Starting Or mEncoder.Status = MediaEncoderStatus.Stopped Then
                        EncoderStatus.Status = MediaEncoderStatus.Starting
                    End If
                End If

                ' While a stop is in progress and Stopped is expected, a brief Offline is kept as
                ' Stopping, so the UI does not flash offline.
                If mEncoder.Status = MediaEncoderStatus.Stopping AndAlso ExpectedStatus = MediaEncoderStatus.Stopped AndAlso
                   EncoderStatus.Status = MediaEncoderStatus.Offline Then
                    EncoderStatus.Status = MediaEncoderStatus.Stopping
                End If

                ' Only here does the polled status reach mEncoder, after filtering and fix-ups.
                mEncoder.Status = EncoderStatus.Status
                ' Non-G2 encoders that report recording have their media status forced to
                ' Recording, whatever the encoder said about media.
                If Not mEncoder.IsG2Encoder AndAlso mEncoder.IsRecording Then
                    mEncoder.MediaStatus = MediaStatus.Recording
                Else
                    mEncoder.MediaStatus = EncoderStatus.MediaStatus
                End If


                mEncoder.TranscriptUpdated = EncoderStatus.TranscriptUpdated
                mEncoder.MediaUpdated = EncoderStatus.MediaUpdated
                ' A non-empty target reported by the encoder replaces the local one, so starts
                ' made from another client are followed here.
                If Not EncoderStatus.MeetingOrEvent.IsNullOrEmpty() Then
                    If Not mMeetingOrEvent.Equals(EncoderStatus.MeetingOrEvent) Then
                        If Not EncoderStatus.MeetingOrEvent.IsNullOrEmpty() Then mMeetingOrEvent = EncoderStatus.MeetingOrEvent
                        Dim ReloadMeetings As Boolean = False
                        ' A meeting missing from the cached list triggers a full reload so it can
                        ' be shown; media events never trigger one.
                        If EncoderStatus.MeetingOrEvent.TableType = M2Table.Meeting Then
                            SyncLock mMeetings
                                ReloadMeetings = (Not mMeetings.Any(Function(m) m.ID = EncoderStatus.MeetingOrEvent.ID))
                            End SyncLock
                        End If
                        If (ReloadMeetings) Then
                            ReloadData()
                        End If
                    End If
                End If
                ' Each poll that finds the encoder Ready with no 24x7 stream for it triggers a
                ' full reload, refreshing the 24x7 channel list.
                If mEncoder.Status = MediaEncoderStatus.Ready AndAlso Active24x7Stream Is Nothing Then
                    ' Re-enable the 24x7 encoder top panel
                    ReloadData()
                End If

                ' While active, the most recent recorded meeting follows the reported target's ID;
                ' the name is left empty.
                If (mEncoder.Status.IsActiveStatus) Then
                    mEncoder.MostRecentRecordedMeeting = New Lookup With {.ID = EncoderStatus.MeetingOrEvent.ID, .Name = ""}
                End If

                RaiseEvent EncoderStatusChanged(mEncoder.Status)
            Catch ex As Exception
                OnStatusCheckFailed(ex)
            End Try

            Try
                ' Detects media reaching Stopped from Paused or from any status value from 0 up
                ' to, but not including, Stopped. Media is refreshed first so listeners of
                ' MediaNowAvailable see the final record.
                If ((CurrentMediaStatus = MediaStatus.Paused) OrElse
                    (CurrentMediaStatus >= 0 AndAlso CurrentMediaStatus < MediaStatus.Stopped)) AndAlso
                    (mEncoder.MediaStatus = MediaStatus.Stopped) Then

                    RefreshMediaAndTranscriptIfNeeded()
                    RaiseEvent MediaNowAvailable()
                Else
                    RefreshMediaAndTranscriptIfNeeded()
                End If

                ' The start must be more than 30 seconds old, so a Stopped reported just after a
                ' local start does not clear the flag.
                If (StartedLocally AndAlso
                    mEncoder.Status = MediaEncoderStatus.Stopped AndAlso
                 Util.SecondsAgo(LocalStartInfo.StartTime) > 30) Then
                    StartedLocally = False
                End If
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Warning, True)
            End Try

            Try
                ' Start times are captured only from Recording or Paused reports that carry a
                ' meeting start time.
                If ((EncoderStatus.Status = MediaEncoderStatus.Recording) Or
                    (EncoderStatus.Status = MediaEncoderStatus.Paused)) AndAlso
                    EncoderStatus.MtgStartTime IsNot Nothing Then

                    If (CurrentEncoder.IsG3Encoder) Then
                        ' Runs only while ServerRecordingStartTime has no value, so the capture
                        ' happens once until that property is cleared; both server strings must be
                        ' present.
                        If Not ServerRecordingStartTime.HasValue _
                        AndAlso Not String.IsNullOrEmpty(EncoderStatus.MtgStartTime) _
                        AndAlso Not String.IsNullOrEmpty(EncoderStatus.MtgCreatedTime) Then
                            ' Save the recording start times and encoder and server delta times
                            ServerRecordingStartTime = Date.Parse(EncoderStatus.MtgStartTime)
                            EncoderRecordingStartTime = Date.Parse(EncoderStatus.MtgCreatedTime)
                            ServerTime = Date.Parse(EncoderStatus.ServerTime)

                            Dim LocalRecordingStartTime As Date = Date.Now
                            Me.LocalRecordingStartTime = LocalRecordingStartTime
                            ' Both times are taken within this call, so this is the local
                            ' processing time between status receipt and capture.
                            Dim LocalRecordingStartTimeDelta As Integer = CInt((LocalRecordingStartTime - EncoderLastCheckInTime).TotalMilliseconds) ' note 'EncoderLastCheckInTime' not 'EncoderStatusCheckStartTime'
                            ' Example: server time 10:00:05.000 and server start 10:00:03.000 give
                            ' 2000 ms. CUInt throws on a negative difference, which the Catch
                            ' below logs.
                            ServerTimeDelta = CUInt((ServerTime.Value - ServerRecordingStartTime.Value).TotalMilliseconds)
                            ' local timezone is offset by end time put in LocalRecordingStartTime & EncoderLastCheckInTime is the last time we fetched status But last status check not most recent.
                            ' server times have to be adjusted by network latency for two way network trip also by delta time spent in process
                            ServerTimeDelta += CUInt(LocalRecordingStartTimeDelta)
                            ' Adds the average round trip from the ping timer; with no successful
                            ' pings it adds 0.
                            ServerTimeDelta += CUInt(Main.App.EncoderRemoteControl.CurrentAvgPing)

                            ' Example: 2000 ms plus 120 ms local plus 50 ms ping gives 2170, so
                            ' the local delta is -2170.
                            Me.LocalRecordingStartTimeDelta = -CInt(Me.ServerTimeDelta)
                        End If
                    End If
                End If
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Warning, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refetches the meeting's media with a blocking call when the encoder reports newer media or
    ''' transcript timestamps, so it must not run on the UI thread.
    ''' </summary>
    Private Sub RefreshMediaAndTranscriptIfNeeded()
        mThreadChecker.VerifyNotUIThread("RefreshMediaAndTranscriptIfNeeded")

        SyncLock mRefreshMediaAndTranscriptIfNeededLock
            ' Timestamps at or before the year 1, day 2 date mean "no update reported"; otherwise
            ' missing or older cached media needs a refresh.
            Dim MediaNeedsRefresh As Boolean = (mEncoder.MediaUpdated > New Date(1, 1, 2)) AndAlso
                         (Media Is Nothing OrElse Media.Updated < mEncoder.MediaUpdated)
            Dim TranscriptNeedsRefresh As Boolean = (mEncoder.TranscriptUpdated > New Date(1, 1, 2)) AndAlso
                           (Media Is Nothing OrElse Media.Transcript Is Nothing OrElse Media.Transcript.Updated < mEncoder.TranscriptUpdated)
            If (MediaNeedsRefresh OrElse TranscriptNeedsRefresh) Then
                ' Assigned without mDataLock, under the refresh lock only; it fetches by
                ' CurrentMeetingID, which is 0 when the target is a media event.
                mMedia = mMediaService.GetRecordingView(CurrentMeetingID)
                RaiseEvent MediaRecordLoaded()
            End If
        End SyncLock
    End Sub
#End Region

#Region "Remote Control UI"
    ''' <summary>
    ''' Shows a menu of the other cached encoders just below the group header; picking one selects
    ''' it, retitles the group and reloads everything.
    ''' </summary>
    Public Sub ShowEncoderMenu(ByVal Group As UltraExplorerBarGroup) Implements IEncoderRemoteControl.ShowEncoderMenu
        If (Group Is Nothing) OrElse (Group.UIElement Is Nothing) OrElse (Group.UIElement.Control Is Nothing) Then
            Return
        End If
        ' The menu is created once and its items are rebuilt on every call.
        If (mEncoderContextMenu Is Nothing) Then
            mEncoderContextMenu = New ContextMenu
        End If

        mEncoderContextMenu.MenuItems.Clear()
        SyncLock mEncoders
            For Each Encoder As EncoderSummaryView In mEncoders
                Dim EncoderID As Integer = Encoder.ID
                Dim EncoderName As String = Encoder.Name
                ' The selected encoder is left out. A click sets the selection and the group caption,
                ' and loads the encoder picked.
                If Encoder.ID <> Main.App.LastSelectedMediaEncoderID Then
                    ' EncoderID and EncoderName are copied into locals declared inside the loop,
                    ' so each item's lambda keeps its own encoder.
                    mEncoderContextMenu.MenuItems.Add(EncoderName, Sub()
                                                                       Main.App.LastSelectedMediaEncoderID = EncoderID
                                                                       Group.Text = EncoderName & " »"
                                                                       ReloadData()
                                                                   End Sub)
                End If
            Next
        End SyncLock

        ' 23 pixels below the group's top edge places the menu under the header.
        mEncoderContextMenu.Show(Group.UIElement.Control, New System.Drawing.Point(Group.UIElement.ClipRect.X, Group.UIElement.ClipRect.Y + 23))
    End Sub

    ''' <summary>
    ''' Fills the dropdown with the available presets and selects the one whose value equals
    ''' initialValue. If none matches, the first item is selected.
    ''' </summary>
    Public Sub PopulateProfileDropdown(ByVal dropDown As ComboTextBox, ByVal initialValue As Integer, ByVal limitToG1 As Boolean) Implements IEncoderRemoteControl.PopulateProfileDropdown
        dropDown.Items.Clear()
        Dim newSelectedItem As ValueListItem = Nothing
        For Each preset As MediaEncoderPreset In GetAvailableProfiles(limitToG1)
            Dim item As ValueListItem = dropDown.Items.Add(preset, preset.Description)
            If CInt(item.DataValue) = initialValue Then newSelectedItem = item
        Next
        dropDown.SelectedItem = newSelectedItem
        ' SelectedItem is Nothing when nothing matched, so the fallback picks index 0.
        If dropDown.SelectedValue Is Nothing Then dropDown.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' G1 gets only Standard; the HD license flag adds High. Example: unlimited with the HD flag
    ''' gives Standard, High, Compact; without it, Standard and Compact.
    ''' </summary>
    Public Function GetAvailableProfiles(ByVal limitToG1 As Boolean) As MediaEncoderPreset()
        If (limitToG1) Then
            Return New MediaEncoderPreset() {MediaEncoderPreset.Standard}
        ElseIf mAgencyService.StartupData.LicenseInfo.HasCivicStreamingHD Then
            Return New MediaEncoderPreset() {MediaEncoderPreset.Standard, MediaEncoderPreset.High, MediaEncoderPreset.Compact}
        Else
            Return New MediaEncoderPreset() {MediaEncoderPreset.Standard, MediaEncoderPreset.Compact}
        End If
    End Function

    ''' <summary>
    ''' Loads meetings or media events into the combo box, then selects the best pick; item values
    ''' carry an "M" or "E" prefix before the ID.
    ''' </summary>
    Public Sub PopulateMeetingsAndEventsList(ByVal cbo As ComboTextBox, ByVal populateMeetings As Boolean) Implements IEncoderRemoteControl.PopulateMeetingsAndEventsList
        Try
            If (populateMeetings) Then
                SyncLock mMeetings
                    ' Ensures that the combobox load is performed only once after SelectedIndex is set
                    cbo.BeginUpdate()
                    cbo.Items.Clear()
                    ' Example value: meeting 42 becomes "M42", matching the value set two lines
                    ' below.
                    cbo.Items.AddRange(mMeetings.Select(Function(m) New ValueListItem("M" & m.ID, EncoderRemoteControlUI.GetMediaLabelText(m, True))).ToArray)
                    cbo.SelectedIndex = 0
                    ' Index 0 is selected first so something is chosen even when no best pick
                    ' exists, i.e. when it returns 0.
                    Dim BestMeeting As Integer = Main.App.EncoderRemoteControl.PickBestMeetingForEncoder()
                    If BestMeeting > 0 Then cbo.SelectedValue = "M" & BestMeeting.ToString
                End SyncLock
            Else
                SyncLock mMediaEvents
                    cbo.BeginUpdate()
                    cbo.Items.Clear()
                    cbo.Items.AddRange(mMediaEvents.Select(Function(e) New ValueListItem("E" & e.ID, EncoderRemoteControlUI.GetMediaLabelText(e, True))).ToArray)
                    cbo.SelectedIndex = 0
                    Dim BestEvent As Integer = Main.App.EncoderRemoteControl.PickBestEventForEncoder()
                    If BestEvent > 0 Then cbo.SelectedValue = "E" & BestEvent
                End SyncLock
            End If
        Catch ex As Exception
        Finally
            ' Ends the update in every case, including after an exception, which the empty Catch
            ' discards.
            cbo.EndUpdate()
        End Try
    End Sub

    Public Function GetMeeting(ByVal id As Integer) As MeetingRecordingSummary Implements IEncoderRemoteControl.GetMeeting
        SyncLock mMeetings
            Return mMeetings.FirstOrDefault(Function(m) m.ID = id)
        End SyncLock
    End Function

    Public Function GetMediaEvent(ByVal id As Integer) As MediaEventRecordingSummary Implements IEncoderRemoteControl.GetMediaEvent
        SyncLock mMediaEvents
            Return mMediaEvents.FirstOrDefault(Function(m) m.ID = id)
        End SyncLock
    End Function
#End Region

#Region "LocalStartInfo"
    ' So we can accurately track when the encoder is recording locally and when it is being started remotely
    Private Property LocalStartInfo() As LocalEncoderStartInfo
        Get
            ' Loaded lazily from the saved user option, and again after ClearData sets the field
            ' to Nothing.
            If (mLocalStartInfo Is Nothing) Then
                mLocalStartInfo = New LocalEncoderStartInfo(Main.App.EncoderLocalStartInfo)
            End If
            Return mLocalStartInfo
        End Get
        Set(ByVal value As LocalEncoderStartInfo)
            ' Every assignment writes the serialized form and saves user options, so local start
            ' state survives a restart.
            Main.App.EncoderLocalStartInfo = value.ToString
            Main.App.SaveUserOptions()
            mLocalStartInfo = value
        End Set
    End Property
    Private mLocalStartInfo As LocalEncoderStartInfo
    Private mEncoderContextMenu As ContextMenu = Nothing
#End Region

#Region "Remote Client"
    ' Reconnects or initializes the remote control communication service
    Public Sub ConnectIfNeeded() Implements IEncoderRemoteControl.ConnectIfNeeded
        ' Rebuilds the services only after DisableTimer flagged them and the data connection is
        ' up; the flag is cleared first so one rebuild runs.
        If (mNeedsReconnect AndAlso Main.Data.Connected) Then
            mNeedsReconnect = False
            StartServices()
        End If
    End Sub
    Private mNeedsReconnect As Boolean = False

    ''' <summary>
    ''' All five clients share the connection info and a check that reads Main.Data.Connected;
    ''' ReloadData then fills the caches.
    ''' </summary>
    Private Sub StartServices()
        mEncoderService = New EncoderPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        mMediaService = New MediaPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        mMeetingService = New MeetingPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        mAgencyService = New AgencyPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        mMediaEventService = New MediaEventPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)

        ReloadData()
    End Sub
    Private mEncoderService As EncoderPresentationServiceRemote
    Private mMediaService As MediaPresentationServiceRemote
    Private mAgencyService As AgencyPresentationServiceRemote
    Private mMeetingService As MeetingPresentationServiceRemote
    Private mMediaEventService As MediaEventPresentationServiceRemote
#End Region


#Region "Ping"
    Private _ping As TCPing = Nothing
    Private _pingLock As New Object
    Private _pingTimeout As ULong = 3000
    Private _PingCnt As ULong = 0
    Private _PingVal As ULong = 0

    ' a timer thread
    Private _pingThread As Threading.Timer
    Private _pingDelay As Integer = 12000

    ''' <summary>
    ''' Average round trip in milliseconds: the running sum divided by the count, or the sum itself
    ''' when the count is 0 or 1.
    ''' </summary>
    Public Overridable ReadOnly Property CurrentAvgPing() As ULong Implements IEncoderRemoteControl.CurrentAvgPing
        Get
            Dim val As ULong = 0

            SyncLock _pingLock
                val = _PingVal

                If _PingCnt > 1 Then
                    ' Integer /= does floating division and rounds back to ULong with banker's
                    ' rounding. Example: 101 over 2 pings is 50.5, which becomes 50.
                    val /= _PingCnt
                End If
            End SyncLock

            Return val
        End Get
    End Property

    ''' <summary>
    ''' Accumulates under the lock because the ping callback and StartPinging can add values on
    ''' different threads.
    ''' </summary>
    Private Sub AddNewPingValue(ByVal val As ULong)

        SyncLock _pingLock
            _PingVal += val
            _PingCnt += 1
        End SyncLock
    End Sub

    Private Sub ResetPingValue(ByVal pingCnt As ULong, ByVal pingVal As ULong)

        SyncLock _pingLock
            _PingVal = pingVal
            _PingCnt = pingCnt
        End SyncLock
    End Sub

    ''' <summary>
    ''' One-shot timer callback: stop, send an async ping whose result arrives through
    ''' PingCompleted, then re-arm for one more shot after _pingDelay.
    ''' </summary>
    Private Sub PingTimerThread(ByVal obj As Object)
        ' Stopping first keeps a slow send from overlapping another tick.
        _pingThread.Change(-1, -1)

        Dim ping As TCPing = TryCast(obj, TCPing)

        If ping IsNot Nothing Then
            ping.SendAsync(Guid.NewGuid(), 3000)
        End If

        ' Re-armed with no period, so the next shot is always _pingDelay after this one finishes.
        _pingThread.Change(_pingDelay, -1)
    End Sub

    ''' <summary>
    ''' Restarts averaging from zero, takes up to three synchronous samples, then starts the
    ''' periodic async ping.
    ''' </summary>
    Public Sub StartPinging() Implements IEncoderRemoteControl.StartPinging
        ResetPingValue(0, 0)

        If _ping Is Nothing Then
            ' Pings TCP port 80 of the connect server; the handler is attached only when the
            ' instance is created, so it is added once per instance.
            _ping = New TCPing(Main.App.ConnectServer, 80, _pingDelay)
            AddHandler _ping.PingCompleted, AddressOf _ping_PingCompleted
        End If

        If _ping IsNot Nothing Then
            ' Stops at the first failed sample, so a failure leaves fewer than three values in the
            ' average.
            For i As Integer = 0 To 2
                Dim reply As TCPingReply = _ping.Send(3000)

                If reply.Status <> PingResponse.Success Then
                    Exit For
                Else
                    AddNewPingValue(reply.RoundtripTime)
                End If
            Next

            If _pingThread Is Nothing Then
                ' Created disarmed; the Change below arms its first shot.
                _pingThread = New Threading.Timer(AddressOf PingTimerThread, _ping, -1, -1)
            End If

            If _pingThread IsNot Nothing Then
                _pingThread.Change(_pingDelay, -1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only successful async pings count toward the average; failures are ignored.
    ''' </summary>
    Private Sub _ping_PingCompleted(ByVal sender As Object, ByVal e As TCPingReplyEventArgs)

        If e.PingReply.Status = PingResponse.Success Then
            AddNewPingValue(e.PingReply.RoundtripTime)
        End If
    End Sub

    ''' <summary>
    ''' Disposes the ping timer and drops the ping object, but only when a timer exists; the
    ''' accumulated average is kept.
    ''' </summary>
    Public Sub StopPinging() Implements IEncoderRemoteControl.StopPinging
        If _pingThread IsNot Nothing Then
            _pingThread.Change(-1, -1)
            _pingThread.Dispose()
            _pingThread = Nothing

            _ping = Nothing
        End If
    End Sub
#End Region
End Class

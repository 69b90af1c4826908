' Supplies an IEncoderRemoteControl that does no encoder work, and it is compiled only when
' compDigitalBoardroom is 0. Every property getter hands back a fixed value, every setter drops
' what it is given, and every command method returns at once without reading its arguments.
' Queries answer with Nothing, zero, False or True, so callers get the same reply however often
' and in whatever order they call. No member here raises the three declared events, so handlers
' attached to them are not invoked by this class. Callers must accept Nothing from the members
' that return objects.
#If compDigitalBoardroom = 0 Then

Imports System.Windows.Forms
Imports ElteVia.PresentationModels.MeetingModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationModels.MediaEventModels
Imports ElteVia.PresentationModels.MediaModels
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports M2Common.BusinessObjects.PersistentClasses
Imports System.Collections.Generic
Imports M2Common
Imports System
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The class holds no fields, so nothing set on an instance survives to a later call.
''' </summary>
Public Class GPEncoderRemoteControl
    Implements IEncoderRemoteControl

    'Encoder Events

    Public Event EncoderStatusChanged(ByVal Status As MediaEncoderStatus) Implements IEncoderRemoteControl.EncoderStatusChanged
    ''' <summary>
    ''' Declared to implement the interface; like EncoderStatusChanged and MediaRecordLoaded, it is
    ''' not raised anywhere in this class.
    ''' </summary>
    Public Event MediaNowAvailable() Implements IEncoderRemoteControl.MediaNowAvailable
    Public Event MediaRecordLoaded() Implements IEncoderRemoteControl.MediaRecordLoaded

    'Encoder Properties
    Public ReadOnly Property Media() As ElteVia.PresentationModels.MediaModels.MediaRecordingView Implements IEncoderRemoteControl.Media
        Get
            ' Nothing here means there is no recording view; the encoder and summary properties
            ' below answer the same way.
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property CurrentEncoder() As ElteVia.PresentationModels.MediaEncoderModels.EncoderRemoteControlView Implements IEncoderRemoteControl.CurrentEncoder
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property CurrentAvgPing() As ULong Implements IEncoderRemoteControl.CurrentAvgPing
        Get
            ' A zero average ping as a ULong, whatever calls came before.
            Return 0
        End Get
    End Property
    Public ReadOnly Property CurrentEncoderStatus() As MediaEncoderStatus Implements IEncoderRemoteControl.CurrentEncoderStatus
        Get
            ' Reports NotConnected on every read, since there is no state that could change it.
            Return MediaEncoderStatus.NotConnected
        End Get
    End Property
    Public ReadOnly Property EncoderChangedTime() As Date Implements IEncoderRemoteControl.EncoderChangedTime
        Get
            ' Nothing for a plain Date becomes Date.MinValue rather than an empty value, so
            ' comparisons see the earliest representable date.
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' The setter discards the value: after CurrentMeetingID = 5, reading it still gives 0.
    ''' </summary>
    Public Property CurrentMeetingID() As Integer Implements IEncoderRemoteControl.CurrentMeetingID
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    Public ReadOnly Property CurrentEncoderSummary() As ElteVia.PresentationModels.MediaEncoderModels.EncoderSummaryView Implements IEncoderRemoteControl.CurrentEncoderSummary
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Nothing rather than an empty sequence, so callers must test for Nothing before enumerating
    ''' the errors.
    ''' </summary>
    Public ReadOnly Property RecentEncoderErrors() As System.Collections.Generic.IEnumerable(Of MinuteTraqMisc.EncoderErrorView) Implements IEncoderRemoteControl.RecentEncoderErrors
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Active24x7Stream As Live24x7ChannelSummary Implements IEncoderRemoteControl.Active24x7Stream
        Get
            Return Nothing
        End Get
    End Property
    Public Property ServerTimeDelta As UInteger Implements IEncoderRemoteControl.ServerTimeDelta
        Get
            ' Nothing converts to the UInteger 0, and the setter below stores nothing.
            Return Nothing
        End Get
        Set(value As UInteger)

        End Set
    End Property
    Public Property ServerRecordingStartTime As Date? Implements IEncoderRemoteControl.ServerRecordingStartTime
        Get
            ' For a Date? Nothing is a null value with HasValue False, unlike the plain Date in
            ' EncoderChangedTime; the two start-time properties below behave the same way.
            Return Nothing
        End Get
        Set(value As Date?)

        End Set
    End Property
    Public Property LocalRecordingStartTime As Date? Implements IEncoderRemoteControl.LocalRecordingStartTime
        Get
            Return Nothing
        End Get
        Set(value As Date?)

        End Set
    End Property
    Public Property EncoderRecordingStartTime As Date? Implements IEncoderRemoteControl.EncoderRecordingStartTime
        Get
            Return Nothing
        End Get
        Set(value As Date?)

        End Set
    End Property
    Public Property LocalRecordingStartTimeDelta As Integer Implements IEncoderRemoteControl.LocalRecordingStartTimeDelta
        Get
            ' Nothing converts to the Integer 0 here.
            Return Nothing
        End Get
        Set(value As Integer)

        End Set
    End Property
    'Encoder Functions
    Public Sub ReloadData() Implements IEncoderRemoteControl.ReloadData
    End Sub
    Public Function PickBestMeetingForEncoder() As Integer Implements IEncoderRemoteControl.PickBestMeetingForEncoder
        ' Nothing as an Integer is 0, so the chosen meeting ID is always 0;
        ' PickBestEventForEncoder below gives the same answer.
        Return Nothing
    End Function
    Public Function PickBestEventForEncoder() As Integer Implements IEncoderRemoteControl.PickBestEventForEncoder
        Return Nothing
    End Function
    ''' <summary>
    ''' EnableTimer and DisableTimer both do nothing, so no periodic work runs in this class.
    ''' </summary>
    Public Sub EnableTimer() Implements IEncoderRemoteControl.EnableTimer
    End Sub
    Public Sub ShowEncoderMenu(ByVal Group As UltraExplorerBarGroup) Implements IEncoderRemoteControl.ShowEncoderMenu
    End Sub
    ''' <summary>
    ''' Every lookup by ID returns Nothing, whatever ID is passed.
    ''' </summary>
    Public Function GetMeeting(ByVal id As Integer) As ElteVia.PresentationModels.MeetingModels.MeetingRecordingSummary Implements IEncoderRemoteControl.GetMeeting
        Return Nothing
    End Function
    Public Sub SetPauseType(ByVal PauseType As MinuteTraqMisc.Enums.PauseType) Implements IEncoderRemoteControl.SetPauseType
    End Sub
    Public Function GetRecentMedia() As ElteVia.PresentationModels.MediaModels.MediaListView() Implements IEncoderRemoteControl.GetRecentMedia
        Return Nothing
    End Function
    Public Function GetMediaEvent(ByVal id As Integer) As ElteVia.PresentationModels.MediaEventModels.MediaEventRecordingSummary Implements IEncoderRemoteControl.GetMediaEvent
        Return Nothing
    End Function
    Public Function GetEncoder(ByVal ID As Integer) As ElteVia.PresentationModels.MediaEncoderModels.EncoderSummaryView Implements IEncoderRemoteControl.GetEncoder
        Return Nothing
    End Function
    Public Function GetAspectRatio(ByVal preset As MinuteTraqMisc.Enums.MediaEncoderPreset) As Double Implements IEncoderRemoteControl.GetAspectRatio
        ' The / operator divides as Double, giving 1.3333... for every preset; integer division
        ' with \ would give 1.
        Return 4 / 3
    End Function
    Public Function GetActive24x7Channels() As Live24x7ChannelSummary() Implements IEncoderRemoteControl.GetActive24x7Channels
        ' An empty array rather than Nothing, so loops over the channels simply run zero times.
        Return {}
    End Function
    Public Sub DisableTimer() Implements IEncoderRemoteControl.DisableTimer
    End Sub
    Public Sub ClearStartupData() Implements IEncoderRemoteControl.ClearStartupData
    End Sub
    Public Sub ChangeEncoderState() Implements IEncoderRemoteControl.ChangeEncoderState
    End Sub
    Public Function UpdateRecordingTimestampStart(ByVal mediaId As Integer, ByVal startTime As Date, ByVal startTimeDelta As UInteger) As Boolean Implements IEncoderRemoteControl.UpdateRecordingTimestampStart
        ' Reports success for any media ID, time and delta without storing any of them.
        Return True
    End Function
    Public Sub StopPinging() Implements IEncoderRemoteControl.StopPinging
    End Sub
    ''' <summary>
    ''' The trim positions are optional nullable millisecond values; none of the four arguments is
    ''' read.
    ''' </summary>
    Public Sub StopMediaEncoder(ByVal trimStart As Date, ByVal trimEnd As Date, Optional ByVal trimStartPosMs As System.Nullable(Of Long) = Nothing, Optional ByVal trimEndPosMs As System.Nullable(Of Long) = Nothing) Implements IEncoderRemoteControl.StopMediaEncoder
    End Sub
    ''' <summary>
    ''' Stop24x7Stream and Start24x7Stream ignore the encoder ID, and Active24x7Stream stays
    ''' Nothing.
    ''' </summary>
    Public Sub Stop24x7Stream(ByVal EncoderID As Integer) Implements IEncoderRemoteControl.Stop24x7Stream
    End Sub
    Public Sub StartPinging() Implements IEncoderRemoteControl.StartPinging
    End Sub
    Public Sub StartMediaEncoder(ByVal MeetingOrEvent As TypedLookup, ByVal StartPaused As Boolean, ByVal Profile As MediaEncoderPreset) Implements IEncoderRemoteControl.StartMediaEncoder
    End Sub
    Public Sub Start24x7Stream(ByVal EncoderID As Integer) Implements IEncoderRemoteControl.Start24x7Stream
    End Sub
    Public Sub RefreshEncoderDevices(ByVal EncoderID As Integer) Implements IEncoderRemoteControl.RefreshEncoderDevices
    End Sub
    Public Sub PopulateProfileDropdown(ByVal dropDown As GarnoDor.Controls.ComboTextBox, ByVal initialValue As Integer, ByVal limitToG1 As Boolean) Implements IEncoderRemoteControl.PopulateProfileDropdown
    End Sub
    Public Sub PopulateMeetingsAndEventsList(ByVal cbo As GarnoDor.Controls.ComboTextBox, ByVal populateMeetings As Boolean) Implements IEncoderRemoteControl.PopulateMeetingsAndEventsList
    End Sub
    Public Sub OnMinutesMakerClosed(ByVal MeetingID As Integer) Implements IEncoderRemoteControl.OnMinutesMakerClosed
    End Sub
    Public Function IsStartTimeWithinExpectedRange(ByVal time As Date) As Boolean Implements IEncoderRemoteControl.IsStartTimeWithinExpectedRange
        ' Every time counts as within range, so a caller that checks it never rejects a start
        ' time.
        Return True
    End Function
    Public Function IsEncoderCommandHistoryValid() As Boolean Implements IEncoderRemoteControl.IsEncoderCommandHistoryValid
        ' The command history is reported as valid on every call.
        Return True
    End Function
    Public Function GetMeetingMedia(ByVal MeetingID As Integer) As ElteVia.PresentationModels.MediaModels.MediaRecordingView Implements IEncoderRemoteControl.GetMeetingMedia
        Return Nothing
    End Function
    Public Function GetMeetingEncoder(ByVal MeetingID As Integer) As ElteVia.PresentationModels.MediaEncoderModels.EncoderRemoteControlView Implements IEncoderRemoteControl.GetMeetingEncoder
        Return Nothing
    End Function
    ''' <summary>
    ''' Nothing for a Date? means no estimate: the result has HasValue False.
    ''' </summary>
    Public Function EstimateEncoderStartTime() As Date? Implements IEncoderRemoteControl.EstimateEncoderStartTime
        Return Nothing
    End Function
    Public Function CheckIfTranscriptExists() As Boolean Implements IEncoderRemoteControl.CheckIfTranscriptExists
        ' False on every call, so no transcript is ever reported.
        Return False
    End Function
    Public Sub CheckAutoShow(ByVal MeetingID As Integer) Implements IEncoderRemoteControl.CheckAutoShow
    End Sub
    Public Function AreMediaPointsLocked(ByVal encoder As ElteVia.PresentationModels.MediaEncoderModels.EncoderRemoteControlView, ByVal media As ElteVia.PresentationModels.MediaModels.MediaRecordingView) As Boolean Implements IEncoderRemoteControl.AreMediaPointsLocked
        ' Media points are never reported as locked, whatever encoder and media are passed,
        ' Nothing included.
        Return False
    End Function
    ''' <summary>
    ''' Returns without connecting; CurrentEncoderStatus still reads NotConnected afterwards.
    ''' </summary>
    Public Sub ConnectIfNeeded() Implements IEncoderRemoteControl.ConnectIfNeeded
    End Sub
End Class
#End If

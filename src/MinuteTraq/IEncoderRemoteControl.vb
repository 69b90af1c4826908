Imports M2Common.DB_1_0
Imports System.Collections.Generic
Imports MinuteTraqMisc
Imports ElteVia

Public Interface IEncoderRemoteControl

    ''' <summary>
    ''' EncoderStatusChanged passes the new MediaEncoderStatus; MediaNowAvailable and
    ''' MediaRecordLoaded carry no arguments, so handlers read state from the properties.
    ''' </summary>
    Event EncoderStatusChanged(ByVal Status As Enums.MediaEncoderStatus)
    Event MediaNowAvailable()
    Event MediaRecordLoaded()

    ReadOnly Property Active24x7Stream() As PresentationModels.MediaEncoderModels.Live24x7ChannelSummary

    ReadOnly Property Media() As PresentationModels.MediaModels.MediaRecordingView
    ReadOnly Property CurrentEncoder() As PresentationModels.MediaEncoderModels.EncoderRemoteControlView
    ReadOnly Property CurrentEncoderStatus() As Enums.MediaEncoderStatus
    ReadOnly Property CurrentEncoderSummary() As PresentationModels.MediaEncoderModels.EncoderSummaryView
    ''' <summary>
    ''' The average ping is unsigned, so it is never negative.
    ''' </summary>
    ReadOnly Property CurrentAvgPing() As ULong

    ReadOnly Property EncoderChangedTime() As DateTime

    ReadOnly Property RecentEncoderErrors() As IEnumerable(Of MinuteTraqMisc.EncoderErrorView)

    ''' <summary>
    ''' ServerTimeDelta is unsigned and cannot hold a negative offset, while
    ''' LocalRecordingStartTimeDelta is a signed Integer; the three start times are nullable,
    ''' Nothing meaning not set.
    ''' </summary>
    Property CurrentMeetingID() As Integer
    Property ServerTimeDelta() As UInteger
    Property ServerRecordingStartTime() As DateTime?
    Property LocalRecordingStartTime() As DateTime?
    Property LocalRecordingStartTimeDelta() As Integer
    Property EncoderRecordingStartTime() As DateTime?

    Sub EnableTimer()
    Sub DisableTimer()

    Sub ShowEncoderMenu(ByVal Group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup)

    Sub ReloadData()
    Sub RefreshEncoderDevices(ByVal EncoderID As Integer)

    Sub SetPauseType(ByVal PauseType As Enums.PauseType)

    Sub ClearStartupData()

    Sub ChangeEncoderState()

    Sub StartPinging()
    Sub StopPinging()

    ''' <summary>
    ''' StartMediaEncoder takes the target meeting or event, whether to begin paused, and a preset.
    ''' StopMediaEncoder requires trimStart and trimEnd as non-nullable dates; only the millisecond
    ''' trim positions are optional and default to Nothing.
    ''' </summary>
    Sub StartMediaEncoder(ByVal MeetingOrEvent As LookupModels.TypedLookup, ByVal StartPaused As Boolean, ByVal Profile As Enums.MediaEncoderPreset)
    ' Stops media encoder, trims the recording between trimStart and trimEnd.
    ' If trim times are null then the recording will not be trimmed.
    Sub StopMediaEncoder(ByVal trimStart As DateTime, ByVal trimEnd As DateTime, Optional ByVal trimStartPosMs As Long? = Nothing, Optional ByVal trimEndPosMs As Long? = Nothing)

    Sub Start24x7Stream(ByVal EncoderID As Integer)
    Sub Stop24x7Stream(ByVal EncoderID As Integer)

    Sub PopulateProfileDropdown(ByVal dropDown As MinuteTraq.GarnoDor.Controls.ComboTextBox, ByVal initialValue As Integer, ByVal limitToG1 As Boolean)
    Sub PopulateMeetingsAndEventsList(ByVal cbo As MinuteTraq.GarnoDor.Controls.ComboTextBox, ByVal populateMeetings As Boolean)

    Sub OnMinutesMakerClosed(ByVal MeetingID As Integer)

    Sub CheckAutoShow(ByVal MeetingID As Integer)

    Sub ConnectIfNeeded()

    Function GetActive24x7Channels() As PresentationModels.MediaEncoderModels.Live24x7ChannelSummary()
    Function GetAspectRatio(ByVal preset As Enums.MediaEncoderPreset) As Double
    Function GetEncoder(ByVal ID As Integer) As PresentationModels.MediaEncoderModels.EncoderSummaryView
    Function GetMeeting(ByVal id As Integer) As PresentationModels.MeetingModels.MeetingRecordingSummary
    Function GetMediaEvent(ByVal id As Integer) As PresentationModels.MediaEventModels.MediaEventRecordingSummary

    Function GetRecentMedia() As PresentationModels.MediaModels.MediaListView()
    ''' <summary>
    ''' Both return an Integer ID rather than a summary object; details come through GetMeeting or
    ''' GetMediaEvent.
    ''' </summary>
    Function PickBestMeetingForEncoder() As Integer
    Function PickBestEventForEncoder() As Integer

    ''' <summary>
    ''' If true, then the recording has been trimmed and StartTime = recStartTime + trimStartPosMs.
    ''' </summary>
    Function UpdateRecordingTimestampStart(ByVal mediaId As Integer, _
                                            ByVal startTime As Date, _
                                            ByVal startTimeDelta As UInt32) As Boolean
    ''' <summary>
    ''' UpdateRecordingTimestampStart returns True when the recording was trimmed: a recording start
    ''' of 10:00:00.000 with trimStartPosMs 4500 then gives StartTime 10:00:04.500.
    ''' </summary>
    Function IsStartTimeWithinExpectedRange(ByVal time As Date) As Boolean

    Function IsEncoderCommandHistoryValid() As Boolean

    Function GetMeetingMedia(ByVal MeetingID As Integer) As PresentationModels.MediaModels.MediaRecordingView

    Function GetMeetingEncoder(ByVal MeetingID As Integer) As PresentationModels.MediaEncoderModels.EncoderRemoteControlView

    ''' <summary>
    ''' Determines the server time that the encoder recording started
    '''    anywhere from about 5 seconds before recording actually started to 5 seconds after the recording
    '''    started.  Still uncertain about the accuracy of this, but we'll use it for now
    ''' </summary>
    ''' <returns>The server time that the encoder started the recording or Nothing if it can't be determined</returns>
    Function EstimateEncoderStartTime() As Date?
    Function CheckIfTranscriptExists() As Boolean

    Function AreMediaPointsLocked(ByVal encoder As PresentationModels.MediaEncoderModels.EncoderRemoteControlView, _
                                  ByVal media As PresentationModels.MediaModels.MediaRecordingView) As Boolean

End Interface

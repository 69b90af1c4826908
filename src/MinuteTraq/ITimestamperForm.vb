' Declares what a timestamping form exposes: its dataset and minutes row, transcription state,
' outline items, transcript, media and encoder views, and toolbar manager. Callers can test and
' duplicate outline items, refresh time totals and suspend tree refreshes through
' DisableTreeRefreshes, and can check IsDisposed before using the form.
Imports M2Common
Imports M2Common.DB_1_0
Imports System.Windows.Forms
Imports MinuteTraqMisc
Imports ElteVia

Friend Interface ITimestamperForm
    ReadOnly Property Dataset() As DB

    ReadOnly Property IsTranscribing() As Boolean

    Function CanDuplicateItem(ByVal item As IOutlineItem) As Boolean
    Function DuplicateItem(ByVal item As IOutlineItem) As IOutlineItem

    Function GetTreeOutlineItems() As OutlineCollection

    Sub RefreshTimeDimensionTotalLabels()

    ReadOnly Property MediaTranscript() As PresentationModels.TranscriptModels.TranscriptView
    ReadOnly Property MeetingMedia() As PresentationModels.MediaModels.MediaRecordingView
    ReadOnly Property MeetingEncoder() As PresentationModels.MediaEncoderModels.EncoderRemoteControlView

    Property DisableTreeRefreshes() As Boolean

    ReadOnly Property MinutesRow() As MinutesRow

    ReadOnly Property IsDisposed() As Boolean

    ReadOnly Property ToolbarManager() As MinuteTraq.GarnoDor.Controls.ToolBarsManager
End Interface

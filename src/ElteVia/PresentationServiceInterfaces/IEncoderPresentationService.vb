' Contract for encoder records, status, remote commands, recording startup, encoding presets, 24x7
' channels, dashboards and live-recording lookups. Encoders are addressed by Integer ID, except in
' CheckFor24x7StreamChange, which takes Short IDs. UpdateStatusAndGetCommand takes a posted status
' and returns a command model in the same call.
Imports ElteVia.MediaTraqModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports MinuteTraqMisc

Namespace PresentationServiceInterfaces
Public Interface IEncoderPresentationService

    Function CreateNewRecord(IsG1 As Boolean) As ElteVia.PresentationModels.MediaEncoderModels.EncoderDetailModel
    ''' <summary>
    ''' Gets encoder detail info
    ''' </summary>
    Function GetDetails(ByVal EncoderID As Integer) As EncoderDetailModel

    ''' <summary>
    ''' Update Encoder
    ''' </summary>
    Function UpdateEncoder(ByVal Encoder As EncoderDetailModel) As EncoderDetailModel

    Function GetList() As EncoderSummaryView()

    ''' <summary>
    ''' Gets remote control view
    ''' </summary>
    Function GetRemoteControlView(ByVal EncoderID As Integer, MeetingID As Integer) As EncoderRemoteControlView

    ''' <summary>
    ''' Get Best choice of encoder for MeetingID.
    ''' </summary>
    ''' <param name="MeetingID"></param>
    Function GetBestEncoderForMeeting(ByVal MeetingID As Integer) As EncoderSummaryView

    ''' <summary>
    ''' Sends remote command
    ''' </summary>
    ''' <param name="EncoderID">Encoder ID </param>
    ''' <param name="RemoteCommand">Command to send</param>
    ''' <remarks>Threat Command as event stream.</remarks>
    Sub SendRemoteCommand(ByVal EncoderID As Integer, ByVal RemoteCommand As MinuteTraqMisc.EncoderRemoteCommandModel)

    ''' <summary>
    ''' Sends remote command
    ''' </summary>
    ''' <param name="EncoderID">Encoder ID </param>
    ''' <param name="Status">Encoder status</param>
    Function UpdateStatusAndGetCommand(
            ByVal EncoderID As Integer, ByVal Status As MinuteTraqMisc.EncoderPostStatusView) As MinuteTraqMisc.EncoderRemoteCommandModel


    ''' <summary>
    ''' Each status read has a plain and an Enhanced variant, and the list reads below follow the
    ''' same split.
    ''' </summary>
    Function GetStatus(ByVal ID As Integer) As EncoderStatusView
    Function GetStatusEnhanced(ByVal ID As Integer) As EncoderStatusViewEnhanced
    ''' <summary>
    ''' Reads errors for one encoder between StartTime and EndTime; Limit defaults to 5 when
    ''' omitted.
    ''' </summary>
    Function GetLatestErrors(ByVal ID As Integer, ByVal StartTime As Date, ByVal EndTime As Date, Optional ByVal Limit As Integer = 5) As EncoderErrorView()
    ''' <summary>
    ''' Takes a startup request and returns an EncoderStartupResponseView carrying the meeting, base
    ''' name, temp path, schedule and bandwidth data.
    ''' </summary>
    Function PrepareForRecording(Request As EncoderStartupRequestView) As EncoderStartupResponseView


#Region "Encoder Settings"

    Function GetEncodingSettings(Preset As Enums.MediaEncoderPreset) As EncodingSettingsView()

    ''' <summary>
    ''' Settings are read and written per MediaEncoderPreset; the setter returns an update result
    ''' rather than the saved array.
    ''' </summary>
    Function SetEncodingSettings(Preset As Enums.MediaEncoderPreset, Settings As EncodingSettingsView()) As EncodingSettingsUpdateResult

#End Region

#Region "Lists"

    Function GetStatusList() As EncoderStatusView()
    Function GetStatusListEnhanced() As EncoderStatusViewEnhanced()

#End Region

#Region "Lists"

    ''' <summary>
    ''' IncludeRoutingInfo defaults to False, so routing data must be asked for explicitly.
    ''' </summary>
    Function GetActive24x7Channels(Optional IncludeRoutingInfo As Boolean = False) As Live24x7ChannelSummary()

#End Region

#Region "24x7"

    ''' <summary>
    ''' Takes the encoder IDs the caller already knows as streaming, typed Short, and returns a
    ''' Boolean.
    ''' </summary>
    Function CheckFor24x7StreamChange(knownStreamingEncoderIDs As Short()) As Boolean

#End Region

#Region "Media Dashboards"
    ''' <summary>
    ''' forceEventIdRefresh defaults to False when omitted.
    ''' </summary>
    Function DashboardData(EncoderID As Integer, Optional forceEventIdRefresh As Boolean = False) As EncoderDashboardData
#End Region

#Region "Encoder and meeting combinations"
    Function GetLiveRecordingLookups() As EncoderLiveShortView
    Function GetLiveRecordingLookupsMeMa() As EncoderLiveShortView
#End Region

End Interface
End Namespace

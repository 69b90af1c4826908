' Client-side implementation of the encoder presentation service that turns each call into a
' request through the inherited RemoteClientBase helpers. Each method builds a relative path from
' its arguments, usually an encoder ID followed by a segment name, and hands it with any body to
' Get, Post, GetAsync, PostAsync, GetSync or GetV1. Blocking methods return the deserialized
' reply, while the Async variants return through fnResponse or fnError callbacks. None of the
' methods read or write fields, so they can be called in any order.
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationModels.OrganizationModels
Imports ElteVia.PresentationModels.UserModels
Imports ElteVia.PresentationServiceInterfaces
Imports ElteVia.MediaTraqModels
Imports MinuteTraqMisc.FilterModel

Namespace RemoteClient

  Partial Public Class EncoderPresentationServiceRemote :
    Inherits RemoteClientBase : Implements IEncoderPresentationService

    ''' <summary>
    ''' "Encoder", the connection details and the fnIsConnected probe all go to RemoteClientBase,
    ''' and the relative paths below carry no service prefix of their own.
    ''' </summary>
    Public Sub New(ByVal connectionInfo As ConnectionInfo, fnIsConnected As Func(Of Boolean))
      MyBase.New("Encoder", connectionInfo, fnIsConnected)
    End Sub

#Region " Remote Control "

    ''' <summary>
    ''' Posts to "{EncoderID}/Command", so ID 12 gives "12/Command"; the reply is typed as Boolean
    ''' but discarded, and the caller gets no success flag.
    ''' </summary>
    Public Sub SendRemoteCommand(EncoderID As Integer,
                                 RemoteCommand As EncoderRemoteCommandModel) Implements IEncoderPresentationService.SendRemoteCommand

      Post(Of EncoderRemoteCommandModel, Boolean)(EncoderID & "/Command", RemoteCommand)

    End Sub

    ''' <summary>
    ''' This variant takes only fnError and no response callback, and it is not mapped to the
    ''' interface.
    ''' </summary>
    Public Sub SendRemoteCommandAsync(EncoderID As Integer,
                                      RemoteCommand As EncoderRemoteCommandModel,
                                      fnError As Action(Of Exception))

      PostAsync(EncoderID & "/Command", RemoteCommand, fnError)

    End Sub

    ''' <summary>
    ''' One round trip both reports the encoder's status and returns its next command, using the
    ''' same "{EncoderID}/Status" path that GetStatus reads with GET.
    ''' </summary>
    Public Function UpdateStatusAndGetCommand(EncoderID As Integer, Status As EncoderPostStatusView) As EncoderRemoteCommandModel Implements IEncoderPresentationService.UpdateStatusAndGetCommand
      Return Post(Of EncoderPostStatusView, EncoderRemoteCommandModel)(EncoderID & "/Status", Status)
    End Function


    Public Sub UpdateStatusAndGetCommandAsync(EncoderID As Integer, Status As EncoderPostStatusView, fnResponse As Action(Of EncoderRemoteCommandModel), fnError As Action(Of Exception))
      PostAsync(Of EncoderPostStatusView, EncoderRemoteCommandModel)(EncoderID & "/Status", Status, fnResponse, fnError)
    End Sub

    Public Function GetStatus(id As Integer) As EncoderStatusView Implements IEncoderPresentationService.GetStatus
      Return [Get](Of EncoderStatusView)(id & "/Status", Nothing)
    End Function

    Public Function GetStatusEnhanced(id As Integer) As EncoderStatusViewEnhanced Implements IEncoderPresentationService.GetStatusEnhanced
      Return [Get](Of EncoderStatusViewEnhanced)(id & "/StatusEnhanced", Nothing)
    End Function


    Public Sub GetStatusAsync(id As Integer, fnResponse As Action(Of EncoderStatusView), fnError As Action(Of Exception))
      GetAsync(id & "/Status", fnResponse, fnError)
    End Sub

    Public Sub GetStatusEnhancedAsync(id As Integer, fnResponse As Action(Of EncoderStatusViewEnhanced), fnError As Action(Of Exception))
      GetAsync(id & "/StatusEnhanced", fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' except is handed to GetSync by reference, so a caller passing a variable can inspect what
    ''' GetSync stores there; omitting the argument discards it.
    ''' </summary>
    Public Function GetStatusSync(id As Integer, Optional ByRef except As Exception = Nothing) As EncoderStatusView
      Return GetSync(Of EncoderStatusView)(id & "/Status", except)
    End Function

    Public Function GetStatusEnhancedSync(id As Integer, Optional ByRef except As Exception = Nothing) As EncoderStatusViewEnhanced
      Return GetSync(Of EncoderStatusViewEnhanced)(id & "/StatusEnhanced", except)
    End Function

    ''' <summary>
    ''' The meeting ID goes last here, so meeting 40 gives "BestForMeeting/40", unlike the
    ''' encoder-first paths above.
    ''' </summary>
    Public Function GetBestEncoderForMeeting(MeetingID As Integer) As EncoderSummaryView Implements IEncoderPresentationService.GetBestEncoderForMeeting
      Return [Get](Of EncoderSummaryView)("BestForMeeting/" & MeetingID, Nothing)
    End Function

    Public Sub GetBestEncoderForMeetingAsync(MeetingID As Integer, fnResponse As Action(Of EncoderSummaryView), fnError As Action(Of Exception))
      GetAsync(Of EncoderSummaryView)("BestForMeeting/" & MeetingID, fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' Both IDs shape the path, so encoder 3 and meeting 40 give "3/RemoteControl/40".
    ''' </summary>
    Public Function GetRemoteControlView(EncoderID As Integer, MeetingID As Integer) As EncoderRemoteControlView Implements IEncoderPresentationService.GetRemoteControlView
      Return [Get](Of EncoderRemoteControlView)(EncoderID & "/RemoteControl/" & MeetingID, Nothing)
    End Function

    Public Sub GetRemoteControlViewAsync(EncoderID As Integer, MeetingID As Integer, fnResponse As Action(Of EncoderRemoteControlView), fnError As Action(Of Exception))
      GetAsync(Of EncoderRemoteControlView)(EncoderID & "/RemoteControl/" & MeetingID, fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' The empty relative path targets the service root, the same root UpdateEncoder posts to.
    ''' </summary>
    Public Function GetList() As EncoderSummaryView() Implements IEncoderPresentationService.GetList
      Return [Get](Of EncoderSummaryView())("", Nothing)
    End Function

    Public Sub GetListAsync(fnResponse As Action(Of EncoderSummaryView()), fnError As Action(Of Exception))
      GetAsync(Of EncoderSummaryView())("", fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' Both times are packed into a DateRange that ToQueryStringFormat renders as one Range value,
    ''' and RecordLimit defaults to 5, so ID 7 gives "7/LatestErrors?Range=...&amp;Limit=5".
    ''' </summary>
    Public Function GetLatestErrors(ID As Integer,
                                    StartTime As Date,
                                    EndTime As Date,
                                    Optional RecordLimit As Integer = 5) As EncoderErrorView() Implements IEncoderPresentationService.GetLatestErrors
      Dim dtRange As New DateRange With {.StartDate = StartTime, .EndDate = EndTime}
      Return [Get](Of EncoderErrorView())($"{ID}/LatestErrors?Range={dtRange.ToQueryStringFormat()}&Limit={RecordLimit}", Nothing)
    End Function

    Public Sub GetLatestErrorsAsync(ID As Integer,
                                    StartTime As Date,
                                    EndTime As Date,
                                    fnResponse As Action(Of EncoderErrorView()),
                                    fnError As Action(Of Exception))
      ' This builds the same Range value as GetLatestErrors but appends no Limit parameter.
      Dim dtRange As New DateRange With {.StartDate = StartTime, .EndDate = EndTime}
      GetAsync(Of EncoderErrorView())($"{ID}/LatestErrors?Range={dtRange.ToQueryStringFormat()}", fnResponse, fnError)
    End Sub


    Public Function PrepareForRecording(Request As EncoderStartupRequestView) As EncoderStartupResponseView Implements IEncoderPresentationService.PrepareForRecording
      Return Post(Of EncoderStartupRequestView, EncoderStartupResponseView)("PrepareForRecording", Request)
    End Function

    Public Sub PrepareForRecordingAsync(Request As EncoderStartupRequestView, fnResponse As Action(Of EncoderStartupResponseView), fnError As Action(Of Exception))
      PostAsync(Of EncoderStartupRequestView, EncoderStartupResponseView)("PrepareForRecording", Request, fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' The preset's enum member name, not its numeric value, forms the last path segment.
    ''' </summary>
    Public Function GetEncodingSettings(Preset As Enums.MediaEncoderPreset) As EncodingSettingsView() Implements IEncoderPresentationService.GetEncodingSettings
      Return [Get](Of EncodingSettingsView())($"EncodingSettings/{Preset.ToString()}", Nothing)
    End Function

    Public Sub GetEncodingSettingsAsync(Preset As Enums.MediaEncoderPreset, fnResponse As Action(Of EncodingSettingsView()), fnError As Action(Of Exception))
      GetAsync(Of EncodingSettingsView())($"EncodingSettings/{Preset.ToString()}", fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' Me.Get is the same base helper written as [Get] elsewhere; the brackets are needed only
    ''' because Get is a keyword.
    ''' </summary>
    Public Function GetStatusList() As EncoderStatusView() Implements IEncoderPresentationService.GetStatusList
      Return Me.Get(Of EncoderStatusView())("StatusList", Nothing)
    End Function


    Public Function GetStatusListEnhanced() As EncoderStatusViewEnhanced() Implements IEncoderPresentationService.GetStatusListEnhanced
      Return Me.Get(Of EncoderStatusViewEnhanced())("StatusListEnhanced", Nothing)
    End Function

#End Region

    ''' <summary>
    ''' The bare ID is the whole path, so ID 12 gives "12".
    ''' </summary>
    Public Function GetDetails(EncoderID As Integer) As EncoderDetailModel Implements IEncoderPresentationService.GetDetails
      Return [Get](Of EncoderDetailModel)(EncoderID.ToString(), Nothing)
    End Function

    Public Function UpdateEncoder(Encoder As EncoderDetailModel) As EncoderDetailModel Implements IEncoderPresentationService.UpdateEncoder
      Return Post(Of EncoderDetailModel, EncoderDetailModel)("", Encoder)
    End Function

    ''' <summary>
    ''' Boolean.ToString yields "True" or "False", so the path reads "New?IsG1=True" or
    ''' "New?IsG1=False"; the blank record is fetched with GET.
    ''' </summary>
    Public Function CreateNewRecord(IsG1 As Boolean) As EncoderDetailModel Implements IEncoderPresentationService.CreateNewRecord
      Return [Get](Of EncoderDetailModel)("New?IsG1=" & IsG1.ToString(), Nothing)
    End Function

    ''' <summary>
    ''' IncludeRoutingInfo defaults to False, giving "LiveChannels?IncludeRoutingInfo=False", while
    ''' the Async form requires the flag.
    ''' </summary>
    Public Function GetActive24x7Channels(Optional IncludeRoutingInfo As Boolean = False) As Live24x7ChannelSummary() Implements IEncoderPresentationService.GetActive24x7Channels
      Return [Get](Of Live24x7ChannelSummary())("LiveChannels?IncludeRoutingInfo=" & IncludeRoutingInfo.ToString(), Nothing)
    End Function

    Public Sub GetActive24x7ChannelsAsync(IncludeRoutingInfo As Boolean, fnResponse As Action(Of Live24x7ChannelSummary()), fnError As Action(Of Exception))
      GetAsync(Of Live24x7ChannelSummary())("LiveChannels?IncludeRoutingInfo=" & IncludeRoutingInfo.ToString(), fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' M2Common.Util.ToCSV joins the known IDs into the EncoderIDs query value, and the server's
    ''' Boolean is returned as is.
    ''' </summary>
    Public Function CheckFor24x7StreamChange(knownStreamingEncoderIDs As Short()) As Boolean Implements IEncoderPresentationService.CheckFor24x7StreamChange
      Return [Get](Of Boolean)("Check24x7StreamChanges?EncoderIDs=" & M2Common.Util.ToCSV(knownStreamingEncoderIDs), Nothing)
    End Function

    ''' <summary>
    ''' Concatenating a Boolean with &amp; also gives "True" or "False", so ID 12 with the default
    ''' produces "12/DashboardData?ForceEventIdRefresh=False".
    ''' </summary>
    Public Function DashboardData(EncoderID As Integer, Optional forceEventIdRefresh As Boolean = False) As EncoderDashboardData Implements IEncoderPresentationService.DashboardData
      Return [Get](Of EncoderDashboardData)(EncoderID & "/DashboardData?ForceEventIdRefresh=" & forceEventIdRefresh, Nothing)
    End Function

    ''' <summary>
    ''' This method uses the base GetV1 helper with separate "Devices" and "Index" arguments and the
    ''' encoder ID instead of a composed path, and it is not mapped to the interface.
    ''' </summary>
    Public Function GetG3DeviceList(EncoderID As Integer) As ComponentListResponse
      Return GetV1(Of ComponentListResponse)("Devices", "Index", EncoderID, Nothing, Nothing)
    End Function


  End Class

End Namespace

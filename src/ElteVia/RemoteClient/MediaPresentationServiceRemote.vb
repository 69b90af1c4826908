' Client-side implementation of the media presentation service that turns each call into a GET,
' POST or PUT through RemoteClientBase helpers, with "Media" given to the base. Reads fetch
' recordings, status lists, viewing URLs and live media. Writes create media, report upload and
' transcoding progress, publish, start transcoding and change a status or archive URL. Blocking
' methods return the deserialized reply, while Async variants pass it to fnResponse or fnAction
' and pass failures to fnError.
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.OrganizationModels
Imports ElteVia.PresentationModels.UserModels
Imports ElteVia.PresentationServiceInterfaces
Imports System.Threading.Tasks
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.PresentationModels.DocumentModels
Imports ElteVia.Models.PresentationModels.GeneralModels

Namespace RemoteClient
  Partial Public Class MediaPresentationServiceRemote : Inherits RemoteClientBase : Implements IMediaPresentationService

    Public Sub New(connectionInfo As ConnectionInfo, fnIsConnected As Func(Of Boolean))
      MyBase.New("Media", connectionInfo, fnIsConnected)
    End Sub

#Region " Read "

    ''' <summary>
    ''' The meeting ID follows the "FromMeeting/" segment, so 40 gives "FromMeeting/40";
    ''' GetRecordingViewAsync below uses the same path under a different name.
    ''' </summary>
    Public Function GetByMeeting(MeetingID As Integer) As MediaRecordingView Implements IMediaPresentationService.GetByMeeting
      Return [Get](Of MediaRecordingView)("FromMeeting/" & MeetingID, Nothing)
    End Function

    Public Sub GetRecordingViewAsync(MeetingID As Integer, fnResponse As Action(Of MediaRecordingView), fnError As Action(Of Exception))
      GetAsync(Of MediaRecordingView)("FromMeeting/" & MeetingID, fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' Posts the new start time for one media item to "{MediaID}/UpdateStartTime" and returns the
    ''' refreshed recording view.
    ''' </summary>
    Public Function UpdateMediaStartTime(MediaID As Integer, StartTime As MediaPostStartTimeView) As MediaRecordingView Implements IMediaPresentationService.UpdateMediaStartTime
      Return Post(Of MediaPostStartTimeView, MediaRecordingView)(MediaID & "/UpdateStartTime", StartTime)
    End Function

    Public Sub UpdateMediaStartTimeAsync(MediaID As Integer, StartTime As MediaPostStartTimeView, fnResponse As Action(Of MediaRecordingView), fnError As Action(Of Exception))
      PostAsync(Of MediaPostStartTimeView, MediaRecordingView)(MediaID & "/UpdateStartTime", StartTime, fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' Both progress reports go to fixed paths with no media ID in them, and the reply is the
    ''' resulting MediaStatusView.
    ''' </summary>
    Public Function ReportUploadProgress(UploadView As MediaUploadProgressView) As MediaStatusView Implements IMediaPresentationService.ReportUploadProgress
      Return Post(Of MediaUploadProgressView, MediaStatusView)("UploadProgress", UploadView)
    End Function

    Public Sub ReportUploadProgressAsync(Progress As MediaUploadProgressView, fnAction As Action(Of MediaStatusView), fnError As Action(Of Exception))
      PostAsync(Of MediaUploadProgressView, MediaStatusView)("UploadProgress", Progress, fnAction, fnError)
    End Sub

    Public Function ReportTranscodingProgress(TranscodingView As MediaTranscodeProgressView) As MediaStatusView Implements IMediaPresentationService.ReportTranscodingProgress
      Return Post(Of MediaTranscodeProgressView, MediaStatusView)("TranscodeProgress", TranscodingView)
    End Function

    Public Sub ReportTranscodingProgressAsync(Progress As MediaTranscodeProgressView, fnAction As Action(Of MediaStatusView), fnError As Action(Of Exception))
      PostAsync(Of MediaTranscodeProgressView, MediaStatusView)("TranscodeProgress", Progress, fnAction, fnError)
    End Sub

    ''' <summary>
    ''' The encoder ID travels as a query value, so 3 gives "Status?EncoderID=3".
    ''' </summary>
    Public Function GetStatusListByEncoder(EncoderID As Integer) As MediaStatusView() Implements IMediaPresentationService.GetStatusListByEncoder
      Return [Get](Of MediaStatusView())("Status?EncoderID=" & EncoderID, Nothing)
    End Function

    ''' <summary>
    ''' MediaIDs is appended to the query exactly as given, and no formatting or escaping is done
    ''' here.
    ''' </summary>
    Public Function GetMediaURLs(MediaIDs As String) As MediaViewingModel() Implements IMediaPresentationService.GetMediaURLs
      Return [Get](Of MediaViewingModel())("URLInfo?IDs=" & MediaIDs, Nothing)
    End Function

    ''' <summary>
    ''' The reply is read as List(Of MediaListView) and converted to an array to fit the interface,
    ''' while the Async form passes the list itself to fnAction.
    ''' </summary>
    Public Function GetList(Filter As MediaListFilter) As MediaListView() Implements IMediaPresentationService.GetList
      Return Post(Of MediaListFilter, List(Of MediaListView))("List", Filter).ToArray()
    End Function

    Public Sub GetListAsync(Filter As MediaListFilter, fnAction As Action(Of List(Of MediaListView)), fnError As Action(Of Exception))
      PostAsync(Of MediaListFilter, List(Of MediaListView))("List", Filter, fnAction, fnError)
    End Sub

    Public Function SetMediaPublished(Media As MediaPublishView) As MediaPublishView Implements IMediaPresentationService.SetMediaPublished
      Return Post(Of MediaPublishView, MediaPublishView)("Publish", Media)
    End Function

    ''' <summary>
    ''' The bare ID forms the path, so 15 gives "15", and the reply has the same MediaRecordingView
    ''' type as GetByMeeting.
    ''' </summary>
    Public Function GetDetailModel(ID As Integer) As MediaRecordingView Implements IMediaPresentationService.GetDetailModel
      Return [Get](Of MediaRecordingView)(ID.ToString(), Nothing)
    End Function

    ''' <summary>
    ''' An EncoderID of 0 (the default) or any negative value selects the unfiltered "Live" path,
    ''' while 5 gives "Live?EncoderID=5".
    ''' </summary>
    Public Function GetLiveMedia(Optional EncoderID As Integer = 0, Optional LastKnownRecordingMediaIDs As String = "") As MediaLiveSummaryView() Implements IMediaPresentationService.GetLiveMedia
      Dim retVal As MediaLiveSummaryView()
      If EncoderID > 0 Then
        retVal = [Get](Of MediaLiveSummaryView())("Live?EncoderID=" & EncoderID, Nothing)
      Else
        retVal = [Get](Of MediaLiveSummaryView())("Live", Nothing)
      End If
      Return retVal
    End Function
#End Region '--------------------------------------------------------------------

#Region " Write "

    ''' <summary>
    ''' Posting to the root path with the create view returns an OperationResult rather than the new
    ''' record.
    ''' </summary>
    Public Function CreateMedia(meetingOrEvent As MediaCreateView) As OperationResult Implements IMediaPresentationService.CreateMedia
      Return Post(Of MediaCreateView, OperationResult)("", meetingOrEvent)
    End Function

    ''' <summary>
    ''' The file name is sent both in the query and as the body. The reply is read as Object, and
    ''' its string form, or Nothing when the reply is Nothing, is wrapped in an already-completed
    ''' Task, so the call blocks before returning.
    ''' </summary>
    Public Function CopyS3Files(fileName As String, mediaId As Integer) As Task(Of String) Implements IMediaPresentationService.CopyS3Files
      Dim retVal = Post(Of String, Object)($"/CopyS3Files?fileName={fileName}&id={mediaId}", fileName)
      Return Task.FromResult(retVal?.ToString())
    End Function

    Public Function StartTranscoding(id As Integer, request As MediaTranscodeRequestView) As MediaTranscodeResponseView Implements IMediaPresentationService.StartTranscoding
      Return Post(Of MediaTranscodeRequestView, MediaTranscodeResponseView) _
        (id & "/StartTranscoding", request)
    End Function

    ''' <summary>
    ''' Both status methods put id in the query and also send it as the PUT body, with the enum
    ''' member name as status, giving "/UpdateStatus?id=9&amp;status={name}".
    ''' </summary>
    Public Function UpdateStatus(id As Integer, status As Enums.MediaStatus) As OperationResult Implements IMediaPresentationService.UpdateStatus
      Return Put(Of Integer, OperationResult)($"/UpdateStatus?id={id}&status={status.ToString}", id, Nothing)
    End Function

    Public Function UpdateMediaStatus(id As Integer, status As Enums.MediaStatus) As OperationResult Implements IMediaPresentationService.UpdateMediaStatus
      Return Put(Of Integer, OperationResult)($"/UpdateMediaStatus?id={id}&status={status.ToString}", id, Nothing)
    End Function

    ''' <summary>
    ''' url is placed in the query as given, and id is again sent as the body.
    ''' </summary>
    Public Function SetMediaArchiveURL(id As Integer, url As String) As OperationResult Implements IMediaPresentationService.SetMediaArchiveURL
      Return Put(Of Integer, OperationResult)($"/SetMediaArchiveURL?id={id}&url={url.ToString}", id, Nothing)
    End Function

#End Region '--------------------------------------------------------------------


  End Class

End Namespace

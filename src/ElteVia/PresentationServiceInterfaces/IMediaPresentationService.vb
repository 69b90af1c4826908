' Contract for media recordings: reads by meeting or ID, per-encoder status, file download URLs,
' upload and transcoding progress reports, lists, publishing, live media, S3 storage, and
' agent-side create, status, delete, transcript and transcoding calls. Most agent-side calls
' return OperationResult.
Imports M2Common
Imports M2Common.LookupModels
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.DocumentModels
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports ElteVia.Models.PresentationModels.MappingModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.MeetingsModels

Namespace PresentationServiceInterfaces
Public Interface IMediaPresentationService

#Region "General"

    Function GetByMeeting(ByVal MeetingID As Integer) As MediaRecordingView
    Function GetDetailModel(ByVal ID As Integer) As MediaRecordingView

#End Region

#Region "Encoder"

    Function GetStatusListByEncoder(EncoderID As Integer) As MediaStatusView()

#End Region

#Region "File"

    Function GetMediaFileDownloadURL(MediaFileID As Integer) As DataFileModel

#End Region

#Region "Commands"

    Function UpdateMediaStartTime(MediaID As Integer, StartTime As MediaPostStartTimeView) As MediaRecordingView

    ''' <summary>
    ''' Both progress reports return a MediaStatusView rather than OperationResult.
    ''' </summary>
    Function ReportUploadProgress(UploadView As MediaUploadProgressView) As MediaStatusView

    Function ReportTranscodingProgress(TranscodingProgress As MediaTranscodeProgressView) As MediaStatusView

#End Region

#Region "Lists"

    ''' <summary>
    ''' Takes the same MediaListFilter input as GetListGrouped, which returns MediaListGroup items
    ''' instead of a flat MediaListView array.
    ''' </summary>
    Function GetList(Filter As MediaListFilter) As MediaListView()
    Function GetListGrouped(Filter As MediaListFilter) As MediaListGroup()

#End Region

#Region "Others"

    ''' <summary>
    ''' Set Media Published
    ''' </summary>
    ''' <param name="Media"></param>
    Function SetMediaPublished(Media As MediaPublishView) As MediaPublishView

    ''' <summary>
    ''' Takes all media IDs as one String, yet returns an array of MediaViewingModel.
    ''' </summary>
    Function GetMediaURLs(MediaIDs As String) As MediaViewingModel()

    ''' <summary>
    ''' Gets live media for display
    ''' </summary>
    Function GetLiveMedia(Optional EncoderID As Integer = 0, Optional LastKnownRecordingMediaIDs As String = "") As MediaLiveSummaryView()

#End Region

#Region "S3 Related"

    ''' <summary>
    ''' Upload and copy return Task(Of String) and run asynchronously; GetPresignedURL and
    ''' GetS3BucketSTSToken are synchronous.
    ''' </summary>
    Function UploadMedia(fileName As String, fileStream As IO.Stream, contentType As String) As Task(Of String)
    Function CopyS3Files(fileName As String, mediaId As Integer) As Task(Of String)
    Function GetPresignedURL(fileName As String) As String
    Function GetS3BucketSTSToken() As S3Credentials

#End Region

#Region "Web/App Agent Related"

    Function CreateMedia(mediaToCreate As MediaCreateView) As OperationResult
    ''' <summary>
    ''' UpdateStatus, AddUpdateMediaFile and UpdateMediaStatus take the same id and MediaStatus
    ''' parameters, so to callers only the method chosen tells them apart.
    ''' </summary>
    Function UpdateStatus(id As Integer, status As MinuteTraqMisc.Enums.MediaStatus) As OperationResult
    Function AddUpdateMediaFile(id As Integer, status As MinuteTraqMisc.Enums.MediaStatus) As OperationResult
    Function UpdateMediaStatus(id As Integer, status As MinuteTraqMisc.Enums.MediaStatus) As OperationResult
    Function Delete(id As Integer) As OperationResult
    Function PostTranscript(id As Integer, Transcript As MediaTranscriptUploadView) As OperationResult
    ''' <summary>
    ''' The only call in this region that returns a response model instead of OperationResult.
    ''' </summary>
    Function StartTranscoding(id As Integer, request As MediaTranscodeRequestView) As MediaTranscodeResponseView
    Function SetMediaArchiveURL(id As Integer, url As String) As OperationResult

#End Region

End Interface
End Namespace

' Turns media operations into calls on the remote controller. GETs fetch recordings, download
' links, presigned URLs and storage credentials. POSTs send grouped-list filters and transcripts,
' PUTs carry uploads and status updates, and one call is a DELETE. UploadMedia runs synchronously
' and wraps its result in a finished Task, so the transfer completes before the caller gets the
' Task. Delete builds its result locally from the ID instead of reading a reply.
Imports System.IO
Imports System.Threading.Tasks
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.PresentationModels.DocumentModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports ElteVia.Models.PresentationModels.MappingModels
Imports ElteVia.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class MediaPresentationServiceRemote

        ''' <summary>
        ''' The recording of a meeting, as GetRecordingViewAsync fetches it.
        ''' </summary>
        Public Function GetRecordingView(MeetingID As Integer) As MediaRecordingView
            Return [Get](Of MediaRecordingView)("FromMeeting/" & MeetingID, Nothing)
        End Function

        Public Function GetMediaFileDownloadURL(MediaFileID As Integer) As DataFileModel Implements IMediaPresentationService.GetMediaFileDownloadURL
            Return [Get](Of DataFileModel)("File/" & MediaFileID & "/DownloadURL", Nothing)
        End Function

        Public Function GetListGrouped(Filter As MediaListFilter) As MediaListGroup() Implements IMediaPresentationService.GetListGrouped
            ' The reply is read as a List and copied into the array the interface returns.
            Return Post(Of MediaListFilter, List(Of MediaListGroup))("ListGrouped", Filter).ToArray()
        End Function

        ''' <summary>
        ''' The stream goes up as the body of a PUT; the reply is the stored file's name. The format
        ''' is the file name's extension (the content type is not sent).
        ''' </summary>
        Public Function UploadMedia(fileName As String, fileStream As Stream, contentType As String) As Task(Of String) Implements IMediaPresentationService.UploadMedia
            ' GetExtension keeps the dot, so "clip.MP4" gives ".MP4" and the format sent is "MP4";
            ' a name with no extension gives an empty format.
            Dim sFormat As String = Path.GetExtension(If(fileName, String.Empty)).TrimStart("."c)
            Dim sResult = UploadStream(Of String)("Upload?fileName=" & Uri.EscapeDataString(If(fileName, String.Empty)), fileStream, sFormat, Nothing)
            ' Task.FromResult wraps a value already computed; the upload has finished before the
            ' Task is returned.
            Return Task.FromResult(sResult)
        End Function

        Public Function GetPresignedURL(fileName As String) As String Implements IMediaPresentationService.GetPresignedURL
            Return [Get](Of String)("PresignedURL?fileName=" & Uri.EscapeDataString(If(fileName, String.Empty)), Nothing)
        End Function

        Public Function GetS3BucketSTSToken() As S3Credentials Implements IMediaPresentationService.GetS3BucketSTSToken
            Return [Get](Of S3Credentials)("S3BucketSTSToken", Nothing)
        End Function

        Public Function AddUpdateMediaFile(id As Integer, status As Enums.MediaStatus) As OperationResult Implements IMediaPresentationService.AddUpdateMediaFile
            ' The ID goes both in the query and as the body, and the status is sent by its enum
            ' name. Unlike the other actions, this path starts with "/".
            Return Put(Of Integer, OperationResult)($"/AddUpdateMediaFile?id={id}&status={status.ToString}", id, Nothing)
        End Function

        Public Overloads Function Delete(id As Integer) As OperationResult Implements IMediaPresentationService.Delete
            MyBase.Delete(id.ToString())
            ' The DELETE's reply is not read; the result only echoes the ID passed in.
            Return New OperationResult With {.ID = id}
        End Function

        Public Function PostTranscript(id As Integer, Transcript As MediaTranscriptUploadView) As OperationResult Implements IMediaPresentationService.PostTranscript
            Return Post(Of MediaTranscriptUploadView, OperationResult)(id & "/Transcript", Transcript)
        End Function

    End Class
End Namespace

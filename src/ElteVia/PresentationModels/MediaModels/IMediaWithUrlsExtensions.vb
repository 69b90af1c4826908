' Helpers over IMediaWithUrls that treat a live media item with no stream URLs as unavailable.
' That one private test drives both the guard, which raises a permission error, and the list
' filter, which drops such items. The remaining functions check whether a media reference is
' empty, pick the largest download file, and match a download file back to its download URL.
Namespace PresentationModels.MediaModels
Public Module IMediaWithUrlsExtensions
    Public Sub ThrowErrorIfLiveRecordingUnavailable(media As IMediaWithUrls)
        If IsLiveRecordingUnavailable(media) Then M2Common.RecordUpdateResult.ThrowPermissionError("This media is not available on this network")
    End Sub

    Public Function FilterUnavailable(Of T As IMediaWithUrls)(ByVal medias As IEnumerable(Of T)) As IEnumerable(Of T)
        Return medias.Where(Function(x) Not IsLiveRecordingUnavailable(x))
    End Function

    Private Function IsLiveRecordingUnavailable(ByVal media As IMediaWithUrls) As Boolean
        ' Only the Live status with empty stream URLs counts as unavailable, so items with any
        ' other status pass even when they have no URLs.
        Return (media.Status = MinuteTraqMisc.Enums.MediaStatus.Live) AndAlso (M2Common.Util.IsEmpty(media.StreamURLs))
    End Function

    Public Function IsEmpty(ByVal media As IMediaWithUrls) As Boolean
        ' An ID of 0 counts as empty, the same as Nothing.
        Return media Is Nothing OrElse media.ID = 0
    End Function

    ''' <summary>
    ''' The largest file by FileSize is taken as the best quality. This is the only member here
    ''' marked as an extension.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function BestQualityDownloadFile(ByVal media As IMediaWithUrls) As ElteVia.PresentationModels.DocumentModels.DataFileModel
        Return M2Common.Util.MaxElement(media.DownloadFiles, Function(m) m.FileSize)
    End Function

    Public Function GetMediaURLFromFile(ByVal media As IMediaWithUrls, ByVal file As ElteVia.PresentationModels.DocumentModels.DataFileModel) As MediaURL
        ' The comparison ignores case through ToLower on both sides and returns Nothing when no
        ' download URL matches.
        Return M2Common.Util.Ne(media.DownloadURLs).FirstOrDefault(Function(x) x.URL.ToLower() = file.DownloadURL.ToLower())
    End Function
End Module
End Namespace

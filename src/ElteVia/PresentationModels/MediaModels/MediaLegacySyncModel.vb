' Flat snapshot of a database media row. The row constructor always copies the ID, copies each
' nullable file column only when it is set, and reduces the transcode status to a single finished
' flag. Any skipped field keeps its default value of Nothing, 0 or the minimum date.
Imports M2Common

Namespace PresentationModels.MediaModels
Public Class MediaLegacySyncModel
    Sub New()

    End Sub

    Sub New(media As DB_1_0.MediaRow)
        ID = media.MediaID
        If Not media.IsFileFormatNull() Then
            FileFormat = media.FileFormat
        End If
        If Not media.IsFileSizeNull() Then
            FileSize = media.FileSize
        End If
        If Not media.IsFileSizeMP4Null() Then
            FileSizeMP4 = media.FileSizeMP4
        End If
        If Not media.IsFileUpdatedNull() Then
            FileUpdated = media.FileUpdated
        End If
        ' True only for the Available status, so every other status gives False.
        TranscodeFinished = (media.TranscodeStatusID = MinuteTraqMisc.Enums.TranscodeStatus.Available)
    End Sub

    Public ID As Integer
    Public FileFormat As String
    Public FileSize As Long
    Public FileSizeMP4 As Long
    Public FileUpdated As Date
    Public TranscodeFinished As Boolean
End Class
End Namespace

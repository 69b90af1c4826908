' Holds settings for an upload target: its storage path, allowed extensions, and image thumbnail
' dimensions.
Namespace PresentationModels.UploadModels
Public Class UploadConfig
    Public Property Path As String
    Public Property Extensions As String
    Public Property IsImage As Boolean
    Public Property ThumbnailWidth As Long
    Public Property ThumbnailHeight As Integer
End Class
End Namespace

' Holds the full, embed and download URLs for one web link.
Namespace Models.PresentationModels.GeneralModels
Public Class WebLinkModel
    Public Property FullURL As String
    Public Property EmbedURL As String
    Public Property DownloadURL As String

    Public Sub New()
    End Sub
End Class
End Namespace

' Pairs a media ID with an optional publish date, where Nothing means no date is set.
Namespace PresentationModels.MediaModels
Public Class MediaPublishView
    Public Property ID As Integer
    Public Property PublishDate As DateTime?
End Class
End Namespace

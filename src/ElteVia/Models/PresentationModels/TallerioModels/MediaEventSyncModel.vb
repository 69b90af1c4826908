' Declares a media event sync model that has no members.
Namespace Models.PresentationModels.TallerioModels
Public Class MediaEventSyncModel

End Class
End Namespace

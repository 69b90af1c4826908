' Declares an event creation settings model that has no members.
Namespace Models.PresentationModels.TallerioModels
Public Class EventCreationSettingsModel

End Class
End Namespace

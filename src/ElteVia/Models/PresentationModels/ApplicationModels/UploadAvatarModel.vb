' Carries an uploaded avatar's name and its image content as Base64 text.
Namespace Models.PresentationModels.ApplicationModels
  Public Class UploadAvatarModel
    Public Property Name As String

    Public Property Base64Data As String
  End Class
End Namespace

' Carries avatar data for one application. The two-argument Friend constructor sets only
' ApplicationID and Url, and leaves the other properties at their defaults.
Namespace Models.PresentationModels.ApplicationModels
  Public Class ApplicationSubmitAvatarModel
    Friend Sub New()
    End Sub

    Friend Sub New(ApplicationID As Integer, ApplicationAvatarUrl As String)
      Me.ApplicationID = ApplicationID
      Url = ApplicationAvatarUrl
    End Sub

    Public Property Url As String

    Public Property ApplicationID As Long

    Public Property UserID As Integer

    Public Property NewImageID As String

    Public Property ApplicationWithoutAvatar As Boolean
  End Class
End Namespace

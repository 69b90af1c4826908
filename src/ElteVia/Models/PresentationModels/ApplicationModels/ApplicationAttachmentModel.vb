' Identifies one attachment by its application's ID and its unique name.
Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationAttachmentModel
        Public Property ApplicationID As Integer
        Public Property UniqueName As String
    End Class
End Namespace

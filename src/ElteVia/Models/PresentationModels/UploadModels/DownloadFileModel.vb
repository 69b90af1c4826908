' Identifies one file by ID, name, unique name and upload type.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.UploadModels
    Public Class DownloadFileModel
        Public Property Name As String

        Public Property Id As Integer

        Public Property Type As UploadTypes

        Public Property UniqueName As String
    End Class
End Namespace

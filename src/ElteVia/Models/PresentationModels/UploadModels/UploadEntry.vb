' Two plain upload data shapes: UploadEntry holds an id, an UploadTypes value, file name, byte
' length and content type, while UploadEntryResult holds name, unique name, size, type and URL as
' public fields.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.UploadModels

    Public Class UploadEntry

        Public Property Id As Long
        Public Property Type As UploadTypes
        Public Property FileName As String
        Public Property ContentLength As Long
        Public Property ContentType As String

    End Class

    Public Class UploadEntryResult
        Public Name As String
        Public UniqueName As String
        Public Size As Long
        Public Type As String
        Public Url As String
    End Class
End Namespace

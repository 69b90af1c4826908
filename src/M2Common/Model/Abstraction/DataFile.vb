' Describes a downloadable data file by kind, ID, format, update time and URL; FileType is written
' to JSON by enum name.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace Model.Abstraction
Public Class DataFile
    <JsonConverter(GetType(StringEnumConverter))>
    Public Property FileType As DataFileType
    Public Property ID As Long
    Public Property FileUpdated As DateTime
    Public Property FileFormat As String
    Public Property DownloadURL As String

    Public Sub New()

    End Sub
End Class
End Namespace

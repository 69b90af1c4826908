' Plain record for one data file: its type, format, size, last update time and download URL.
Imports MinuteTraqMisc.Enums

Namespace PresentationModels.DocumentModels
Public Class DataFileModel
	Public Property ID As Long
	Public Property FileType As DataFileType
	Public Property FileUpdated As DateTime
	Public Property FileFormat As String
	Public Property DownloadURL As String
	Public Property FileSize As Long

	Public Sub New()
	End Sub
End Class
End Namespace

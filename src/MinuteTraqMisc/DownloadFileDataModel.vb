''' <summary>
''' A file offered for download with a printout or by the services that hand out stored files.
''' </summary>
Public Class DownloadFileDataModel
End Class

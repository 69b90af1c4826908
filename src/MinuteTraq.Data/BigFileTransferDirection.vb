''' <summary>
''' Upload is 0 and Download is 1, with server-named aliases for each.
''' </summary>
Public Enum BigFileTransferDirection
  Upload
  Download
    DownloadFromServer = Download
    UploadToServer = Upload
End Enum

' Implementers return their attachments as an array of DownloadFileDataModel.
Namespace PrintingModels
    Public Interface IWithDownloadableAttachments
        Function GetAttachments() As DownloadFileDataModel()
    End Interface
End Namespace

' Remote e-signature folder operations keyed by String folder IDs: fetch a folder, save document
' or certificate PDFs to a path, create a folder from attachment and signature files, update its
' status, and delete it.
Imports ElteVia.Models.PresentationModels.ESignatureModels

Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IESignatureRemoteService

#Region "Folder"

    Function GetFolder(ByVal folderId As String) As ESignatureServiceFolder
    Function GetDocumentPdf(ByVal folderId As String, ByVal documentId As String, ByVal savePath As String) As String
    Function GetDocumentCertificatePdf(ByVal folderId As String, ByVal savePath As String) As String
    Function CreateFolder(ByVal folder As ESignatureServiceFolder, attachmentFilePath As String, attachmentId As Long, ByVal signatureFilePaths As String()) As ESignatureServiceFolder
    ''' <summary>
    ''' inWorkflow defaults to False when omitted.
    ''' </summary>
    Function UpdateFolderStatus(ByVal folder As ESignatureServiceFolder, attachmentId As Long, Optional ByVal inWorkflow As Boolean = False) As ESignatureUpdateStatusResponse
    Sub DeleteFolder(ByVal folder As ESignatureServiceFolder)

#End Region

End Interface
End Namespace

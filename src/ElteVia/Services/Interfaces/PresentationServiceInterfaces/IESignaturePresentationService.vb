Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Models.PresentationModels.ESignatureModels

Namespace Services.Interfaces.PresentationServiceInterfaces
''' <summary>
''' Every member is keyed by the attachment ID, a Long, never by a folder ID.
''' </summary>
Public Interface IESignaturePresentationService

    ''' <summary>Gets eSignature Folder for Attachment</summary>
    ''' <param name="AttachmentID">Attachment ID</param>
    Function GetESignatureFolder(ByVal AttachmentID As Long) As ESignatureFolderModel

    ''' <summary>Updates eSignature Folder for Attachment</summary>
    ''' <param name="AttachmentID">Attachment ID</param>
    ''' <param name="folder">Folder model</param>
    Function UpdateESignatureFolder(ByVal AttachmentID As Long, ByVal folder As ESignatureFolderModel) As ESignatureFolderModel

    ''' <summary>Deletes eSignature Folder for Attachment</summary>
    ''' <param name="AttachmentID">Attachment ID</param>
    Sub DeleteESignatureFolder(ByVal AttachmentID As Long)

End Interface
End Namespace

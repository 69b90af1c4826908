Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Models.PresentationModels.WorkflowModels

Namespace Services.Interfaces.PresentationServiceInterfaces
''' <summary>
''' IDs are Long. CreateOrUpdate returns an AttachmentHeader, not the full AttachmentDetailModel.
''' </summary>
Public Interface IAttachmentPresentationService

    ''' <summary>
    ''' Saves or creates attachment
    ''' </summary>
    ''' <param name="attachment">Attachment to save</param>
    Function CreateOrUpdate(ByVal attachment As AttachmentEditModel) As AttachmentHeader

    ''' <summary>
    ''' Gets attachments list
    ''' </summary>
    ''' <param name="Filter">Filter options</param>
    Function GetList(ByVal Filter As AttachmentFilter) As AttachmentHeader()

    ''' <summary>
    ''' Gets attachment detail
    ''' </summary>
    ''' <param name="ID">Attachment ID</param>
    Function GetByID(ByVal ID As Long) As AttachmentDetailModel

    ''' <summary>
    ''' Same shape as the document upload, with a progress callback in and a FileToken out.
    ''' </summary>
    Function UploadTemporaryFile(ByVal stream As IO.Stream, ByVal fileFormat As String, progressCallback As Action(Of FileTransferProgress)) As FileToken

#Region "ESignature Step"

    ''' <summary>
    ''' Both signature-step members take a Long ID.
    ''' </summary>
    Function UpdateSignatureStep(ByVal ID As Long, ByVal newStatus As ResolutionApprovalStatus) As ResolutionWorkStep
    Function CreateSignatureStep(ByVal ID As Long) As ESignatureWorkItemUpdateModel

#End Region

End Interface
End Namespace

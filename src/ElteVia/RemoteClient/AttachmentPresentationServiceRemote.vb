' Client for attachment and e-signature operations, routed under "Attachment". Each method maps to
' one inherited helper call. Lists and creation send a model as the body. Single records are
' addressed by their ID as the first path segment, and the e-signature folder and signature work
' item are sub-resources under that ID. File content goes through UploadStream, which is given the
' progress callback and returns a FileToken.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Public Class AttachmentPresentationServiceRemote : Inherits RemoteClientBase
        Implements IAttachmentPresentationService, IESignaturePresentationService

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("Attachment", connectionInfo, fnIsConnected)
        End Sub

        ''' <summary>
        ''' The reply is read as a list and converted to an array to match the interface's return
        ''' type.
        ''' </summary>
        Public Function GetList(Filter As AttachmentFilter) As AttachmentHeader() Implements IAttachmentPresentationService.GetList
            Return Post(Of AttachmentFilter, List(Of AttachmentHeader))("List", Filter).ToArray
        End Function

        Public Function CreateOrUpdate(Attachment As AttachmentEditModel) As AttachmentHeader Implements IAttachmentPresentationService.CreateOrUpdate
            ' An empty path posts the model to the "Attachment" root itself.
            Return Post(Of AttachmentEditModel, AttachmentHeader)("", Attachment)
        End Function

        Public Function GetByID(ID As Long) As AttachmentDetailModel Implements IAttachmentPresentationService.GetByID
            Return [Get](Of AttachmentDetailModel)(ID.ToString, Nothing)
        End Function

        Public Function UploadTemporaryFile(stream As IO.Stream, fileFormat As String, progressCallback As Action(Of FileTransferProgress)) As FileToken Implements IAttachmentPresentationService.UploadTemporaryFile
            Return UploadStream(Of FileToken)("Upload", stream, fileFormat, progressCallback)
        End Function

        Public Function GetESignatureFolder(ID As Long) As ESignatureFolderModel Implements IESignaturePresentationService.GetESignatureFolder
            Return [Get](Of ESignatureFolderModel)(String.Format("{0}/ESignatureFolder", ID), Nothing)
        End Function

        Public Function UpdateESignatureFolder(ID As Long, folder As ESignatureFolderModel) As ESignatureFolderModel Implements IESignaturePresentationService.UpdateESignatureFolder
            Return Post(Of ESignatureFolderModel, ESignatureFolderModel)(String.Format("{0}/ESignatureFolder", ID), folder)
        End Function

        Public Function UpdateSignatureStep(ID As Long, newStatus As Enums.ResolutionApprovalStatus) As Models.PresentationModels.WorkflowModels.ResolutionWorkStep Implements IAttachmentPresentationService.UpdateSignatureStep
            ' The new status travels in the path as its enum member name. For example, ID 12 gives
            ' "12/SignatureWorkItem/" followed by that name, and the body is an empty string.
            Return Put(Of String, Models.PresentationModels.WorkflowModels.ResolutionWorkStep)(String.Format("{0}/SignatureWorkItem/{1}", ID, newStatus.ToString), "", Nothing)
        End Function

        Public Function CreateSignatureStep(ID As Long) As Models.PresentationModels.WorkflowModels.ESignatureWorkItemUpdateModel Implements IAttachmentPresentationService.CreateSignatureStep
            ' Uses the same "{ID}/SignatureWorkItem" path as UpdateSignatureStep but has no status
            ' segment, and sends an empty string body.
            Return Post(Of String, Models.PresentationModels.WorkflowModels.ESignatureWorkItemUpdateModel)(String.Format("{0}/SignatureWorkItem", ID), "")
        End Function

        Public Sub DeleteESignatureFolder(AttachmentID As Long) Implements IESignaturePresentationService.DeleteESignatureFolder
            Delete(String.Format("{0}/ESignatureFolder", AttachmentID), Nothing)
        End Sub
    End Class
End Namespace

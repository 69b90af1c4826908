' Voids an attachment's e-signature folder, asking the remote service first. Only if that call
' returns a folder does the code mark the local copy Void and save it, reset any e-signature
' approval step for the attachment, and notify the application. The returned ESigVoidResult
' carries the saved local folder, or Nothing when the remote update returned nothing.
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.Services.Interfaces
Imports ElteVia.Models.PresentationModels
Imports ElteVia.Models.PresentationModels.ESignatureModels

Public Class ESignatureVoidHelper

    Public Shared Function VoidAttachment(ByVal remoteService As PresentationServiceInterfaces.IESignatureRemoteService, ByVal presentationService As PresentationServiceInterfaces.IESignaturePresentationService, ByVal attachmentService As PresentationServiceInterfaces.IAttachmentPresentationService, ByVal attachment As M2Common.DB_1_0.AttachmentRow, ByVal folder As AttachmentModels.ESignatureFolderModel) As ESigVoidResult
        Dim result As New ESigVoidResult()

        'Update the folder in the API
        Dim folderVoided = remoteService.UpdateFolderStatus(New ESignatureServiceFolder() With {.Id = folder.FolderID, .Status = MinuteTraqMisc.Enums.FolderStatus.Void}, folder.Attachment.ID, False)

        If folderVoided IsNot Nothing Then
            'Update our local folder
            result.UpdatedFolder = presentationService.GetESignatureFolder(attachment.AttachmentID)
            ' The folder is read fresh, set to Void, then saved. The result keeps the object
            ' returned by UpdateESignatureFolder rather than the one that was edited.
            result.UpdatedFolder.FolderStatus = Enums.FolderStatus.Void
            result.UpdatedFolder = presentationService.UpdateESignatureFolder(attachment.AttachmentID, result.UpdatedFolder)

            ' Looks in the in-memory ResolutionApproval table for a step of the e-signature work
            ' item type on this attachment. The enum contributes its numeric value to the filter
            ' text.
            Dim hasWorkflowStep = attachment.DS.ResolutionApproval.Select("AttachmentID=" & attachment.AttachmentID & " and WorkItemTypeID=" & Enums.WorkItemType.ESignature).Any()

            Dim updatedStep As WorkflowModels.ResolutionWorkStep = Nothing

            ' Without such a step updatedStep stays Nothing, and the change event carries a null
            ' WorkItem.
            If hasWorkflowStep = True Then
                updatedStep = attachmentService.UpdateSignatureStep(attachment.AttachmentID, Enums.ResolutionApprovalStatus.ResponseNeeded)
            End If

            'notify subscribers that the folder was updated and pass along any workflow step changes if applicable
            Main.App.OnESignatureFolderChanged(result.UpdatedFolder, New WorkflowModels.ESignatureWorkItemUpdateModel() With {.WorkItem = updatedStep})
        End If

        Return result

    End Function

    ''' <summary>
    ''' Outcome of VoidAttachment. UpdatedFolder is Nothing when the remote status update returned
    ''' nothing.
    ''' </summary>
    Public Class ESigVoidResult

        Public Property UpdatedFolder As AttachmentModels.ESignatureFolderModel

    End Class

End Class

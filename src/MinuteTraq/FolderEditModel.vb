Option Compare Text

Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Models.PresentationModels.ESignatureModels
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels

''' <summary>
''' The e-signature folder of one attachment as frmESignature edits it: the recipients in
''' signing order with their tags, the message and the expiry settings. It turns into the folder
''' the signing service receives and into the folder record kept with the attachment.
''' </summary>
Public Class FolderEditModel

    Public Property AttachmentID As Long
    Public Property AttachmentTitle As String
    Public Property FolderID As String
    Public Property Status As FolderStatus = FolderStatus.Draft
    Public Property Recipients As New List(Of ESignatureUser)
    Public Property Subject As String = String.Empty
    Public Property Message As String = String.Empty
    Public Property ExpireDays As Integer
    Public Property WarnDays As Integer

    ''' <summary>
    ''' A new folder for the attachment, or the one kept with it when there is one.
    ''' </summary>
    Public Shared Function FromFolder(ByVal AttachmentID As Long, ByVal AttachmentTitle As String, ByVal folder As ESignatureFolderModel) As FolderEditModel
        Dim oModel As New FolderEditModel With {.AttachmentID = AttachmentID, .AttachmentTitle = AttachmentTitle}
        If folder IsNot Nothing Then
            oModel.FolderID = folder.FolderID
            oModel.Status = folder.FolderStatus
            If folder.Recipients IsNot Nothing Then
                oModel.Recipients.AddRange(folder.Recipients.OrderBy(Function(r) r.SigningOrder))
            End If
        End If
        Return oModel
    End Function

    ''' <summary>
    ''' The folder as the signing service takes it: the recipients, the status and the options.
    ''' </summary>
    Public Function ToServiceFolder() As ESignatureServiceFolder
        Return New ESignatureServiceFolder With {
            .Id = FolderID,
            .Status = Status,
            .Users = Recipients.ToArray(),
            .Options = New Options With {
                .EmailSubject = Subject,
                .AllSignersMessage = Message,
                .ExpireRequestAfterSubmissionDays = ExpireDays,
                .SendWarningsPriorExpirationDays = WarnDays}}
    End Function

    ''' <summary>
    ''' The folder record kept with the attachment; the editor is the current user.
    ''' </summary>
    Public Function ToFolderModel() As ESignatureFolderModel
        Return New ESignatureFolderModel With {
            .Attachment = New Lookup With {.ID = AttachmentID, .Name = AttachmentTitle},
            .FolderID = FolderID,
            .FolderStatus = Status,
            .Editor = New Lookup With {.ID = M2Common.Main.Master.CurrentUser.UserID, .Name = M2Common.Main.Master.CurrentUser.UserName},
            .Created = Now,
            .Recipients = Recipients.ToList()}
    End Function

End Class

' Contract for uploaded files: storing a stream as an upload entry, saving avatars, downloading by
' ID, resolving attachment paths and file details, moving an uploaded file onto an application,
' and reading an attachment's size.
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.PresentationModels.UploadModels
Imports M2Common
Imports MinuteTraqMisc

Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IUploadPresentationService

    Function UploadFile(Stream As IO.Stream,
                        UploadEntity As UploadEntry) As UploadEntryResult

    Function UploadAvatar(FileModel As UploadAvatarModel,
                          NewFilName As String) As Integer

    ''' <summary>
    ''' The file ID is a string and must be paired with an Integer application hash code.
    ''' </summary>
    Function DownloadFile(ID As String,
                          ApplicationHashCode As Integer) As DownloadFileDataModel

    Function GetAttachmentPath(applicationAttachmentID As String) As DownloadFileDataModel

    Function GetFileDetails(EntityId As Integer,
                            UploadType As Enums.UploadTypes,
                            MediaPath As String) As DownloadFileModel()
    ''' <summary>
    ''' A Sub, so a move reports no result to the caller.
    ''' </summary>
    Sub MoveUploadedFile(ApplicationID As Integer,
                         AttachmentName As String,
                         UniqueId As String)

    Function GetAttachmentSize(UniqueFileId As String) As Integer

End Interface
End Namespace

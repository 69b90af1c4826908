' Client-side service for other documents that also moves their files. SaveAndUpload uploads the
' file, saves the record, and then caches the local copy. GetWithFile loads a record and then
' fetches its file through DownloadFile. The LocalFileHelper set in the constructor is the shared
' state that the caching step depends on.
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.OtherDocumentsModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
''' <summary>
''' Remote implementation of the IDocumentPresentationService
''' </summary>
Public Class OtherDocumentsPresentationServiceRemote
    Inherits RemoteClientBase
    Implements IDocumentPresentationService

    Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, localFileService As ILocalFileHelperService, fnIsConnected As Func(Of Boolean))
        MyBase.New("OtherDocument", connectionInfo, fnIsConnected)
        ' SaveAndUpload later passes this helper to CacheUploadedFile, so it must be assigned
        ' before any upload.
        Me.LocalFileHelper = localFileService
    End Sub


    ''' <summary>
    ''' Overloads keeps the base Delete reachable, and the String argument makes the inner call bind
    ''' to the base method.
    ''' </summary>
    Public Overloads Sub Delete(id As Long) Implements IDocumentPresentationService.Delete
        Me.Delete(id.ToString(), Nothing)
    End Sub

    Public Function GetByID(id As Long) As OtherDocumentView Implements IDocumentPresentationService.GetByID
        Return Me.Get(Of OtherDocumentView)(id.ToString(), Nothing)
    End Function

    Public Function CreateOrUpdate(document As OtherDocumentView) As OtherDocumentView Implements IDocumentPresentationService.CreateOrUpdate
        Return Me.Post(Of OtherDocumentView, OtherDocumentView)("", document)
    End Function

    Public Function CreateNew(typeID As Integer) As OtherDocumentView Implements IDocumentPresentationService.CreateNew
        ' The Integer is converted to text by the concatenation, so 7 gives "New?TypeID=7" and
        ' needs no escaping.
        Return Me.Get(Of OtherDocumentView)("New?TypeID=" & typeID, Nothing)
    End Function

    Public Function UploadTemporaryFile(stream As IO.Stream, fileFormat As String, progressCallback As System.Action(Of FileTransferProgress)) As FileToken Implements IDocumentPresentationService.UploadTemporaryFile
        Return Me.UploadStream(Of FileToken)("Upload", stream, fileFormat, progressCallback)
    End Function

    ''' <summary>
    ''' This method is not an interface member. The upload runs first, so the record is posted with
    ''' whatever file reference UploadFileIfNeeded returns.
    ''' </summary>
    Public Function SaveAndUpload(document As OtherDocumentView, filePath As String, progressCallback As System.Action(Of FileTransferProgress)) As OtherDocumentView
        document.File = UploadFileIfNeeded(document.File, document.ID, filePath, "Upload", progressCallback)
        Dim returnVal As OtherDocumentView = CreateOrUpdate(document)
        ' The cache is keyed by the ID from the server's response, not by the ID that was sent.
        LocalFileHelperExtensions.CacheUploadedFile(Me.LocalFileHelper, document.File, returnVal.ID, filePath)
        Return returnVal
    End Function

    Public Function DownloadFile(id As Long) As DownloadStreamDataModel Implements IDocumentPresentationService.DownloadFile
        ' For id 42 the path is "42/File", and the tag marks the cached file as an other-document
        ' file.
        Return DownloadAndCacheFile(id & "/File", id, MinuteTraqMisc.Enums.DataFileType.OtherDocument)
    End Function

    Public Function GetWithFile(id As Long) As OtherDocumentView
        Dim model As OtherDocumentView = GetByID(id)
        ' DownloadFile is passed in so that the base helper fetches through this client's own
        ' download path.
        DownloadFileIfNeeded(model.File, model.ID, AddressOf DownloadFile)
        Return model
    End Function

End Class

End Namespace

Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.OtherDocumentsModels

Namespace Services.Interfaces.PresentationServiceInterfaces
''' <summary>
''' Record IDs are Long, but CreateNew takes an Integer type ID.
''' </summary>
Public Interface IDocumentPresentationService

#Region "Details"

    ''' <summary>
    ''' Creates a new record
    ''' </summary>
    ''' <param name="typeID"></param>
    Function CreateNew(ByVal typeID As Integer) As OtherDocumentView

    ''' <summary>
    ''' Gets the model for details page
    ''' </summary>
    ''' <param name="id">Record ID</param>
    Function GetByID(ByVal id As Long) As OtherDocumentView

#End Region

#Region "Edit"

    ''' <summary>
    ''' Deletes a record, if it is not linked
    ''' </summary>
    ''' <param name="id">Record ID</param>
    Sub Delete(ByVal id As Long)

    ''' <summary>
    ''' Creates/Updates a a record
    ''' </summary>
    ''' <param name="document">Item to save</param>
    Function CreateOrUpdate(ByVal document As OtherDocumentView) As OtherDocumentView

    ''' <summary>
    ''' Progress is reported through progressCallback. The result is a FileToken, not a saved
    ''' document.
    ''' </summary>
    Function UploadTemporaryFile(stream As IO.Stream, fileFormat As String, progressCallback As Action(Of FileTransferProgress)) As FileToken

#End Region

#Region "Download"

    Function DownloadFile(ByVal id As Long) As DownloadStreamDataModel

#End Region

End Interface
End Namespace

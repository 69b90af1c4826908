Namespace Services.Interfaces.PresentationServiceInterfaces
''' <summary>
''' Document type IDs are Integer, unlike the Long IDs of documents. Every member exchanges
''' OtherDocumentTypeView.
''' </summary>
Public Interface IDocumentTypePresentationService

#Region "Details"

    ''' <summary>
    ''' Creates model for a new record
    ''' </summary>
    Function CreateNew() As PresentationModels.OtherDocumentsModels.OtherDocumentTypeView

    ''' <summary>
    ''' Gets the model for details page
    ''' </summary>
    ''' <param name="id">Record ID</param>
    Function GetByID(ByVal id As Integer) As PresentationModels.OtherDocumentsModels.OtherDocumentTypeView

#End Region

#Region "List"

    ''' <summary>
    ''' Gets the list of records
    ''' </summary>
    Function GetList() As IEnumerable(Of PresentationModels.OtherDocumentsModels.OtherDocumentTypeView)

#End Region

#Region "Edit"

    ''' <summary>
    ''' Posts the record to be saved
    ''' </summary>
    ''' <param name="model">The model to save</param>
    Function CreateOrUpdate(ByVal model As PresentationModels.OtherDocumentsModels.OtherDocumentTypeView) As PresentationModels.OtherDocumentsModels.OtherDocumentTypeView


    ''' <summary>
    ''' Deletes the document type
    ''' </summary>
    ''' <param name="id">Document type ID</param>
    Sub Delete(ByVal id As Integer)


#End Region

End Interface
End Namespace

Namespace PresentationModels.OtherDocumentsModels
''' <summary>
''' Implemented by OtherDocumentCustomField(Of T); its Field property is an OtherDocumentCustomFieldEditModel.
''' </summary>
Public Interface IOtherDocumentCustomField

    ReadOnly Property StringValue As String

    Property Field As OtherDocumentCustomFieldEditModel
    ReadOnly Property HasValue As Boolean


    Function Validate() As OtherDocumentValidationResult

    Sub FromString(value As String)

End Interface

Partial Public Class OtherDocumentCustomFieldEditModel

End Class
End Namespace

Namespace PresentationModels.OtherDocumentsModels
''' <summary>
''' Implemented by OtherDocumentCustomFieldEditModel, which is also the type of the Field property.
''' </summary>
Public Interface IOtherDocumentCustomField

    ReadOnly Property StringValue As String

    Property Field As OtherDocumentCustomFieldEditModel
    ReadOnly Property HasValue As Boolean


    Function Validate() As OtherDocumentValidationResult

    Sub FromString(value As String)

End Interface

Partial Public Class OtherDocumentCustomFieldEditModel
    Implements IOtherDocumentCustomField

End Class
End Namespace

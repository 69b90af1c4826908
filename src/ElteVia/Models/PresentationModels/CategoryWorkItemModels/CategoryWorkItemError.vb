' Validation error tied to a CategoryWorkItemModel; the model, the field name and the message go
' unchanged to the generic base constructor.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.CategoryWorkItemModels
    Public Class CategoryWorkItemError
        Inherits ModelValidationError(Of CategoryWorkItemModel)

        Public Sub New(model As CategoryWorkItemModel, field As String, message As String)
            MyBase.New(model, field, message)
        End Sub
    End Class
End Namespace

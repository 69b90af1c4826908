' Wraps a collection of order items, and the UniqueIDs attribute on it reports the
' ItemsShouldBeUnique resource message.
Namespace Models.PresentationModels.GeneralModels

Public Class OrderModel
    <UniqueIDs(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="ItemsShouldBeUnique")> _
    Public Property Orders As ICollection(Of OrderItemModel)

End Class

End Namespace

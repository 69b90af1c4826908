' Pairs an item ID with its order number to implement IOrderItem.
Imports ElteVia.Models.Interfaces.CommonInterfaces

Namespace Models.PresentationModels.GeneralModels

    Public Class OrderItemModel
        Implements IOrderItem

        Public Property ID As Integer Implements IOrderItem.ID
        Public Property OrderNumber As Integer Implements IOrderItem.OrderNumber
    End Class

End Namespace

' Pairs an integer ID with an integer OrderNumber for ordering items.
Namespace Models.Interfaces.CommonInterfaces
Public Interface IOrderItem
    Property ID As Integer
    Property OrderNumber As Integer
End Interface
End Namespace

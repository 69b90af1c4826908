' Supplies the ID of the current minutes item to its users.
Namespace Logic

Public Interface IEBCurrentItemProvider

  ReadOnly Property CurrentMinutesItemID() As Long

End Interface

End Namespace

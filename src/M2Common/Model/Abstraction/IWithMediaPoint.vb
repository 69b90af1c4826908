' Declares an item with an ID whose start time and media position are both nullable and settable.
Namespace Model.Abstraction
Public Interface IWithMediaPoint
    ReadOnly Property ID As Long
    Property StartTime As Nullable(Of DateTime)
    Property MediaPosition As Nullable(Of Decimal)
End Interface
End Namespace

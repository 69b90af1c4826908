''' <summary>
''' OnDrag returns a DragResult that cancels, continues or drops; components expose AllowDrag, their
''' parent bounds and start, drag, drop hooks.
''' </summary>
Public Enum DragResult
    CancelDrag = 0
    ContinueDrag = 1
    Drop = 2
End Enum

Public Interface IDraggableComponent
    ReadOnly Property AllowDrag() As Boolean
    Property LocationInParent() As Rectangle

    Sub OnDragStart()
    Function OnDrag() As DragResult
    Sub OnDrop()
End Interface

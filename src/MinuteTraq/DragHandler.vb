''' <summary>
''' Base class for a control of type T whose draggable children a subclass supplies through
''' GetDraggableChildren; it keeps the owning control and the child being dragged, and
''' CancelCurrentDrags forgets that child.
''' </summary>
Public MustInherit Class DragHandler(Of T As Control)

    Dim moParent As T


    Sub New(ByVal oParent As T)
        moParent = oParent
    End Sub
    ReadOnly Property Control() As T
        Get
            Return moParent
        End Get
    End Property

    Private moTimer As Threading.Timer
    Private moLastMousePos As Point
    Private moOriginalMousePos As Point
    Private mfLeftButtonWasPressed As Boolean

    Private moDraggingChild As IDraggableComponent

    Private moOriginalLocation As Rectangle

    Protected MustOverride Function GetDraggableChildren() As IEnumerable(Of IDraggableComponent)

    Public Sub CancelCurrentDrags()

        moDraggingChild = Nothing

    End Sub

    ''' <summary>
    ''' Takes the first child, in the order GetDraggableChildren yields them, that allows dragging
    ''' and whose LocationInParent contains the point; Nothing if none does.
    ''' </summary>
    Private Function GetChildAtPoint(ByVal oMousePos As Point) As IDraggableComponent

        'Iterate through the list of all our sliders and find which one the user just clicked on
        Return (From ctl In GetDraggableChildren() Where ctl.AllowDrag AndAlso ctl.LocationInParent.Contains(oMousePos)).FirstOrDefault

    End Function
End Class

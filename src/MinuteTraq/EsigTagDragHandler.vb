Option Compare Text

Imports ElteVia.Models.PresentationModels.ESignatureModels

''' <summary>
''' Drags one tag picture (Sign, Initial, Full Name, Title, Company, Date Signed) of the
''' e-signature window. While the button is down a copy of the picture follows the cursor over
''' the window; on release it reports where the copy's top left corner was, in screen
''' coordinates, so the window can place the tag on the page under it.
''' </summary>
Public Class EsigTagDragHandler

    Private ReadOnly mHost As Control
    Private mGhost As PictureBox
    Private mTagType As TagType
    Private mImage As Image
    Private mGrabOffset As Point

    ''' <summary>The picture was released; ScreenLocation is the top left corner of the dragged copy.</summary>
    Public Event TagDropped(ByVal TagType As TagType, ByVal TagImage As Image, ByVal ScreenLocation As Point)

    Public Sub New(ByVal host As Control)
        mHost = host
    End Sub

    Public ReadOnly Property IsDragging As Boolean
        Get
            Return mGhost IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Starts a drag from the picture box; GrabOffset is where the picture was taken hold of,
    ''' relative to its top left corner.
    ''' </summary>
    Public Sub BeginDrag(ByVal source As PictureBox, ByVal TagType As TagType, ByVal GrabOffset As Point)
        CancelDrag()
        mTagType = TagType
        mImage = source.Image
        mGrabOffset = GrabOffset
        mGhost = New PictureBox With {.Image = mImage, .Size = source.Size, .SizeMode = source.SizeMode, .BackColor = Color.Transparent}
        mHost.Controls.Add(mGhost)
        mGhost.BringToFront()
        MoveToCursor()
    End Sub

    ''' <summary>
    ''' Moves the dragged copy to the cursor; the window calls this from its animation timer.
    ''' </summary>
    Public Sub MoveToCursor()
        If mGhost Is Nothing Then Return
        Dim pt As Point = mHost.PointToClient(Cursor.Position)
        mGhost.Location = New Point(pt.X - mGrabOffset.X, pt.Y - mGrabOffset.Y)
    End Sub

    ''' <summary>
    ''' Ends the drag where the cursor is and reports the drop.
    ''' </summary>
    Public Sub EndDrag()
        If mGhost Is Nothing Then Return
        MoveToCursor()
        Dim ptScreen As Point = mHost.PointToScreen(mGhost.Location)
        Dim oType As TagType = mTagType
        Dim oImage As Image = mImage
        CancelDrag()
        RaiseEvent TagDropped(oType, oImage, ptScreen)
    End Sub

    ''' <summary>
    ''' Drops nothing and removes the dragged copy.
    ''' </summary>
    Public Sub CancelDrag()
        If mGhost Is Nothing Then Return
        mHost.Controls.Remove(mGhost)
        mGhost.Dispose()
        mGhost = Nothing
    End Sub

End Class

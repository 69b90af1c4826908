' Implements IAnnotationGroup as an in-memory group whose annotations live in one private list.
' AddItem and RemoveItem change that list, and GetAnnotations and Items both return that same live
' list rather than a copy. The Long ID is narrowed to the interface's Integer ID, and
' AgendaVersion is fixed at Full.
Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
Public Class AnnotationGroupView
    Implements IAnnotationGroup

    Public Property ID() As Long
    Public Property ChildFileUpdated As DateTime Implements IAnnotationGroup.ChildFileUpdated

    Public Property CreatedUserID() As Integer Implements IAnnotationGroup.CreatedUserID
    Private moAnnotations As New List(Of IAnnotation)
    Public Function GetAnnotations() As IEnumerable(Of IAnnotation) Implements IAnnotationGroup.GetAnnotations
        Return moAnnotations
    End Function

    ''' <summary>
    ''' CInt throws OverflowException when ID is outside the Integer range, for example at
    ''' 3000000000.
    ''' </summary>
    Private ReadOnly Property IAnnotationGroup_ID() As Integer Implements IAnnotationGroup.ID
        Get
            Return CInt(ID)
        End Get
    End Property
    Public Property MeetingID As Integer Implements IAnnotationGroup.MeetingID
    Public Sub AddItem(oItem As IAnnotation)
        moAnnotations.Add(oItem)
    End Sub

    Public ReadOnly Property Items As IEnumerable(Of IAnnotation) Implements IAnnotationGroup.Items
        Get
            Return moAnnotations
        End Get
    End Property

    ''' <summary>
    ''' Removes every annotation whose ID equals the given one's, so all entries sharing that ID go
    ''' at once; oItem must not be Nothing.
    ''' </summary>
    Public Sub RemoveItem(oItem As IAnnotation) Implements IAnnotationGroup.RemoveItem
        moAnnotations.RemoveAll(Function(o) o.ID = oItem.ID)
    End Sub

    Public Property Child As IDataRow Implements IAnnotationGroup.Child

    Public ReadOnly Property SupportedTableTypes As M2Table() Implements IAnnotationGroup.SupportedTableTypes
        Get
            Return New M2Table() {M2Table.Resolution, M2Table.Attachment, M2Table.Communication}
        End Get
    End Property

    Public ReadOnly Property AgendaVersion As AgendaMinutesType Implements IAnnotationGroup.AgendaVersion
        Get
            Return AgendaMinutesType.Full
        End Get
    End Property

End Class
End Namespace

' One outline item with its parent, numbering, page references and position, made mergeable so
' that lists of items can be combined by MergeUtil. Items match by ID alone, and a matching item
' from the other side replaces the old one whole.
Imports System.Runtime.Serialization

Imports M2Common

Namespace Messages
    <Serializable()> _
    Public Class OutlineItemMessage
        Implements IMergeable(Of OutlineItemMessage)

#Region "Serialized Properties"
        <DataMember()>
        Public Property ID As Long

        <DataMember()>
        Public Property ParentItemID As Long

        <DataMember()>
        Public Property Title As String

        <DataMember()>
        Public Property ItemNumFormatted As String

        <DataMember()>
        Public Property AgendaPageNumbers As List(Of PageNumberView)

        ''' <summary>
        ''' Nothing when the item has no video seek time.
        ''' </summary>
        <DataMember()>
        Public Property VideoSeekTime As Decimal?

        <DataMember()>
        Public Property ItemType As MinutesItemType

        ''' <summary>
        ''' Marks the item as removed and is exposed to the merge through IMergeable.
        ''' </summary>
        <DataMember()>
        Public Property WasDeleted As Boolean Implements IMergeable(Of OutlineItemMessage).WasDeleted

        <DataMember()>
        Public Property ReferencedItemID As Long

        <DataMember()>
        Public Property ReferencedItemType As M2Common.M2Table

        <DataMember()>
        Public Property Position As Short
#End Region
        ''' <summary>
        ''' Two items count as the same only when their IDs are equal; titles, parents and positions
        ''' are not compared.
        ''' </summary>
        Private Function IsSameItem(other As IMergeable(Of OutlineItemMessage)) As Boolean Implements IMergeable(Of OutlineItemMessage).IsSameItem
            Return ID = other.Value.ID
        End Function

        ''' <summary>
        ''' Returns the incoming item unchanged, so in a merge the other side's values win outright
        ''' with no field-by-field mixing.
        ''' </summary>
        Private Function MergeNewValue(other As IMergeable(Of OutlineItemMessage)) As IMergeable(Of OutlineItemMessage) Implements IMergeable(Of OutlineItemMessage).MergeNewValue
            Return other
        End Function

        ''' <summary>
        ''' Returns the item itself, so code that holds only the interface can reach the concrete
        ''' fields.
        ''' </summary>
        Public ReadOnly Property Value() As OutlineItemMessage Implements IMergeable(Of OutlineItemMessage).Value
            Get
                Return Me
            End Get
        End Property
    End Class

End Namespace

Imports Newtonsoft.Json

Namespace Model.Abstraction
''' <summary>
''' Creates abstraction for people outline data.
''' </summary>
''' <remarks>
''' Data structures contained within this class are optimized for JSON serialization due to serialized item names.
''' Do not use XmlIgnore methods.
''' </remarks>
Public Class OutlineRoot
  Implements IOutlineNode

  ''' <summary>
  ''' Maps each item ID to its item. It is built lazily from Traverse, rebuilt by FillChildren, and
  ''' read and written only under mLookupLock.
  ''' </summary>
  Private mLookup As Dictionary(Of Long, OutlineItem)
  Private mLookupLock As Object = New Object
  Private mTotalItemCount As Integer?
  Private _Items As OutlineItem()

  Public Function FindItemByID(ByVal id As Long) As OutlineItem
    SyncLock mLookupLock
      If mLookup Is Nothing Then
        BuildLookup()
      End If
      ' An unknown ID returns Nothing.
      Return mLookup.TryGet(id, Nothing)
    End SyncLock
  End Function

  Public ReadOnly Property TotalItemCount As Integer
    Get
      ' The sum is worked out once and cached. Only BuildLookup and Merge clear the cache. With no children
      ' the count is 0.
      If Me.Children IsNot Nothing AndAlso Not mTotalItemCount.HasValue Then
        mTotalItemCount = Me.Children.Sum(Function(o) o.TotalItemCount)
      End If
      Return Me.mTotalItemCount.GetValueOrDefault()
    End Get
  End Property

  Private Sub BuildLookup()
    If mLookup Is Nothing Then
      mLookup = New Dictionary(Of Long, OutlineItem)
    End If
    mLookup.Clear()
    mTotalItemCount = Nothing
    For Each item As OutlineItem In Me.Traverse()
      ' Dictionary.Add throws on a duplicate key, so every item ID in the tree must be unique.
      mLookup.Add(item.ID, item)
    Next
  End Sub

  ''' <summary>
  ''' Depth-first pre-order: each item comes before its children. Each call returns a new list.
  ''' </summary>
  Public Function Traverse() As IEnumerable(Of OutlineItem)
    Dim list As New List(Of OutlineItem)
    If Util.IsEmpty(Me.Children) Then
      Return list
    End If
    For Each item As OutlineItem In Me.Children
      FillItems(item, list)
    Next
    Return list
  End Function

  Private Sub FillItems(ByVal item As OutlineItem, ByVal list As List(Of OutlineItem))
    list.Add(item)
    For Each child As OutlineItem In item.ChildItems
      FillItems(child, list)
    Next
  End Sub

  Public Function GetItemParent(ByVal item As OutlineItem) As IOutlineNode
    If item.ParentItemID.HasValue Then
      Return FindItemByID(item.ParentItemID.Value)
    End If
    ' An item with no parent ID is top level, so the root is its parent.
    Return Me
  End Function

  Public Sub FillChildren(ByVal allItems() As OutlineItem)
    ' A ParentItemID of Nothing or 0 both mark a top-level item. Siblings are sorted by Position.
    Me.Children = allItems.Where(Function(o) o.ParentItemID.GetValueOrDefault() = 0).OrderBy(Function(o) o.Position).ToArray
    For Each child In Me.Children
      FillChildren(child, allItems)
    Next
    SyncLock mLookupLock
      BuildLookup()
    End SyncLock
  End Sub

  ''' <summary>
  ''' An item is attached only under an item whose ID matches its ParentItemID. An item whose parent
  ''' is not in allItems never appears in the tree.
  ''' </summary>
  Private Sub FillChildren(ByVal item As OutlineItem, ByVal allItems() As OutlineItem)
    item.ChildItems = allItems.Where(Function(o) o.ParentItemID.GetValueOrDefault() = item.ID).OrderBy(Function(o) o.Position).ToList
    For Each child In item.ChildItems
      FillChildren(child, allItems)
    Next
  End Sub

  Public Default ReadOnly Property AppendixPageStart(ByVal version As AgendaMinutesType) As Integer?
    Get
      ' Returns the smallest positive appendix page over all items for this version, or Nothing if
      ' none is positive.
      Dim list = From t In Traverse Select p = OutlineUtil.GetAppendixPageNumber(t, version) Where p > 0
      If list.Count > 0 Then
        Return list.Min
      End If
      Return Nothing
    End Get
  End Property

  Public Sub Merge(ByVal other As OutlineRoot)
    Me.Children = MergeUtil.Merge(Me.Children, other.Children, False).ToArray
    SyncLock mLookupLock
      mLookup = Nothing
      mTotalItemCount = Nothing
    End SyncLock
  End Sub

  Public Property Children As OutlineItem() Implements IOutlineNode.Children
    Get
      Return _Items
    End Get
    Set(ByVal value As OutlineItem())
      _Items = value
    End Set
  End Property
  Public Property ID As Long Implements IOutlineNode.ID
  Public Property ParentItemID As Long? Implements IOutlineNode.ParentItemID

  Public ReadOnly Property IsRoot As Boolean Implements IOutlineNode.IsRoot
    Get
      Return True
    End Get
  End Property

  ''' <summary>
  ''' The root has no parent and is the only node at its level.
  ''' </summary>
  Public Function GetParent(root As OutlineRoot) As IOutlineNode Implements IOutlineNode.GetParent
    Return Nothing
  End Function

  Public Function GetSiblingOrder(parent As IOutlineNode) As Integer Implements IOutlineNode.GetSiblingOrder
    Return 0
  End Function
End Class

Public Module OutlineRootExtensions
  ''' <summary> Checks if a outline tree is <see cref="Nothing"/> or does not have top level <see cref="OutlineItem">items</see>. </summary>
  ''' <param name="root"></param>
  ''' <returns></returns>
  <System.Runtime.CompilerServices.Extension()>
  Public Function IsEmpty(ByVal root As OutlineRoot) As Boolean
    Return root Is Nothing OrElse Util.IsEmpty(root.Children)
  End Function
End Module
End Namespace

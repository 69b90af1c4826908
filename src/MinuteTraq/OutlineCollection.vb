' Holds outline items for an agenda or minutes, combining real items wrapped from database rows
' with virtual speaker-signup items built by a speaker tree handler. It answers lookups by key,
' ID, parent, child record or matched agenda item. Each lookup table is built lazily from the
' combined list on first use and discarded by ResetCaches, which both Refresh overloads call
' before replacing the real items. The callback given to the constructor runs at once, again when
' the BeginWork/EndWork count drops back to zero, and on ForceRefresh.
Imports MinuteTraqMisc
Imports M2Common.DB_1_0
Imports M2Common
Public Class OutlineCollection
    Implements IDisposable

    Private mSpeakerTreeHandler As SpeakerSignupTreeHandler
    ''' <summary>
    ''' Read without a null check by IsEmpty, GetAll and FindByID, so a Refresh overload must have
    ''' run before those are used.
    ''' </summary>
    Private mRealItems() As IOutlineItem
    Private mVirtualItems As New List(Of SpeakerSignupOutlineItem)
    Private mItemsByParentID As Dictionary(Of Long, IOutlineItem())
    Private mRealItemsByID As Dictionary(Of Long, IOutlineItem)
    Private mVirtualItemsByID As Dictionary(Of Long, IOutlineItem)
    Private mItemsByMatchedAgendaItemID As Dictionary(Of Long, IOutlineItem)
    Private mSpeakerSignupItemsByID As Dictionary(Of Long, IOutlineItem)
    ''' <summary>
    ''' One child-ID lookup per table; ResetCaches clears this dictionary rather than setting it to
    ''' Nothing.
    ''' </summary>
    Private mItemsByChildID As New Dictionary(Of Enums.M2Table, Dictionary(Of Long, IOutlineItem))
    Private mDoRefresh As Action(Of OutlineCollection)

    ''' <summary>
    ''' Shared by every instance and only advanced by FirstOrDefault, so GetDiagnosticInfo reports
    ''' totals across all collections.
    ''' </summary>
    Private Shared mStopWatch As New Stopwatch
    Private Shared mCalls As Integer
    ''' <summary>
    ''' Nesting depth of BeginWork/EndWork pairs; IsBusy is true while it is above zero.
    ''' </summary>
    Private mWorkCounter As Integer

    Public Sub New(speakerTreeHandler As SpeakerSignupTreeHandler, fnDoRefresh As Action(Of OutlineCollection))

        mSpeakerTreeHandler = speakerTreeHandler

        mDoRefresh = fnDoRefresh
        ' The callback runs during construction, before the caller holds the new instance.
        mDoRefresh.Invoke(Me)
    End Sub

    Private Sub ResetCaches()
        mRealItems = Nothing
        mVirtualItems = Nothing
        mItemsByChildID.Clear()
        mItemsByParentID = Nothing
        mRealItemsByID = Nothing
        mVirtualItemsByID = Nothing
        mItemsByMatchedAgendaItemID = Nothing
        mSpeakerSignupItemsByID = Nothing
    End Sub

    Public Sub Refresh(agendaRows() As AgendaItemRow)
        ' Clearing first keeps virtual items and lookups built from the previous rows from mixing
        ' with the new ones.
        ResetCaches()

        mRealItems = Util.SelectArray(agendaRows, Function(r) AgendaItemWrapperUtil.Wrap(r))
    End Sub

    Public Sub Refresh(minutesRows() As MinutesItemRow)
        ResetCaches()

        mRealItems = Util.SelectArray(minutesRows, Function(r) AgendaItemWrapperUtil.Wrap(r))
    End Sub


    Public Function IsEmpty() As Boolean
        Return mRealItems.Length = 0
    End Function

    Public Function FirstOrDefault(predicate As Func(Of IOutlineItem, Boolean)) As IOutlineItem
        mStopWatch.Start()
        mCalls += 1
        Try
            ' GetAll builds a fresh list on each call, real items before virtual ones, so a real
            ' item wins when both match.
            Return GetAll().FirstOrDefault(predicate)
        Finally
            mStopWatch.Stop()
        End Try

    End Function

    Public Function Where(predicate As Func(Of IOutlineItem, Boolean)) As IOutlineItem()
        Return GetAll.Where(predicate).ToArray
    End Function

    Public Shared Function GetDiagnosticInfo() As String
        ' With no calls yet the average is 0 divided by 0 as a Double, which formats as NaN.
        Return String.Format("Calls={0} Total Time={1}  Average Time={2}", mCalls, mStopWatch.Elapsed.TotalMilliseconds, mStopWatch.Elapsed.TotalMilliseconds / mCalls)
    End Function

    Private Function GetAll() As IEnumerable(Of IOutlineItem)
        Dim list As New List(Of IOutlineItem)

        For Each item In mRealItems
            list.Add(item)
        Next

        For Each item In GetVirtualItems()
            list.Add(item)
        Next

        Return list
    End Function

    Public Function FindByKey(key As String) As IOutlineItem
        ' For example, "SPK-12" looks up -12 among virtual items while "42" looks up 42 among real
        ' items; a non-numeric remainder makes Convert.ToInt64 throw.
        If key.StartsWith("SPK") Then
            'speaker items have negative ID
            Return FindByID(Convert.ToInt64(key.Substring(3)), True)
        Else
            Return FindByID(Convert.ToInt64(key), False)
        End If

    End Function

    Public Function FindByID(id As Long, Optional isVirtualItem As Boolean = False) As IOutlineItem
        If isVirtualItem Then
            If mVirtualItemsByID Is Nothing Then
                mVirtualItemsByID = GetVirtualItems.ToDictionarySafe(Function(x) x.ID, Function(x) x)
            End If
            Return Util.TryGet(mVirtualItemsByID, id, Nothing)
        Else
            If mRealItemsByID Is Nothing Then
                mRealItemsByID = mRealItems.ToDictionarySafe(Function(x) x.ID, Function(x) x)
            End If
            Return Util.TryGet(mRealItemsByID, id, Nothing)
        End If

    End Function

    Public Function FindByChildID(id As Long, childTable As Enums.M2Table) As IOutlineItem
        Dim dictionaryForTable As Dictionary(Of Long, IOutlineItem) = Util.TryGet(mItemsByChildID, childTable, Nothing)
        If dictionaryForTable Is Nothing Then
            dictionaryForTable = New Dictionary(Of Long, IOutlineItem)
            For Each item In GetAll()
                ' A ChildID of 0 means no child record, so such items are left out of the lookup.
                If item.ChildType = childTable AndAlso item.ChildID <> 0 Then
                    dictionaryForTable.Add(item.ChildID, item)
                End If
            Next
        End If
        Return Util.TryGet(dictionaryForTable, id, Nothing)
    End Function

    Public Sub RefreshParentCache()
        ' Items without a parent are grouped under key 0, so FindByParentID(0) returns the
        ' top-level items.
        mItemsByParentID = GetAll.GroupBy(Function(m) If(m.Parent Is Nothing, 0, m.Parent.ID)).ToDictionarySafe(Function(g) g.Key, Function(g) g.ToArray)
    End Sub


    Private Function GetItemsByParentID() As Dictionary(Of Long, IOutlineItem())
        If mItemsByParentID Is Nothing Then
            RefreshParentCache()
        End If
        Return mItemsByParentID
    End Function

    Public Sub TemporaryAddParent(parentID As Long, child As IOutlineItem)
        ' Copies the parent's current children, appends the child unless one with the same ID is
        ' already there, and writes the array back.
        Dim children = Util.Ne(Util.TryGet(GetItemsByParentID, parentID, Nothing)).ToList
        If children.Any(Function(c) c.ID = child.ID) = False Then
            children.Add(child)
        End If

        ' Only the cache is changed, so the link is lost whenever the parent cache is next
        ' discarded or rebuilt.
        Util.AddOrSet(GetItemsByParentID, parentID, children.ToArray)
    End Sub


    Public Function FindByParentID(parentID As Long) As IOutlineItem()
        ' A parent with no children yields an empty array rather than Nothing.
        Return Util.TryGet(GetItemsByParentID, parentID, {})
    End Function

    Public Function GetMatchForAgendaItem(id As Long, agendaItems As IOutlineItem()) As IOutlineItem
        ' The table is built from the agendaItems of the first call and reused by later calls
        ' until ResetCaches, even if they pass a different array.
        If mItemsByMatchedAgendaItemID Is Nothing Then
            mItemsByMatchedAgendaItemID = New Dictionary(Of Long, IOutlineItem)
            For Each item In GetAll()
                For Each oAgendaItem In agendaItems
                    ' Each item is mapped to the first agenda item it matches; when several items
                    ' match one agenda item, the last in GetAll order is the one kept.
                    If item.IsMatch(oAgendaItem) Then
                        Util.AddOrSet(mItemsByMatchedAgendaItemID, oAgendaItem.ID, item)
                        Exit For
                    End If
                Next
            Next

        End If
        Return Util.TryGet(mItemsByMatchedAgendaItemID, id, Nothing)
    End Function

    Public Function GetVirtualItems() As IEnumerable(Of IOutlineItem)
        If mVirtualItems Is Nothing Then
            ' A new virtual list invalidates the ID and parent lookups, which may have been built
            ' from the old one.
            mVirtualItems = mSpeakerTreeHandler.CreateVirtualChildren.ToList
            mVirtualItemsByID = Nothing
            mItemsByParentID = Nothing
        End If

        Return mVirtualItems.OfType(Of IOutlineItem)()
    End Function

    Public Sub AddVirtualItem(item As SpeakerSignupOutlineItem)
        If mVirtualItems Is Nothing Then
            GetVirtualItems()
        End If
        If mVirtualItemsByID Is Nothing Then
            mVirtualItemsByID = GetVirtualItems.ToDictionarySafe(Function(x) x.ID, Function(x) x)
        End If
        ' Duplicate IDs are ignored; an accepted item drops the parent cache so FindByParentID
        ' sees it.
        If mVirtualItemsByID.ContainsKey(item.ID) = False Then
            mVirtualItems.Add(item)
            mVirtualItemsByID.Add(item.ID, item)
            mItemsByParentID = Nothing
        End If
    End Sub

    Public ReadOnly Property IsBusy As Boolean
        Get
            Return mWorkCounter > 0
        End Get
    End Property

    Public Sub BeginWork()
        mWorkCounter += 1
    End Sub


    Public Sub EndWork()
        mWorkCounter -= 1
        ' The refresh fires only when the count returns to exactly zero, so BeginWork and EndWork
        ' calls must be paired.
        If mWorkCounter = 0 Then
            mDoRefresh.Invoke(Me)
        End If
    End Sub

    Public Sub ForceRefresh()
        mDoRefresh.Invoke(Me)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ResetCaches()
        ' After this the collection cannot refresh itself, as the callback and handler are gone.
        mDoRefresh = Nothing
        mSpeakerTreeHandler = Nothing
    End Sub
End Class

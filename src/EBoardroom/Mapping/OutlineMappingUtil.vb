' Converts an agenda outline between the flat OutlineMessage form, where each OutlineItemMessage
' names its parent by ParentItemID, and the OutlineRoot tree of OutlineItem nodes. ToOutlineRoot
' rebuilds the tree from the top-level items down through FillChildren, sorting siblings by
' Position and leaving out deleted items. ToOutlineItem and the ToOutlineItemMessage overloads
' convert single nodes, carrying page numbers through GetAgendaPageNumbers and ToPageNumber. The
' ToOutlineMessage overloads either flatten a whole tree or build a change set from dataset rows,
' where deleted rows travel as stubs with WasDeleted set.
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports M2Common
Imports M2Common.Model.Abstraction
Imports M2Common.Model.Logic
Imports EBoardroom.Messages

Namespace Mapping

<HideModuleName()>
Public Module OutlineMappingUtil

  <Extension()>
  Public Function ToOutlineRoot(ByVal item As OutlineMessage) _
  As OutlineRoot

    Dim rez = New OutlineRoot

    ' Only undeleted items with ParentItemID 0 become top-level; an item whose parent is deleted
    ' or missing from AllItems is never reached, so it and its whole subtree are dropped.
    rez.Children = item.AllItems _
      .Where(Function(i) i.ParentItemID = 0 AndAlso Not i.WasDeleted) _
      .OrderBy(Function(i) i.Position) _
      .Select(Function(i) i.ToOutlineItem) _
      .ToArray

    For Each element In rez.Children
      'root elements
      FillChildren(element, item.AllItems)
    Next

    Return rez
  End Function

  ''' <summary>
  ''' Recurses depth first and scans the whole flat array for each node, so building a tree of n
  ''' items takes about n squared comparisons.
  ''' </summary>
  Private Sub FillChildren(ByVal item As OutlineItem, ByVal dto() As OutlineItemMessage)

    item.ChildItems = dto _
      .Where(Function(i) i.ParentItemID = item.ID AndAlso Not i.WasDeleted) _
      .OrderBy(Function(i) i.Position) _
      .Select(Function(i) i.ToOutlineItem) _
      .ToList()

    For Each element In item.ChildItems
      FillChildren(element, dto)
    Next

  End Sub

  <Extension()>
  Public Function ToOutlineItem(ByVal item As OutlineItemMessage) As OutlineItem
    Dim rez as New OutlineItem
    ' CInt throws OverflowException if the message ID lies outside the Integer range.
    rez.ID = CInt(item.ID)
    rez.ItemNumFormatted = item.ItemNumFormatted
    rez.ItemType = item.ItemType
    rez.Title = item.Title
    rez.VideoSeekTime = item.VideoSeekTime
    rez.PageNumbers = (From o In Util.Ne(item.AgendaPageNumbers) Select o.ToPageNumber).ToList

    rez.Child = New TypedLookup() With {.ID = item.ReferencedItemID,
                                        .Type = item.ReferencedItemType}

    ' ParentItemID 0 marks a top-level item and becomes Nothing here; ToOutlineItemMessage turns
    ' Nothing back into 0, so a round trip keeps roots as roots.
    If Not 0 = item.ParentItemID Then
      rez.ParentItemID = item.ParentItemID
    Else
      rez.ParentItemID = Nothing
    End If

    rez.Position = item.Position
    rez.WasDeleted = item.WasDeleted

    Return rez
  End Function

  ''' <summary>
  ''' Flattens the whole tree, converting every traversed node with ds for page numbers, so
  ''' TotalItemCount equals the number of items sent.
  ''' </summary>
  <Extension()>
  Public Function ToOutlineMessage( _
  ByVal root As OutlineRoot,
  ByVal ds As DB) As OutlineMessage

    Dim items = root.Traverse() _
      .Select(Function(o) o.ToOutlineItemMessage(root, ds)) _
      .ToArray

    Return New OutlineMessage() With {.AllItems = items,
                                      .TotalItemCount = root.Traverse.Count}
  End Function

  ''' <summary>
  ''' Builds a change set for one minutes: the dsFull rows selected by a filter made from dsCopy's
  ''' rows of minutesID in the listed row states, plus rows deleted in dsCopy, each converted
  ''' without a root.
  ''' </summary>
  <Extension()>
  Public Function ToOutlineMessage(
  ByVal dsCopy As DB,
  ByVal minutesID As Integer,
  ByVal dsFull As DB) As OutlineMessage

    Dim idFilter As String = Util.SQLIn(dsCopy.MinutesItem.MinutesItemIDColumn, "MinutesID=" & minutesID, "",
      DataViewRowState.Unchanged Or DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent)
    Dim altered = New List(Of DB_1_0.MinutesItemRow)(dsFull.MinutesItem.FindTableRows(Of DB_1_0.MinutesItemRow)(idFilter, "",
      DataViewRowState.Unchanged Or DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent))
    ' Stays empty when nothing matched, so no deleted row is excluded; with matched IDs 5 and 7 it
    ' becomes "MinutesItemID NOT IN (5,7)", keeping a row already taken from dsFull from being
    ' sent twice.
    Dim deletedFilter As String = ""
    If altered.Count > 0 Then
      deletedFilter = "MinutesItemID NOT IN (" & Util.StringJoin((From m In altered Select id = m.FieldValueSafe(Of Integer)("MinutesItemID", 0).ToString), ",") & ")"
    End If
    'get deleted
    Dim deleted = dsCopy.MinutesItem.FindTableRows(Of DB_1_0.MinutesItemRow)(deletedFilter, "", DataViewRowState.Deleted)
    altered.AddRange(deleted)

    Dim items = altered.Select(Function(m) m.ToOutlineItemMessage(Nothing, dsFull)).ToArray
    ' DataTable.Select with only a filter sees current rows, so TotalItemCount is the minutes'
    ' live item count in dsFull, not the number of items sent.
    Return New OutlineMessage() With {.AllItems = items, .TotalItemCount = dsFull.MinutesItem.Select("MinutesID=" & minutesID).Length}
  End Function

  <Extension()>
  Public Function ToOutlineItemMessage(
  ByVal minutesItemRow As DB_1_0.MinutesItemRow,
  ByVal root As OutlineRoot,
  ByVal ds As DB) As OutlineItemMessage
    ' A deleted DataRow's current values cannot be read, so only a stub with ID, ParentItemID and
    ' WasDeleted is returned.
    If minutesItemRow.RowState = DataRowState.Deleted Then
      Return New OutlineItemMessage With {.WasDeleted = True,
                                          .ID = minutesItemRow.FieldValueSafe(Of Integer)("MinutesItemID", Nothing),
                                          .ParentItemID = minutesItemRow.FieldValueSafe(Of Integer)("ParentItemID", Nothing)}
    End If

    ' Live rows are read through the row's own dataset, while page numbers come from ds; on the
    ' change-set path ds is dsFull.
    Return New AgendaOrMinutesItem(minutesItemRow, minutesItemRow.DS).ToAbstraction _
          .ToOutlineItemMessage(root, ds)
  End Function

  <Extension()>
  Public Function ToOutlineItemMessage(
  ByVal item As OutlineItem,
  ByVal root As OutlineRoot,
  ByVal ds As DB) As OutlineItemMessage

    Dim rez As New OutlineItemMessage() With {.ID = item.ID,
                                              .ItemNumFormatted = item.ItemNumFormatted,
                                              .ItemType = item.ItemType,
                                              .Title = item.Title,
                                              .VideoSeekTime = item.VideoSeekTime,
                                              .WasDeleted = item.WasDeleted,
                                              .AgendaPageNumbers = GetAgendaPageNumbers(item, ds),
                                              .ReferencedItemID = item.ChildID(),
                                              .ReferencedItemType = item.ChildType(),
                                              .ParentItemID = item.ParentItemID.GetValueOrDefault(),
                                              .Position = item.Position}
    Return rez
  End Function

  Private Function GetAgendaPageNumbers(
  ByVal item As OutlineItem,
  ByVal ds As DB) As List(Of PageNumberView)
    Dim rez As List(Of PageNumberView)
    Dim minutesItem As DB_1_0.MinutesItemRow = ds.MinutesItem.FindByMinutesItemID(item.ID)
    Dim agendaItem As DB_1_0.AgendaItemRow = ds.Util.GetAgendaItemFromMinutesItem(minutesItem)
    ' With no agenda item behind the minutes item the result is an empty list, never Nothing.
    If agendaItem Is Nothing Then
      rez = New List(Of PageNumberView)
    Else
      Dim nums = GetPageNumbers(New AgendaOrMinutesItem(agendaItem, ds))
      rez = (From o In nums _
             Select New PageNumberView With {.AgendaPageNum = o.PageNum _
                                             , .DocumentPart = o.DocumentPart _
                                             , .AgendaVersion = o.Version}) _
            .ToList()
    End If
    Return rez
  End Function

  ''' <summary>
  ''' Reverses the PageNumberView mapping in GetAgendaPageNumbers: AgendaPageNum and AgendaVersion
  ''' become PageNum and Version.
  ''' </summary>
  <Extension()>
  Private Function ToPageNumber(ByVal num As PageNumberView) As PageNumber
    Return New PageNumber With {.DocumentPart = num.DocumentPart _
                                , .PageNum = num.AgendaPageNum _
                                , .Version = num.AgendaVersion}
  End Function

End Module

End Namespace

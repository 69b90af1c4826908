
' Adding items to an outline, for the agenda's and the minutes' (frmAgenda and frmMinutes, their
' AddItems pieces), whose outlines differ only in their table: the items' rows, their key, the
' column and ID of the agenda or minutes they belong to, and the form's tree. ItemNum 0 or less
' appends after the parent's last child; a positive ItemNum takes that place and moves the later
' siblings down by one. Each new row is added to the dataset and its node to the tree.
Friend Class OutlineInserter(Of TRow As DataRow)

    ' The records an item can stand for: the record's type, the item's type, the item's column that
    ' holds the record's ID, and the record's own ID column.
    Private Shared ReadOnly Links As Tuple(Of Type, M2Common.MinutesItemType, String, String)() = {
        Tuple.Create(GetType(M2Common.DB_1_0.ResolutionRow), M2Common.MinutesItemType.Resolution, "ResolutionID", "ResolutionID"),
        Tuple.Create(GetType(M2Common.DB_1_0.PublicHearingRow), M2Common.MinutesItemType.PublicHearing, "PublicHearingID", "PublicHearingID"),
        Tuple.Create(GetType(M2Common.DB_1_0.CommunicationRow), M2Common.MinutesItemType.Communication, "CommunicationID", "CommunicationID"),
        Tuple.Create(GetType(M2Common.DB_1_0.MinutesRow), M2Common.MinutesItemType.MinutesAcceptance, "AcceptMinutesID", "MinutesID"),
        Tuple.Create(GetType(M2Common.DB_1_0.AttachmentRow), M2Common.MinutesItemType.Attachment, "AttachmentID", "AttachmentID"),
        Tuple.Create(GetType(M2Common.DB_1_0.SpeakerSignupRow), M2Common.MinutesItemType.SpeakerSignupItem, "SpeakerSignupID", "SpeakerSignupID")}

    ' The records a grid row can add (documents, hearings, communications, minutes).
    Private Shared ReadOnly GridRecords As Type() = {GetType(M2Common.DB_1_0.ResolutionRow), GetType(M2Common.DB_1_0.PublicHearingRow), GetType(M2Common.DB_1_0.CommunicationRow), GetType(M2Common.DB_1_0.MinutesRow)}

    Private ReadOnly mTable As DataTable
    Private ReadOnly mKeyColumn As String
    Private ReadOnly mOwnerColumn As String
    Private ReadOnly mOwnerID As Integer
    Private ReadOnly mTree As Infragistics.Win.UltraWinTree.UltraTree
    Private ReadOnly mGetNode As Func(Of Object, Infragistics.Win.UltraWinTree.UltraTreeNode)
    Private ReadOnly mUpdateTreeItem As Action(Of TRow, Boolean)

    Friend Sub New(ByVal table As DataTable, ByVal keyColumn As String, ByVal ownerColumn As String, ByVal ownerID As Integer, ByVal tree As Infragistics.Win.UltraWinTree.UltraTree, ByVal getNode As Func(Of Object, Infragistics.Win.UltraWinTree.UltraTreeNode), ByVal updateTreeItem As Action(Of TRow, Boolean))
        mTable = table
        mKeyColumn = keyColumn
        mOwnerColumn = ownerColumn
        mOwnerID = ownerID
        mTree = tree
        mGetNode = getNode
        mUpdateTreeItem = updateTreeItem
    End Sub

    ''' <summary>The rows that match criteria under parent (Nothing for the top level), in ItemNum order.</summary>
    Friend Function Children(ByVal criteria As String, ByVal parent As TRow) As List(Of TRow)
        Dim filter As String = criteria & If(parent Is Nothing, " AND ParentItemID Is Null", " AND ParentItemID = " & CStr(parent(mKeyColumn)))
        Return mTable.Select(filter, "ItemNum", DataViewRowState.CurrentRows).Cast(Of TRow)().ToList
    End Function

    ''' <summary>
    ''' A new item; with enterEdit its node's title is opened for editing. An item that stands for a
    ''' record (source) refers to it before its node is made, which shows the record's title.
    ''' </summary>
    Friend Function NewRow(ByVal title As String, ByVal parent As TRow, ByVal itemType As M2Common.MinutesItemType, ByVal itemNum As Integer, Optional ByVal enterEdit As Boolean = False, Optional ByVal source As DataRow = Nothing) As TRow
        Dim row As TRow = DirectCast(mTable.NewRow, TRow)
        row(mOwnerColumn) = mOwnerID
        row("MinutesItemTypeID") = CByte(itemType)
        ' An item for a record keeps no title of its own, which would stand in for the record's (GetItemTitle's override).
        If source Is Nothing Then row("Title") = If(title, "") Else row(LinkOf(source).Item3) = source(LinkOf(source).Item4)
        Dim siblings = Children(mOwnerColumn & " = " & mOwnerID, parent)
        If parent IsNot Nothing Then row("ParentItemID") = parent(mKeyColumn)
        If itemNum <= 0 Then
            row("ItemNum") = CShort(If(siblings.Count = 0, 1, siblings.Max(Function(s) If(s.IsNull("ItemNum"), 0, CInt(s("ItemNum")))) + 1))
        Else
            For Each s In siblings
                If Not s.IsNull("ItemNum") AndAlso CInt(s("ItemNum")) >= itemNum Then s("ItemNum") = CShort(CInt(s("ItemNum")) + 1)
            Next
            row("ItemNum") = CShort(itemNum)
        End If
        mTable.Rows.Add(row)
        mUpdateTreeItem(row, True)
        If enterEdit Then BeginEdit(row)
        Return row
    End Function

    ''' <summary>A new item that stands for the record (a resolution, hearing, minutes...); Nothing without one.</summary>
    Friend Function AddRecord(ByVal source As DataRow, ByVal parent As TRow, ByVal itemNum As Integer) As TRow
        If source Is Nothing Then Return Nothing
        Return NewRow(Nothing, parent, LinkOf(source).Item2, itemNum, False, source)
    End Function

    Private Shared Function LinkOf(ByVal source As DataRow) As Tuple(Of Type, M2Common.MinutesItemType, String, String)
        Return Links.First(Function(l) l.Item1.IsInstanceOfType(source))
    End Function

    Friend Sub BeginEdit(ByVal row As TRow)
        Dim node = mGetNode(row)
        If node IsNot Nothing Then node.BeginEdit()
    End Sub

    ''' <summary>
    ''' Moves the item under parent (or to the top level) so that it is the position-th of the
    ''' parent's children (1 for the first); the other children keep their order around it.
    ''' </summary>
    Friend Sub SetPosition(ByVal item As TRow, ByVal parent As TRow, ByVal position As Short)
        If item Is Nothing Then Return
        item("ParentItemID") = If(parent Is Nothing, DBNull.Value, parent(mKeyColumn))
        Dim siblings = Children(mKeyColumn & " <> " & CStr(item(mKeyColumn)), parent)
        Dim index As Integer = Math.Max(0, Math.Min(siblings.Count, position - 1))
        siblings.Insert(index, item)
        For i As Integer = 0 To siblings.Count - 1
            If siblings(i).IsNull("ItemNum") OrElse CInt(siblings(i)("ItemNum")) <> i + 1 Then siblings(i)("ItemNum") = CShort(i + 1)
        Next
        mUpdateTreeItem(item, True)
    End Sub

    ''' <summary>Selects the item's node and makes it the active node.</summary>
    Friend Sub SelectItem(ByVal item As TRow)
        Dim node = mGetNode(item)
        If node Is Nothing Then Return
        mTree.SelectedNodes.Clear()
        node.Selected = True
        mTree.ActiveNode = node
    End Sub

    ''' <summary>
    ''' Adds the records of grid rows (documents, hearings, communications, minutes) to the outline:
    ''' on a node they go under it, above or below a node they go beside it, with no node at the
    ''' top level. Records already in the outline are skipped. itemOf gives a node's item.
    ''' </summary>
    Friend Sub AddGridRows(ByVal rows As IEnumerable, ByVal dropNode As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal position As MTCUtil.DropLinePositionEnum, ByVal itemOf As Func(Of Infragistics.Win.UltraWinTree.UltraTreeNode, TRow))
        Dim dropItem As TRow = itemOf(dropNode)
        Dim parent As TRow = Nothing
        Dim itemNum As Integer = 0
        If dropItem IsNot Nothing Then
            If position = MTCUtil.DropLinePositionEnum.OnNode Then
                parent = dropItem
            Else
                If Not dropItem.IsNull("ParentItemID") Then parent = itemOf(dropNode.Parent)
                itemNum = CInt(dropItem("ItemNum")) + If(position = MTCUtil.DropLinePositionEnum.BelowNode, 1, 0)
            End If
        End If
        For Each gridRow As Infragistics.Win.UltraWinGrid.UltraGridRow In rows
            Dim view = TryCast(gridRow.ListObject, DataRowView)
            If view Is Nothing OrElse Not GridRecords.Any(Function(t) t.IsInstanceOfType(view.Row)) OrElse FindRecord(view.Row) IsNot Nothing Then Continue For
            If AddRecord(view.Row, parent, itemNum) IsNot Nothing AndAlso itemNum > 0 Then itemNum += 1
        Next
    End Sub

    ''' <summary>The first item (in ItemNum order) that stands for the record, or Nothing.</summary>
    Private Function FindRecord(ByVal source As DataRow) As TRow
        If source.RowState = DataRowState.Deleted Then Return Nothing
        Dim link = LinkOf(source)
        Dim rows = mTable.Select(mOwnerColumn & " = " & mOwnerID & " AND " & link.Item3 & " = " & CStr(source(link.Item4)), "ItemNum", DataViewRowState.CurrentRows)
        If rows.Length = 0 Then Return Nothing
        Return DirectCast(rows(0), TRow)
    End Function

End Class

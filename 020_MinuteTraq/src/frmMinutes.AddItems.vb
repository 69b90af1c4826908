
' Adding items to the outline, which the tools, AutoFill and the agenda-to-minutes copy call and no
' piece declares. ItemNum 0 or less appends after the parent's last child; a positive ItemNum
' takes that place and moves the later siblings down by one. Each new row is added to the dataset
' and its node to the tree.
Partial Class frmMinutes

    Private Function NewOutlineRow(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemType As M2Common.MinutesItemType, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Dim row As M2Common.DB_1_0.MinutesItemRow = dsMain.MinutesItem.NewMinutesItemRow
        row.MinutesID = moRecord.MinutesID
        row.MinutesItemTypeID = CByte(itemType)
        row.Title = If(title, "")
        Dim siblingsFilter As String = "MinutesID = " & moRecord.MinutesID & If(parent Is Nothing, " AND ParentItemID Is Null", " AND ParentItemID = " & parent.MinutesItemID)
        Dim siblings = dsMain.MinutesItem.Select(siblingsFilter, "ItemNum", DataViewRowState.CurrentRows).Cast(Of M2Common.DB_1_0.MinutesItemRow)().ToList
        If parent IsNot Nothing Then row.ParentItemID = parent.MinutesItemID
        If itemNum <= 0 Then
            row.ItemNum = CShort(If(siblings.Count = 0, 1, siblings.Max(Function(s) If(s.IsNull("ItemNum"), 0, CInt(s.ItemNum))) + 1))
        Else
            For Each s In siblings
                If Not s.IsNull("ItemNum") AndAlso s.ItemNum >= itemNum Then s.ItemNum = CShort(s.ItemNum + 1)
            Next
            row.ItemNum = CShort(itemNum)
        End If
        dsMain.MinutesItem.AddMinutesItemRow(row)
        UpdateTreeItem(row, True)
        Return row
    End Function

    Private Sub BeginEditNode(ByVal row As M2Common.DB_1_0.MinutesItemRow)
        Dim node = GetNode(row)
        If node IsNot Nothing Then node.BeginEdit()
    End Sub

    Private Function AddStatement(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer, Optional ByVal enterEdit As Boolean = True) As M2Common.DB_1_0.MinutesItemRow
        Dim row = NewOutlineRow(title, parent, M2Common.MinutesItemType.Statement, itemNum)
        If enterEdit Then BeginEditNode(row)
        Return row
    End Function

    Private Function AddMotion(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer, Optional ByVal enterEdit As Boolean = True) As M2Common.DB_1_0.MinutesItemRow
        Dim row = NewOutlineRow(title, parent, M2Common.MinutesItemType.Motion, itemNum)
        If enterEdit Then BeginEditNode(row)
        Return row
    End Function

    ''' <summary>A section; itemType 0 (or Nothing) gives a plain Section, else the given type (such as ConsentAgenda).</summary>
    Private Function AddSection(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemType As Integer, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return NewOutlineRow(title, parent, If(itemType = 0, M2Common.MinutesItemType.Section, CType(itemType, M2Common.MinutesItemType)), itemNum)
    End Function

    Private Function AddConsentAgenda(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemType As Integer, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return NewOutlineRow(title, parent, M2Common.MinutesItemType.ConsentAgenda, itemNum)
    End Function

    Private Function AddRollCall(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return NewOutlineRow(title, parent, M2Common.MinutesItemType.RollCall, itemNum)
    End Function

    Private Function AddResolution(ByVal source As M2Common.DB_1_0.ResolutionRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.Resolution, itemNum)
        If row.Table.Columns.Contains("ResolutionID") Then row("ResolutionID") = source.ResolutionID
        UpdateTreeItem(row, False)
        Return row
    End Function

    Private Function AddPublicHearing(ByVal source As M2Common.DB_1_0.PublicHearingRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.PublicHearing, itemNum)
        If row.Table.Columns.Contains("PublicHearingID") Then row("PublicHearingID") = source.PublicHearingID
        UpdateTreeItem(row, False)
        Return row
    End Function

    Private Function AddMinutes(ByVal source As M2Common.DB_1_0.MinutesRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.MinutesAcceptance, itemNum)
        If row.Table.Columns.Contains("AcceptMinutesID") Then row("AcceptMinutesID") = source.MinutesID
        UpdateTreeItem(row, False)
        Return row
    End Function

    Private Function AddCommunication(ByVal source As M2Common.DB_1_0.CommunicationRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.Communication, itemNum)
        If row.Table.Columns.Contains("CommunicationID") Then row("CommunicationID") = source.CommunicationID
        UpdateTreeItem(row, False)
        Return row
    End Function

    Private Function AddAttachment(ByVal source As M2Common.DB_1_0.AttachmentRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.Attachment, itemNum)
        If row.Table.Columns.Contains("AttachmentID") Then row("AttachmentID") = source.AttachmentID
        UpdateTreeItem(row, False)
        Return row
    End Function

End Class

Partial Class frmMinutes

    ''' <summary>
    ''' Moves the item under parent (or to the top level) so that it is the position-th of the
    ''' parent's children (1 for the first); the other children keep their order around it.
    ''' </summary>
    Private Sub SetPositionAssigned(ByVal item As M2Common.DB_1_0.MinutesItemRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal position As Short)
        If item Is Nothing Then Return
        If parent Is Nothing Then item.SetParentItemIDNull() Else item.ParentItemID = parent.MinutesItemID
        Dim filter As String = "MinutesItemID <> " & item.MinutesItemID & If(parent Is Nothing, " AND ParentItemID Is Null", " AND ParentItemID = " & parent.MinutesItemID)
        Dim siblings = dsMain.MinutesItem.Select(filter, "ItemNum", DataViewRowState.CurrentRows).Cast(Of M2Common.DB_1_0.MinutesItemRow)().ToList
        Dim index As Integer = Math.Max(0, Math.Min(siblings.Count, position - 1))
        siblings.Insert(index, item)
        For i As Integer = 0 To siblings.Count - 1
            If siblings(i).IsNull("ItemNum") OrElse siblings(i).ItemNum <> i + 1 Then siblings(i).ItemNum = CShort(i + 1)
        Next
        UpdateTreeItem(item, True)
    End Sub

    ''' <summary>Selects the item's node and makes it the active node.</summary>
    Private Sub SelectItem(ByVal item As M2Common.DB_1_0.MinutesItemRow)
        Dim node = GetNode(item)
        If node Is Nothing Then Return
        treeMain.SelectedNodes.Clear()
        node.Selected = True
        treeMain.ActiveNode = node
    End Sub

    ''' <summary>A section or consent agenda copied from an agenda item: its type and number.</summary>
    Private Function AddSection(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal source As M2Common.DB_1_0.AgendaItemRow) As M2Common.DB_1_0.MinutesItemRow
        Return NewOutlineRow(title, parent, CType(source.MinutesItemTypeID, M2Common.MinutesItemType), source.ItemNum)
    End Function

    Private Function AddConsentAgenda(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal source As M2Common.DB_1_0.AgendaItemRow) As M2Common.DB_1_0.MinutesItemRow
        Return NewOutlineRow(title, parent, M2Common.MinutesItemType.ConsentAgenda, source.ItemNum)
    End Function

    Private Function AddPublicSpeaker(ByVal source As M2Common.DB_1_0.SpeakerSignupRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.SpeakerSignupItem, itemNum)
        row.SpeakerSignupID = source.SpeakerSignupID
        UpdateTreeItem(row, False)
        Return row
    End Function

    ''' <summary>
    ''' The minutes item under parent that matches an agenda item: same type and, with SameTitle,
    ''' the same title; Nothing when there is none.
    ''' </summary>
    Private Function FindMatch(ByVal source As M2Common.DB_1_0.AgendaItemRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, Optional ByVal SameTitle As Boolean = False) As M2Common.DB_1_0.MinutesItemRow
        Dim filter As String = "MinutesID = " & moRecord.MinutesID & " AND MinutesItemTypeID = " & source.MinutesItemTypeID &
            If(parent Is Nothing, " AND ParentItemID Is Null", " AND ParentItemID = " & parent.MinutesItemID)
        If SameTitle Then filter &= " AND Title = " & M2Common.Util.SQLStr(source.Title)
        Dim rows = dsMain.MinutesItem.Select(filter, "ItemNum", DataViewRowState.CurrentRows)
        If rows.Length = 0 Then Return Nothing
        Return DirectCast(rows(0), M2Common.DB_1_0.MinutesItemRow)
    End Function

End Class

Partial Class frmMinutes

    ''' <summary>
    ''' Adds the records of grid rows (documents, hearings, communications, minutes) to the outline:
    ''' on a node they go under it, above or below a node they go beside it, with no node at the
    ''' top level. Records already in the outline are skipped.
    ''' </summary>
    Private Sub AddGridRowsToTree(ByVal rows As IEnumerable, ByVal dropNode As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal position As MTCUtil.DropLinePositionEnum)
        Dim dropItem As M2Common.DB_1_0.MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(dropNode))
        Dim parent As M2Common.DB_1_0.MinutesItemRow = Nothing
        Dim itemNum As Integer = 0
        If dropItem IsNot Nothing Then
            If position = MTCUtil.DropLinePositionEnum.OnNode Then
                parent = dropItem
            Else
                If Not dropItem.IsParentItemIDNull Then parent = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(dropNode.Parent))
                itemNum = dropItem.ItemNum + If(position = MTCUtil.DropLinePositionEnum.BelowNode, 1, 0)
            End If
        End If
        For Each gridRow As Infragistics.Win.UltraWinGrid.UltraGridRow In rows
            Dim view = TryCast(gridRow.ListObject, DataRowView)
            If view Is Nothing Then Continue For
            Dim added As M2Common.DB_1_0.MinutesItemRow = Nothing
            Select Case True
                Case TypeOf view.Row Is M2Common.DB_1_0.ResolutionRow
                    If GetMinutesItem(DirectCast(view.Row, M2Common.DB_1_0.ResolutionRow)) Is Nothing Then added = AddResolution(DirectCast(view.Row, M2Common.DB_1_0.ResolutionRow), parent, itemNum)
                Case TypeOf view.Row Is M2Common.DB_1_0.PublicHearingRow
                    If GetMinutesItem(DirectCast(view.Row, M2Common.DB_1_0.PublicHearingRow)) Is Nothing Then added = AddPublicHearing(DirectCast(view.Row, M2Common.DB_1_0.PublicHearingRow), parent, itemNum)
                Case TypeOf view.Row Is M2Common.DB_1_0.CommunicationRow
                    If GetMinutesItem(DirectCast(view.Row, M2Common.DB_1_0.CommunicationRow)) Is Nothing Then added = AddCommunication(DirectCast(view.Row, M2Common.DB_1_0.CommunicationRow), parent, itemNum)
                Case TypeOf view.Row Is M2Common.DB_1_0.MinutesRow
                    If GetMinutesItem(DirectCast(view.Row, M2Common.DB_1_0.MinutesRow)) Is Nothing Then added = AddMinutes(DirectCast(view.Row, M2Common.DB_1_0.MinutesRow), parent, itemNum)
            End Select
            If added IsNot Nothing AndAlso itemNum > 0 Then itemNum += 1
        Next
    End Sub

End Class

Imports Infragistics.Win.UltraWinTree
Imports M2Common.DB_1_0
Imports MinuteTraqMisc

' The outline tree's lookups and full refresh, which the other pieces of frmAgenda call and none
' declares: nodes are keyed by the AgendaItemID as text (UpdateTreeItem), so an item is found from
' its node by that key and a node from its item by the same key.
Partial Class frmAgenda

    ' Indexes into the tree's image list for the images UpdateTreeItem adds; the speaker images
    ' are 6 to 8 (TreeIconSpeaker and the two beside it).
    Private Const TreeIconFolder As Integer = 0
    Private Const TreeIconPage As Integer = 1
    Private Const TreeIconResolution As Integer = 2
    Private Const TreeIconMinutes As Integer = 3
    Private Const TreeIconLink As Integer = 4
    Private Const TreeIconQuestion As Integer = 5
    Private Const TreeIconStatementFolder As Integer = 9
    Private Const TreeIconTagged As Integer = 10

    ''' <summary>
    ''' View > Wrap Titles and Full Title (AgendaViewWrapTitle, AgendaViewFullTitle tools), kept in mfViewWrapTitle and
    ''' mfViewFullTitle: as one is set, its tick shows it and the outline is drawn anew.
    ''' </summary>
    Friend Property ViewWrapTitle As Boolean
        Get
            Return mfViewWrapTitle
        End Get
        Set(value As Boolean)
            mfViewWrapTitle = value
            MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewWrapTitle", False).InitializeChecked(value)
            RefreshEntireTree()
        End Set
    End Property

    Friend Property ViewFullTitle As Boolean
        Get
            Return mfViewFullTitle
        End Get
        Set(value As Boolean)
            mfViewFullTitle = value
            MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewFullTitle", False).InitializeChecked(value)
            RefreshEntireTree()
        End Set
    End Property

    Private Function GetAgendaItem(ByVal node As UltraTreeNode) As IOutlineItem
        If node Is Nothing OrElse dsMain Is Nothing Then Return Nothing
        Dim id As Long
        If Not Long.TryParse(node.Key, id) Then Return If(node.Key.StartsWith("SPK"), GetTreeOutlineItems.FindByKey(node.Key), Nothing) ' a speaker's item under its item (SpeakerSignupPresenter's "SPK" nodes)
        Dim row As AgendaItemRow = dsMain.AgendaItem.FindByAgendaItemID(id)
        If row Is Nothing OrElse row.RowState = DataRowState.Deleted Then Return Nothing
        Return AgendaItemWrapperUtil.Wrap(row)
    End Function

    ''' <summary>The first selected node's item, or the active node's when none is selected.</summary>
    Private Function GetSelectedItem() As IOutlineItem
        If treeMain.SelectedNodes.Count > 0 Then Return GetAgendaItem(treeMain.SelectedNodes(0))
        Return GetAgendaItem(treeMain.ActiveNode)
    End Function

    ''' <summary>The node of an item given as a row, an outline item, a grid row with an AgendaItemID cell, or an ID.</summary>
    Private Function GetNode(ByVal item As Object) As UltraTreeNode
        Dim key As String = Nothing
        If item Is Nothing Then
            Return Nothing
        ElseIf TypeOf item Is AgendaItemRow Then
            Dim row = DirectCast(item, AgendaItemRow)
            If row.RowState = DataRowState.Deleted OrElse row.RowState = DataRowState.Detached Then Return Nothing
            key = row.AgendaItemID.ToString
        ElseIf TypeOf item Is IOutlineItem Then
            key = If(TypeOf item Is SpeakerSignupOutlineItem, "SPK", "") & DirectCast(item, IOutlineItem).ID.ToString ' a speaker's node under its item is keyed "SPK" and the ID (SpeakerSignupPresenter)
        ElseIf TypeOf item Is Infragistics.Win.UltraWinGrid.UltraGridRow Then
            Dim gr = DirectCast(item, Infragistics.Win.UltraWinGrid.UltraGridRow)
            If gr.Band.Columns.Exists("AgendaItemID") Then key = CStr(gr.Cells("AgendaItemID").Value)
        ElseIf TypeOf item Is DataRow Then
            Dim dr = DirectCast(item, DataRow)
            If dr.Table.Columns.Contains("AgendaItemID") AndAlso dr.RowState <> DataRowState.Deleted Then key = CStr(dr("AgendaItemID"))
        Else
            key = CStr(item)
        End If
        If String.IsNullOrEmpty(key) Then Return Nothing
        Return treeMain.GetNodeByKey(key)
    End Function

    Private mRefreshingTree As Boolean

    ''' <summary>
    ''' Brings the tree in line with this agenda's items: nodes of items that are gone are removed,
    ''' then every item is updated (and repositioned) from the top level down in ItemNum order.
    ''' </summary>
    Private Sub RefreshEntireTree()
        If InvokeRequired Then
            Invoke(Sub() RefreshEntireTree())
            Return
        End If
        If mRefreshingTree OrElse moRecord Is Nothing OrElse dsMain Is Nothing Then Return
        mRefreshingTree = True
        Try
            treeMain.BeginUpdate()
            Dim stale As New List(Of UltraTreeNode)
            Dim collect As Action(Of TreeNodesCollection) = Nothing
            collect = Sub(nodes As TreeNodesCollection)
                          For Each n As UltraTreeNode In nodes
                              Dim id As Long
                              If Long.TryParse(n.Key, id) AndAlso GetAgendaItem(n) Is Nothing Then stale.Add(n) Else collect(n.Nodes)
                          Next
                      End Sub
            collect(treeMain.Nodes)
            For Each n In stale
                n.Remove()
            Next
            For Each oItem As AgendaItemRow In dsMain.AgendaItem.Select(String.Format("AgendaID = {0} AND ParentItemID Is Null", moRecord.AgendaID), "ItemNum")
                RefreshTreeBranch(oItem)
            Next
        Finally
            treeMain.EndUpdate()
            mRefreshingTree = False
        End Try
    End Sub

    Private Sub RefreshTreeBranch(ByVal oItem As AgendaItemRow)
        If oItem.RowState = DataRowState.Deleted Then Return
        UpdateTreeItem(oItem, True)
        For Each oChild As AgendaItemRow In dsMain.AgendaItem.Select("ParentItemID=" & oItem.AgendaItemID, "ItemNum")
            RefreshTreeBranch(oChild)
        Next
        ' The speakers' items under it (By Item), as the Minutes Maker's outline fills them (frmMinutes.TreeRefresh.vb RefreshEntireTree).
        If mSpeakerSignupTreeHandler.FillVirtualChildrenIntoTree(AgendaItemWrapperUtil.Wrap(oItem)).Count > 0 Then GetNode(oItem).Expanded = True
    End Sub

End Class

' GetAgendaItem for a source record or an item type: the first of this agenda' items that refers to the record
' (or has the type), in ItemNum order, or Nothing.
Partial Class frmAgenda

    Private Function GetAgendaItem(ByVal source As M2Common.DB_1_0.ResolutionRow) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindAgendaItem("ResolutionID = " & source.ResolutionID)
    End Function

    Private Function GetAgendaItem(ByVal source As M2Common.DB_1_0.CommunicationRow) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindAgendaItem("CommunicationID = " & source.CommunicationID)
    End Function

    Private Function GetAgendaItem(ByVal source As M2Common.DB_1_0.PublicHearingRow) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindAgendaItem("PublicHearingID = " & source.PublicHearingID)
    End Function

    Private Function GetAgendaItem(ByVal source As M2Common.DB_1_0.MinutesRow) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindAgendaItem("AcceptMinutesID = " & source.MinutesID)
    End Function

    Private Function GetAgendaItem(ByVal source As M2Common.DB_1_0.AttachmentRow) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindAgendaItem("AttachmentID = " & source.AttachmentID)
    End Function

    Private Function GetAgendaItem(ByVal source As M2Common.DB_1_0.SpeakerSignupRow) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindAgendaItem("SpeakerSignupID = " & source.SpeakerSignupID)
    End Function

    Private Function GetAgendaItem(ByVal itemType As M2Common.MinutesItemType) As M2Common.DB_1_0.AgendaItemRow
        Return FindAgendaItem("MinutesItemTypeID = " & CInt(itemType))
    End Function

    Private Function FindAgendaItem(ByVal criteria As String) As M2Common.DB_1_0.AgendaItemRow
        If moRecord Is Nothing OrElse dsMain Is Nothing Then Return Nothing
        If Not dsMain.AgendaItem.Columns.Contains(criteria.Split(" "c)(0)) Then Return Nothing
        Dim rows = dsMain.AgendaItem.Select("AgendaID = " & moRecord.AgendaID & " AND " & criteria, "ItemNum", DataViewRowState.CurrentRows)
        If rows.Length = 0 Then Return Nothing
        Return DirectCast(rows(0), M2Common.DB_1_0.AgendaItemRow)
    End Function

End Class

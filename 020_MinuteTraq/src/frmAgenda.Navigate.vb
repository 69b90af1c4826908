
' Moving through the agenda outline, and adding one grid row or a speaker to it.
Partial Class frmAgenda

    ''' <summary>The tree's nodes in display order, children after their parent.</summary>
    Private Function VisibleTreeNodes() As List(Of Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim nodes As New List(Of Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim walk As Action(Of Infragistics.Win.UltraWinTree.TreeNodesCollection) = Nothing
        walk = Sub(c As Infragistics.Win.UltraWinTree.TreeNodesCollection)
                   For Each n As Infragistics.Win.UltraWinTree.UltraTreeNode In c
                       nodes.Add(n)
                       If n.Expanded Then walk(n.Nodes)
                   Next
               End Sub
        walk(treeMain.Nodes)
        Return nodes
    End Function

    Private Sub ActivateNode(ByVal node As Infragistics.Win.UltraWinTree.UltraTreeNode)
        If node Is Nothing Then Return
        treeMain.SelectedNodes.Clear()
        node.Selected = True
        treeMain.ActiveNode = node
    End Sub

    ''' <summary>Moves the selection Offset nodes down the tree (up when negative), stopping at either end.</summary>
    Private Sub Navigate(ByVal Offset As Integer)
        Dim nodes = VisibleTreeNodes()
        If nodes.Count = 0 Then Return
        Dim current = If(treeMain.SelectedNodes.Count > 0, treeMain.SelectedNodes(0), treeMain.ActiveNode)
        Dim index As Integer = If(current Is Nothing, -1, nodes.IndexOf(current))
        ActivateNode(nodes(Math.Max(0, Math.Min(nodes.Count - 1, index + Offset))))
    End Sub

    Private Function GetSelectedNode() As Infragistics.Win.UltraWinTree.UltraTreeNode
        If treeMain.SelectedNodes.Count > 0 Then Return treeMain.SelectedNodes(0)
        Return treeMain.ActiveNode
    End Function

    Private Sub AddGridRowToTree(ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal dropNode As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal position As MTCUtil.DropLinePositionEnum)
        AddGridRowsToTree(New Infragistics.Win.UltraWinGrid.UltraGridRow() {row}, dropNode, position)
    End Sub

    Private Function AddPublicSpeaker(ByVal source As M2Common.DB_1_0.SpeakerSignupRow, ByVal parent As M2Common.DB_1_0.AgendaItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.AgendaItemRow
        If source Is Nothing Then Return Nothing
        Dim row = NewOutlineRow(Nothing, parent, M2Common.MinutesItemType.SpeakerSignupItem, itemNum)
        row.SpeakerSignupID = source.SpeakerSignupID
        UpdateTreeItem(row, False)
        Return row
    End Function

End Class


' The agenda outline's selected node, and adding one grid row or a speaker to it.
Partial Class frmAgenda

    ''' <summary>
    ''' Takes the first of the selected nodes when there is one, otherwise falls back to the tree's
    ''' active node, so a focused but unselected node still counts as the current one.
    ''' </summary>
    Private Function GetSelectedNode() As Infragistics.Win.UltraWinTree.UltraTreeNode
        If treeMain.SelectedNodes.Count > 0 Then Return treeMain.SelectedNodes(0)
        Return treeMain.ActiveNode
    End Function

    ''' <summary>
    ''' Wraps the one row in a one-element array so a single row goes down the same path as a
    ''' multi-row drop through AddGridRowsToTree, with the same drop node and position.
    ''' </summary>
    Private Sub AddGridRowToTree(ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal dropNode As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal position As MTCUtil.DropLinePositionEnum)
        AddGridRowsToTree(New Infragistics.Win.UltraWinGrid.UltraGridRow() {row}, dropNode, position)
    End Sub

    ''' <summary>
    ''' Returns whatever OutlineItems.AddRecord gives for the signup row, parent item and item
    ''' number; nothing is checked or changed here.
    ''' </summary>
    Private Function AddPublicSpeaker(ByVal source As M2Common.DB_1_0.SpeakerSignupRow, ByVal parent As M2Common.DB_1_0.AgendaItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.AgendaItemRow
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

End Class

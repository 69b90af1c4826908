
' Moving to the previous or next meeting's minutes and through the outline, and the tree's colours.
Partial Class frmMinutes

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

    ''' <summary>
    ''' A negative direction opens the minutes of the latest meeting before this one; any other
    ''' value those of the earliest meeting after it (as the agenda form does). Beeps when there is
    ''' no such meeting or this meeting is not in the cache.
    ''' </summary>
    Private Sub Navigate(ByVal iDirection As Integer)
        Dim meeting = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
        If meeting IsNot Nothing Then
            Dim aMeetings As M2Common.DB_1_0.MeetingRow()
            If iDirection < 0 Then
                aMeetings = Main.Data.Cache.Meeting.Select("MeetingDate < " & M2Common.Util.SQLDateTime(meeting.MeetingDate), "MeetingDate DESC").Cast(Of M2Common.DB_1_0.MeetingRow).ToArray
            Else
                aMeetings = Main.Data.Cache.Meeting.Select("MeetingDate > " & M2Common.Util.SQLDateTime(meeting.MeetingDate), "MeetingDate ASC").Cast(Of M2Common.DB_1_0.MeetingRow).ToArray
            End If
            If aMeetings.Length > 0 Then
                OpenRecord(0, aMeetings(0).MeetingID)
                Exit Sub
            End If
        End If
        MTCUtil.StandardUtil.PlaySound(M2Common.ApplicationSound.Beep)
    End Sub

    ''' <summary>Moves the selection Offset nodes down the outline (up when negative), stopping at either end.</summary>
    Private Sub NavigateItem(ByVal Offset As Integer)
        Dim nodes = VisibleTreeNodes()
        If nodes.Count = 0 Then Return
        Dim current = If(treeMain.SelectedNodes.Count > 0, treeMain.SelectedNodes(0), treeMain.ActiveNode)
        Dim index As Integer = If(current Is Nothing, -1, nodes.IndexOf(current))
        ActivateNode(nodes(Math.Max(0, Math.Min(nodes.Count - 1, index + Offset))))
    End Sub

    ''' <summary>Selects the first item of the outline.</summary>
    Private Sub NavigateHome()
        If treeMain.Nodes.Count > 0 Then ActivateNode(treeMain.Nodes(0))
    End Sub

    ''' <summary>Selects the roll call item, when the minutes have one.</summary>
    Private Sub NavigateRollCall()
        ActivateNode(GetNode(GetMinutesItem(M2Common.MinutesItemType.RollCall)))
    End Sub

    Private Function GetCurrentTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return treeMain
    End Function

    ''' <summary>Red for an item with an error, the normal text colour for one without.</summary>
    Private Function GetErrorColor(ByVal ErrorText As String) As System.Drawing.Color
        If String.IsNullOrEmpty(ErrorText) Then Return System.Drawing.SystemColors.ControlText
        Return System.Drawing.Color.Red
    End Function

End Class

Imports Infragistics.Win.UltraWinTree
Imports M2Common.DB_1_0
Imports MinuteTraqMisc

' The outline tree's lookups, which the other pieces of frmMinutes call and none declares: nodes
' are keyed by the MinutesItemID as text (UpdateTreeItemEx), so an item is found from its node by
' that key and a node from its item by the same key.
Partial Class frmMinutes

    ' Indexes into imlTree for the images the tree code adds; they follow the speaker images.
    Private Const TreeIconAttachment As Integer = 9
    Private Const TreeIconAttachmentExclude As Integer = 10
    Private Const TreeIconAttachmentToBig As Integer = 11
    Private Const TreeIconSpeaker As Integer = 8

    ''' <summary>
    ''' View > Wrap Titles and Full Title (MinutesViewWrapTitle, MinutesViewFullTitle tools), kept in mfViewWrapTitle and
    ''' mfViewFullTitle: as one is set, its tick shows it and the outline is drawn anew.
    ''' </summary>
    Friend Property ViewWrapTitle As Boolean
        Get
            Return mfViewWrapTitle
        End Get
        Set(value As Boolean)
            mfViewWrapTitle = value
            MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "MinutesViewWrapTitle", False).InitializeChecked(value)
            If moRecord IsNot Nothing Then RefreshEntireTree()
        End Set
    End Property

    Friend Property ViewFullTitle As Boolean
        Get
            Return mfViewFullTitle
        End Get
        Set(value As Boolean)
            mfViewFullTitle = value
            MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "MinutesViewFullTitle", False).InitializeChecked(value)
            If moRecord IsNot Nothing Then RefreshEntireTree()
        End Set
    End Property

    Private Function GetMinutesItem(ByVal node As UltraTreeNode) As IOutlineItem
        If node Is Nothing OrElse dsMain Is Nothing Then Return Nothing
        Dim id As Long
        If Not Long.TryParse(node.Key, id) Then Return If(node.Key.StartsWith("SPK"), GetTreeOutlineItems.FindByKey(node.Key), Nothing) ' a speaker's item under its item (SpeakerSignupPresenter's "SPK" nodes)
        Dim row As MinutesItemRow = dsMain.MinutesItem.FindByMinutesItemID(id)
        If row Is Nothing OrElse row.RowState = DataRowState.Deleted Then Return Nothing
        Return AgendaItemWrapperUtil.Wrap(row)
    End Function

    ''' <summary>The first selected node's item, or the active node's when none is selected.</summary>
    Private Function GetSelectedItem() As IOutlineItem
        If treeMain.SelectedNodes.Count > 0 Then Return GetMinutesItem(treeMain.SelectedNodes(0))
        Return GetMinutesItem(treeMain.ActiveNode)
    End Function

    ''' <summary>The selected items' rows in tree order; with IncludeChildren, each one's descendants follow it.</summary>
    Private Function GetSelectedItems(ByVal IncludeChildren As Boolean) As MinutesItemRow()
        Dim result As New List(Of MinutesItemRow)
        Dim add As Action(Of UltraTreeNode) = Nothing
        add = Sub(n As UltraTreeNode)
                  Dim row As MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(n))
                  If row IsNot Nothing AndAlso Not result.Contains(row) Then result.Add(row)
                  If IncludeChildren Then
                      For Each c As UltraTreeNode In n.Nodes
                          add(c)
                      Next
                  End If
              End Sub
        For Each n As UltraTreeNode In treeMain.SelectedNodes
            add(n)
        Next
        If result.Count = 0 AndAlso treeMain.ActiveNode IsNot Nothing Then add(treeMain.ActiveNode)
        Return result.ToArray
    End Function

    ''' <summary>The node of an item given as a row, an outline item, a grid row with a MinutesItemID cell, or an ID.</summary>
    Private Function GetNode(ByVal item As Object) As UltraTreeNode
        Dim key As String = Nothing
        If item Is Nothing Then
            Return Nothing
        ElseIf TypeOf item Is MinutesItemRow Then
            Dim row = DirectCast(item, MinutesItemRow)
            If row.RowState = DataRowState.Deleted OrElse row.RowState = DataRowState.Detached Then Return Nothing
            key = row.MinutesItemID.ToString
        ElseIf TypeOf item Is IOutlineItem Then
            key = DirectCast(item, IOutlineItem).ID.ToString
        ElseIf TypeOf item Is Infragistics.Win.UltraWinGrid.UltraGridRow Then
            Dim gr = DirectCast(item, Infragistics.Win.UltraWinGrid.UltraGridRow)
            If gr.Band.Columns.Exists("MinutesItemID") Then key = CStr(gr.Cells("MinutesItemID").Value)
        ElseIf TypeOf item Is DataRow Then
            Dim dr = DirectCast(item, DataRow)
            If dr.Table.Columns.Contains("MinutesItemID") AndAlso dr.RowState <> DataRowState.Deleted Then key = CStr(dr("MinutesItemID"))
        Else
            key = CStr(item)
        End If
        If String.IsNullOrEmpty(key) Then Return Nothing
        Return treeMain.GetNodeByKey(key)
    End Function

    ''' <summary>True while an e-Boardroom vote runs for this meeting.</summary>
    Private Function IsEVoting() As Boolean
        Return moEBServer IsNot Nothing AndAlso IsCurrentlyVoting
    End Function

    Private mIsCurrentlyVoting As Boolean

    Public ReadOnly Property IsCurrentlyVoting As Boolean Implements IEBVoteRefresher.IsCurrentlyVoting
        Get
            Return mIsCurrentlyVoting
        End Get
    End Property

    ''' <summary>Redraws the vote grid of the current item from the dataset.</summary>
    Public Sub RefreshVotePage() Implements IEBVoteRefresher.RefreshVotePage
        MTCUtil.StandardUtil.InvokeIfNeeded(Me, Sub()
                                            If gridMinutesItemVote IsNot Nothing Then gridMinutesItemVote.Refresh()
                                        End Sub)
    End Sub

End Class

Partial Class frmMinutes

    ''' <summary>Validates every item of these minutes, top-level and children alike.</summary>
    Private Sub ValidateItem(ByVal cache As TreeValidationCache)
        For Each row As MinutesItemRow In dsMain.MinutesItem.Select("MinutesID = " & moRecord.MinutesID, "ItemNum")
            ValidateItem(row, False, cache)
        Next
    End Sub

    ''' <summary>
    ''' Sets the item's RowError to what is still missing (an empty title, or a motion or
    ''' resolution with votes and no result) and clears it when nothing is; with Recurse the
    ''' item's children are validated too. The cache is not needed for these checks.
    ''' </summary>
    Private Sub ValidateItem(ByVal oItem As MinutesItemRow, ByVal Recurse As Boolean, ByVal cache As TreeValidationCache)
        If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted OrElse oItem.RowState = DataRowState.Detached Then Return
        Dim problems As New List(Of String)
        Dim itemType As M2Common.MinutesItemType = CType(oItem.MinutesItemTypeID, M2Common.MinutesItemType)
        If (itemType = M2Common.MinutesItemType.Motion OrElse itemType = M2Common.MinutesItemType.Resolution) _
            AndAlso dsMain.MinutesItemVote.Select("MinutesItemID=" & oItem.MinutesItemID).Length > 0 _
            AndAlso oItem.IsVoteResultIDNull Then
            problems.Add("No vote result")
        End If
        ' An error's RowError starts with "E" (a warning's with another letter), which GetFirstError
        ' and RefreshDetailError read as its kind and do not show; an "E" error blocks the save.
        Dim sError As String = If(problems.Count = 0, "", "E" & String.Join("; ", problems))
        If oItem.RowError <> sError Then oItem.RowError = sError
        If Recurse Then
            For Each oChild As MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID=" & oItem.MinutesItemID, "ItemNum")
                ValidateItem(oChild, True, cache)
            Next
        End If
    End Sub

End Class

' GetMinutesItem for a source record or an item type: the first of this minutes' items that refers to the record
' (or has the type), in ItemNum order, or Nothing.
Partial Class frmMinutes

    Private Function GetMinutesItem(ByVal source As M2Common.DB_1_0.ResolutionRow) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindMinutesItem("ResolutionID = " & source.ResolutionID)
    End Function

    Private Function GetMinutesItem(ByVal source As M2Common.DB_1_0.CommunicationRow) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindMinutesItem("CommunicationID = " & source.CommunicationID)
    End Function

    Private Function GetMinutesItem(ByVal source As M2Common.DB_1_0.PublicHearingRow) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindMinutesItem("PublicHearingID = " & source.PublicHearingID)
    End Function

    Private Function GetMinutesItem(ByVal source As M2Common.DB_1_0.MinutesRow) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindMinutesItem("AcceptMinutesID = " & source.MinutesID)
    End Function

    Private Function GetMinutesItem(ByVal source As M2Common.DB_1_0.AttachmentRow) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindMinutesItem("AttachmentID = " & source.AttachmentID)
    End Function

    Private Function GetMinutesItem(ByVal source As M2Common.DB_1_0.SpeakerSignupRow) As M2Common.DB_1_0.MinutesItemRow
        If source Is Nothing OrElse source.RowState = DataRowState.Deleted Then Return Nothing
        Return FindMinutesItem("SpeakerSignupID = " & source.SpeakerSignupID)
    End Function

    Private Function GetMinutesItem(ByVal itemType As M2Common.MinutesItemType) As M2Common.DB_1_0.MinutesItemRow
        Return FindMinutesItem("MinutesItemTypeID = " & CInt(itemType))
    End Function

    Private Function FindMinutesItem(ByVal criteria As String) As M2Common.DB_1_0.MinutesItemRow
        If moRecord Is Nothing OrElse dsMain Is Nothing Then Return Nothing
        If Not dsMain.MinutesItem.Columns.Contains(criteria.Split(" "c)(0)) Then Return Nothing
        Dim rows = dsMain.MinutesItem.Select("MinutesID = " & moRecord.MinutesID & " AND " & criteria, "ItemNum", DataViewRowState.CurrentRows)
        If rows.Length = 0 Then Return Nothing
        Return DirectCast(rows(0), M2Common.DB_1_0.MinutesItemRow)
    End Function

End Class

Partial Class frmMinutes

    ''' <summary>Closes the form; QuietClose True closes it without asking to save (as the other record forms do).</summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' A quiet close, or minutes with nothing changed, closes without asking; Cancel in the save prompt keeps the form open.
        If Not mfQuietClose AndAlso HasChanges Then e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        MyBase.OnClosing(e)
    End Sub

End Class

Option Compare Text

Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil
Imports MinuteTraqMisc

Partial Public Class frmAgenda

#Region " Meeting navigator "

    Private Sub cmdPreviousMeeting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPreviousMeeting.Click
        Navigate(-1)
    End Sub

    Private Sub cmdNextMeeting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNextMeeting.Click
        Navigate(1)
    End Sub

#End Region

#Region " Tree events "

    ''' <summary>
    ''' While the editor tab shows, it follows a single selected item; the task pane always
    ''' shows the details of the new selection.
    ''' </summary>
    Private Sub treeMain_AfterSelect(ByVal sender As Object, ByVal e As SelectEventArgs) Handles treeMain.AfterSelect
        Dim oItem As IOutlineItem = Nothing
        If treeMain.SelectedNodes.Count = 1 Then oItem = GetAgendaItem(treeMain.SelectedNodes(0))

        mfSectionSelected = oItem IsNot Nothing AndAlso
            (oItem.ItemType = Enums.MinutesItemType.Section OrElse oItem.ItemType = Enums.MinutesItemType.ConsentAgenda)

        If oItem IsNot Nothing AndAlso IsEditorOpen Then OpenEditor(oItem)

        App.RefreshTaskPaneDetails()
    End Sub

    Private Sub treeMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeMain.MouseDown
        InfragisticsUtil.Tree_MouseDown(treeMain, e)
    End Sub

    ''' <summary>
    ''' Rows dragged from the side grids (their SelectionDrag) go into the section they are dropped on, above or below the
    ''' node they are dropped beside, or at the end on the empty space; a public speaker's item, or a speaker sign-up's node
    ''' (of no item), takes none.
    ''' </summary>
    Private Sub treeMain_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treeMain.DragOver
        Dim oNode As UltraTreeNode = treeMain.GetNodeFromPoint(treeMain.PointToClient(New Drawing.Point(e.X, e.Y)))
        e.Effect = If(e.Data.GetDataPresent(GetType(Infragistics.Win.UltraWinGrid.SelectedRowsCollection)) AndAlso (oNode Is Nothing OrElse (GetAgendaItem(oNode) IsNot Nothing AndAlso Not IsIllegalSpeakerDrag(treeMain, oNode))), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    Private Sub treeMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treeMain.DragDrop
        Dim oPoint As Drawing.Point = treeMain.PointToClient(New Drawing.Point(e.X, e.Y))
        Dim oNode As UltraTreeNode = treeMain.GetNodeFromPoint(oPoint)
        Dim oItem As IOutlineItem = GetAgendaItem(oNode)
        AddGridRowsToTree(CType(e.Data.GetData(GetType(Infragistics.Win.UltraWinGrid.SelectedRowsCollection)), IEnumerable), oNode,
                          TreeDrop_Filter.DropPosition(oNode, oPoint, oItem IsNot Nothing AndAlso (oItem.ItemType = Enums.MinutesItemType.Section OrElse oItem.ItemType = Enums.MinutesItemType.ConsentAgenda)))
        RefreshEntireTree() ' the siblings after a node dropped beside them are numbered anew
    End Sub

#End Region

#Region " Toolbar dropdowns "

    Private Sub tbForm_BeforeToolDropdown(ByVal sender As Object, ByVal e As BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        Try
            ' The speaker-signup handlers set the state of their own tools first: the tree handler
            ' for the tree menu, the grid handler for the speakers grid's menu.
            If mSpeakerSignupTreeHandler.HandleBeforeToolDropdown(e.Tool.Key, GetSelectedItem()) Then Return
            If e.Tool.Key = "PublicSpeakers" AndAlso mSpeakerSignupGridHandler.HandleBeforeToolDropdown(e.Tool.Key) Then Return

            Select Case e.Tool.Key
                Case "AgendaMeetings"
                    RefreshMeetings()
                Case "AgendaTree"
                    RefreshTreeMenu()
                Case "Tag"
                    RefreshTagList()
                Case "AgendaTreeOutlineFormat"
                    RefreshOutlineFormatList()
            End Select
        Catch ex As Exception
            M2Common.ExUtil.ExBox(ex, "There was an error in BeforeToolDropdown" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Preparing Menu")
        End Try
    End Sub

    ''' <summary>
    ''' Item commands need a selected item; number and lock commands need a resolution. The
    ''' check tools show the selected item's own settings, so a click toggles from them.
    ''' </summary>
    Private Sub RefreshTreeMenu()
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetSelectedItem())
        Dim fSelected As Boolean = oItem IsNot Nothing
        Dim fResolution As Boolean = fSelected AndAlso oItem.MinutesItemTypeID = Enums.MinutesItemType.Resolution
        Dim fSection As Boolean = fSelected AndAlso (oItem.MinutesItemTypeID = Enums.MinutesItemType.Section OrElse oItem.MinutesItemTypeID = Enums.MinutesItemType.ConsentAgenda)

        tbForm.Tools("AgendaTreeOpen").SharedProps.Enabled = fSelected
        tbForm.Tools("AgendaTreeEdit").SharedProps.Enabled = fSelected
        tbForm.Tools("AgendaTreeRename").SharedProps.Enabled = fSelected AndAlso
            Main.Data.Cache.Util.CanRenameItem(M2Common.Util.Cast(Of M2Common.MinutesItemType)(oItem.MinutesItemTypeID), True)
        tbForm.Tools("AgendaTreeDelete").SharedProps.Enabled = fSelected
        tbForm.Tools("Tag").SharedProps.Enabled = fSelected
        tbForm.Tools("AgendaTreeSetResolutionNum").SharedProps.Enabled = fResolution
        tbForm.Tools("AgendaTreeClearResolutionNum").SharedProps.Enabled = fResolution AndAlso
            AgendaItemWrapperUtil.ResolutionID(GetSelectedItem()) <> 0
        tbForm.Tools("ResolutionClerkLockToggle").SharedProps.Enabled = fResolution
        tbForm.Tools("AgendaTreeDoNotNumber").SharedProps.Enabled = fSelected
        tbForm.Tools("AgendaTreeContinuousNumbering").SharedProps.Enabled = fSelected
        tbForm.Tools("AgendaTreeConsentAgenda").SharedProps.Enabled = fSection

        InfragisticsUtil.GetCheckTool(tbForm, "AgendaTreeDoNotNumber", False).InitializeChecked(fSelected AndAlso oItem.DoNotNumber)
        InfragisticsUtil.GetCheckTool(tbForm, "AgendaTreeContinuousNumbering", False).InitializeChecked(fSelected AndAlso oItem.ContinuousNumbering)
        InfragisticsUtil.GetCheckTool(tbForm, "AgendaTreeConsentAgenda", False).InitializeChecked(fSelected AndAlso oItem.MinutesItemTypeID = Enums.MinutesItemType.ConsentAgenda)
    End Sub

    ''' <summary>
    ''' Lists the active tags, keyed by TagID (the key ToolClick parses), with the selected
    ''' item's tag selected.
    ''' </summary>
    Private Sub RefreshTagList()
        Dim oList As ListTool = InfragisticsUtil.GetListTool(tbForm, "TagList", False)
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetSelectedItem())

        oList.SelectedItemIndex = -1
        oList.ListToolItems.Clear()
        For Each oTag As TagRow In Main.Data.Cache.Tag.Select("Inactive=False", "TagName")
            oList.ListToolItems.Add(oTag.TagID.ToString, oTag.TagName)
        Next

        If oItem IsNot Nothing AndAlso Not oItem.IsTagIDNull Then
            Dim oSelected As ListToolItem = oList.ListToolItems(oItem.TagID.ToString)
            If oSelected IsNot Nothing Then oList.SelectedItemIndex = oSelected.Index
        End If
    End Sub

    ''' <summary>
    ''' Lists the outline formats by their example, with the OutlineFormatID as the value that
    ''' ToolClick applies; the selected item's format, or the agenda's, is selected.
    ''' </summary>
    Private Sub RefreshOutlineFormatList()
        Dim oList As ListTool = InfragisticsUtil.GetListTool(tbForm, "OutlineFormatList", False)
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetSelectedItem())

        oList.SelectedItemIndex = -1
        oList.ListToolItems.Clear()
        For Each oFormat As OutlineFormatRow In Main.Data.Cache.OutlineFormat.Select(String.Empty, "OutlineFormatID")
            Dim oFormatItem As ListToolItem = oList.ListToolItems.Add("OutlineFormat" & oFormat.OutlineFormatID, oFormat.Example)
            oFormatItem.Value = oFormat.OutlineFormatID
        Next

        Dim iCurrentFormatID As Integer = -1
        If oItem IsNot Nothing Then
            If Not oItem.IsOutlineFormatIDNull Then iCurrentFormatID = oItem.OutlineFormatID
        ElseIf moRecord IsNot Nothing AndAlso Not moRecord.IsOutlineFormatIDNull Then
            iCurrentFormatID = moRecord.OutlineFormatID
        End If
        Dim oCurrent As ListToolItem = oList.ListToolItems("OutlineFormat" & iCurrentFormatID)
        If oCurrent IsNot Nothing Then oList.SelectedItemIndex = oCurrent.Index
    End Sub

#End Region

End Class

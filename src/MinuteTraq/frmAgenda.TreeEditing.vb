Option Compare Text
Option Strict On
Option Explicit On

Imports Infragistics.Win.UltraWinTree
Imports M2Common.DB_1_0
Imports M2Common.DB_1_0.InflatorHelper

Imports M2Util = M2Common.Util
Imports MinuteTraq.GarnoDor.Controls
' (Imports MinuteTraqMisc.IOutlineItem: an interface cannot be imported; left as a comment)
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinutesItemType = MinuteTraqMisc.Enums.MinutesItemType
Imports ResolutionApprovalStatus = MinuteTraqMisc.Enums.ResolutionApprovalStatus
Imports AttachmentIncludeAgenda = M2Common.AttachmentIncludeOption


Partial Public Class frmAgenda
    Inherits MinuteTraq.GarnoDor.Controls.Form


    ''' <summary>
    ''' Creates or refreshes the tree node for one agenda item. A Nothing item, or an item from
    ''' another agenda, is ignored. When wrapping is on, the parent's node must already exist,
    ''' because the parent collection is looked up by ParentItemID.
    ''' </summary>
    Private Sub UpdateTreeItem(ByVal oItem As AgendaItemRow, Optional ByVal Reposition As Boolean = False)
        If (oItem IsNot Nothing AndAlso oItem.AgendaID = moRecord.AgendaID) Then

            'Look for the existing node 
            Dim oNewNode As UltraTreeNode = GetNode(oItem)

            'Create a new node if necessary
            Dim bAddingNew As Boolean = (oNewNode Is Nothing)
            If (bAddingNew) Then
                'Create the node
                oNewNode = New UltraTreeNode(oItem.AgendaItemID.ToString)
            End If

            ' Child items get a spacer image so their labels line up with items that carry a lock
            ' icon. Root items get no image.
            If (Not oItem.IsParentItemIDNull) Then
                oNewNode.Override.NodeAppearance.Image = My.Resources.lock_spacer
                oNewNode.Override.NodeAppearance.ImageHAlign = Infragistics.Win.HAlign.Left
                oNewNode.Override.NodeAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle

            Else
                oNewNode.Override.NodeAppearance.Image = Nothing
            End If

            If ViewWrapTitle Then
                oNewNode.Override.Multiline = Infragistics.Win.DefaultableBoolean.True
                ' The label width leaves a 50-pixel margin and never drops below 10. For example,
                ' a tree 300 wide gives 250, and a tree 40 wide gives 10.
                oNewNode.Override.MaxLabelWidth = Math.Max(10, Me.treeMain.Width - 50)
            Else
                oNewNode.Override.Multiline = Infragistics.Win.DefaultableBoolean.False
                oNewNode.Override.MaxLabelWidth = 0
            End If

            'Get the node title 
            Dim sTitle As String = Main.Data.Cache.Util.GetItemTitle(oItem, Me.ViewFullTitle, True, True)
            ' The node text is the outline number plus its separator, followed by the title.
            ' BeforeLabelEdit strips this prefix again.
            oNewNode.Text = MTUtil.GetOutlineNumWithSeparator(oItem) & sTitle

            Dim oParentCollection As Infragistics.Win.UltraWinTree.TreeNodesCollection
            Dim iNoteIndex As Integer

            Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
                Case MinutesItemType.Statement
                    'Stuff that goes on all the time
                    If bAddingNew Then
                        oNewNode.LeftImages.Add(TreeIconMinutes)
                    End If

                Case MinutesItemType.Attachment

                    'Get the node color and imagelist index 

                    'change the icon to page if over size
                    If bAddingNew Then
                        'For new items, we want to add imagery and style…
                        oNewNode.Override.NodeAppearance.ForeColor = Color.Navy
                        ' Attachments whose include setting is None show a link icon and are not
                        ' added to any size total.
                        If oItem.AttachmentRow IsNot Nothing AndAlso oItem.AttachmentRow.IncludeAgendaID = CType(AttachmentIncludeAgenda.None, Byte) Then
                            oNewNode.LeftImages.Add(TreeIconLink)
                        Else
                            Dim iFileString As Long = 0
                            If oItem.AttachmentRow IsNot Nothing AndAlso Not oItem.AttachmentRow.IsFileSizeNull Then

                                iFileString = oItem.AttachmentRow.FileSize
                            End If
                            ' The threshold is 8 * 1024 * 1024 = 8,388,608 bytes. Larger files get
                            ' the question icon and are also counted in the large totals. All
                            ' included files add to mTotalSize.
                            If iFileString > 8 * 1024 * 1024 Then
                                oNewNode.LeftImages.Add(TreeIconQuestion)
                                mLargeTotalSize += iFileString
                                mLargeTotalCount += 1
                            Else
                                oNewNode.LeftImages.Add(TreeIconPage)
                            End If
                            mTotalSize += iFileString
                        End If
                    Else
                        'If the node conditions change, update the icon
                        oNewNode.Override.NodeAppearance.ForeColor = Color.Navy
                        If oItem.AttachmentRow IsNot Nothing AndAlso oItem.AttachmentRow.IncludeAgendaID = CType(AttachmentIncludeAgenda.None, Byte) Then
                            ' An existing node already carries its type icon at LeftImages(0), so
                            ' the icon is replaced in place. The size totals are changed only when
                            ' a node is added, not here.
                            oNewNode.LeftImages(0) = TreeIconLink
                        Else
                            Dim iFileString As Long = 0
                            If oItem.AttachmentRow IsNot Nothing AndAlso Not oItem.AttachmentRow.IsFileSizeNull Then

                                iFileString = oItem.AttachmentRow.FileSize
                            End If
                            If iFileString > 8 * 1024 * 1024 Then
                                oNewNode.LeftImages(0) = TreeIconQuestion
                            Else
                                oNewNode.LeftImages(0) = TreeIconPage
                            End If
                        End If
                    End If

                Case MinutesItemType.Section
                    If bAddingNew Then
                        oNewNode.LeftImages.Add(TreeIconFolder)
                        oNewNode.Override.NodeAppearance = CType(Me.treeMain.Appearances.Item("Section"), Infragistics.Win.Appearance)

                    ElseIf oNewNode.LeftImages.Contains(TreeIconStatementFolder) Then 'Assume a change of old consent agenda to Section
                        oNewNode.LeftImages(0) = TreeIconFolder
                        oNewNode.Override.NodeAppearance = CType(Me.treeMain.Appearances.Item("Section"), Infragistics.Win.Appearance)
                    End If

                Case MinutesItemType.Speaker
                    'Stuff that goes on all the time
                    If bAddingNew Then
                        oNewNode.LeftImages.Add(TreeIconSpeaker)
                    End If

                Case MinutesItemType.ConsentAgenda
                    If bAddingNew Then
                        oNewNode.LeftImages.Add(TreeIconStatementFolder)
                        oNewNode.Override.NodeAppearance = CType(Me.treeMain.Appearances.Item("Consent"), Infragistics.Win.Appearance)
                    ElseIf oNewNode.LeftImages.Contains(TreeIconFolder) Then 'Inplacement of old Section 
                        oNewNode.LeftImages(0) = TreeIconStatementFolder
                        oNewNode.Override.NodeAppearance = CType(Me.treeMain.Appearances.Item("Consent"), Infragistics.Win.Appearance)
                    End If

                Case MinutesItemType.Resolution
                    If bAddingNew Then
                        'Stuff that goes on all the time
                        oNewNode.LeftImages.Add(TreeIconResolution)
                    End If

                    'Lock icon for locked resolutions 
                    With dsMain.Resolution.FindByResolutionID(CLng(oItem.ResolutionID))
                        ' When ClerkLocked is null, the image set above is left unchanged.
                        If Not .IsClerkLockedNull Then

                            ' The lock exists in the current version but was null in the original
                            ' version, so the lock is shown faded.
                            If .HasVersion(DataRowVersion.Original) AndAlso _
                                IsDBNull(.Item("ClerkLocked", DataRowVersion.Original)) Then
                                'this resolution is going to be recalled, and unlocked (possibly)
                                oNewNode.Override.NodeAppearance.Image = My.Resources.lock_small_faded
                            Else
                                oNewNode.Override.NodeAppearance.Image = My.Resources.lock_small
                            End If
                        End If
                    End With
            End Select

            ' The right image slot holds only the tag icon. It is cleared when the item has no
            ' tag.
            If (oItem.IsTagIDNull) Then
                oNewNode.RightImages.Clear()
            ElseIf oNewNode.RightImages.Count = 0 Then
                oNewNode.RightImages.Add(TreeIconTagged)
            Else
                oNewNode.RightImages(0) = TreeIconTagged
            End If

            If bAddingNew Then
                oNewNode.Override.LabelEdit = M2Common.Util.IifT(Of Infragistics.Win.DefaultableBoolean)(Main.Data.Cache.Util.CanRenameItem(CType(oItem.MinutesItemTypeID, M2Common.MinutesItemType), False), Infragistics.Win.DefaultableBoolean.True, Infragistics.Win.DefaultableBoolean.Default)

                'Add the icon if not there 
                If oNewNode.LeftImages.Count = 0 Then oNewNode.LeftImages.Add(TreeIconMinutes)

                ' This restores the expansion state that AfterExpand and AfterCollapse store in
                ' GUIExpanded.
                oNewNode.Expanded = oItem.GUIExpanded
            End If

            ' A new or detached node is first added at the root, so that Reposition below has a
            ' collection to move it from.
            If (bAddingNew OrElse oNewNode.ParentNodesCollection Is Nothing) Then
                Me.treeMain.Nodes.Add(oNewNode)
                Reposition = True
            End If

            If Me.ViewWrapTitle Then
                ' After layout, a node still wider than the available width has its label shrunk
                ' by the overage. For example, a tree 400 wide gives 350 available; bounds of 380
                ' are 30 over, so the width becomes 320.
                Dim iOverWidth As Integer = oNewNode.Bounds.Width - (Me.treeMain.Width - 50)
                If iOverWidth > 0 Then
                    oNewNode.Override.MaxLabelWidth = Math.Max(10, Me.treeMain.Width - 50 - iOverWidth)

                End If
            End If

            If oItem.IsParentItemIDNull Then
                oParentCollection = Me.treeMain.Nodes
            Else
                oParentCollection = GetNode(oItem.ParentItemID).Nodes
            End If
            ' ItemNum is 1-based and is clamped to the sibling count. ItemNum 5 with 3 siblings
            ' gives index 3 (the end). ItemNum 0 gives -1, and the node is not moved.
            iNoteIndex = Math.Min(oItem.ItemNum - 1, oParentCollection.Count)


            'If the index is not going to change, Reposition will stick the item
            '  at the end of the sibling list...
            Reposition = (oParentCollection IsNot oNewNode.ParentNodesCollection OrElse Not oNewNode.Index = iNoteIndex)
            ' The node moves only when its parent or its index differs from the target, so
            ' unchanged items keep their place.
            If Reposition Then
                If iNoteIndex >= 0 Then oNewNode.Reposition(oParentCollection, iNoteIndex)
            End If

            If oItem Is Me.moCurrentItem Then
                'Update the editor and its synced fields
                If sTitle <> Me.txtTitle.Text Then Me.txtTitle.Text = sTitle


                If moCurrentItem.IsStartNull Then
                    lblStart.Text = String.Empty
                Else
                    ' The start time is shown like "7:05 PM".
                    lblStart.Text = moCurrentItem.Start.ToString("h:mm tt")
                End If
            ElseIf IsTimeDimensionsOpen Then
                RefreshTimeDimensionGrid()
            End If


        End If

    End Sub

#Region " Handle Events "

    Private WithEvents treeMain_DropFilter As New MTCUtil.TreeDrop_Filter


#End Region

    Private moRetrievedTemplates As Hashtable = New Hashtable
    Private mSpeakerSignupTreeHandler As SpeakerSignupTreeHandler

    ''' <summary>
    ''' Wrapped label widths depend on the tree width, so moving the splitter rebuilds the tree.
    ''' </summary>
    Private Sub splitTree_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitTree.SplitterMoved
        If ViewWrapTitle AndAlso treeMain.Nodes.Count > 0 Then
            RefreshEntireTree()
        End If
    End Sub

    Private Sub treeMain_BeforeLabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs) Handles treeMain.BeforeLabelEdit
        Dim oItem As IOutlineItem = GetAgendaItem(e.TreeNode)
        ' The outline number prefix is removed before editing, so the user edits only the title.
        ' The second argument tells whether a number prefix is present.
        e.TreeNode.Text = MTUtil.RemoveOutlineTitleSeparator(e.TreeNode.Text, (oItem IsNot Nothing AndAlso Not oItem.DoNotNumber))
    End Sub

    Private Sub treeMain_AfterLabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles treeMain.AfterLabelEdit
        Dim oItem As IOutlineItem = GetAgendaItem(e.TreeNode)

        'Update the title in the database... forces recalc in prop
        With oItem
            ' Item types not listed here do not store the edited text.
            Select Case .ItemType
                Case MinutesItemType.Resolution
                    ResolutionUpdateTitle(e.TreeNode.Text, AgendaItemWrapperUtil.AsAgendaItem(oItem))
                Case MinutesItemType.Section
                    .OverrideTitle = e.TreeNode.Text
                Case MinutesItemType.Speaker_Committee
                    .OverrideTitle = e.TreeNode.Text
                Case MinutesItemType.ConsentAgenda
                    .OverrideTitle = e.TreeNode.Text
                Case MinutesItemType.Motion
                    .OverrideTitle = e.TreeNode.Text
                Case MinutesItemType.Statement
                    .OverrideTitle = e.TreeNode.Text
                Case MinutesItemType.Speaker, MinutesItemType.PublicSpeaker
                    mSpeakerSignupTreeHandler.HandleLabelEdit(oItem, e.TreeNode.Text)
            End Select
        End With

    End Sub

    Private Sub treeMain_AfterExpand(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles treeMain.AfterExpand
        'Record node expansion state for later 
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(e.TreeNode))
        ' The state is stored in the row so that a rebuilt node opens the same way.
        If oItem IsNot Nothing Then oItem.GUIExpanded = e.TreeNode.Expanded
    End Sub
    Private Sub treeMain_AfterCollapse(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles treeMain.AfterCollapse
        'Record node expansion state for later 
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(e.TreeNode))
        If oItem IsNot Nothing Then oItem.GUIExpanded = e.TreeNode.Expanded
    End Sub

    Private Sub treeMain_BeforeDelete(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.BeforeNodesDeletedEventArgs) Handles treeMain.BeforeDelete
        ' The built-in delete is always cancelled. Deletion goes through DeleteSelectedNodes, so
        ' the data rows and the nodes are removed together.
        e.Cancel = True
        DeleteSelectedNodes(True)
    End Sub

    Private Function IsIllegalSpeakerDrag(ByVal tree As Infragistics.Win.UltraWinTree.UltraTree, ByVal dropNode As Infragistics.Win.UltraWinTree.UltraTreeNode) As Boolean
        Dim oDragNode As UltraTreeNode = Nothing
        If Not MTCUtil.InfragisticsUtil.IsNullOrEmpty(Me.treeMain.SelectedNodes) Then
            oDragNode = Me.treeMain.SelectedNodes.Item(0)
        End If

        Dim oDropItem As MinuteTraqMisc.IOutlineItem = Me.GetAgendaItem(dropNode)
        ' With no selected tree node, the drag comes from outside the tree. It is refused only
        ' onto a public speaker item.
        If oDragNode Is Nothing Then
            'Must be dragging a speaker
            Return oDropItem.ItemType = MinutesItemType.PublicSpeaker
        Else
            Dim oDragItem As MinuteTraqMisc.IOutlineItem = Me.GetAgendaItem(oDragNode)
            Return mSpeakerSignupTreeHandler.IsIllegalSpeakerDrop(oDragItem, oDropItem)
        End If
    End Function

    ''' <summary>
    ''' Do an autofill of ALL nodes ready for agenda/minutes
    '''   agenda should already be set as default in contral.
    ''' </summary>
    ''' <remarks>DOESN'T RESTOCK TOOLS SINCE IT CALLS SaveAll()</remarks>
    Public Sub AutoFill()
        ' Refresh is suppressed while many items are added. The Finally block clears the flag even
        ' on error, and one full refresh follows.
        mfSuppressRefreshTree = True

        Try
            '   Not existing agendas do not automatically build from last
            '   Don't skip existing communication items, do skip if already has any approval


            ' If this is a new agenda, start by adding all the predefined sections, subsections, and agenda items specified by the jurisdiction setup.
            'To change from the preset outline, the user will need to actively remove the item(s).
            Dim bIsNewAgenda As Boolean = (dsMain.AgendaItem.Select(String.Format("AgendaID={0}", moRecord.AgendaID)).Length = 0)

            If bIsNewAgenda Then
                LoadDefaultOutline()
            End If

            ' Immediately load Roll Call if it was not in the preset outline and configured for Roll Call to be autofilled at the top of agendas.
            If M2Common.Main.Master.AgencySettings.AgendaTemplateCallToOrder <> 0 AndAlso GetAgendaItem(M2Common.MinutesItemType.Speaker_Committee) Is Nothing Then
                AddRollCall("Roll Call", Nothing, 0)
            End If

            'Start with RESOLUTION... get dated only that have not already been merged.

            ' AND all minutes...  cycle thru all that don't have ANY resolutions pointing at it
            Dim bFound As Boolean
            Dim oRes As ResolutionRow
            For Each oRes In dsMain.Resolution
                'Is it's not in the agenda already, and needs to be.
                If GetAgendaItem(oRes) Is Nothing Then
                    'Does the resolution have any removed approval for this meeting
                    bFound = False
                    For Each oAppr As ResolutionApprovalRow In dsMain.ResolutionApproval.Select(String.Format("ResolutionID = {0} AND MeetingID = {1}", oRes.ResolutionID, moRecord.MeetingID))
                        ' A Removed approval for this meeting keeps the resolution out, so
                        ' autofill does not re-add something taken off this meeting.
                        If oAppr.ResolutionApprovalStatusID = ResolutionApprovalStatus.Removed Then
                            bFound = True
                            Exit For
                        End If
                    Next


                    If Not bFound AndAlso dsMain.Util.IsReadyForAutoFill(oRes, moRecord.MeetingID) Then
                        ' AddResolution now handles all active purely-NORMAL approvals.
                        '  dates for one of it's approvals to point to the current
                        '  agenda.
                        AddResolution(oRes, Nothing, 0)
                    End If
                End If         'If the item is in the agenda already
            Next

            ' if communications HAVEN'T been handled yet do it!   
            '   Let's ignore the workflow and StatusID for now...
            '      - what kind of date will we need to use if we use approvals???
            Dim oCom As CommunicationRow
            For Each oCom In Me.dsMain.Communication
                If GetAgendaItem(oCom) Is Nothing Then
                    'only these
                    If oCom.MeetingID = Me.moRecord.MeetingID Then
                        AddCommunication(oCom, Nothing, 0)
                    End If
                End If
            Next

            ' if speakers HAVEN'T been handled yet do it!   
            For Each oSignup As SpeakerSignupRow In Me.dsMain.SpeakerSignup
                ' RowState is checked first because fields of a deleted DataRow cannot be read.
                If oSignup.RowState <> DataRowState.Deleted AndAlso GetAgendaItem(oSignup) Is Nothing Then
                    Dim oSpeaker As ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView = mSpeakerSignupHandler.SpeakerCollection.FindByID(oSignup.SpeakerSignupID)

                    ' Speakers that the signup collection marks as deleted stay out of the agenda.
                    If oSpeaker Is Nothing OrElse Not oSpeaker.WasDeleted Then
                        If oSignup.MeetingID = Me.moRecord.MeetingID Then
                            AddPublicSpeaker(oSignup, Nothing, 0)
                        End If
                    End If
                End If
            Next


            'if public hearing HAS been handled, add all purely-pending
            '   hearings, and pending approvals...
            For Each oPh As PublicHearingRow In Me.dsMain.PublicHearing
                If GetAgendaItem(oPh) Is Nothing Then
                    ' Only hearings for this meeting with a status of 30 or lower are added.
                    If oPh.MeetingID = Me.moRecord.MeetingID AndAlso oPh.PublicHearingStatusID <= 30 Then
                        AddPublicHearing(oPh, Nothing, 0)
                    End If
                End If
            Next

            'Now add the public portion section to a new agenda if the meeting type has no default outline
            Dim oMeetingType As M2Common.DB_1_0.MeetingTypeRow = Main.Data.Cache.MeetingType.FindByMeetingTypeID(Me.moRecord.MeetingRow.MeetingTypeID)

            If bIsNewAgenda AndAlso (oMeetingType Is Nothing OrElse oMeetingType.IsDefaultOutlineNull()) Then
                ' Public Portion is added only if no root Section with that title exists, so
                ' repeated autofills do not duplicate it.
                If M2Common.Util.Cast(Of M2Common.DB_1_0.AgendaItemRow)(M2Common.Util.FindRow(Me.dsMain.AgendaItem, String.Format("ParentItemID IS NULL AND MinutesItemTypeID = {0} AND Title={1}", CByte(MinutesItemType.Section), M2Common.Util.SQLStr("Public Portion")), "ItemNum", DataViewRowState.CurrentRows)) Is Nothing Then AddSection("Public Portion", Nothing, Nothing, 0)
            End If

            'Finally load up all the minutes.  To prevent duplicate applies, check if the item is
            '  in the Agenda already.
            Dim oMin As M2Common.DB_1_0.MinutesRow
            For Each oMin In Me.dsMain.Minutes
                If GetAgendaItem(oMin) Is Nothing Then
                    If Main.Data.Cache.Util.IsReadyForAutoFill(oMin, moRecord.MeetingID, M2Common.Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceInclude, M2Common.Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceSameMeetingType) Then
                        AddMinutes(oMin, Nothing, 0)
                    End If
                End If
            Next

            SynchronizeAttachments(False)

        Finally
            'Reset tree status
            mfSuppressRefreshTree = False
        End Try

        ' This runs after the suppress flag is reset, and only when autofill finished without an
        ' exception.
        RefreshEntireTree()

    End Sub

    ''' <summary>
    ''' The type of the first selected item picks which prompt is shown, and that one prompt covers
    ''' the whole selection.
    ''' </summary>
    Public Sub DeleteSelectedNodes(ByVal DisplayPrompt As Boolean)
        Try
            ' Every Exit Sub and Return inside this Try still reaches EndWork in the Finally
            ' block.
            GetTreeOutlineItems.BeginWork()

            'Load up the delete node  function with text for the messagebox 
            Dim oItem As IOutlineItem
            Dim oShiftNodes As New ArrayList
            Dim bDeleteAttachment As Boolean = False
            Dim oAttachUpd As New M2Common.DB
            Dim bCancel As Boolean = False

            'Start Delete Handler 
            If MTCUtil.InfragisticsUtil.IsNullOrEmpty(Me.treeMain.SelectedNodes) Then Exit Sub

            'Get the source nodes array 
            Dim oSourceNodes(Me.treeMain.SelectedNodes.Count - 1) As UltraTreeNode
            ' The selection is copied first, because removing nodes changes SelectedNodes while
            ' the loop runs.
            Me.treeMain.SelectedNodes.CopyTo(oSourceNodes, 0)

            'Enumerate outside the loop
            Dim oDeleteItemIDs As New List(Of Long)
            Dim oTreeNode As UltraTreeNode
            For Each oTreeNode In oSourceNodes
                oDeleteItemIDs.Add(GetAgendaItem(oTreeNode).ID)

            Next

            'Find the parent node.  Check all parent nodes and remember for reorder pass

            oItem = GetAgendaItem(oSourceNodes(0))

            ' The two button flags sum to 1 + 2 = 3, which shows Yes, No and Cancel.
            If oItem.ItemType = MinutesItemType.Attachment Then
                'Does the user want to change Include state?
                Dim iPromptResult As MsgBoxResult = _
                    MsgBox( _
                        "Removing an Attachment from an Agenda does not prevent the attachment from" & ControlChars.NewLine & _
                        "being re-added in the future through the Synchronize Attachments or Autofill functions." & ControlChars.NewLine & _
                        "Would you like to change the Attachment Include settings to prevent it from" & ControlChars.NewLine & _
                        "being re-added in the future?" & ControlChars.NewLine & ControlChars.NewLine & _
                        "Press Yes, to change the attachment include settings to 'None'." & ControlChars.NewLine & _
                        "Press No, to delete the Agenda Item only.", _
                        CType(MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, MsgBoxStyle), _
                        "Delete & Update Attachment")

                'Otherwise normal process 
                If iPromptResult = MsgBoxResult.Cancel Then
                    Return
                End If
                ' No deletes the agenda items only and leaves the attachment settings as they are.
                bDeleteAttachment = iPromptResult = MsgBoxResult.Yes
            ElseIf mSpeakerSignupTreeHandler.HandleToolClick("AgendaTreeDelete", GetSelectedItem) Then
                RefreshTabItemCounts()
                Exit Sub
            Else
                Dim oPrompt As New frmPromptRemoveFromOutline(True, dsMain, oDeleteItemIDs.ToArray)

                If oPrompt.ShowDialog <> DialogResult.Yes Then Exit Sub

                ' UnlockItem from the prompt decides whether locked resolutions are unlocked
                ' below.
                bCancel = oPrompt.UnlockItem
            End If

            For Each oNode As UltraTreeNode In oSourceNodes

                'Make a collection of parent nodes
                If Array.IndexOf(Of UltraTreeNode)(oSourceNodes, oNode.Parent) < 0 AndAlso oShiftNodes.IndexOf(oNode.Parent) < 0 Then
                    oShiftNodes.Add(oNode.Parent)
                End If

                oItem = Me.GetAgendaItem(oNode)

                If bDeleteAttachment AndAlso oItem.ChildType = M2Table.App_Attachment Then
                    Dim oHistRow As M2Common.DB_1_0.AttachmentRow = Main.Data.Cache.Attachment.FindByAttachmentID(oItem.ChildID)
                    Dim iFileSize As Long = 0
                    If oHistRow IsNot Nothing AndAlso Not oHistRow.IsFileSizeNull Then
                        iFileSize = oHistRow.FileSize
                    End If

                    ' Totals are reduced only for include values 10 and 20, using the same 8 MiB
                    ' split that was used when the nodes were added.
                    If oHistRow IsNot Nothing AndAlso (oHistRow.IncludeAgendaID = 20 OrElse oHistRow.IncludeAgendaID = 10) Then
                        'If it has already been removed, this will not run
                        If iFileSize > 8 * 1024 * 1024 Then
                            mLargeTotalSize -= iFileSize
                            mLargeTotalCount -= 1
                        End If

                        mTotalSize -= iFileSize
                    End If

                    ' set to prevention of future inclusion
                    If oHistRow IsNot Nothing AndAlso oHistRow.IncludeAgendaID <> CType(AttachmentIncludeAgenda.None, Byte) Then
                        ' The change is made on the row returned by MergeRow for oAttachUpd. That
                        ' set is sent to AttachmentUpdate after the loop.
                        oHistRow = M2Common.Util.Cast(Of M2Common.DB_1_0.AttachmentRow)(M2Common.Util.MergeRow(oAttachUpd, oHistRow))
                        oHistRow.IncludeAgendaID = CType(AttachmentIncludeAgenda.None, Byte)
                    End If
                End If


                'Update Resolution if needed.
                '   Don't assume that what you were running on
                '   is a resolution.  Unlock node may be offline, but only
                '   when fired from Agenda Maintenance, so we're safe.
                If oItem.ChildType = M2Table.App_Resolution Then

                    'use original ID to see if it's locked, to deal with prior change
                    ' in previous passes.
                    If bCancel OrElse dsMain.Util.HasPendingLock(AgendaItemWrapperUtil.ResolutionID(oItem)) Then

                        'Delete agenda item unlocks selected locked resolutions
                        Dim oHistRow As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(CLng(AgendaItemWrapperUtil.ResolutionID(oItem)))
                        If M2Common.Main.Master.CurrentUserIsLockOwner(oHistRow, M2Common.Main.Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit) Then
                            oHistRow.SetClerkLockedNull()
                            oHistRow.SetClerkLockedMeetingIDNull()
                            oHistRow.SetClerkLockedUserIDNull()
                        End If
                    End If
                End If


                ' Removing through the item removes the data row. The bare node is removed only
                ' when no item is found.
                If oItem IsNot Nothing Then
                    oItem.Remove()
                Else
                    oNode.Remove()
                End If
            Next

            'If the update wasn't cancelled...
            If bDeleteAttachment Then
                ' A failed attachment update is reported, but the items stay deleted and the tree
                ' is still saved.
                Try
                    dsMain.Merge(Main.Data.AttachmentUpdate(oAttachUpd))
                    MTCUtil.StandardUtil.PlaySound(M2Common.ApplicationSound.Success)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Updating Attachments")
                End Try
            End If

            SaveTree()
        Finally
            GetTreeOutlineItems.EndWork()
        End Try

        ' The grids and the tree are refreshed after EndWork, once all removals are done.
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(Me.gridResolutions)
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(Me.gridMinutes)
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridSpeakers)

        RefreshEntireTree()
    End Sub

    Private Function AddNewItem(ByVal iType As MinutesItemType, Optional ByVal enterEditMode As Boolean = True) As AgendaItemRow
        Dim oRow As AgendaItemRow = Nothing

        Select Case iType
            Case MinutesItemType.Section
                oRow = AddSection("New Section", Nothing, Nothing, -1)
            Case MinutesItemType.ConsentAgenda
                oRow = AddConsentAgenda("Consent Agenda", Nothing, Nothing, -1)
            Case MinutesItemType.Motion
                oRow = AddMotion("Motion", Nothing, -1)
            Case MinutesItemType.Statement
                oRow = AddStatement("Statement", Nothing, -1)
        End Select

        If oRow Is Nothing Then Return Nothing 'Nothing Added 
        GetTreeOutlineItems.ForceRefresh() ' the outline's items take it (a section that the speakers' items may name)

        If enterEditMode Then
            If IsEditorOpen Then
                OpenEditor(oRow) 'Set in editor 
                ' This lets the editor show the new item before its title text is selected.
                Application.DoEvents()
                txtTitle.SelectAll()
            Else
                'Only can edit in the treeview.
                Dim oNewNode As UltraTreeNode = GetNode(oRow)
                If oNewNode IsNot Nothing Then

                    'ArgumentOutOfRangeException occured inside this call.
                    oNewNode.BeginEdit()
                End If
            End If
        End If

        Return oRow 'Added 
    End Function


    Private Sub SetDoNotNumberSelection(ByVal DoNotNumber As Boolean)

        Dim oEnum As NodeEnumerator = Me.treeMain.SelectedNodes.GetEnumerator
        Dim oNode As UltraTreeNode
        Dim oItem As AgendaItemRow

        While oEnum.MoveNext
            oNode = oEnum.Current
            oItem = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(oNode))
            If oItem IsNot Nothing Then
                'Set the attribute
                oItem.DoNotNumber = DoNotNumber
                ' Turning numbering off also sets continuous numbering. Turning it back on clears
                ' both.
                oItem.ContinuousNumbering = DoNotNumber
            End If
        End While

        RefreshEntireTree()
    End Sub

    Private Sub SetContinuousNumberingSelection(ByVal ContinuousNumbering As Boolean)

        Dim oEnum As NodeEnumerator = Me.treeMain.SelectedNodes.GetEnumerator
        Dim oNode As UltraTreeNode
        Dim oItem As AgendaItemRow

        While oEnum.MoveNext
            oNode = oEnum.Current
            oItem = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(oNode))
            If oItem IsNot Nothing Then
                'Set the attribute
                oItem.ContinuousNumbering = ContinuousNumbering
            End If
        End While

        RefreshEntireTree()
    End Sub

    Private Sub SetOutlineFormatSelection(ByVal OutlineFormatID As Byte)
        Dim oPrevActiveNode As UltraTreeNode = GetSelectedNode()
        Dim bWasDirty As Boolean

        ' With nothing selected, the format applies to the whole agenda.
        If GetSelectedItem Is Nothing OrElse MTCUtil.InfragisticsUtil.IsNullOrEmpty(Me.treeMain.SelectedNodes) Then
            'Set for the agenda
            moRecord.OutlineFormatID = OutlineFormatID
            bWasDirty = True
        Else

            Dim oEnum As NodeEnumerator = Me.treeMain.SelectedNodes.GetEnumerator
            Dim oNode As UltraTreeNode
            Dim oItem As AgendaItemRow


            While oEnum.MoveNext
                oNode = oEnum.Current
                oItem = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(oNode))
                If oItem IsNot Nothing Then
                    'Set the attribute
                    If oItem.OutlineFormatID <> OutlineFormatID Then
                        oItem.OutlineFormatID = OutlineFormatID
                        bWasDirty = True
                    End If
                End If
            End While

        End If

        If bWasDirty Then RefreshEntireTree()

        ' The previously active node is re-selected, because the refresh can change the selection.
        If oPrevActiveNode IsNot Nothing Then
            treeMain.ActiveNode = oPrevActiveNode
            treeMain.ActiveNode.Selected = True
        End If

    End Sub

    Public Sub New()
        InitializeComponent()
        ' The speaker sign-up handlers: the tree and grid handlers link themselves to the speaker handler.
        mSpeakerSignupHandler = New SpeakerSignupHandler(Me)
        mSpeakerSignupTreeHandler = New SpeakerSignupTreeHandler(Me, mSpeakerSignupHandler)
        mSpeakerSignupGridHandler = New SpeakerSignupGridHelper(Me, mSpeakerSignupHandler, Function() Nothing, Function() Nothing)
        ' The grids show this meeting's rows (and minutes opened before it); Requery sets the values.
        Dim eEquals = Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals
        gridPublicHearings.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(eEquals, 0)
        gridCommunications.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(eEquals, 0)
        gridMinutes.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(eEquals, 0)
        gridMinutes.DisplayLayout.Bands(0).ColumnFilters("Opened").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.LessThan, Date.MaxValue)
    End Sub


End Class

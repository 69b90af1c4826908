' Tree operations for the minutes outline. They move selected items into another section and leave
' placeholder statements behind, delete selected nodes, add new items, autofill the outline from
' the meeting's minutes, communications, hearings and resolutions, set numbering and
' outline-format options on the selection, and copy votes or field values across the current
' items. Almost every operation edits rows in dsMain.MinutesItem and then calls SaveTree and/or
' RefreshEntireTree, so the tree is rebuilt from the data rather than patched node by node. Shared
' form state ties these together: mCurrentItem and mCurrentItems are the sources and targets for
' the copy methods, and the mfLoadingCurrentItem, mfSavingCurrentItem and mfSuppressRefreshTree
' flags are raised around bulk changes. Option Compare Text makes String comparisons such as the
' FieldName check case-insensitive.
Option Compare Text

Imports System.Drawing.Printing
Imports MinuteTraq.MTCUtil
Imports System.Text.RegularExpressions

Imports DiffMatchPatchModule
Imports M2Common
Imports M2Common.CommonUtil.CommonUtilMod
Imports M2Common.Util
Imports MinuteTraq.MinutesMaker
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.FileNameUtil

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Shared.TabOrderTools
Imports MinutesItemType = M2Common.MinutesItemType


Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher, IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop 

#Region "Controls"

#End Region

#Region "Attributes"

#Region "Public Attributes"

    'DataTable/Row

#End Region

#Region "Private Attributes"

    'Framework

    'File size


#Region "Editor-Related Attributes"

    'Re-entry

#End Region

    'Speaker signup

#End Region

#End Region

    ''' <summary>
    ''' Returns the moved rows paired with the first selected outline item that produced a row.
    ''' Every early exit returns the pair (Nothing, Nothing): no selection, only attachments or
    ''' non-minutes items selected, or the dialog cancelled. Callers must therefore test Key for
    ''' Nothing before using it.
    ''' </summary>
    Private Function MoveSelectedNodes() As KeyValuePair(Of List(Of DB_1_0.MinutesItemRow), IOutlineItem)
        Dim liMovedNodes As New List(Of M2Common.DB_1_0.MinutesItemRow)
        Dim oFirstItem As IOutlineItem = Nothing
        Dim voResult As New KeyValuePair(Of List(Of DB_1_0.MinutesItemRow), IOutlineItem)(Nothing, Nothing)

        If treeMain.SelectedNodes.Count <= 0 Then
            Return voResult
        End If

        Dim liSelectedItems As New List(Of DB_1_0.MinutesItemRow)

        For Each oNode As UltraTreeNode In treeMain.SelectedNodes
            Dim oNodeItem As IOutlineItem = GetMinutesItem(oNode)
            ' Attachment nodes are never moved; they are skipped before any row is collected.
            If oNodeItem.ItemType = MinutesItemType.Attachment Then
                Continue For
            End If

            ' Items for which AsMinutesItem gives Nothing are skipped. oFirstItem follows
            ' SelectedNodes order, so it is the first node that actually yields a row.
            Dim oItem As DB_1_0.MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(oNode))
            If oItem IsNot Nothing Then
                If oFirstItem Is Nothing Then oFirstItem = oNodeItem
                liSelectedItems.Add(oItem)
            End If
        Next

        If liSelectedItems.Count = 0 Then
            Return voResult
        End If

        Dim oFrm As New frmMinutesMakerMoveItem()
        ' Only the first collected row is passed to the dialog, even when several items are
        ' selected.
        Dim odr As DialogResult = oFrm.ShowForm(Me.dsMain, liSelectedItems.Item(0))

        If odr = Windows.Forms.DialogResult.Cancel Then
            Return voResult
        End If

        Dim iNewParentID As Integer = oFrm.SectionID
        Dim sPlaceholderText As String = oFrm.PlaceholderText

        ' Numbering of moved items continues after this value: if it returns 4 and three items
        ' move, they get ItemNum 5, 6 and 7 in selection order.
        Dim iItemNum As Short = GetSectionLastItemNum(iNewParentID)

        For Each oItem As DB_1_0.MinutesItemRow In liSelectedItems
            ' Do not add the moved item again just create a placeholder in the original section.
            Dim oNewItem As DB_1_0.MinutesItemRow = dsMain.MinutesItem.NewMinutesItemRow
            If Not oItem.IsParentItemIDNull Then oNewItem.ParentItemID = oItem.ParentItemID
            oNewItem.MinutesItemTypeID = MinutesItemType.Statement
            oNewItem.Title = oFrm.ResolvePlaceholderText(oItem, False)
            oNewItem.ItemNum = oItem.ItemNum
            oNewItem.Sort = oItem.Sort
            dsMain.MinutesItem.AddMinutesItemRow(oNewItem)
            iItemNum += 1
            ' Called before ParentItemID is overwritten so the old parent can still be read; a
            ' null parent is passed as 0.
            AdjustVoteHistory(oItem.ID, If(oItem.IsParentItemIDNull, 0, oItem.ParentItemID), Convert.ToInt64(iNewParentID))
            oItem.ParentItemID = iNewParentID
            oItem.ItemNum = iItemNum
            liMovedNodes.Add(oItem)
        Next

        ' Placeholders and re-parented rows are saved first, then the whole tree is rebuilt to
        ' show the new structure.
        SaveTree()
        RefreshEntireTree()

        Return New KeyValuePair(Of List(Of DB_1_0.MinutesItemRow), IOutlineItem)(liMovedNodes, oFirstItem)
    End Function

    ''' <summary>
    ''' Selects Section or Consent rows whose MinutesItemID equals iSectionID, highest ItemNum
    ''' first, and returns that ItemNum. The filter matches the section row itself, not its
    ''' children.
    ''' </summary>
    Private Function GetSectionLastItemNum(ByVal iSectionID As Long) As Short
        Dim oLastItem As DB_1_0.MinutesItemRow()
        oLastItem = dsMain.MinutesItem.Select(
                    "MinutesItemTypeID in (" & MinutesItemType.Section & "," & MinutesItemType.Consent & ") " & _
                    "AND MinutesItemID=" & iSectionID, "ItemNum DESC").OfType(Of M2Common.DB_1_0.MinutesItemRow)().ToArray()

        ' With no matching row the result is 0, so the first moved item becomes number 1.
        If oLastItem.Length = 0 Then
            Return 0
        End If

        Return oLastItem(0).ItemNum
    End Function

    'Delete a minutes item or minutes group
    Public Sub DeleteSelectedNodes(ByVal DisplayPrompt As Boolean)
        Try
            ' BeginWork is paired with EndWork in the outer Finally, so every Exit Sub below still
            ' ends the work batch. The grid, tree and editor refreshes after that Finally run only
            ' when the method reaches its normal end.
            GetTreeOutlineItems.BeginWork()

            Dim oItem As IOutlineItem
            Dim liAddedParents As New ArrayList
            Dim fRemoveAttachments As Boolean = False
            Dim dataUpdate As New DB
            Dim fUnlockItem As Boolean = False


            If treeMain.SelectedNodes.Count <= 0 Then
                Exit Sub
            End If

            ' Snapshot of the selection: the loops below work on this array rather than on the
            ' live SelectedNodes collection.
            Dim arSelectedNodes(treeMain.SelectedNodes.Count - 1) As UltraTreeNode
            treeMain.SelectedNodes.CopyTo(arSelectedNodes, 0)
            ' Minutes item IDs of every selected node, handed to the removal prompt.
            Dim liItems As New List(Of Long)
            For Each oDeletedNode As UltraTreeNode In arSelectedNodes
                liItems.Add(AgendaItemWrapperUtil.MinutesItemID(GetMinutesItem(oDeletedNode)))
            Next

            'Check for speaker signup
            oItem = GetMinutesItem(arSelectedNodes(0))
            ' Only the first selected node's type chooses the path. Speaker requests go entirely
            ' to the signup handler and nothing else is deleted. Attachments get a three-way
            ' prompt. Every other type goes through the speaker handler's tool click and then a
            ' confirmation dialog.
            If oItem.ItemType = MinutesItemType.SpeakerRequest Or oItem.ItemType = MinutesItemType.SpeakerAddendumRequest Then
                mSpeakerSignupTreeHandler.HandleDelete(oItem)
                Exit Sub
            ElseIf oItem.ItemType = MinutesItemType.Attachment Then
                Dim btChoice As MsgBoxResult = MsgBox("Removing an Attachment from the Minutes does not prevent the attachment from" + ControlChars.NewLine +
                                                      "being re-added in the future through the Synchronize Attachments or Autofill functions." + ControlChars.NewLine +
                                                      "Would you like to change the Attachment Include settings to prevent it from" + ControlChars.NewLine +
                                                      "being re-added in the future?" + ControlChars.NewLine + ControlChars.NewLine +
                                                      "Press Yes, to change the attachment include setting to 'None'." + ControlChars.NewLine +
                                                      "Press No, to delete the Minutes Item only.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Delete & Update Attachment")

                If btChoice = MsgBoxResult.Cancel Then
                    Exit Sub
                Else
                    ' Yes also resets the attachments' include setting; No deletes only the
                    ' minutes items.
                    fRemoveAttachments = btChoice = vbYes

                End If
            Else
                'Check for L2G for both
                If mSpeakerSignupTreeHandler.HandleToolClick("MinutesTreeDelete", GetSelectedItem) Then
                    ' A true result means the speaker handler consumed the delete, so only the
                    ' eBoardroom panel is refreshed.
                    Main.App.RefreshEBoardroomPanel()
                    Exit Sub
                End If

                ' Only a Yes result proceeds. The dialog's UnlockItem choice later decides whether
                ' resolution clerk locks are released.
                Dim oFrm As New frmPromptRemoveFromOutline(False, Me.dsMain, liItems.ToArray)
                Dim dr As DialogResult = oFrm.ShowDialog()
                If dr <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                Else
                    fUnlockItem = oFrm.UnlockItem
                End If
            End If

            Try
                ' Both flags stay raised for the whole deletion loop and are lowered in Finally,
                ' including when HandleParentDelete ends the method part-way.
                mfLoadingCurrentItem = True
                mfSavingCurrentItem = True

                For Each oDeletedNode As UltraTreeNode In arSelectedNodes
                    ' A true result stops the method at once. Nodes already handled earlier in the
                    ' loop stay deleted in dsMain, but the attachment update, SaveTree and the
                    ' refreshes below do not run.
                    If mSpeakerSignupHandler.HandleParentDelete(GetMinutesItem(oDeletedNode)) Then
                        Exit Sub
                    End If
                    ' If the parent for the current selected node is not a selected node and the parent's 
                    ' item is not in the added list then add the parent node to the added list.
                    If Array.IndexOf(arSelectedNodes, oDeletedNode.Parent) < 0 AndAlso _
                        liAddedParents.IndexOf(oDeletedNode.Parent) < 0 Then
                        liAddedParents.Add(oDeletedNode.Parent)
                    End If

                    Dim oMinutesItemRow As DB_1_0.MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(oDeletedNode))

                    ' Applies only when the user chose Yes, the row still exists and it references
                    ' an attachment.
                    If fRemoveAttachments AndAlso oMinutesItemRow IsNot Nothing AndAlso oMinutesItemRow.RowState <> DataRowState.Deleted _
                    AndAlso Not oMinutesItemRow.IsAttachmentIDNull Then
                        Dim ar As DB_1_0.AttachmentRow = Main.Data.Cache.Attachment.FindByAttachmentID(oMinutesItemRow.AttachmentID)

                        ' For include settings 20 or 10, the file size is subtracted from the
                        ' running totals. A null FileSize counts as 0. Example: a 10,000,000-byte
                        ' file lowers mTotalSize, mLargeTotalSize and mLargeTotalCount, while a
                        ' 1,000,000-byte file lowers only mTotalSize.
                        If ar IsNot Nothing AndAlso (ar.IncludeAgendaID = 20 OrElse ar.IncludeAgendaID = 10) Then
                            Dim fs As Long = 0

                            If ar IsNot Nothing AndAlso Not ar.IsFileSizeNull Then fs = ar.FileSize

                            'Larger than 8 MB
                            If fs > 8388608 Then
                                mLargeTotalSize -= fs
                                mLargeTotalCount -= 1
                            End If

                            mTotalSize -= fs
                        End If

                        'Include setting 'None'
                        If ar IsNot Nothing AndAlso ar.IncludeAgendaID <> 10 Then
                            ' The change to 10 is made on the row that MergeRow returns for
                            ' dataUpdate; dataUpdate is what AttachmentUpdate later receives.
                            ar = Cast(Of DB_1_0.AttachmentRow)(MergeRow(dataUpdate, ar))
                            ar.IncludeAgendaID = 10
                        End If
                    End If

                    ' Resolution clerk locks are released when the user asked to unlock or a
                    ' pending lock exists. The three ClerkLocked fields are cleared only if the
                    ' current user owns the lock.
                    If oMinutesItemRow IsNot Nothing AndAlso oMinutesItemRow.RowState <> DataRowState.Deleted _
                    AndAlso Not oMinutesItemRow.IsResolutionIDNull() _
                    AndAlso (fUnlockItem OrElse dsMain.Util.HasPendingLock(ToInt(oMinutesItemRow.ResolutionID))) Then
                        Dim oResoRow As DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(oMinutesItemRow.ResolutionID)
                        If Main.Master.CurrentUserIsLockOwner(oResoRow, Main.Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit) Then
                            oResoRow.SetClerkLockedNull()
                            oResoRow.SetClerkLockedMeetingIDNull()
                            oResoRow.SetClerkLockedUserIDNull()
                        End If
                    End If

                    ' Live rows are deleted in the data and disappear from the tree on the later
                    ' refresh. For nodes without a live row, only the tree node itself is removed.
                    If oMinutesItemRow IsNot Nothing AndAlso oMinutesItemRow.RowState <> DataRowState.Deleted Then
                        oMinutesItemRow.Delete()
                    Else
                        oDeletedNode.Remove()
                    End If

                    ' Each deleted node is reported individually; the parameterless call at the
                    ' end reports the outline change as a whole.
                    EBUpdateAgendaOutline(oDeletedNode, oMinutesItemRow)
                Next oDeletedNode
            Finally
                mfLoadingCurrentItem = False
                mfSavingCurrentItem = False
            End Try

            If fRemoveAttachments Then
                Try
                    ' The server's result is merged back into dsMain. A failure only shows a
                    ' message, and the item deletions are still saved by SaveTree.
                    dsMain.Merge(Main.Data.AttachmentUpdate(dataUpdate))
                    StandardUtil.PlaySound(ApplicationSound.DeleteConfirmed)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Updating Attachments")
                End Try
            End If

            SaveTree()
        Finally
            GetTreeOutlineItems.EndWork()
        End Try

        'Reinitialize the resolutions grid so that icons of the deleted resolutions do not display
        InfragisticsUtil.Grid_ReInitializeAll(gridResolutions)
        ' Minutes and speaker grids are reinitialised as well, so their rows stop referring to
        ' deleted items.
        InfragisticsUtil.Grid_ReInitializeAll(gridMinutes)
        InfragisticsUtil.Grid_ReInitializeAll(gridSpeakers)

        RefreshEntireTree()

        ' Reopens the editor after the tree rebuild, since the previously edited item may be gone.
        OpenEditor()

        'notify eblistview about minutes tree change
        EBUpdateAgendaOutline()
    End Sub

    ''' <summary>
    ''' Only Section, Consent, Motion and Statement are handled; any other type returns Nothing
    ''' without saving. When fSelect is True, the new node is selected and its title is put up for
    ''' immediate typing.
    ''' </summary>
    Private Function AddNewItem(ByVal iType As MinutesItemType, Optional ByVal fSelect As Boolean = True) As DB_1_0.MinutesItemRow
        Dim oNew As DB_1_0.MinutesItemRow = Nothing

        Select Case iType
            Case MinutesItemType.Section
                oNew = AddSection("New Section", Nothing, MinutesItemType.Section, -1)

            Case MinutesItemType.Consent
                oNew = AddSection("Consent Agenda", Nothing, MinutesItemType.Consent, -1)

            Case MinutesItemType.Motion
                oNew = AddMotion("Motion", Nothing, -1, False)

            Case MinutesItemType.Statement
                oNew = AddStatement("Statement", Nothing, -1, False)
        End Select

        ' Also covers the case where one of the Add helpers returns Nothing; in both cases nothing
        ' is saved.
        If oNew Is Nothing Then Return Nothing

        SaveTree()
        If Not fSelect Then Return oNew ' an item the code names itself (the speakers' section): no editor opened over its name

        'NOTE: The call to SaveTree() commits the current editor information and therefore
        ' it is harmless to subsequently call OpenEditor() if the Editor Panel was not open.
        ' This is according to the design of the Editor Panel, which only commits the current
        ' editor information, but does not close the editor.  When the Editor is closed, the
        ' information in the current editor is simply thrown away without committing it.
        If IsEditorOpen Then
            'ITT539 - when registered for Tallerio, the editor seems to lose its data
            'possibly triggered by SaveTree() above causing a call to .Util.SetDataChange
            'so save data again without enforcing a data change flag
            If Main.App.TallerioPlatformIntegrationEnabled Then
                SaveEditorAll(False)  'set to False for .Util.SetDataChange enforcement
            Else
                SaveEditorAll(True)
            End If
            ' Save the editor before opening the new editor

        End If

        ' The new node becomes the only selected node. The title box then gets focus with its text
        ' selected, so typing replaces default titles such as "New Section".
        Dim oNewNode As UltraTreeNode = GetNode(oNew)
        treeMain.SelectedNodes.Clear()
        oNewNode.Selected = True

        txtTitle.Focus()
        txtTitle.SelectAll()

        Return oNew
    End Function

    ''' <summary>
    ''' mfSuppressRefreshTree is held across the many Add calls below, and a single
    ''' RefreshEntireTree runs after the Finally resets it. Every Add call passes 0 as its last
    ''' argument.
    ''' </summary>
    Public Sub AutoFill()
        mfSuppressRefreshTree = True

        Try
            'See if we found any existing items (if we didn't, this is a new blank item that needs a default outline)
            Dim fNewMinutes As Boolean = (dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID).Length = 0)

            ' A minutes record with no MinutesItem rows at all is treated as new and first gets
            ' the default outline.
            If fNewMinutes Then
                LoadDefaultOutline()
            End If
            AttendanceFill()

            Dim oDef As DB_1_0.MinutesItemRow

            Dim AgendaTemplateCallToOrder As Integer = Main.Master.AgencySettings.AgendaTemplateCallToOrder
            ' A nonzero AgendaTemplateCallToOrder setting ensures a root-level Roll Call item
            ' exists; an existing one is left as it is.
            If AgendaTemplateCallToOrder <> 0 Then
                Dim oRollCall As DB_1_0.MinutesItemRow = GetMinutesItem(MinutesItemType.RollCall)
                If oRollCall Is Nothing Then
                    oDef = Nothing
                    AddRollCall("Roll Call", oDef, 0)
                End If
            End If

            Dim oItem As DB_1_0.MinutesItemRow = Nothing

            For Each oMinutes As DB_1_0.MinutesRow In dsMain.Minutes
                ' Each minutes row gets an item only if none exists yet and the cache reports it
                ' ready for autofill under the agency's acceptance settings. It is placed under
                ' GetDefaultParent for that row.
                If GetMinutesItem(oMinutes) Is Nothing AndAlso Main.Data.Cache.Util.IsReadyForAutoFill(oMinutes, moRecord.MeetingID, Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceInclude, Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceSameMeetingType) Then
                    oDef = GetDefaultParent(oMinutes)
                    oItem = AddMinutes(oMinutes, oDef, 0)
                End If
            Next

            For Each oComm As DB_1_0.CommunicationRow In dsMain.Communication
                ' Only communications of this meeting that have no item yet are added.
                If GetMinutesItem(oComm) Is Nothing AndAlso oComm.MeetingID = moRecord.MeetingID Then
                    oDef = GetDefaultParent(oComm)
                    oItem = AddCommunication(oComm, oDef, 0)
                End If
            Next

            For Each oHearing As DB_1_0.PublicHearingRow In dsMain.PublicHearing
                If GetMinutesItem(oHearing) Is Nothing AndAlso oHearing.MeetingID = moRecord.MeetingID Then
                    'Up to "continue to future date"
                    If oHearing.PublicHearingStatusID <= 30 Then
                        oDef = GetDefaultParent(oHearing)
                        oItem = AddPublicHearing(oHearing, oDef, 0)
                    End If
                End If
            Next

            Dim oMeetingTypeRow As DB_1_0.MeetingTypeRow = Main.Data.Cache.MeetingType.FindByMeetingTypeID(moRecord.MeetingRowByMeetingMinutes.MeetingTypeID)
            ' For new minutes whose meeting type is missing or has no default outline, a root
            ' section of type 70 titled "Public Portion" is reused if present, otherwise added.
            If fNewMinutes Then
                If (oMeetingTypeRow Is Nothing) OrElse (oMeetingTypeRow.IsDefaultOutlineNull) Then
                    oDef = Nothing
                    Dim criteria As String = "ParentItemID IS NULL AND MinutesItemTypeID = 70 AND Title=" & SQLStr("Public Portion")
                    oItem = Cast(Of DB_1_0.MinutesItemRow)(FindRow(
                                        dsMain.MinutesItem, criteria, "ItemNum", DataViewRowState.CurrentRows))
                    If oItem Is Nothing Then
                        oItem = AddSection("Public Portion", Nothing, 70, 0)
                    End If
                End If
            End If

            For Each oReso As DB_1_0.ResolutionRow In dsMain.Resolution
                If (GetMinutesItem(oReso) Is Nothing) Then

                    ' A single Skipped approval for this meeting excludes the resolution entirely;
                    ' the GoTo jumps past the readiness check to the next resolution.
                    For Each toApp As DB_1_0.ResolutionApprovalRow In dsMain.ResolutionApproval.Select("ResolutionID = " & oReso.ResolutionID & " AND MeetingID = " & moRecord.MeetingID)
                        'Inactive approval
                        If (toApp.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Skipped) Then
                            GoTo NextReso
                        End If
                    Next
                    ' Resolutions are added at root level (parent Nothing), not under a default
                    ' parent.
                    If Me.dsMain.Util.IsReadyForAutoFill(oReso, Me.moRecord.MeetingID) Then
                        oItem = AddResolution(oReso, Nothing, 0)
                    End If
                End If
NextReso:
            Next

            ' Attachments are synchronized after all other items exist.
            SynchronizeAttachments(False)

            ' Automatically Mark All as Present
            AttendanceMarkAllPresentIfNeeded()
        Finally
            ' Lowered in Finally, so a failure inside autofill does not leave tree refreshes
            ' suppressed.
            mfSuppressRefreshTree = False
        End Try

        RefreshEntireTree()
    End Sub

#Region "Bundle/Presets outline format options"
    ''' <summary>
    ''' Refreshes the tree only when at least one selected item actually changed.
    ''' </summary>
    Private Sub SetDoNotNumberSelection(ByVal DoNotNumber As Boolean)
        Dim fChanged As Boolean = False

        For Each oNode As UltraTreeNode In treeMain.SelectedNodes
            If SetDoNotNumber(GetMinutesItem(oNode), DoNotNumber) Then fChanged = True
        Next

        If fChanged Then RefreshEntireTree()
    End Sub

    Private Function SetDoNotNumber(ByVal oItem As DB_1_0.MinutesItemRow, ByVal DoNotNumber As Boolean) As Boolean
        ' Wraps the row so both overloads share one implementation.
        Return SetDoNotNumber(AgendaItemWrapperUtil.Wrap(oItem), DoNotNumber)
    End Function

    ''' <summary>
    ''' Sets DoNotNumber and ContinuousNumbering both to the given value. Example: True on an item
    ''' with both flags False sets both and returns True; calling again returns False. A Nothing
    ''' item returns False.
    ''' </summary>
    Private Function SetDoNotNumber(ByVal item As IOutlineItem, ByVal DoNotNumber As Boolean) As Boolean
        If item Is Nothing Then Return False
        Dim changed As Boolean = False

        If item.DoNotNumber <> DoNotNumber Then
            item.SetDoNotNumber(DoNotNumber)
            changed = True
        End If

        If item.ContinuousNumbering <> DoNotNumber Then
            item.SetContinousNumbering(DoNotNumber)
            changed = True
        End If

        Return changed
    End Function

    ''' <summary>
    ''' Applies the value to every selected item without checking whether it differs, and always
    ''' refreshes the tree.
    ''' </summary>
    Private Sub SetContinuousNumberingSelection(ByVal ContinuousNumbering As Boolean)

        For Each oNode As UltraTreeNode In treeMain.SelectedNodes
            Dim itemM As IOutlineItem = GetMinutesItem(oNode)
            If itemM IsNot Nothing Then
                itemM.SetContinousNumbering(ContinuousNumbering)
            End If
        Next

        RefreshEntireTree()
    End Sub

    Private Sub SetOutlineFormatSelection(ByVal OutlineFormatID As Byte)
        Dim fChanged As Boolean = False
        ' With no selected item, the format is stored on the minutes record itself and the tree is
        ' always refreshed.
        If GetSelectedItem() Is Nothing OrElse (treeMain.SelectedNodes.Count = 0) Then
            'Empty minutes--set OutlineFormatID at the Minutes level
            moRecord.OutlineFormatID = OutlineFormatID
            fChanged = True
        Else
            'Set on selected rows
            Dim oRow As DB_1_0.MinutesItemRow

            For Each oNode As UltraTreeNode In treeMain.SelectedNodes
                oRow = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(oNode))
                ' Only minutes rows whose format differs are changed, so the refresh runs only if
                ' something changed.
                If (oRow IsNot Nothing) AndAlso Not oRow.OutlineFormatID = OutlineFormatID Then
                    oRow.OutlineFormatID = OutlineFormatID
                    fChanged = True
                End If
            Next
        End If

        If fChanged Then
            RefreshEntireTree()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Copies one voter's VoterRoleID and VoteID from the given vote row to that same user's vote
    ''' row on every other item in mCurrentItems.
    ''' </summary>
    Private Sub CopyConsentVote(ByVal MinutesItemVoteID As Long)
        Dim aiSelectedItems() As DB_1_0.MinutesItemRow = mCurrentItems
        If aiSelectedItems Is Nothing Then Return

        Dim oSrc As DB_1_0.MinutesItemVoteRow = dsMain.MinutesItemVote.FindByMinutesItemVoteID(MinutesItemVoteID)

        For Each oDst As DB_1_0.MinutesItemRow In aiSelectedItems
            ' The item that owns the source vote is skipped.
            If oDst.MinutesItemID <> oSrc.MinutesItemID Then
                Dim oDstV As DB_1_0.MinutesItemVoteRow

                If oSrc IsNot Nothing Then
                    ' The target is matched by item and UserID; an item without a vote row for
                    ' that user keeps its votes but is still validated and renumbered.
                    oDstV = Cast(Of DB_1_0.MinutesItemVoteRow)(FindRow(
                                                                dsMain.MinutesItemVote, "MinutesItemID=" & oDst.MinutesItemID & " AND UserID = " & oSrc.UserID, Nothing, DataViewRowState.CurrentRows))

                    If oDstV IsNot Nothing Then
                        oDstV.Item("VoterRoleID") = oSrc.Item("VoterRoleID")
                        oDstV.Item("VoteID") = oSrc.Item("VoteID")
                    End If
                End If

                'Need to perform this operation after the vote assignment
                'Validate items to ensure all status progresses properly
                ValidateItem(oDst, True, Nothing)

                ' Recalculate coloring & numbers
                NumberingHelper.AssignNumberIfNeeded(oDst, True)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the value of one column from the current item's row to every other row in
    ''' mCurrentItems, then validates each target.
    ''' </summary>
    Private Sub CopyConsentValue(ByVal FieldName As String)
        Dim aiSelectedItems() As DB_1_0.MinutesItemRow = mCurrentItems

        If Util.IsEmpty(aiSelectedItems) Then Exit Sub

        ' The source value is read once, before any target is changed.
        Dim vValue As Object = AgendaItemWrapperUtil.AsMinutesItem(mCurrentItem).Item(FieldName)

        For Each oDstR As DB_1_0.MinutesItemRow In aiSelectedItems
            If oDstR Is Nothing Then Continue For

            If oDstR.MinutesItemID = AgendaItemWrapperUtil.MinutesItemID(mCurrentItem) Then
                'Don't overwrite the current one
                Continue For
            End If

            ' A null source clears only targets that are not already null.
            If vValue Is System.DBNull.Value Then
                If (Not oDstR.IsNull(FieldName)) Then
                    oDstR(FieldName) = System.DBNull.Value
                End If
            Else
                ' VoteResultID cannot be copied as-is, because result IDs are defined per item
                ' type. It is mapped first, and a target with no match is skipped, including its
                ' validation.
                If (FieldName = "VoteResultID") Then

                    'Wrong name reported for the vote result if registry is modified
                    Dim iValue As Integer? = FindMatchingVoteResultID(CInt(vValue), oDstR)
                    If iValue Is Nothing Then
                        Continue For
                    End If

                    ' The mapped ID is written only when the target is null or different.
                    If oDstR.IsNull(FieldName) OrElse CType(oDstR(FieldName), Integer) <> iValue.Value Then
                        oDstR(FieldName) = iValue.Value
                    End If
                    'Recalculate coloring & numbers
                    If oDstR.GetMinutesItemVoteRows.Length = 0 Then
                        FillVoteRecords(oDstR) ' No vote assignment (vote records) yet; they are needed for the vote rows
                    End If

                    NumberingHelper.AssignNumberIfNeeded(oDstR, True)

                Else

                    ' Other columns are likewise written only when the target is null or its value
                    ' differs.
                    If oDstR.IsNull(FieldName) OrElse oDstR.Item(FieldName) <> vValue Then
                        oDstR(FieldName) = vValue
                    End If
                End If
            End If

            'Validate items to ensure all status progresses properly
            ValidateItem(oDstR, True, Nothing)

        Next

    End Sub

    ''' <summary>
    ''' Finds the vote result for the destination item that corresponds to a given result ID, or
    ''' Nothing. First it tries the same result name for the destination's item type. If the source
    ''' is a default result, it then tries a default result with the same Successful flag. Example:
    ''' a source named "Approved" copied to a resolution looks for VoteResultName 'Approved' with
    ''' the resolution's item type and LegiFileTypeID.
    ''' </summary>
    Public Function FindMatchingVoteResultID(ByVal iVoteResultID As Integer, ByVal oDestinationItem As DB_1_0.MinutesItemRow) As Integer?
        If oDestinationItem Is Nothing Then
            Return Nothing ' Undefined
        End If

        Dim oResult As DB_1_0.VoteResultRow
        oResult = Main.Data.Cache.VoteResult.FindByVoteResultID(CShort(iVoteResultID))
        ' An unknown source result ID yields Nothing.
        If oResult Is Nothing Then
            Return Nothing
        End If

        Dim sWhere As String = "VoteResultName = " & SQLStr(oResult.VoteResultName) & " AND " & _
                                    "MinutesItemTypeID = " & oDestinationItem.MinutesItemTypeID
        If (oDestinationItem.MinutesItemTypeID = MinutesItemType.Resolution) Then
            Dim oReso As DB_1_0.ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(oDestinationItem.ResolutionID)
            ' A resolution item whose resolution is not in the cache yields Nothing, because
            ' LegiFileTypeID cannot be added to the filter.
            If oReso Is Nothing Then
                Return Nothing
            End If
            sWhere &= " AND LegiFileTypeID = " & oReso.LegiFileTypeID
        End If

        Dim oDestinationResult As DB_1_0.VoteResultRow
        oDestinationResult = Cast(Of DB_1_0.VoteResultRow)(FindRow(Main.Data.Cache.VoteResult, sWhere, Nothing, DataViewRowState.CurrentRows))

        ' An exact name match wins over the default-result fallback.
        If oDestinationResult IsNot Nothing Then
            Return oDestinationResult.VoteResultID
        End If

        'Look for a similarly-named "default result"--this will keep us down to 3-4 statuses in our autocomplete
        If oResult.DefaultResult Then
            ' The fallback matches only on item type, DefaultResult and Successful, so any
            ' successful default result may stand in for a successful source.
            sWhere = "MinutesItemTypeID = " & oDestinationItem.MinutesItemTypeID _
                        & " AND DefaultResult = 1 AND Successful = " & IifT(Of String)(oResult.Successful, "1", "0")

            If oDestinationItem.MinutesItemTypeID = MinutesItemType.Resolution Then
                Dim oReso As DB_1_0.ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(oDestinationItem.ResolutionID)
                If oReso Is Nothing Then
                    Return Nothing
                End If
                sWhere &= " AND LegiFileTypeID = " & oReso.LegiFileTypeID
                ' When the resolution belongs to a group other than the current one, results
                ' restricted to the controlling group are excluded.
                If (oReso.MeetingGroupID <> Me.CurrentMeetingGroupID) Then
                    sWhere &= " AND ControllingGroupOnly=0"
                End If
            End If
            oDestinationResult = Cast(Of DB_1_0.VoteResultRow)(FindRow(Main.Data.Cache.VoteResult, sWhere, Nothing, DataViewRowState.CurrentRows))

            If oDestinationResult IsNot Nothing Then
                Return oDestinationResult.VoteResultID
            End If
        End If

        Return Nothing ' Not found at group level
    End Function

End Class

' Keeps the form's outline tree, the current item's detail fields, the next-meeting dropdown and
' the work-item link in step with the minutes dataset and the shared data cache. Dataset row
' events and cache refresh events are subscribed and removed as a set, guarded by one shared flag,
' and their handlers merge data into dsMain or rebuild the tree. RefreshEntireTree validates
' items, walks this record's top-level rows in ItemNum order and recurses into children; for each
' row UpdateTreeItemEx creates or updates one node's text, icons, appearance and position. Parents
' are handled before their children, because a child node is placed under its parent's node, which
' must already exist. A re-entrancy flag lets only one tree refresh run at a time.
Option Compare Text

Imports System.Text
Imports log4net
Imports Microsoft.VisualBasic.CompilerServices
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree
Imports InfragisticsWizard = Infragistics.Win.UltraWinTabControl.UltraTabControl
Imports InfragisticsWizardPage = Infragistics.Win.UltraWinTabControl.UltraTab
Imports System.Text.RegularExpressions
Imports System.Security.Permissions
Imports ceTe.BelleTor.Conversion
Imports MinutetraqDataClient
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.GarnoDor.Controls
Imports Aspose.Cells
Imports Aspose.Cells.Drawing
Imports M2Common

Partial Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop

    ''' <summary>
    ''' Attaches the handlers once; the flag turns repeat calls into no-ops, so no handler gets
    ''' attached twice and then runs twice for each event. StopDatasetListeners detaches the same
    ''' set.
    ''' </summary>
    Private Sub InitDatasetListeners()
        If Not mfDatasetListenersInitialized Then
            AddHandler dsMain.MinutesItem.MinutesItemRowChanged, AddressOf MinutesItemChanged
            AddHandler dsMain.MinutesItem.MinutesItemRowDeleting, AddressOf MinutesItemDeleting
            AddHandler dsMain.MinutesItem.MinutesItemRowDeleted, AddressOf MinutesItemDeleted

            AddHandler Data.RefreshUserAccounts, AddressOf RefreshUserAccounts

            AddHandler Data.RefreshVotePassBasis, AddressOf RefreshVotePassBasis
            ' These three cache events pass an action argument, so they go through the
            ' two-argument adapter that forwards to RefreshVotePassBasis.
            AddHandler Data.RefreshLegiFileTypes, AddressOf RefreshVotePassBasis2
            AddHandler Data.RefreshResolutionCategories, AddressOf RefreshVotePassBasis2
            AddHandler Data.RefreshDepartments, AddressOf RefreshVotePassBasis2
            AddHandler Data.RefreshMedias, AddressOf RefreshMedia
            AddHandler App.EncoderRemoteControl.MediaNowAvailable, AddressOf RemoteControl_MediaNowAvailable
            mfDatasetListenersInitialized = True
        End If
    End Sub

    ''' <summary>
    ''' Each RemoveHandler must name the same handler as its AddHandler; a handler left attached
    ''' keeps the form referenced by the Data and App event sources. Clearing the flag lets
    ''' InitDatasetListeners subscribe again later.
    ''' </summary>
    Private Sub StopDatasetListeners()
        If mfDatasetListenersInitialized Then
            RemoveHandler dsMain.MinutesItem.MinutesItemRowChanged, AddressOf MinutesItemChanged
            RemoveHandler dsMain.MinutesItem.MinutesItemRowDeleting, AddressOf MinutesItemDeleting
            RemoveHandler dsMain.MinutesItem.MinutesItemRowDeleted, AddressOf MinutesItemDeleted
            RemoveHandler Data.RefreshUserAccounts, AddressOf RefreshUserAccounts

            RemoveHandler Data.RefreshVotePassBasis, AddressOf RefreshVotePassBasis
            RemoveHandler Data.RefreshLegiFileTypes, AddressOf RefreshVotePassBasis2
            RemoveHandler Data.RefreshResolutionCategories, AddressOf RefreshVotePassBasis2
            RemoveHandler Data.RefreshDepartments, AddressOf RefreshVotePassBasis2
            RemoveHandler Data.RefreshMedias, AddressOf RefreshMedia
            RemoveHandler App.EncoderRemoteControl.MediaNowAvailable, AddressOf RemoteControl_MediaNowAvailable
            mfDatasetListenersInitialized = False
        End If
    End Sub


    ''' <summary>
    ''' dsReturn is ignored: all four lookup tables are re-merged from the shared cache, so any one
    ''' of the four lookup events refreshes every one of them.
    ''' </summary>
    Private Sub RefreshVotePassBasis(ByVal dsReturn As DB)
        dsMain.Merge(Data.Cache.LegiFileType)
        dsMain.Merge(Data.Cache.ResolutionCategory)
        dsMain.Merge(Data.Cache.Department)
        dsMain.Merge(Data.Cache.VotePassBasis)
    End Sub

    Private Sub RefreshVotePassBasis2(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        RefreshVotePassBasis(dsReturn)
    End Sub


    ''' <summary>
    ''' A returned dataset is merged into the media and transcript tables, and the encoder control
    ''' reloads afterwards. Nothing empties those three local tables instead.
    ''' </summary>
    Private Sub RefreshMedia(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        If dsReturn IsNot Nothing Then
            dsMain.Merge(dsReturn.Media)
            dsMain.Merge(dsReturn.Transcript)
            dsMain.Merge(dsReturn.TranscriptLine)
            App.EncoderRemoteControl.ReloadData()
        Else
            dsMain.Media.Clear()
            dsMain.Transcript.Clear()
            dsMain.TranscriptLine.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Credentials are refreshed from a throwaway DB that holds dsMain plus the returned rows, so
    ''' dsMain itself is not changed. Nothing happens when dsReturn is Nothing or there is no
    ''' moEBServer.
    ''' </summary>
    Private Sub RefreshUserAccounts(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        If dsReturn IsNot Nothing Then
            Dim ds As New DB
            ds.Merge(dsMain)
            ds.Merge(dsReturn)

            If moEBServer IsNot Nothing Then moEBServer.RefreshCredentials(ds)
        End If
    End Sub

    Private Sub MinutesItemChanged(ByVal sender As Object, ByVal e As DB.MinutesItemRowChangeEvent)
        ' The handler acts only when refreshes are enabled, the tree is idle, the row is attached,
        ' has an ItemNum and belongs to this minutes record. Rows failing any of these checks are
        ' ignored.
        If Not mfDisableTreeRefreshes AndAlso Not GetTreeOutlineItems().IsBusy AndAlso e.Row.RowState <> DataRowState.Detached _
            AndAlso Not e.Row.IsNull("ItemNum") _
            AndAlso e.Row.MinutesID = moRecord.MinutesID Then
            ValidateItem(e.Row, False, Nothing)

            ' The rebuild and size estimate go through InvokeIfNeeded because they touch the
            ' form's controls and the row event may be raised on another thread.
            StandardUtil.InvokeIfNeeded(Me, Sub()
                                                RefreshEntireTree()
                                                SetEstimateSize()
                                            End Sub)
        End If
    End Sub

    ''' <summary>
    ''' This runs before the row is removed, so its fields can still be read. It discards pending
    ''' attendance edits for roll calls, drops the row's node, then deletes the row's children.
    ''' </summary>
    Private Sub MinutesItemDeleting(ByVal sender As Object, ByVal e As DB.MinutesItemRowChangeEvent)
        If Not mfDisableTreeRefreshes Then
            If e.Row.MinutesID = moRecord.MinutesID Then
                If e.Row.MinutesItemTypeID = MinuteTraqMisc.Enums.MinutesItemType.RollCall Then
                    HandleRollCallDelete()
                End If

                ValidateItem(e.Row, False, Nothing)

                Dim oNode As UltraTreeNode = GetNode(e.Row)
                If oNode IsNot Nothing Then
                    oNode.Remove()
                End If

                ' Each child Delete raises this same Deleting event again, so grandchildren and
                ' deeper descendants are removed level by level.
                For Each oChild As DB.MinutesItemRow In dsMain.MinutesItem.SelectT("ParentItemID = " & e.Row.MinutesItemID, "", DataViewRowState.None)
                    oChild.Delete()
                Next
            End If
        End If
    End Sub

    Private Sub HandleRollCallDelete()
        ' Collects every attendance row that is newly added or modified and not yet accepted.
        Dim oChanges = (From row In dsMain.Attendance.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)).OfType(Of DB.AttendanceRow)().ToArray()

        'Prevents row from being re orphaned, getting reattached after being deleted by dServer.ModelAttendanceUpdate call
        For Each oAttend In oChanges
            ' On an added row, RejectChanges removes it from the table; on a modified row, it
            ' restores the original values.
            oAttend.RejectChanges()
        Next
    End Sub

    Private Sub MinutesItemDeleted(ByVal sender As Object, ByVal e As DB.MinutesItemRowChangeEvent)
        ' The three grids are reinitialized once the item row is gone, so their rows reflect the
        ' removal.
        InfragisticsUtil.Grid_ReInitializeAll(gridResolutions)
        InfragisticsUtil.Grid_ReInitializeAll(gridCommunications)
        InfragisticsUtil.Grid_ReInitializeAll(gridPublicHearings)
    End Sub


    ''' <summary>
    ''' With no filter, the whole record is validated through one cache, and all top-level rows and
    ''' their subtrees are redrawn. With a filter, only the matching rows are validated, and those
    ''' rows and their subtrees are redrawn.
    ''' </summary>
    Private Sub RefreshEntireTree(Optional ByVal minutesItemWhere As String = Nothing)
        Dim fGuardSet As Boolean = False
        Try
            If InvokeRequired Then
                ' Invoke blocks until the UI-thread call finishes; that call does the work,
                ' including SetEstimateSize.
                Invoke(Sub() RefreshEntireTree(minutesItemWhere))
                Return
            Else
                '' This Sub Method can get cause to recurse, Because it calls UpdateTreeItem which can cause an action from the tree click event.
                '' Since we are passing in the same node as is ActiveNode, it will not revalidate the item, but will call ClickAction which will
                '' call back to RefreshEntireTree. We will ensure that a refresh only happens once, but does not stop the snowball which can cause the app to crash
                '' by the amount of temp memory required.
                If _currentlyRefreshingTree Then Return
                ' The guard is raised before the suppression check, and the Finally block
                ' clears it on every later exit from the Try, including the early return.
                _currentlyRefreshingTree = True
                ' Records that this call raised the guard, so Finally clears only a guard it owns
                ' and never one held by an outer refresh that is still running.
                fGuardSet = True

                If mfSuppressRefreshTree Then Return

                ' Built from dsMain for this minutes record and used only on the unfiltered path.
                Dim validationCache = TreeValidationCache.CreatePopulatedCache(moRecord.MinutesID, dsMain)

                If Not Util.Empty(minutesItemWhere) Then
                    Dim oSearchItems() As DataRow = dsMain.MinutesItem.Select(minutesItemWhere)
                    For Each row As DB.MinutesItemRow In oSearchItems
                        ValidateItem(row, True, Nothing)
                    Next
                Else
                    ' One pass validates the whole record from the prebuilt cache rather than
                    ' validating row by row.
                    ValidateItem(validationCache)
                End If


                ' The tree-wide wrap flag is set before any node is touched; each node's own
                ' Multiline and label width are set in UpdateTreeItemEx.
                treeMain.ColumnSettings.CellWrapText = IifT(ViewWrapTitle, DefaultableBoolean.True, DefaultableBoolean.False)

                ' By default the roots are this record's top-level rows; for MinutesID 42 the
                ' clause is "MinutesID = 42 AND ParentItemID Is Null". A caller's filter is used
                ' as given, so matched nested rows become roots of the walk.
                Dim whereClause As String = If(Util.Empty(minutesItemWhere), _
                    String.Format("MinutesID = {0} AND ParentItemID Is Null", moRecord.MinutesID), minutesItemWhere)
                For Each oItem As DB.MinutesItemRow In dsMain.MinutesItem.Select(whereClause, "ItemNum")
                    ' Passes False because validation has already run above.
                    RefreshEntireTree(oItem, False)
                Next

                ' These views depend on the finished tree, so they are refreshed only after every
                ' node is updated.
                RefreshChangeGridToolbar()

                EBRefreshAgendaSelection()

                mSpeakerSignupGridHandler.OnTreeChanged()

                mSpeakerSignupHandler.OnTreeChanged()

                If mTimeGridHelper IsNot Nothing Then mTimeGridHelper.ReloadData(GetTreeOutlineItems())

            End If
        Catch ex As Exception
            ' A refresh interrupted by the form being disposed is dropped quietly; any other
            ' exception is rethrown, and Finally still clears the guard.
            If _
                Me.IsDisposed _
                OrElse ex.Message.Contains("Cannot access a disposed object") Then
                Exit Sub
            Else
                Throw
            End If
        Finally
            If fGuardSet Then _currentlyRefreshingTree = False
        End Try

        ' Reached only when the refresh runs to the end; every Return and the Exit Sub above leave
        ' the method before this line.
        SetEstimateSize()
    End Sub


    ''' <summary>
    ''' Deleted rows and their subtrees are skipped. The row's node is updated before its children,
    ''' so a child can find its parent's node when it is positioned.
    ''' </summary>
    Private Sub RefreshEntireTree(ByVal oItem As DB.MinutesItemRow, Optional ByVal fValidate As Boolean = True)
        If oItem.RowState <> DataRowState.Deleted Then
            If fValidate Then
                ValidateItem(oItem, False, Nothing)
            End If

            UpdateTreeItem(oItem, True)

            ' Children come in ItemNum order, so each one is placed at ItemNum - 1 after the
            ' siblings before it already exist.
            For Each oChild As DB.MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID=" & oItem.MinutesItemID, "ItemNum")
                If oChild.RowState <> DataRowState.Deleted Then
                    RefreshEntireTree(oChild, fValidate)
                End If
            Next

            ' The row's node exists here because UpdateTreeItem ran above; the node is expanded
            ' only when speaker-signup children were added under it.
            If mSpeakerSignupTreeHandler.FillVirtualChildrenIntoTree(AgendaItemWrapperUtil.Wrap(oItem)).Count > 0 Then
                GetNode(oItem.MinutesItemID).Expanded = True
            End If

        End If
    End Sub


    ''' <summary>
    ''' Routes every node update through the form's thread.
    ''' </summary>
    Private Sub UpdateTreeItem(ByVal oItem As DB.MinutesItemRow, Optional ByVal Reposition As Boolean = False)
        StandardUtil.InvokeIfNeeded(Me, Sub() UpdateTreeItemEx(oItem, Reposition))
    End Sub


    ''' <summary>
    ''' Rows that are Nothing or belong to another minutes record are ignored. Any error is logged
    ''' and not rethrown, so one bad row does not stop a full tree refresh.
    ''' </summary>
    Private Sub UpdateTreeItemEx(ByVal oItem As DB.MinutesItemRow, Optional ByVal Reposition As Boolean = False)
        Try
            If oItem IsNot Nothing AndAlso oItem.MinutesID = moRecord.MinutesID Then
                Dim oNode As UltraTreeNode = GetNode(oItem)

                Dim fNewNode As Boolean = oNode Is Nothing
                ' A new node is keyed by the item ID as text.
                If fNewNode Then oNode = New UltraTreeNode(oItem.MinutesItemID.ToString)

                ' Child items get a spacer image at the right and top-level items get none; the
                ' resolution case below may replace this image.
                If Not oItem.IsParentItemIDNull Then
                    oNode.Override.NodeAppearance.Image = My.Resources.lock_spacer
                    oNode.Override.NodeAppearance.ImageHAlign = Infragistics.Win.HAlign.Right
                    oNode.Override.NodeAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle
                Else
                    oNode.Override.NodeAppearance.Image = Nothing
                End If

                ' In wrap mode the label width is the tree width minus 50, with a floor of 10: a
                ' tree 300 wide gives 250, and one 40 wide gives 10.
                If ViewWrapTitle Then
                    oNode.Override.Multiline = DefaultableBoolean.True
                    oNode.Override.MaxLabelWidth = Math.Max(10, treeMain.Width - 50)
                Else
                    oNode.Override.Multiline = DefaultableBoolean.False
                    oNode.Override.MaxLabelWidth = 0
                End If

                Dim nLeft As Integer = 0

                Dim miItemType As MinuteTraqMisc.Enums.MinutesItemType = oItem.MinutesItemTypeID

                Dim sText As String
                ' A speaker linked to a signup shows the contact's name; if that signup is not in
                ' the handler's collection, the item title is used instead.
                If miItemType = MinuteTraqMisc.Enums.MinutesItemType.Speaker AndAlso Not oItem.IsSpeakerSignupIDNull Then
                    Dim oSpeaker As ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView = MinuteTraqMisc.IWithIDExtensions.FindByID(mSpeakerSignupHandler.SpeakerCollection, oItem.SpeakerSignupID)

                    If oSpeaker IsNot Nothing Then
                        sText = oSpeaker.ContactInfo.Name
                    Else
                        sText = Data.Cache.Util.GetItemTitle(oItem, ViewFullTitle, True, True)
                    End If
                Else
                    sText = Data.Cache.Util.GetItemTitle(oItem, ViewFullTitle, True, True)
                End If
                ' The node text is the outline number with its separator followed by the title.
                oNode.Text = MinuteTraqMisc.IOutlineItemExtensions.GetOutlineNumWithSeparator(AgendaItemWrapperUtil.Wrap(oItem)) & sText

                ' nLeft is the index of the left image; the type chooses it here, and a flag
                ' status set below overrides it.
                Select Case miItemType
                    Case MinuteTraqMisc.Enums.MinutesItemType.RollCall
                        nLeft = 2
                    Case MinuteTraqMisc.Enums.MinutesItemType.Attachment
                        ' The size totals grow only when a node is first created, so refreshing an
                        ' existing attachment node does not count its size again.
                        If fNewNode Then
                            oNode.Override.NodeAppearance.ForeColor = Color.Navy
                            If oItem.AttachmentRow IsNot Nothing AndAlso oItem.AttachmentRow.IncludeAgendaID = M2Common.AttachmentIncludeOption.None Then
                                nLeft = TreeIconAttachmentExclude
                            Else
                                Dim size As Long = 0

                                If Not oItem.AttachmentRow Is Nothing AndAlso Not oItem.AttachmentRow.IsFileSizeNull Then
                                    size = oItem.AttachmentRow.FileSize
                                End If

                                ' The limit is 8,388,608 bytes (8 MiB): a 9,000,000-byte file gets
                                ' the oversize icon and is added to the large totals, while an
                                ' 8,000,000-byte file gets the normal attachment icon.
                                If size > 8388608 Then
                                    nLeft = TreeIconAttachmentToBig

                                    mLargeTotalSize = mLargeTotalSize + size
                                    mLargeTotalCount += 1
                                Else
                                    nLeft = TreeIconAttachment
                                End If

                                mTotalSize = mTotalSize + size

                            End If
                        Else
                            oNode.Override.NodeAppearance.ForeColor = Color.Navy
                            If oItem.AttachmentRow IsNot Nothing AndAlso oItem.AttachmentRow.IncludeAgendaID = M2Common.AttachmentIncludeOption.None Then
                                nLeft = TreeIconAttachmentExclude
                            Else
                                Dim size As Long = 0

                                If Not oItem.AttachmentRow Is Nothing AndAlso Not oItem.AttachmentRow.IsFileSizeNull Then
                                    size = oItem.AttachmentRow.FileSize
                                End If

                                If size > 8388608 Then
                                    nLeft = TreeIconAttachmentToBig
                                Else
                                    nLeft = TreeIconAttachment
                                End If
                            End If
                        End If
                    Case MinuteTraqMisc.Enums.MinutesItemType.Section
                        nLeft = 1
                        If fNewNode Then
                            oNode.Override.NodeAppearance.FontData.Bold = DefaultableBoolean.True
                        Else
                            ' An existing section node that still carries image 4, the one the
                            ' Consent case assigns, is switched to the Section appearance.
                            If oNode.LeftImages.Contains(4) Then
                                oNode.Override.NodeAppearance = treeMain.Appearances("Section")
                            End If
                        End If
                    Case MinuteTraqMisc.Enums.MinutesItemType.Speaker
                        nLeft = TreeIconSpeaker
                    Case MinuteTraqMisc.Enums.MinutesItemType.Consent
                        nLeft = 4
                        If fNewNode Then
                            oNode.Override.NodeAppearance = treeMain.Appearances("Consent")
                        Else
                            ' The same switch in the other direction: a node still carrying the
                            ' Section image 1 takes the Consent appearance.
                            If oNode.LeftImages.Contains(1) Then
                                oNode.Override.NodeAppearance = treeMain.Appearances("Consent")
                            End If
                        End If
                    Case MinuteTraqMisc.Enums.MinutesItemType.Resolution
                        Dim oResolutionRow As DB.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)

                        ' A set ClerkLocked shows a lock. It is faded when the original version
                        ' was null, which means the lock was set in this dataset since the last
                        ' accepted changes.
                        If Not oResolutionRow.IsClerkLockedNull Then
                            oNode.Override.NodeAppearance.Image = My.Resources.lock_small

                            If oResolutionRow.HasVersion(DataRowVersion.Original) AndAlso _
                                Convert.IsDBNull(oResolutionRow("ClerkLocked", DataRowVersion.Original)) Then
                                oNode.Override.NodeAppearance.Image = My.Resources.lock_small_faded
                            Else
                                oNode.Override.NodeAppearance.Image = My.Resources.lock_small
                            End If
                        End If
                End Select

                ' A flag status replaces the type icon with one of images 6 to 11.
                If Not oItem.IsFlagStatusIDNull Then
                    Dim oFlag As FlagStatus = oItem.FlagStatusID

                    Select Case oFlag
                        Case FlagStatus.Success
                            nLeft = 6
                        Case FlagStatus.Warning
                            nLeft = 7
                        Case FlagStatus.Failure
                            nLeft = 8
                        Case FlagStatus.Caution
                            nLeft = 9
                        Case FlagStatus.Info
                            nLeft = 10
                        Case FlagStatus.None
                            nLeft = 11
                    End Select
                End If

                ' Slot 0 is overwritten only when nLeft is not already somewhere in the list.
                If oNode.LeftImages.Count = 0 Then
                    oNode.LeftImages.Add(nLeft)
                ElseIf Not oNode.LeftImages.Contains(nLeft) Then
                    oNode.LeftImages(0) = nLeft
                End If

                ' Image 5 on the right marks a tagged item; the right images are cleared when no
                ' tag is set.
                If oItem.IsTagIDNull Then
                    oNode.RightImages.Clear()
                Else
                    If oNode.RightImages.Count = 0 Then
                        oNode.RightImages.Add(5)
                    Else
                        oNode.RightImages(0) = 5
                    End If
                End If

                ' Label editing and the saved expanded state are applied only when the node is
                ' created, so a user's later expand or collapse is kept on refresh.
                If fNewNode Then
                    oNode.Override.LabelEdit = IifT(Data.Cache.Util.CanRenameItem(CType(oItem.MinutesItemTypeID, M2Common.MinutesItemType), False), DefaultableBoolean.True, DefaultableBoolean.False)
                    If oNode.LeftImages.Count = 0 Then oNode.LeftImages.Add(0)
                    oNode.Expanded = oItem.GUIExpanded
                End If

                oNode.Override.NodeAppearance.ForeColor = GetErrorColor(oItem.RowError)

                ' A new or detached node is first added at root level so it has a collection; the
                ' repositioning below moves it to its real place.
                If fNewNode OrElse oNode.ParentNodesCollection Is Nothing Then
                    treeMain.Nodes.Add(oNode)
                    Reposition = True
                End If

                If ViewWrapTitle Then
                    ' This measures the laid-out node and shrinks the label by the overflow: with
                    ' an available width of 250 and node bounds 280 wide, the shift is 30 and the
                    ' maximum becomes 220.
                    Dim shiftAmount = oNode.Bounds.Width - (treeMain.Width - 50)
                    If shiftAmount > 0 Then
                        oNode.Override.MaxLabelWidth = Math.Max(10, treeMain.Width - 50 - shiftAmount)
                    End If
                End If

                Dim oNodesCollection As TreeNodesCollection
                If oItem.IsParentItemIDNull Then
                    oNodesCollection = treeMain.Nodes
                Else
                    ' The parent's node must already exist, which the parent-first order of
                    ' RefreshEntireTree ensures.
                    oNodesCollection = GetNode(oItem.ParentItemID).Nodes
                End If

                ' ItemNum is 1-based and clamped to the sibling count: ItemNum 5 with 2 siblings
                ' gives position 2, which appends. ItemNum 0 gives -1, so no move is made.
                Dim position As Integer = Math.Min(oItem.ItemNum - 1, oNodesCollection.Count)
                Reposition = (oNodesCollection IsNot oNode.ParentNodesCollection) OrElse Not oNode.Index = position
                If Reposition AndAlso position >= 0 Then oNode.Reposition(oNodesCollection, position)

                ' When the row is the current item, the title, start time and resolution label are
                ' synced to it; the title box is written only when its text differs.
                If (mCurrentItem IsNot Nothing) AndAlso (oItem IsNot Nothing) AndAlso (mCurrentItem.ID = oItem.MinutesItemID) Then
                    If Not sText.Equals(txtTitle.Text, StringComparison.InvariantCulture) Then
                        txtTitle.Text = sText
                    End If

                    Dim startTime As DateTime? = mCurrentItem.StartTime

                    If Not startTime.HasValue Then
                        txtStart.Value = Nothing
                    Else
                        txtStart.Value = mCurrentItem.StartTime
                    End If

                    If oItem.MinutesItemTypeID = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
                        Dim oRes As DB.ResolutionRow = GetResolution(oItem)
                        lblDetailsTitle.Text = Data.Cache.Util.GetResolutionTypeAndNum(oRes, False)
                    End If
                Else
                    ' For any other row, an open time-dimensions grid is refreshed instead.
                    If IsTimeDimensionsOpen AndAlso mTimeGridHelper IsNot Nothing Then mTimeGridHelper.RefreshTimeDimensionGrid()
                End If

                EBUpdateAgendaOutline(oNode, oItem)
            End If
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try
    End Sub

    Private Sub splitTree_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitTree.SplitterMoved
        If ViewWrapTitle AndAlso treeMain.Nodes.Count > 0 Then
            RefreshEntireTree()
        End If
    End Sub


    ''' <summary>
    ''' Acts only on items with a vote result. The routing decides the list: pass-to-meeting lists
    ''' later meetings of this group, up to 10; pass-to-work-item lists any group, up to 3, and
    ''' preselects the referral's meeting; any other routing clears the box. The "(show more)" entry
    ''' is added only in limited mode.
    ''' </summary>
    Private Sub RefreshNextMeetingDropDown(ByVal oMinutesItem As DB.MinutesItemRow, ByVal fLimitList As Boolean)
        If oMinutesItem IsNot Nothing AndAlso _
        Not oMinutesItem.IsVoteResultIDNull Then
            Dim oRouting As VoteResultRouting = Data.Cache.VoteResult.FindByVoteResultID(CurrentItemAsMinutesItem.VoteResultID).VoteResultRoutingID
            Select Case oRouting
                Case VoteResultRouting.PassToMeeting

                    Dim iCurrentValue As Integer = 0
                    If Not oMinutesItem.IsNextMeetingIDNull Then iCurrentValue = oMinutesItem.NextMeetingID
                    FillNextMeetingDropdown(True, IifT(fLimitList, 10, Integer.MaxValue), iCurrentValue)

                Case VoteResultRouting.PassToWorkItem

                    'Disable only if they don't match
                    Dim oReferral As DB.ResolutionApprovalRow = GetReferralWorkItem(oMinutesItem)
                    Dim nReferralMeetingID As Integer = 0
                    If oReferral IsNot Nothing Then nReferralMeetingID = oReferral.MeetingID

                    FillNextMeetingDropdown(False, IifT(fLimitList, 3, Integer.MaxValue), nReferralMeetingID)

                    cboNextMeetingID.Enabled = True

                    For Each oItem As DB.MinutesItemRow In mCurrentItems
                        ' An item with more than one committee referral cannot map to a single
                        ' meeting, so the box is disabled. It is also disabled when two selected
                        ' items' referral meetings differ.
                        If dsMain.ResolutionApproval.Select("OriginMinutesItemID=" & oItem.MinutesItemID & " AND WorkItemTypeID=" & WorkItemType.ReferralToCommittee).Length > 1 Then
                            cboNextMeetingID.Enabled = False
                            Exit For
                        Else
                            Dim oItemsReferral As DB.ResolutionApprovalRow = GetReferralWorkItem(oItem)

                            If Not oItemsReferral Is Nothing AndAlso Not oReferral Is Nothing AndAlso oItemsReferral.MeetingID <> oReferral.MeetingID Then
                                cboNextMeetingID.Enabled = False
                                Exit For
                            End If
                        End If
                    Next
                Case Else
                    cboNextMeetingID.Clear()
            End Select

            If fLimitList Then
                cboNextMeetingID.Items.Add("(show more)", "(show more)")
                ' The "(show more)" entry is never kept as the selection.
                If cboNextMeetingID.SelectedValueString = "(show more)" Then
                    cboNextMeetingID.SelectedValue = Nothing
                End If
            End If

            ' A non-empty selection is saved back right away.
            If cboNextMeetingID.Value IsNot Nothing Then
                SaveEditorNextMeeting(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists meetings after this record's meeting that have a status below 100, optionally limited
    ''' to the current group. The current value is always OR'ed in, so it stays listed even when it
    ''' is past or closed. With group 7 and current value 55 the filter is "(DepartmentID=7 AND
    ''' MeetingDate &gt; '…' AND MeetingStatusID &lt; 100) OR MeetingID=55".
    ''' </summary>
    Private Sub FillNextMeetingDropdown(ByVal fThisMeetingGroupOnly As Boolean, ByVal iMaxMeetings As Integer, ByVal iCurrentValue As Integer)
        cboNextMeetingID.Items.Clear()

        Dim whereClause As String = IifT(fThisMeetingGroupOnly, String.Format("DepartmentID={0}", CurrentMeetingGroupID) + " AND ", "")
        whereClause &= "MeetingDate > '" & dsMain.Meeting.FindByMeetingID(moRecord.MeetingID).MeetingDate.ToString("M/d/yyyy h:mm:ss tt") & "'"
        whereClause &= " AND MeetingStatusID < 100"
        whereClause = "(" & whereClause & ") OR MeetingID=" & iCurrentValue

        For Each oMeetingRow As DB.MeetingRow In dsMain.Meeting.Select(whereClause, "MeetingDate")
            ' iMaxMeetings counts down per added row; once it reaches zero, only the current
            ' meeting is still added.
            If iMaxMeetings > 0 OrElse oMeetingRow.MeetingID = iCurrentValue Then
                Dim oDepartmentRow As DB.DepartmentRow = dsMain.Department.FindByDepartmentID(oMeetingRow.DepartmentID)
                Dim oMeetingTypeRow As DB.MeetingTypeRow = dsMain.MeetingType.FindByMeetingTypeID(oMeetingRow.MeetingTypeID)
                cboNextMeetingID.Items.Add(oMeetingRow.MeetingID, oMeetingRow.MeetingDate.ToString("M/d/yyyy h:mm tt") & "-" & oDepartmentRow.DepartmentName & "-" & oMeetingTypeRow.MeetingTypeName)
                iMaxMeetings -= 1
            End If
        Next

        ' Zero means no meeting is chosen, so the value is cleared.
        If iCurrentValue <> 0 Then
            cboNextMeetingID.Value = iCurrentValue
        Else
            cboNextMeetingID.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The link is hidden when the current minutes item has no resolution; if the current item is
    ''' Nothing, the else branch runs. Otherwise the tooltip lists the added work items by stage
    ''' number. The link reads "Add Work Item" when there are none, is hidden for a multi-selection,
    ''' and reads "Edit Work Items" in any other case.
    ''' </summary>
    Private Sub RefreshWorkItemAddLink()

        If Not CurrentItemAsMinutesItem Is Nothing AndAlso CurrentItemAsMinutesItem.IsResolutionIDNull Then

            lnkEditWorkItems.Visible = False

        Else
            Dim oApprovals As DB.ResolutionApprovalRow() = (From _
                r As DB.ResolutionApprovalRow _
                In Data.Cache.ResolutionApproval.Select("OriginMinutesItemID=" & AgendaItemWrapperUtil.MinutesItemID(mCurrentItem), "StageNum") _
                Select r).ToArray()

            Dim sb As New Text.StringBuilder
            sb.Append("Click to Add a new Work Item to the Routing for this item.")
            If oApprovals.Length > 0 Then sb.AppendLine(vbCrLf & vbCrLf & "Work Items Added:")
            For Each r As DB.ResolutionApprovalRow In oApprovals
                sb.AppendLine("   " & r.StageNum & ". " & Data.Cache.Util.GetResolutionApprovalName(r, "Not Available", True))
            Next

            InfragisticsUtil.SetToolTip(tip, lnkEditWorkItems, "Add Work Item", sb.ToString, ToolTipImage.Default)

            If GetWorkItemsForEdit().Length = 0 Then
                lnkEditWorkItems.Visible = True
                lnkEditWorkItems.Text = "Add Work Item"
            ElseIf Not Util.Empty(mCurrentItems) AndAlso mCurrentItems.Length > 1 Then
                lnkEditWorkItems.Visible = False
            Else
                lnkEditWorkItems.Visible = True
                lnkEditWorkItems.Text = "Edit Work Items"
            End If
        End If
    End Sub
End Class

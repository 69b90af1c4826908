' Tree events, navigation buttons, label syncing, load and close, record opening, and change and
' error checks for the minutes form. They share moRecord, dsMain and the tree, and the flags
' mfLoading and mfMovingTreeItems. OpenRecord runs in a fixed order: it saves pending work, stops
' the dataset listeners and clears the data, then fetches and merges the record. After that it
' restarts the listeners, finds or creates the Minutes row, loads the fields and finally checks
' permission. OnLoad merges the cached lookup tables and sets up grids, shortcuts and the outline
' format list. OnClosed writes the layout options back and stops the listeners before the base
' close.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.CommonUtil
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports MinuteTraq.MinuteTraqService
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports MinuteTraq.MTCUtil.StandardUtil
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationModels.MediaModels

Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop


    '--- Form-level variables ---

    '--- Form-level objects ---

    '--- Media ---

    '--- Controls ---

#Region "Treeview (Declarations & Events)"


#Region "Declarations"

    '--- Form ---

    '--- DataSets ---

    '--- Treeview ---
    Private WithEvents treeMain_DropFilter As TreeDrop_Filter
#End Region

    Private Sub treeMain_BeforeSelect(sender As Object, e As BeforeSelectEventArgs) Handles treeMain.BeforeSelect
    End Sub

    Private Sub treeMain_AfterSelect(sender As Object, e As SelectEventArgs) Handles treeMain.AfterSelect
        ' Selection changes made while items are being moved are ignored. Otherwise the editor is
        ' opened, the selected items are cached and the form is refreshed, in that order.
        If Not mfMovingTreeItems Then
            OpenEditor()
            mCurrentItems = GetSelectedItems(True)
            RefreshMainForm()
        End If
    End Sub

    Private Sub treeMain_MouseDown(sender As Object, e As MouseEventArgs) Handles treeMain.MouseDown
        ' Mouse handling goes through the shared Tree_MouseDown helper, which is given this tree.
        Tree_MouseDown(Me.treeMain, e)
    End Sub

    Private Sub treeMain_BeforeDelete(ByVal sender As Object, ByVal e As BeforeNodesDeletedEventArgs) Handles treeMain.BeforeDelete
        ' As the wizard's: the tree's own delete is cancelled, and DeleteSelectedNodes removes the data rows and the nodes together.
        e.Cancel = True
        DeleteSelectedNodes(True)
    End Sub

    Private Sub treeMain_BeforeLabelEdit(ByVal sender As Object, ByVal e As CancelableNodeEventArgs) Handles treeMain.BeforeLabelEdit
        ' As the wizard's: the outline number is taken off, so that only the title is edited.
        Dim oItem As IOutlineItem = GetMinutesItem(e.TreeNode)
        ' The second argument is True only for a node whose item exists and is numbered. A node
        ' with no item, or one marked DoNotNumber, passes False.
        e.TreeNode.Text = MTUtil.RemoveOutlineTitleSeparator(e.TreeNode.Text, (oItem IsNot Nothing AndAlso Not oItem.DoNotNumber))
    End Sub

    Private Sub treeMain_AfterLabelEdit(ByVal sender As Object, ByVal e As NodeEventArgs) Handles treeMain.AfterLabelEdit
        ' As the wizard's: the edited text is the item's title (a file's as its editor's Title keeps it, a speaker's through
        ' the speaker handler); the editor's Title then shows it, so that its save keeps it.
        Dim oItem As IOutlineItem = GetMinutesItem(e.TreeNode)
        ' The item is not checked for Nothing here, so every label-edited node is expected to have
        ' an item.
        Select Case oItem.ItemType
            Case MinuteTraqMisc.Enums.MinutesItemType.Resolution
                ResolutionUpdateTitle(e.TreeNode.Text, AgendaItemWrapperUtil.AsMinutesItem(oItem))
            Case MinuteTraqMisc.Enums.MinutesItemType.Speaker, MinuteTraqMisc.Enums.MinutesItemType.PublicSpeaker
                mSpeakerSignupTreeHandler.HandleLabelEdit(oItem, e.TreeNode.Text)
            Case Else
                oItem.OverrideTitle = e.TreeNode.Text
        End Select
        ' Runs after every branch, once the title has been stored in its type-specific way.
        UpdateTreeItem(AgendaItemWrapperUtil.AsMinutesItem(oItem))
    End Sub

    ' Rows dragged from the side grids (their SelectionDrag) go into the section they are dropped on, above or below the
    ' node they are dropped beside, or at the end on the empty space; a speaker's item, or a speaker sign-up's node (of no
    ' item), takes none.
    Private Sub treeMain_DragOver(sender As Object, e As DragEventArgs) Handles treeMain.DragOver
        ' The drag position comes in screen coordinates and is turned into tree client
        ' coordinates. Over empty space the node is Nothing.
        Dim oNode As UltraTreeNode = treeMain.GetNodeFromPoint(treeMain.PointToClient(New Point(e.X, e.Y)))
        ' Copy is offered only when grid rows are being dragged and the target is either empty
        ' space or a node that has an item and passes the speaker check. Anything else shows no
        ' drop.
        e.Effect = If(e.Data.GetDataPresent(GetType(SelectedRowsCollection)) AndAlso (oNode Is Nothing OrElse (GetMinutesItem(oNode) IsNot Nothing AndAlso Not IsIllegalSpeakerDrag(treeMain, oNode))), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    Private Sub treeMain_DragDrop(sender As Object, e As DragEventArgs) Handles treeMain.DragDrop
        Dim oPoint As Point = treeMain.PointToClient(New Point(e.X, e.Y))
        Dim oNode As UltraTreeNode = treeMain.GetNodeFromPoint(oPoint)
        Dim oItem As IOutlineItem = GetMinutesItem(oNode)
        ' The last argument is True only for a Section or ConsentAgenda target, which tells
        ' DropPosition that the target is a container the rows can go into.
        AddGridRowsToTree(CType(e.Data.GetData(GetType(SelectedRowsCollection)), IEnumerable), oNode,
                          TreeDrop_Filter.DropPosition(oNode, oPoint, oItem IsNot Nothing AndAlso (oItem.ItemType = Enums.MinutesItemType.Section OrElse oItem.ItemType = Enums.MinutesItemType.ConsentAgenda)))
        GetTreeOutlineItems.ForceRefresh() ' the outline's items (which number the nodes) take the new ones
        RefreshEntireTree() ' the siblings after a node dropped beside them are numbered anew
    End Sub

#End Region

    Private Sub cmdPreviousMeeting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPreviousMeeting.Click
        ' Navigate is given -1 here and +1 in the next handler, so the same method steps back or
        ' forward one meeting.
        Navigate(-1)
    End Sub

    Private Sub cmdNextMeeting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNextMeeting.Click
        Navigate(1)
    End Sub

    Private Sub lblDetailsSubject_TextChanged(sender As Object, e As EventArgs) Handles lblDetailsSubject.TextChanged
        ' The tooltip mirrors the label's text whenever it changes, so a clipped subject can still
        ' be read in full. The title label below does the same.
        Me.tipMain.SetToolTip(Me.lblDetailsSubject, Me.lblDetailsSubject.Text)
    End Sub

    Private Sub lblDetailsTitle_TextChanged(sender As Object, e As EventArgs) Handles lblDetailsTitle.TextChanged
        Me.tipMain.SetToolTip(Me.lblDetailsTitle, Me.lblDetailsTitle.Text)
    End Sub

#Region "Status Bar Controls/Events"

    Private Sub lblUpdated_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles lblUpdated.TextChanged
        ' Text that is only spaces also hides the label.
        lblUpdated.Visible = (Me.lblUpdated.Text.Trim.Length > 0)
    End Sub

    Private Sub lblDetailError_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) _
        Handles lblDetailError.DoubleClick
        ' Double-clicking re-runs RefreshDetailError with True.
        RefreshDetailError(True)
    End Sub

    Private Sub lblDetailError_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles lblDetailError.TextChanged
        ' Unlike lblUpdated, the text is not trimmed, so text made only of spaces keeps the label
        ' visible.
        lblDetailError.Visible = (lblDetailError.Text.Length > 0)
    End Sub

#End Region

    '--- Data cache ---

#Region "Form Processing (General)"

    '--- Open/Save Record ---

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' The base load runs first. The lookup tables are then copied from the shared cache into
        ' dsMain, so the form's grids and value lists read them locally.
        MyBase.OnLoad(e)
        dsMain.Merge(Main.Data.Cache.CommunicationType)
        dsMain.Merge(Main.Data.Cache.MinutesItemType)
        dsMain.Merge(Main.Data.Cache.Vote)
        dsMain.Merge(Main.Data.Cache.VoteResult)
        dsMain.Merge(Main.Data.Cache.VoterRole)
        dsMain.Merge(Main.Data.Cache.AttendanceStatus)
        dsMain.Merge(Main.Data.Cache.TemplateType)
        dsMain.Merge(Main.Data.Cache.ResolutionCategory)
        dsMain.Merge(Main.Data.Cache.UserAccount)
        dsMain.Merge(Main.Data.Cache.LegiFileType)

        ' The split sizes and title options restored here are written back in OnClosed; until a close
        ' has stored them (0, a new user), the designer's split sizes stay.
        If Main.App.MinutesMakerSplitWidth > 0 Then SetSplitWidth(Me.pnlNavigator, Main.App.MinutesMakerSplitWidth, Me.pnlDetails, Me.splitTree.MinExtra)
        If Main.App.MinutesMakerSplitHeight > 0 Then SetSplitHeight(Me.pnlVote, Main.App.MinutesMakerSplitHeight, Me.pnlComments, Me.splitVote.MinExtra)
        ViewFullTitle = Main.App.MinutesMakerViewFullTitle
        ViewWrapTitle = Main.App.MinutesMakerViewWrapTitle

        treeMain.DrawFilter = treeMain_DropFilter

        RefreshTemplates()

        '--- Resolutions ---
        gridResolutions.DisplayLayout.Bands(0).ColumnFilters(0).FilterConditions.Add(FilterComparisionOperator.Custom, False)

        '--- Minutes-Related Items ---
        gridCommunications.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(FilterComparisionOperator.Equals, 0)
        ' Together with the communications filter above, each of these grids starts with an
        ' equals-0 condition on its key column. Only rows whose ID is 0 pass until that
        ' condition's value is changed.
        gridPublicHearings.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(FilterComparisionOperator.Equals, 0)
        gridMinutesItemVote.DisplayLayout.Bands(0).ColumnFilters("MinutesItemID").FilterConditions.Add(FilterComparisionOperator.Equals, 0)

        '--- Minutes ---
        gridMinutes.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(FilterComparisionOperator.NotEquals, 0)
        gridMinutes.DisplayLayout.Bands(0).ColumnFilters("Opened").FilterConditions.Add(FilterComparisionOperator.LessThan, 0)

        Me.pbDetailsTile.Image = Me.pbDetailsTile.DefaultImage
        ' Ctrl+Down and Ctrl+Up are bound to the next-item and previous-item tools. The combined
        ' Keys value is cast to a Shortcut.
        tbForm.Tools("MinutesNextItem").SharedProps.Shortcut = CType(Keys.Control Or Keys.Down, Shortcut)
        tbForm.Tools("MinutesPreviousItem").SharedProps.Shortcut = CType(Keys.Control Or Keys.Up, Shortcut)

        ' Each call binds a grid column's IDs to the value list of the given name, so the cells
        ' show names instead of IDs.
        Grid_AssignValueList(gridResolutions, "ResolutionStatusID", "ResolutionStatus")
        Grid_AssignValueList(gridResolutions, "MeetingID", "Meeting")
        Grid_AssignValueList(gridPublicHearings, "PublicHearingStatusID", "PublicHearingStatus")
        Grid_AssignValueList(gridCommunications, "CommunicationTypeID", "CommunicationType")
        Grid_AssignValueList(gridCommunications, "CommunicationStatusID", "CommunicationStatus")
        Grid_AssignValueList(gridAttendance, "AttendanceStatusID", "AttendanceStatus")

        '--- Minutes Page ---
        gridTime.KeyActionMappings.GetActionMappings(Keys.Down, 1, 0)(0).StateDisallowed = 0
        ' The line above clears the first Down mapping's disallowed states, so no grid state
        ' blocks it. This line adds an Alt-held Down mapping next to it, and Up gets the same pair
        ' below.
        gridTime.KeyActionMappings.Add(New GridKeyActionMapping(Keys.Down, CType(24, UltraGridAction), 0, CType(1, UltraGridState), SpecialKeys.Alt, 0))
        gridTime.KeyActionMappings.GetActionMappings(Keys.Up, 1, 0)(0).StateDisallowed = 0
        gridTime.KeyActionMappings.Add(New GridKeyActionMapping(Keys.Up, CType(24, UltraGridAction), 0, CType(1, UltraGridState), SpecialKeys.Alt, 0))

        ' Alt+Enter gets two mappings, each with a different action, for the same state.
        gridTime.KeyActionMappings.Add(New GridKeyActionMapping(Keys.Enter, CType(20, UltraGridAction), 0, CType(1, UltraGridState), SpecialKeys.Alt, 0))
        gridTime.KeyActionMappings.Add(New GridKeyActionMapping(Keys.Enter, CType(24, UltraGridAction), 0, CType(1, UltraGridState), SpecialKeys.Alt, 0))

        '--- Resolutions ---
        gridResolutions.DisplayLayout.Bands(0).Columns("ResolutionNumFormatted").SortComparer = New ResolutionDocNumFormattedCellComparer

        '--- Create OutlineFormats toolbar instances ---
        For Each moFormat As OutlineFormatRow In Main.Data.Cache.OutlineFormat.Select(String.Empty, "OutlineFormatID")
            ' The list gets one item for each cached format, ordered by OutlineFormatID. Each
            ' item's key is "OutlineFormat" plus the ID, its caption is the format's Example, and
            ' its Value is the ID.
            Dim toolFormat As ListToolItem = GetListTool(Me.tbForm, "OutlineFormatList", False).ListToolItems.Add("OutlineFormat" & moFormat.OutlineFormatID, moFormat.Example)
            toolFormat.Value = moFormat.OutlineFormatID
            ' Only the format with ID 10 is shown in bold.
            If moFormat.OutlineFormatID = 10 Then
                toolFormat.Appearance.FontData.Bold = DefaultableBoolean.True
            End If
        Next

        ' Listeners start only after the lookups are merged. OpenRecord stops them around its
        ' clear and merge, and OnClosed stops them for good.
        InitDatasetListeners()

        AttendanceSortGrid()

        PopulateMediaEncoders()

        ' The autosave timer runs only while the application's auto-backup option is on.
        timAutoSave.Enabled = Main.App.AutoBackupEnabled
    End Sub


    Protected Overrides Sub OnClosed(e As EventArgs)
        ' The layout is saved before teardown, so the next OnLoad restores these values. A saved
        ' width or height of 0 would be skipped there.
        Main.App.MinutesMakerSplitWidth = Me.pnlNavigator.Width
        Main.App.MinutesMakerSplitHeight = Me.pnlVote.Height
        Main.App.MinutesMakerViewFullTitle = Me.ViewFullTitle
        Main.App.MinutesMakerViewWrapTitle = Me.ViewWrapTitle
        Main.App.SaveUserOptions()

        ' The listeners and eBoardroom are stopped before the base close, which the existing
        ' comment keeps last.
        StopDatasetListeners()
        StopEBoardroom(False)
        ' Last: under Mono the MDI client disposes the closed child here (its timers and tree go).
        MyBase.OnClosed(e)
    End Sub



    Private Sub ClearData()
        ' Resets the record references and the first-autofill flag, and unloads the speaker
        ' handler if one exists. It then empties every per-record table, clears the tree selection
        ' before its nodes, and drops the outline.
        moRecord = Nothing
        mCurrentItem = Nothing
        mfFirstAutoFill = False
        If mSpeakerSignupHandler IsNot Nothing Then mSpeakerSignupHandler.UnloadData()
        dsMain.Minutes.Clear()
        dsMain.MinutesItem.Clear()
        dsMain.MinutesItemVote.Clear()
        dsMain.Attendance.Clear()
        dsMain.Agenda.Clear()
        dsMain.AgendaItem.Clear()
        dsMain.Resolution.Clear()
        dsMain.PublicHearing.Clear()
        dsMain.Communication.Clear()
        treeMain.SelectedNodes.Clear()
        treeMain.Nodes.Clear()
        mOutline = Nothing
    End Sub

    Public Sub OpenRecord(ByVal MinutesID As Integer, ByVal MeetingID As Integer)
        ' AndAlso binds tighter than OrElse, so a reload happens when no record is open, or when
        ' both IDs differ. For example, with MinutesID 5 and MeetingID 9 open, OpenRecord(5, 12)
        ' and OpenRecord(0, 9) both keep the current record.
        If moRecord Is Nothing OrElse MinutesID <> moRecord.MinutesID AndAlso MeetingID <> moRecord.MeetingID Then
            ' Pending changes are offered for saving first. Cancel leaves the open record and its
            ' data untouched.
            If _
                SaveRecord(True) <> MsgBoxResult.Cancel Then
                ' mfLoading stays True until the fields and the auto-backup check are done. The
                ' failure paths close the form instead.
                mfLoading = True
                ' The listeners are stopped before the tables are cleared and refilled, and
                ' restarted only once the fetched data is merged.
                StopDatasetListeners()
                ClearData()

                Try

                    ' The fetch starts asynchronously with the main form's resolution filters.
                    ' Choose is 1-based, so CheckedIndex 0, 1 or 2 selects ItemsOnly,
                    ' ItemsWithResolutions or ItemsWithPublicHearings. CloseLoading is the
                    ' completion callback.
                    Dim ar As IAsyncResult = Main.Data.BeginMinutesGet_Wizard(MinutesID, MeetingID, ToStringOrNothing(Main.App.MainForm.optResolutionFilterStatus.Value),
                           CType(Choose(Main.App.MainForm.optResolutionFilterMeeting.CheckedIndex + 1, MeetingFilter.ItemsOnly, MeetingFilter.ItemsWithResolutions, MeetingFilter.ItemsWithPublicHearings), MeetingFilter),
                           AddressOf MinuteTraqApp.CloseLoading, Nothing)
                    ' The loading window opens after the request starts, and the callback passed
                    ' above closes it.
                    Main.App.OpenLoading("Loading...", Nothing, Nothing)

                    '--- Retrieve Minutes Data ---
                    dsMain.EnforceConstraints = False
                    ' With constraints off (line above), EndMinutesGet_Wizard waits for the
                    ' result, which is merged. Any exception from the fetch or the merge is shown
                    ' and closes the form.
                    dsMain.Merge(Main.Data.EndMinutesGet_Wizard(ar))
                Catch ex As Exception
                    ExBox(ex)
                    Me.Close(True)
                    Return
                End Try
                InitDatasetListeners()

                ' The row is looked up by MinutesID, falling back to the first current row for the
                ' meeting. For example, OpenRecord(0, 42) finds no row with ID 0 and takes meeting
                ' 42's minutes if one exists.
                moRecord = dsMain.Minutes.FindByMinutesID(MinutesID)
                If moRecord Is Nothing Then moRecord = FindRowT(Of MinutesRow)(dsMain.Minutes, "MeetingID = " & MeetingID, Nothing, DataViewRowState.CurrentRows)

                ' A nonzero MinutesID with no row means the record is gone, so its MRU entry is
                ' removed and the form closes. A zero ID with no row creates a new record.
                If MinutesID <> 0 AndAlso moRecord Is Nothing Then
                    'This is the only case in which this notice may show. If the user passes in a MinutesID of Zero to create a new doc, this dialog box will not show.
                    MsgBox("The Minutes was not found in the database and was most likely deleted.", MsgBoxStyle.Exclamation, "Minutes Not Found")
                    Main.App.RemoveMRU("M", MinutesID)
                    Me.Close(True)
                    Return
                ElseIf moRecord Is Nothing Then
                    ' The new row gets its MeetingID, and the meeting row is merged from the
                    ' cache, before Opened is read. This order lets MeetingRowByMeetingMinutes
                    ' resolve, so Opened takes the meeting's date.
                    moRecord = dsMain.Minutes.NewMinutesRow
                    dsMain.Minutes.AddMinutesRow(moRecord)
                    MergeRow(dsMain, Main.Data.Cache.Meeting.FindByMeetingID(MeetingID))
                    moRecord.MeetingID = MeetingID
                    moRecord.Opened = moRecord.MeetingRowByMeetingMinutes.MeetingDate

                    Dim MeetingData = Main.Data.Cache.Meeting.FindByMeetingID(MeetingID)
                    Main.Data.Cache.MeetingType.FindByMeetingTypeID(MeetingData.MeetingTypeID)
                End If

                AgendaItemWrapperUtil.SetForm(moRecord, Me)
                Main.App.WarnUserAboutDeniedAttachments(dsMain, 0, moRecord.MinutesID)
                moMeeting = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
                CurrentMeetingGroupID = Main.Data.Cache.Util.GetMeetingGroupID(moRecord)
                ' Only saved records are added to the recent list. A new, still-Added row is not.
                If Not moRecord.RowState = DataRowState.Added Then Main.App.AddMRU(moRecord)

                Main.App.MinutesMakerLastMeeting = moRecord.MeetingID

                ' Media and encoder views are fetched again for each opened record. The media view
                ' falls back to an empty one, but the encoder may stay Nothing.
                mMeetingMedia = Nothing
                mMeetingEncoder = Nothing
                If mMeetingMedia Is Nothing Then
                    mMeetingMedia = Main.App.EncoderRemoteControl.GetMeetingMedia(ToInt(moMeeting.ID))
                    If mMeetingMedia Is Nothing Then mMeetingMedia = New MediaRecordingView()
                End If
                If mMeetingEncoder Is Nothing Then
                    mMeetingEncoder = Main.App.EncoderRemoteControl.GetMeetingEncoder(ToInt(moMeeting.ID))
                End If
                ' The speaker sign-up data is reloaded before the fields load. Its
                ' AcceptChangesOnLoad call comes only after mfLoading is cleared.
                mSpeakerSignupHandler.ReloadData(True)

                LoadFields(False)

                DetectAutoBackup()

                mfLoading = False

                Main.App.EncoderRemoteControl.CheckAutoShow(ToInt(moMeeting.ID))

                mSpeakerSignupHandler.AcceptChangesOnLoad()

                ' The permission check runs after the full load and uses the meeting group set
                ' above. Without MinutesMaker clerk rights for that group, the user is told and
                ' the form closes.
                If Not M2Common.Main.Master.CurrentUserHasClerkPermissions(M2Common.ClerkPermissions.MinutesMaker, Me.CurrentMeetingGroupID) Then
                    MsgBox("You do not have permission to use the Minutes Maker", MsgBoxStyle.Information, Main.ProgramName)
                    MyBase.Close()
                End If
            End If
        End If
    End Sub

    ReadOnly Property HasChanges(Optional ByVal AllColumns As Boolean = False) As Boolean
        Get
            ' Reading this property first calls SaveFields, so the editors' current values are
            ' written into the rows before they are compared.
            SaveFields()
            ' When AllColumns is False, the MinutesItem check is passed this column list:
            ' GUIExpanded, plus MediaPosition while media points are locked. True passes an empty
            ' string instead. MediaPosition is still checked on its own in the last test.
            Dim GUIExpanded = If(AreMediaPointsLocked, "GUIExpanded,MediaPosition", "GUIExpanded")
            ' Note: Make sure to include "mSpeakerSignupHandler.HasChanges" for validation testing purposes.
            Return mSpeakerSignupHandler.HasChanges OrElse HasWorkFilesChanged OrElse
              M2Common.Util.HasChanges(dsMain.SpeakerSignup, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.Minutes, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.MinutesItem, IifT(AllColumns, String.Empty, GUIExpanded)) OrElse
              M2Common.Util.HasChanges(dsMain.MinutesItemVote, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.Attendance, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.Resolution.Columns("ResolutionNum")) OrElse
              M2Common.Util.HasChanges(dsMain.PublicHearing, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.LegalNotice, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.UserComment, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.ResolutionApproval, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.AnnotationGroup, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.Annotation, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.Meeting, Nothing) OrElse
              M2Common.Util.HasChanges(dsMain.MinutesItem.MediaPositionColumn)
        End Get
    End Property

    Public ReadOnly Property HasErrorsOrWarnings As Boolean
        Get
            ' DataTable.HasErrors is True when any row in the table has an error set, whatever its
            ' prefix.
            Return dsMain.MinutesItem.HasErrors OrElse
                   dsMain.Attendance.HasErrors
        End Get
    End Property

    Public ReadOnly Property HasErrors As Boolean
        Get
            ' Counts only messages whose RowError starts with "E", through GetFirstError. Rows
            ' with other RowError text do not make this True.
            Return Not Empty(GetFirstError)
        End Get
    End Property

    Public ReadOnly Property GetFirstError As String
        Get
            ' Attendance errors come first. The leading "E" is removed from the returned message.
            For Each AttendanceRow As AttendanceRow In Me.dsMain.Attendance
                If AttendanceRow.RowError.StartsWith("E") Then
                    Return AttendanceRow.RowError.Substring(1)
                End If
            Next

            Dim firstMinutesItemMessage As String = ""
            ' Each erroring minutes item overwrites the message. The first one whose type is not
            ' 70 returns at once, prefixed with its title. If only type-70 items have errors, the
            ' last one's bare message is returned. If there are none, the result is an empty
            ' string.
            For Each agendaRow In moRecord.GetMinutesItemRows
                If agendaRow.RowError.StartsWith("E") Then
                    firstMinutesItemMessage = agendaRow.RowError.Substring(1)
                    If Not agendaRow.MinutesItemTypeID = 70 Then
                        Return Main.Data.Cache.Util.GetItemTitle(agendaRow, False, False, True) & ": " & firstMinutesItemMessage
                    End If
                End If
            Next

            Return firstMinutesItemMessage
        End Get
    End Property

    Private Function IsLarge(node As UltraTreeNode) As Boolean
        Dim item = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(node))
        ' True only for attachment items with a known FileSize above 8 * 1024 * 1024 = 8,388,608
        ' bytes and an IncludeAgendaID other than 20. For example, 9,000,000 bytes counts as
        ' large, while a null size never does.
        If item IsNot Nothing AndAlso item.MinutesItemTypeID = M2Common.MinutesItemType.Attachment AndAlso item.AttachmentRow IsNot Nothing AndAlso item.AttachmentRow.IncludeAgendaID <> 20 AndAlso Not item.AttachmentRow.IsFileSizeNull AndAlso item.AttachmentRow.FileSize > 8 * 1024 * 1024 Then
            Return True
        End If
        Return False
    End Function

#End Region

End Class

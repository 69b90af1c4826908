' Manages the resolution's approval workflow grid: it switches between a normal view and a
' workflow edit view, fills each grid row from its ResolutionApprovalRow, and adds, opens, deletes
' and moves work items. Data goes from dsMain.ResolutionApproval into the grid through the
' InitializeRow handler, which RefreshApprovalGrid fires for every row. Each add, open, delete and
' move ends the same way: SequenceStageNums, then RefreshApprovalGrid, then RefreshAttachmentGrid,
' so stage numbers stay gap-free and the display matches the data. The code shares form state:
' mfWorkflowEditView, mfKeepWorkflowVisible, mfIsCheckingForPlacement, moRecord and the meeting
' combo. Option Compare Text makes string comparisons such as the "Placement" column key check
' case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.ValueList
Imports Infragistics.Win
Imports M2Common.Util
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports MinuteTraq.MTCUtil.StandardUtil
Imports M2Common.DB_1_0
Imports M2Common
Imports MinuteTraq.Main.App
Imports ResolutionApprovalStatus = M2Common.ResolutionApprovalStatus
Imports WorkItemType = M2Common.WorkItemType

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Class Variables "

#End Region

#Region " User Methods "

    ''' <summary>
    ''' Applies the current view mode to the grid layout, re-sorts it and re-initializes every row.
    ''' Each mutating work item method in this file calls it after SequenceStageNums, so the rows
    ''' show renumbered stages and the current mode.
    ''' </summary>
    Public Sub RefreshApprovalGrid()

        ' The two links act as a toggle: only one is visible at a time, and it offers the view
        ' that is not currently shown.
        lnkWorkflowEditView.Visible = Not mfWorkflowEditView
        lnkWorkflowNormalView.Visible = mfWorkflowEditView

        ' Edit view hides the type and status columns and shows Placement; normal view does the
        ' reverse.
        gridResolutionApproval.DisplayLayout.Bands(0).Columns("TypeDescription").Hidden = mfWorkflowEditView
        gridResolutionApproval.DisplayLayout.Bands(0).Columns("Status").Hidden = mfWorkflowEditView
        gridResolutionApproval.DisplayLayout.Bands(0).Columns("Placement").Hidden = Not mfWorkflowEditView

        ' Edit view allows updates at both layout and band level and puts DueDateMeeting into edit
        ' on click. Normal view makes the grid read-only. The InitializeRow handler later sets
        ' activation per cell, which can still lock single DueDateMeeting cells in edit view.
        If mfWorkflowEditView Then
            gridResolutionApproval.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.True
            gridResolutionApproval.DisplayLayout.Bands(0).Override.AllowUpdate = DefaultableBoolean.True
            gridResolutionApproval.DisplayLayout.Bands(0).Columns("DueDateMeeting").CellActivation = Activation.AllowEdit
            gridResolutionApproval.DisplayLayout.Bands(0).Columns("DueDateMeeting").CellClickAction = CellClickAction.Edit
        Else
            gridResolutionApproval.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            gridResolutionApproval.DisplayLayout.Bands(0).Override.AllowUpdate = DefaultableBoolean.False
            gridResolutionApproval.DisplayLayout.Bands(0).Columns("DueDateMeeting").CellActivation = Activation.Disabled
            gridResolutionApproval.DisplayLayout.Bands(0).Columns("DueDateMeeting").CellClickAction = CellClickAction.Default
        End If

        ' Calls the panel's VisibleChanged handler directly with Nothing for both arguments to
        ' rerun its layout logic, so that handler must not use sender or e.
        pnlResolutionApprovalInsert_VisibleChanged(Nothing, Nothing)

        ResizeResolutionApprovalGrid()

        gridResolutionApproval.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)

        ' Verify the workflow mode TOOL CHECK -
        If mfKeepWorkflowVisible = False AndAlso Main.Data.AgencySettings.ResolutionSimpleMode Then
            ' The meeting ID comes from the saved record first, then from the combo. Otherwise it
            ' stays 0, which the count filter below compares against MeetingID.
            Dim iMeetingID As Long = 0
            If moRecord IsNot Nothing AndAlso moRecord.IsMeetingIDNull = False Then
                iMeetingID = moRecord.MeetingID
            ElseIf cboMeetingID.Value IsNot Nothing Then
                iMeetingID = Convert.ToInt64(cboMeetingID.Value)
            End If

            ' fShowWorkFlow stays True only when the single-approver simple tool can represent the
            ' workflow, and the tool is then unchecked. For example, two approvals give a count of
            ' 2 > 1, and one approval for meeting 7 while the resolution uses meeting 9 gives a
            ' second count of 0. Both cases check the tool, as does the Else branch when simple
            ' mode is off or mfKeepWorkflowVisible is set.
            Dim fShowWorkFlow As Boolean = True

            ' If this has multiple approvers, it cannot be represented by the simple tool
            If Nz(dsMain.ResolutionApproval.Compute("COUNT(ResolutionApprovalID)", "ResolutionID=" & moRecord.ResolutionID), 0) > 1 Then
                fShowWorkFlow = False
            End If

            ' If this has no approver for this meeting, it cannot be handled by the simple tool
            If Nz(dsMain.ResolutionApproval.Compute("COUNT(ResolutionApprovalID)", "ResolutionID = " & moRecord.ResolutionID & " AND (WorkItemTypeID = " & WorkItemType.MeetingApproval & " AND MeetingID = " & iMeetingID & ")"), 0) = 0 Then
                fShowWorkFlow = False
            End If

            GetCheckTool(tbForm, "ResolutionApprovals", False).Checked = Not fShowWorkFlow
        Else
            GetCheckTool(tbForm, "ResolutionApprovals", False).Checked = True
        End If


        ' Firing InitializeRow on each row reapplies the per-row formatting. Without it, cells
        ' would keep appearance from the previous view mode or from data that has since changed.
        Dim oEnum As RowEnumerator = Me.gridResolutionApproval.Rows.GetEnumerator()
        While oEnum.MoveNext()
            oEnum.Current.Refresh(RefreshRow.FireInitializeRow)
        End While
    End Sub

    Private Sub gridResolutionApproval_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridResolutionApproval.InitializeRow

        ' Look for a datarow
        Dim iApprovalID As Long = Nz(e.Row.Cells("ResolutionApprovalID").Value, 0)
        ' Maps the grid row back to its dataset row by ID. A null ID becomes 0, and any row with
        ' no match shows only "Unknown" with no further formatting.
        Dim oApproval As ResolutionApprovalRow = dsMain.ResolutionApproval.FindByResolutionApprovalID(iApprovalID)

        If oApproval Is Nothing Then
            e.Row.Cells("Approver").Value = "Unknown"
            Exit Sub
        End If


        ' Set the Name
        e.Row.Cells("Approver").Value = Main.Data.Cache.Util.GetResolutionApprovalName(oApproval, "Not Available", False)

        ' Set the Status
        e.Row.Cells("Status").Value = Main.Data.Cache.Util.GetResolutionApprovalStatusName(oApproval, "Not Available")
        e.Row.Cells("Status").Appearance.Image = Main.App.GetImage_WorkItemStatus(oApproval)

        If oApproval.IsCommentNull Then
            e.Row.Cells("Status").ToolTipText = String.Empty
        Else
            e.Row.Cells("Status").ToolTipText = WordWrap(oApproval.Comment, 60, 10)
        End If

        'non-strike-through handling
        Dim fIsCurrentUser As Boolean = M2Common.Main.Master.CurrentUserCanApprove(oApproval)
        ' Rows the current user can approve get the status colour and a bold approver name. The
        ' skipped branch below runs afterwards, so a skipped row is grey and struck through even
        ' for the current user. Other rows are reset to black.
        If fIsCurrentUser Then
            e.Row.Appearance.ForeColor = Main.App.ResolutionApprovalStatusColor(oApproval.ResolutionApprovalStatusID)
            e.Row.Cells("Approver").Appearance.FontData.Bold = DefaultableBoolean.True
        End If


        e.Row.Cells("Status").Appearance.ForeColor = Main.App.ResolutionApprovalStatusColor(oApproval.ResolutionApprovalStatusID)

        ' Status Handling
        If oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Skipped Then
            e.Row.Appearance.FontData.Strikeout = DefaultableBoolean.True
            e.Row.Appearance.ForeColor = Color.Gray
        Else
            e.Row.Appearance.FontData.Strikeout = DefaultableBoolean.Default
            If fIsCurrentUser = False Then
                e.Row.Appearance.ForeColor = Color.Black
            End If
        End If

        ' Set the type string
        Dim sItemType As String = oApproval.Description

        ' if this is an ordinance or
        ' a special attachment type of resolution,
        ' include the attachment info
        If ((oApproval.WorkItemTypeID = WorkItemType.OrdinanceApproval) Or
            (oApproval.WorkItemTypeID = WorkItemType.ReviewDocument)) AndAlso
            oApproval.IsAttachmentIDNull = False Then

            ' Ordinance approvals and review documents that carry an attachment show it after the
            ' description, e.g. "Review : Budget Memo". The lookup falls back to "Unknown" when no
            ' title is found.
            sItemType &= " : " & Me.dsMain.Util.GetAttachmentTitle(oApproval.AttachmentID, "Unknown")
        End If

        e.Row.Cells("TypeDescription").Value = sItemType


        ' Set the Instructions
        If oApproval.IsInstructionsNull = False Then

            ' Pin the Tooltip Text 
            e.Row.Cells("Description").ToolTipText = WordWrap(oApproval.Instructions, 60, 10)
            ' The instructions get a pinned-note tooltip on both Description and TypeDescription.
            ' These cells are not cleared when instructions are absent.
            e.Row.Cells("Description").Appearance.ImageHAlign = HAlign.Right
            e.Row.Cells("Description").Appearance.Image = MTCUtil.StandardUtil.GetEmbeddedImage("note_pinned.png")
            e.Row.Cells("TypeDescription").ToolTipText = WordWrap(oApproval.Instructions, 60, 10)
            e.Row.Cells("TypeDescription").Appearance.ImageHAlign = HAlign.Right
            e.Row.Cells("TypeDescription").Appearance.Image = MTCUtil.StandardUtil.GetEmbeddedImage("note_pinned.png")
        End If

        ' Set the due date / meeting
        e.Row.Cells("DueDateMeeting").Appearance.Image = Nothing
        ' Image, tooltip and activation are reset first, because this handler reruns on existing
        ' rows. Otherwise a warning icon or lock from an earlier pass would persist.
        e.Row.Cells("DueDateMeeting").ToolTipText = Nothing
        e.Row.Cells("DueDateMeeting").Activation = Activation.AllowEdit

        ' The cell value follows a precedence order. A calculated meeting comes first and is
        ' locked and grey. A stored MeetingID comes next, locked, black and formatted as a date
        ' string. A manual DueDate follows and stays editable. Failing all of these, the cell is
        ' empty.
        If Me.ShouldCalcMeetingDate(oApproval) Then
            Dim oMeeting As MeetingRow = Me.CalcMeetingFromWorkItem(oApproval, 100)

            ' When no meeting can be calculated, the cell stays empty and editable and shows a
            ' warning icon with an explanatory tooltip.
            If oMeeting Is Nothing Then
                e.Row.Cells("DueDateMeeting").Value = Nothing
                e.Row.Cells("DueDateMeeting").Appearance.ImageHAlign = HAlign.Right
                e.Row.Cells("DueDateMeeting").Appearance.Image = MTCUtil.StandardUtil.GetEmbeddedImage("warning.png")
                e.Row.Cells("DueDateMeeting").ToolTipText = "Unable to calculate this meeting date"
            Else
                ' This will need to change if/when we do ACCRUAL OF MINUTES
                e.Row.Cells("DueDateMeeting").Value = oMeeting.MeetingDate
                e.Row.Cells("DueDateMeeting").Activation = Activation.Disabled
                e.Row.Cells("DueDateMeeting").Appearance.ForeColor = Color.Gray
            End If

        ElseIf oApproval.IsMeetingIDNull = False Then
            ' This will need to change if/when we do ACCRUAL OF MINUTES
            e.Row.Cells("DueDateMeeting").Value = Main.Data.Cache.Util.GetMeetingDate(oApproval.MeetingID, Nothing, "M/d/yyyy h:mm tt")
            e.Row.Cells("DueDateMeeting").Activation = Activation.Disabled
            e.Row.Cells("DueDateMeeting").Appearance.ForeColor = Color.Black

        ElseIf oApproval.IsDueDateNull = False Then
            e.Row.Cells("DueDateMeeting").Value = oApproval.DueDate
            e.Row.Cells("DueDateMeeting").Appearance.ForeColor = Color.Black

        Else
            e.Row.Cells("DueDateMeeting").Value = Nothing
        End If

        ' Add the vote result info, if applicable
        If oApproval.IsMeetingIDNull = False AndAlso oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Approved Then
            ' For approved items tied to a meeting, the vote result and minutes text of each
            ' related minutes item are gathered into a tooltip. Each vote result also overwrites
            ' the Status text, so the last item with a vote wins.
            Dim sVoteInfo As String = String.Empty
            Dim aItems() As MinutesItemRow = Main.Data.Cache.Util.GetResolutionApprovalMinutesItems(oApproval)

            For Each oItem As MinutesItemRow In aItems

                ' Add the vote result if it exists
                If oItem.IsVoteResultIDNull = False Then
                    sVoteInfo &= vbNewLine & vbNewLine & Main.Data.Cache.Util.GetVoteResultName(oItem.VoteResultID, "Unknown")
                    e.Row.Cells("Status").Value = Main.Data.Cache.Util.GetVoteResultName(oItem.VoteResultID, "Unknown")
                End If

                ' Add the item text if it exists as such
                If oItem.IsFileFormatNull = False AndAlso oItem.IsFileDataNull = False Then
                    sVoteInfo &= vbNewLine & FileDataToString(oItem.FileData, oItem.FileFormat)
                End If

            Next

            ' Word wrap
            sVoteInfo = Util.WordWrap(sVoteInfo.Trim(vbNewLine.ToCharArray), 60, 10)

            ' If we have vote info, set up a pin!
            If sVoteInfo.Length > 0 Then
                ' The vote pin replaces any image set by the due-date logic above. The Trim call
                ' strips leading and trailing newline characters, so only real content makes the
                ' pin appear.
                e.Row.Cells("DueDateMeeting").Appearance.ImageHAlign = HAlign.Right
                e.Row.Cells("DueDateMeeting").Appearance.Image = MTCUtil.StandardUtil.GetEmbeddedImage("document_time.png")
                e.Row.Cells("DueDateMeeting").ToolTipText = sVoteInfo
            End If

        End If

        ' Set the signature information if applicable
        Dim sContent As String = String.Empty
        ' Signature details are built only for rows that are not newly added in this session. They
        ' record who signed (worded differently for skips), on whose behalf, when, from which
        ' connection, and whether someone else edited afterwards.
        If oApproval.RowState <> DataRowState.Added Then

            If oApproval.IsStatusUpdatedUserIDNull = False Then

                ' Skipped status update msg
                If oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Skipped Then
                    ' If we have an available owner as well, add his info

                    If oApproval.IsUserIDNull = False AndAlso oApproval.UserID <> oApproval.StatusUpdatedUserID Then
                        sContent &= Main.Data.Cache.Util.GetUserName(oApproval.UserID, "Unknown") & " was "
                    End If
                    sContent &= "Skipped by " & Main.Data.Cache.Util.GetUserName(oApproval.StatusUpdatedUserID, "Unknown") & vbNewLine

                    ' Normal status update msg
                Else

                    ' Add a normal status update row
                    sContent = Main.Data.Cache.Util.GetUserName(oApproval.StatusUpdatedUserID, "Unknown") & vbNewLine

                    ' Add the OnBehalf info if we should
                    If Not oApproval.IsUserIDNull AndAlso oApproval.UserID <> oApproval.StatusUpdatedUserID Then
                        sContent &= "On behalf of: " & Main.Data.Cache.Util.GetUserName(oApproval.UserID, "Unknown") & vbNewLine
                    End If
                End If
            End If

            If oApproval.IsStatusUpdatedNull = False Then
                sContent &= oApproval.StatusUpdated.ToString("dddd, MMMM d, yyyy  @  h:mm tt") & vbNewLine
            End If

            If oApproval.IsStatusUpdatedConnectionIDNull = False Then
                sContent &= "From: " & Main.Data.Cache.Util.GetUserConnectionIPAndSource(oApproval.StatusUpdatedConnectionID, "Unknown") & vbNewLine
            End If

            ' Check if the record has been updated since the row was signed
            If oApproval.IsStatusUpdatedNull = False _
                AndAlso oApproval.Updated > oApproval.StatusUpdated _
                AndAlso oApproval.IsStatusUpdatedUserIDNull = False _
                AndAlso oApproval.StatusUpdatedUserID <> oApproval.UpdatedUserID Then

                ' The modification warning needs a signature time, a later Updated time, and an
                ' updater different from the signer. For example, if A signs at 9:00 and B edits
                ' at 10:00, the warning names B. If A edits it, no warning appears.
                sContent &= "*** Record modified since Signature ***" & vbNewLine
                sContent &= Main.Data.Cache.Util.GetUserName(oApproval.UpdatedUserID, "Unknown") _
                          & " on " & oApproval.Updated.ToString("M/d/yyyy h:mm tt")

            End If
        End If


        ' only display the pin if we have content
        If sContent.Length > 0 Then

            ' The UpdatedInfo pin reuses the column header's image. Rows without content get their
            ' tooltip and image cleared so stale pins do not remain.
            e.Row.Cells("UpdatedInfo").ToolTipText = sContent
            e.Row.Cells("UpdatedInfo").Appearance.Image = e.Row.Cells("UpdatedInfo").Column.Header.Appearance.Image

        Else

            e.Row.Cells("UpdatedInfo").ToolTipText = Nothing
            e.Row.Cells("UpdatedInfo").Appearance.Image = Nothing

        End If


        ' Set the Placement
        If (Me.mfWorkflowEditView) AndAlso oApproval.IsMeetingIDNull = False Then

            ' Set the Meeting Segment Info
            e.Row.Cells("Placement").Hidden = False

            ' Placement appears only in edit view for meeting-bound items. A null segment is
            ' looked up as ID 0 with an empty default name.
            Dim iMeetingSegmentID As Integer = 0
            If oApproval.IsMeetingSegmentIDNull = False Then
                iMeetingSegmentID = oApproval.MeetingSegmentID
            End If

            Dim sMeetingSegment As String = Main.Data.Cache.Util.GetMeetingSegmentName(iMeetingSegmentID, "")
            e.Row.Cells("Placement").Value = sMeetingSegment

            ' Set the value list if we need to
            If oApproval.IsMeetingIDNull = False Then

                ' Look up the meeting
                Dim oMeeting As MeetingRow = FindRow(Main.Data.Cache.Meeting, "MeetingID=" & oApproval.MeetingID, Nothing, DataViewRowState.CurrentRows)

                ' If the meeting is not in the cached Meeting table, no value list is assigned and
                ' the cell keeps only its text.
                If oMeeting IsNot Nothing Then
                    ' Set the control type
                    e.Row.Cells("Placement").ValueList = GetPlacementList(oMeeting.MeetingTypeID)
                End If

            End If

        Else
            e.Row.Cells("Placement").Hidden = True
        End If

    End Sub


    ''' <summary>
    ''' Returns one shared ValueList per meeting type, stored in the grid's ValueLists under a key
    ''' such as "MeetingSegments_3". It is built on first request from that type's active segments
    ''' and reused for every row of the same type.
    ''' </summary>
    Private Function GetPlacementList(ByVal iMeetingTypeID As Integer) As ValueList

        Dim oList As ValueList = Nothing

        Try
            ' An indexer lookup on a missing key can throw, and the empty Catch treats that as not
            ' found, so the list gets created below.
            oList = Me.gridResolutionApproval.DisplayLayout.ValueLists("MeetingSegments_" & iMeetingTypeID)
        Catch
        End Try

        If (oList Is Nothing) Then

            ' Generate the column Value List
            oList = gridResolutionApproval.DisplayLayout.ValueLists.Add("MeetingSegments_" & iMeetingTypeID)
            TableToValueList(oList, Main.Data.Cache.MeetingSegment _
                , "MeetingSegmentName" _
                , "(MeetingTypeID = " & iMeetingTypeID & ") AND (Inactive=False)" _
                , Nothing)
        End If


        Return oList

    End Function


    ''' <summary>
    ''' After the shared grid mouse handling, the click is hit-tested. A click on a Placement cell
    ''' toggles its dropdown, so one click opens the segment list instead of needing a second click.
    ''' </summary>
    Private Sub gridResolutionApproval_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridResolutionApproval.MouseDown

        'HACK: Make the Grid WIGGLE EDITING IMMUNE
        InfragisticsUtil.Grid_MouseDown(Me.gridResolutionApproval, e, True)

        'Fugly intercept
        Dim oP As New Point(e.X, e.Y)
        Dim oCell As UltraGridCell = TryCast(gridResolutionApproval.DisplayLayout.UIElement.ElementFromPoint(oP).SelectableItem, UltraGridCell)

        If oCell IsNot Nothing Then
            If oCell.Column.Key = "Placement" Then
                gridResolutionApproval.PerformAction(UltraGridAction.ToggleDropdown, False, False)
            End If
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Double-clicking a row opens that row's work item for editing.
    ''' </summary>
    Private Sub gridResolutionApproval_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridResolutionApproval.DoubleClickRow
        WorkItemOpen()
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first error: placement, then meeting date, then
    ''' uniqueness per stage. The placement rule is enforced only when both mfIsCheckingForPlacement
    ''' and the agency setting are on.
    ''' </summary>
    Private Sub gridResolutionApproval_Validate(ByVal sender As Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles gridResolutionApproval.Validate

        If mfIsCheckingForPlacement AndAlso Main.Data.AgencySettings.ResolutionRequirePlacement Then
            ' Meeting Workflow items must have a placement if the setting is true

            For Each oApproval As ResolutionApprovalRow In dsMain.ResolutionApproval.Select("WorkItemTypeID=" & WorkItemType.MeetingApproval & " and MeetingSegmentID is null")

                ' If this is a meeting, check if there are any segments - we do not support placement for null placement/location meetings
                If oApproval.IsMeetingIDNull = False Then

                    Dim oMeeting As MeetingRow = FindRow(Main.Data.Cache.Meeting, "MeetingID=" & oApproval.MeetingID, Nothing, DataViewRowState.CurrentRows)

                    If oMeeting IsNot Nothing Then

                        Dim rgRows() As DataRow = Main.Data.Cache.MeetingSegment.Select("(MeetingTypeID = " & oMeeting.MeetingTypeID & ") AND (Inactive=False)")

                        ' A missing placement is an error only when the meeting's type has at
                        ' least one active segment. Meetings whose type has no segments pass,
                        ' because they cannot take a placement.
                        If rgRows.Length Then
                            e.SetError("All Meeting Work Items MUST have a Placement.")

                            'Remember the validator thinks we're in Read only so we have to account for that.
                            mfKeepWorkflowVisible = True
                            ' Setting both flags keeps the workflow grid and edit view shown after
                            ' validation, so the user can reach the Placement column to fix the
                            ' error.
                            mfWorkflowEditView = True

                            Exit Sub
                        End If


                    End If

                End If
            Next
        End If

        ' The meeting date check uses every current row in the table, unfiltered by ResolutionID.
        If FindRow(dsMain.ResolutionApproval, "WorkItemTypeID=" & WorkItemType.MeetingApproval & " AND MeetingID Is Null", Nothing, DataViewRowState.CurrentRows) IsNot Nothing Then
            e.SetError("All Meeting Work Items MUST have a Meeting Date selected.")
            Exit Sub
        End If

        ' Check for the unique constraint on stage, dept, user, attachment
        If IsValidUniqueConstraint(dsMain.ResolutionApproval, "DepartmentID, UserID, AttachmentID, StageNum" _
             , "ResolutionID=" & moRecord.ResolutionID) = False Then

            ' Department, user, attachment and stage together must not repeat within this
            ' resolution.
            e.SetError("A Group or User can only appear once per stage.")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' A new item defaults to the form's current stage, or to the selected item's stage so that it
    ''' joins that group. ID 0 tells the dialog to create a row. Renumbering and refreshing run even
    ''' if the dialog is cancelled or throws.
    ''' </summary>
    Private Sub WorkItemAdd()
        ' Assume we are using the master collection for the time being?

        Try
            Dim iStage As Integer = Me.CurrentStage

            Dim oApproval As ResolutionApprovalRow = Me.SelectedWorkItem
            If oApproval IsNot Nothing Then
                iStage = oApproval.StageNum
            End If

            ' frmWorkItem receives dsMain itself, so any row it adds lands in the same tables this
            ' grid reads.
            Dim oDialog As New frmWorkItem(dsMain, 0, iStage, M2Common.WorkItemType.ResolutionApproval)
            oDialog.ShowDialog(Me)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Adding Work Item")

        End Try

        Me.SequenceStageNums()

        Me.RefreshApprovalGrid()
        Me.RefreshAttachmentGrid()
    End Sub

    Private Sub WorkItemOpen(Optional ByVal oApproval As ResolutionApprovalRow = Nothing)

        If oApproval Is Nothing Then
            oApproval = Me.SelectedWorkItem
        End If

        If oApproval Is Nothing Then Exit Sub

        Try

            Dim oDialog As New frmWorkItem(dsMain, oApproval.ResolutionApprovalID, 0, M2Common.WorkItemType.ResolutionApproval)

            ' Only an OK result can move the resolution's meeting. If the resolution is not yet
            ' meeting-targeted and the edited item is an origin/target meeting item on a different
            ' meeting, the combo follows it. For example, combo 12 and item meeting 15 give a
            ' combo of 15.
            If oDialog.ShowDialog(Me) = DialogResult.OK Then

                ' if this is a resolution still waiting for a meeting
                ' and an origin/target extra approval so is completed
                ' in a meeting other than the default 
                ' capture the origin/target meeting and move
                ' the ordinance to this meeting
                If Me.moRecord.ResolutionStatusID <> ResolutionStatus.MeetingTargeted _
                    AndAlso oApproval.OriginTargetMeeting _
                    AndAlso oApproval.MeetingID <> Me.cboMeetingID.SelectedValueLong _
                    Then

                    Me.cboMeetingID.Value = oApproval.MeetingID
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Editing Work Item")
        End Try


        Me.SequenceStageNums()

        Me.RefreshApprovalGrid()
        Me.RefreshAttachmentGrid()

    End Sub

    ''' <summary>
    ''' Does nothing when no item is selected or Main.Data.CanDelete refuses. Delete only marks a
    ''' loaded row as deleted, while a row added in this session is removed outright (standard
    ''' DataRow behaviour).
    ''' </summary>
    Private Sub WorkItemDelete(Optional ByVal oApproval As ResolutionApprovalRow = Nothing)

        If oApproval Is Nothing Then
            oApproval = Me.SelectedWorkItem
        End If

        If oApproval Is Nothing Then Exit Sub
        If Main.Data.CanDelete(oApproval) = False Then Exit Sub

        ' Delete this item
        oApproval.Delete()

        ' Renumbering closes the gap a deletion leaves. For example, stages 1, 2, 3 with the only
        ' stage-2 item deleted become 1, 2.
        Me.SequenceStageNums()

        Me.RefreshApprovalGrid()
        Me.RefreshAttachmentGrid()

    End Sub

    ''' <summary>
    ''' Delegates to the three-argument overload with Nothing as the first argument.
    ''' </summary>
    Private Sub WorkItemStatusUpdate(ByVal Status As ResolutionApprovalStatus, ByVal Comment As String)
        WorkItemStatusUpdate(Nothing, Status, Comment)
    End Sub

    ''' <summary>
    ''' Shifts an item by Direction stages. An item alone in its stage swaps places with the target
    ''' stage. For example, A1, B2, C3 with B moved by +1 become A1, C2, B3. An item that shares its
    ''' stage instead joins the target stage: A1, B2, C2, D3 with B moved by +1 give B and D at 3,
    ''' then renumbering.
    ''' </summary>
    Private Sub WorkItemMove(ByVal oWorkItem As ResolutionApprovalRow, ByVal Direction As Integer)

        ' Assume we are using the master collection for the time being?

        Try
            ' Grid events stay off while StageNum values change, so the grid does not react to
            ' half-finished moves. The Finally block turns them back on even on the early Exit
            ' Sub.
            Me.gridResolutionApproval.EventManager.AllEventsEnabled = False

            ' Handle the default
            If (oWorkItem Is Nothing) Then
                oWorkItem = Me.SelectedWorkItem
            End If

            ' Nothing Selected?
            If (oWorkItem Is Nothing) Then Exit Sub


            ' If there are no other items in the current/target
            ' sequence bump the target
            ' else bump all the items in the target sequence
            ' Check for other items in the target sequence


            Dim fHasOthers As Boolean = (FindRow(dsMain.ResolutionApproval,
                        "ResolutionID=" & moRecord.ResolutionID _
                            & " AND StageNum=" & oWorkItem.StageNum _
                            & " AND ResolutionApprovalID <> " & oWorkItem.ResolutionApprovalID, Nothing, DataViewRowState.CurrentRows) IsNot Nothing)

            ' fHasOthers was checked against the original stage before this increment. The loop
            ' below then looks at the new stage.
            oWorkItem.StageNum += Direction

            If Not fHasOthers Then
                ' If no others, bump the other items, or decrement the sequence for all items in the original sequence
                For Each oItem As ResolutionApprovalRow In dsMain.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID _
                                                                                    & " AND StageNum=" & oWorkItem.StageNum _
                                                                                    & " AND ResolutionApprovalID <> " & oWorkItem.ResolutionApprovalID)
                    oItem.StageNum -= Direction
                Next
            End If


        Finally
            ' Renumbering and refreshing also run when nothing was selected or an exception
            ' escapes.
            Me.gridResolutionApproval.EventManager.AllEventsEnabled = True

            Me.SequenceStageNums()

            Me.RefreshApprovalGrid()
            Me.RefreshAttachmentGrid()
        End Try

    End Sub

    Private Sub lnkResolutionApprovalAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkResolutionApprovalAdd.LinkClicked
        WorkItemAdd()
    End Sub

#End Region

#Region "Support Methods"

    ''' <summary>
    ''' Resolves the grid's active row to its dataset row by ID. It returns Nothing when there is no
    ''' active row or no matching ID.
    ''' </summary>
    Private ReadOnly Property SelectedWorkItem() As ResolutionApprovalRow
        Get
            If Me.gridResolutionApproval.ActiveRow Is Nothing Then Return Nothing
            Return dsMain.ResolutionApproval.FindByResolutionApprovalID(Nz(Me.gridResolutionApproval.ActiveRow.Cells("ResolutionApprovalID").Value, 0))
        End Get
    End Property

    ''' <summary>
    ''' Renumbers this resolution's stages into 1..n with no gaps, keeping order and grouping. For
    ''' example, 2, 2, 5, 7 become 1, 1, 2, 3. Stages of 0 or below sort first and all become 0,
    ''' since iLastStage starts at 0. Rows with a null StageNum are left alone.
    ''' </summary>
    Private Sub SequenceStageNums()

        ' Sequence the stage numbers so the numbers just contain SEQUENCE and not duplicates
        Dim iExpectedStage As Integer = 0
        Dim iLastStage As Integer = 0
        Dim fResorted As Boolean = False

        For Each oApproval As ResolutionApprovalRow In dsMain.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID & " AND StageNum Is Not Null", "StageNum")

            ' Check if we have a next stage
            If oApproval.StageNum > iLastStage Then
                ' Each new, higher stage value starts the next consecutive number. Rows with the
                ' same original value share it.
                iExpectedStage += 1
                iLastStage = oApproval.StageNum
            End If

            ' If the stages don't match, update it
            If oApproval.StageNum <> iExpectedStage Then
                ' Select returns a fixed array, so changing StageNum here does not disturb the
                ' iteration.
                oApproval.StageNum = iExpectedStage
                fResorted = True
            End If
        Next

        ' The grid is re-sorted only when some stage actually changed.
        If fResorted Then
            gridResolutionApproval.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
        End If

    End Sub

    ''' <summary>
    ''' Stores the calculated meeting into MeetingID for each qualifying row. Rows where no meeting
    ''' can be found keep their current MeetingID.
    ''' </summary>
    Private Sub CalcMeetingDates()
        'Loop through it for resolution approvals 


        For Each oApproval As ResolutionApprovalRow In dsMain.ResolutionApproval
            ' The loop covers every row in the table, including deleted ones and other
            ' resolutions' rows. ShouldCalcMeetingDate filters both out.
            If Me.ShouldCalcMeetingDate(oApproval) Then
                Dim oMeeting As MeetingRow = Me.CalcMeetingFromWorkItem(oApproval, 100)
                If oMeeting IsNot Nothing Then
                    oApproval.MeetingID = oMeeting.MeetingID
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True only for non-deleted, waiting MeetingApproval rows of this resolution that also
    ''' pass the MeetingFixed and OriginTargetMeeting tests. The InitializeRow handler and
    ''' CalcMeetingDates share this test, so the displayed date and the stored date follow the same
    ''' rule.
    ''' </summary>
    Private Function ShouldCalcMeetingDate(ByVal oApproval As ResolutionApprovalRow) As Boolean
        Try
            ' This must run first, because reading fields of a deleted DataRow throws.
            If oApproval.RowState = DataRowState.Deleted Then Return False

            Return oApproval.ResolutionID = moRecord.ResolutionID _
                AndAlso oApproval.WorkItemTypeID = WorkItemType.MeetingApproval _
                AndAlso Ne(oApproval("MeetingFixed"), 0) = 0 _
                AndAlso oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Waiting _
                AndAlso CBool(oApproval.OriginTargetMeeting) = 0
        Catch
            ' Any exception, such as reading a null typed column, counts as "do not calculate".
            Return False
        End Try
    End Function

#End Region

End Class

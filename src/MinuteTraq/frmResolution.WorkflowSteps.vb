' Works out which meeting each meeting-review step of a resolution's workflow should default to.
' It walks the ResolutionApproval rows of the current resolution in StageNum order and anchors on
' steps flagged OriginTargetMeeting or MeetingFixed, then picks cached meetings that pass a date,
' department, due-date and status filter. The same form also finds and renumbers work items and
' drops rows whose only changes are recalculated ones. It lets the user browse saved revisions by
' swapping dsMain and moRecord between the saved dataset and datasets read from cached revision
' XML, rebinding the grids each time, with miRevisionStep counting how far back the view is. Other
' handlers size the title box and fragment editors and keep approval rows and the link
' autocomplete list in step with grid edits; Option Compare Text makes the = string tests here,
' such as column key checks, case-insensitive.
Option Compare Text
Imports MinuteTraq
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraqMisc
Imports M2Common
Imports M2Common.Moler
Imports System.IO
Imports System.Text
Imports TalraLix
Imports MinuteTraq.AgendaGroupMeeting
Imports Infragistics.Win.UltraWinToolbars
Imports IQTemplateTranslator
Imports TallerioWordTranslator
Imports System.ComponentModel
Namespace Global.MinuteTraq
Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler
    'Get the Meeting that the Resolution should default to based on
    '   latest Meeting of current stage
    '   Department
    '   Meeting DueDate after current date
    '   if Next Meeting Status in Meeting Workflow...
    ''' <summary>
    ''' Number of revisions back from moOriginal now shown; 0 means the saved record.
    ''' </summary>
    'workflow group


    Private Function GetNextMeetingStep(oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow) As M2Common.DB_1_0.ResolutionApprovalRow
        ' Passing "StageNum" as the sort makes the lowest stage above oWorkItem's the candidate,
        ' so this returns the meeting-review step that immediately follows it.
        Return Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & moRecord.ResolutionID & " AND WorkItemTypeID=" & CType(M2Common.WorkflowWorkItemType.MeetingReview, Byte) & " AND StageNum > " & oWorkItem.StageNum, "StageNum", DataViewRowState.CurrentRows)
    End Function


    ''' <summary>
    ''' Each recursive call lowers iStackOverflowProtection by one and returns Nothing at zero, so a
    ''' chain of anchor lookups stops after at most 100 levels. When ShouldCalcMeetingDate is false,
    ''' the row's own MeetingID is looked up in the cache instead.
    ''' </summary>
    Private Function CalcMeetingFromWorkItem(oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow, Optional iStackOverflowProtection As Integer = 100) As M2Common.DB_1_0.MeetingRow

        'If ReferenceMeetingID
        'Null: Calculate the Meeting value based on other out of the box logic
        'Otherwise: Calculate the Meeting value based on rule logic

        'Catches
        If iStackOverflowProtection <= 0 Then Return Nothing
        If oWorkItem Is Nothing Then Return Nothing

        'Rule Logic
        If ShouldCalcMeetingDate(oWorkItem) Then
            'Determines the origination meeting (Placed)
            If dsMain.ResolutionApproval.Select("ResolutionID=" & oWorkItem.ResolutionID & " AND OriginTargetMeeting=1").Length = 0 Then
                ' With no step flagged as the origin, the earliest meeting-review step of the
                ' resolution serves as the origin, and only that step is placed relative to the
                ' current time.
                Dim oFirstMeetingWorkItem As M2Common.DB_1_0.ResolutionApprovalRow
                oFirstMeetingWorkItem = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & moRecord.ResolutionID & " AND WorkItemTypeID=" & CType(M2Common.WorkflowWorkItemType.MeetingReview, Byte), "StageNum", DataViewRowState.CurrentRows)
                If Not oFirstMeetingWorkItem Is Nothing AndAlso oFirstMeetingWorkItem.ResolutionApprovalID = oWorkItem.ResolutionApprovalID Then
                    ' Ascending MeetingDate after now gives the nearest upcoming meeting that
                    ' passes the department, due-date and cancelled filter.
                    Return Util.FindRow(Data.Cache.Meeting, GetMeetingFilterForAutoCalc(Date.Now, False, oWorkItem), "MeetingDate", DataViewRowState.CurrentRows)
                End If
            End If

            'Is there an anchor stage after this one?
            If HasAnchorStepAfter(oWorkItem) Then
                ' The meeting of the next step is computed first, recursing forward until a step
                ' resolves or the chain ends. If it is Nothing, this step gets no meeting either.
                Dim oPreviousStepMeeting As M2Common.DB_1_0.MeetingRow = CalcMeetingFromWorkItem(GetNextMeetingStep(oWorkItem), iStackOverflowProtection - 1)
                'does the previous meeting exist?
                If oPreviousStepMeeting Is Nothing Then Return Nothing

                ' getEarlier=True with a descending sort takes the latest meeting before the next
                ' step's meeting. Example: candidates on days 3, 7 and 12 with the next step on
                ' day 10 leave 3 and 7, and day 7 is returned.
                Dim oRv As M2Common.DB_1_0.MeetingRow = Util.FindRow(Data.Cache.Meeting, GetMeetingFilterForAutoCalc(oPreviousStepMeeting.MeetingDate, True, oWorkItem), "MeetingDate DESC", DataViewRowState.CurrentRows)

                'meeting is after due date
                If Not oRv Is Nothing AndAlso HasAnchorStepBefore(oWorkItem) AndAlso Not GetAnchorStepBefore(oWorkItem).IsMeetingIDNull Then
                    ' When the anchor before this step already has a meeting on or after the
                    ' candidate, no meeting fits between the two anchors, so Nothing is returned
                    ' rather than a meeting that would be out of order.
                    Dim oMeetingRow As M2Common.DB_1_0.MeetingRow = Data.Cache.Meeting.FindByMeetingID(GetAnchorStepBefore(oWorkItem).MeetingID)
                    If Not oMeetingRow Is Nothing AndAlso oMeetingRow.MeetingDate >= oRv.MeetingDate Then Return Nothing
                End If

                Return oRv
            Else
                If HasAnchorStepBefore(oWorkItem) Then
                    ' With only an earlier anchor, placement runs forward: the first meeting after
                    ' the previous step's computed meeting date is chosen.
                    Dim oPreviousStepMeeting As M2Common.DB_1_0.MeetingRow = CalcMeetingFromWorkItem(GetPreviousMeetingStep(oWorkItem), iStackOverflowProtection - 1)
                    'logic 3, there is no anchor step after, but there is one before it, so start with the previous steps meeting
                    If oPreviousStepMeeting Is Nothing Then Return Nothing

                    Return Util.FindRow(Data.Cache.Meeting, GetMeetingFilterForAutoCalc(oPreviousStepMeeting.MeetingDate, False, oWorkItem), "MeetingDate", DataViewRowState.CurrentRows)
                Else
                    ' No anchor on either side means no rule applies, so the step is left without
                    ' a calculated meeting.
                    Return Nothing
                End If
            End If
        Else
            'Out of the box logic: use the meeting already set on the work item
            If oWorkItem.IsMeetingIDNull Then Return Nothing
            ' Returns Nothing when the stored MeetingID is not in the cached Meeting table.
            Return Data.Cache.Meeting.FindByMeetingID(oWorkItem.MeetingID)
        End If


    End Function

    ''' <summary>
    ''' Builds a DataTable filter string. Both comparisons are strict, so a meeting dated exactly
    ''' compareDate is excluded. Example with getEarlier=False: "MeetingDate &gt; 'd' AND
    ''' DepartmentID=5 AND ResolutionDueDate &gt; 'now' AND MeetingStatusID &lt;&gt; {Cancelled}".
    ''' </summary>
    Private Function GetMeetingFilterForAutoCalc(compareDate As Date, getEarlier As Boolean, workItem As M2Common.DB_1_0.ResolutionApprovalRow) As String
        Dim resultString As New Text.StringBuilder

        If getEarlier Then
            'if getEarlier=true, then we want a date earlier than compareDate
            resultString.Append("MeetingDate < ")
        Else
            'if getEarlier=false, then we want a date later than the compareDate
            resultString.Append("MeetingDate > ")
        End If

        ' Dates pass through Date.ToString in the current culture before quoting, so the filter
        ' depends on that format being readable by the DataTable expression parser.
        resultString.Append(Util.Quote(compareDate.ToString))

        ' The department comes from the work item, not the resolution, and only meetings whose
        ' resolution due date is still ahead of now qualify.
        resultString.AppendFormat(" AND DepartmentID={0} AND ResolutionDueDate > {1} AND MeetingStatusID <> {2}", workItem.DepartmentID, Util.Quote(Now.ToString), CInt(M2Common.MeetingStatus.Cancelled))

        Return resultString.ToString
    End Function

    Private Function HasAnchorStepBefore(oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow) As Boolean
        Return Not GetAnchorStepBefore(oWorkItem) Is Nothing
    End Function

    ''' <summary>
    ''' Finds the nearest earlier meeting-review step flagged as origin or fixed, using a descending
    ''' StageNum sort.
    ''' </summary>
    Private Function GetAnchorStepBefore(oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow) As M2Common.DB_1_0.ResolutionApprovalRow
        Dim biFirstStepPlacement As Boolean = dsMain.ResolutionApproval.Select("ResolutionID=" & oWorkItem.ResolutionID & " AND OriginTargetMeeting=1").Length > 0
        Dim oNextMeetingStep As M2Common.DB_1_0.ResolutionApprovalRow = _
                    Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & moRecord.ResolutionID & " AND StageNum < " & oWorkItem.StageNum & " AND WorkItemTypeID=" & CType(M2Common.WorkflowWorkItemType.MeetingReview, Byte) & " AND (OriginTargetMeeting = 1 OR MeetingFixed = 1)", "StageNum Desc", DataViewRowState.CurrentRows)

        ' The fallback applies only when no step of the resolution is flagged as origin. It takes
        ' the earliest meeting-review step with no StageNum bound, so for the earliest step itself
        ' it returns that same row.
        If oNextMeetingStep Is Nothing AndAlso Not biFirstStepPlacement Then
            oNextMeetingStep = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & moRecord.ResolutionID & " AND WorkItemTypeID= " & CType(M2Common.WorkflowWorkItemType.MeetingReview, Byte), "StageNum", DataViewRowState.CurrentRows)
        End If

        Return oNextMeetingStep
    End Function

    Private Function HasAnchorStepAfter(oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow) As Boolean
        ' Unlike GetAnchorStepBefore there is no fallback here: only a later step explicitly
        ' flagged origin or fixed counts as an anchor.
        Return dsMain.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID & " AND StageNum > " & oWorkItem.StageNum & " AND WorkItemTypeID=" & CType(M2Common.WorkflowWorkItemType.MeetingReview, Byte) & " AND (OriginTargetMeeting = 1 OR MeetingFixed = 1)").Length > 0
    End Function


    ''' <summary>
    ''' The first non-zero of DepartmentID, UserID and CategoryWorkItemID picks the query, always
    ''' combined with OriginWorkItemID. If that finds nothing, department or user plus the exact
    ''' StageNum is tried. Example: DepartmentID 0, UserID 7 and category 3 try "OriginWorkItemID=3
    ''' AND UserID=7", then "UserID=7 AND StageNum=s". All three zero gives Nothing.
    ''' </summary>
    Public Function FindWorkItem(ResolutionID As Long, CategoryWorkItemID As Integer, DepartmentID As Integer, UserID As Integer, StageNum As Integer, State As DataViewRowState) As M2Common.DB_1_0.ResolutionApprovalRow
        Dim roNew As M2Common.DB_1_0.ResolutionApprovalRow = Nothing


        If DepartmentID <> 0 Then
            roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND OriginWorkItemID=" & CategoryWorkItemID & " AND DepartmentID=" & DepartmentID, "StageNum", State)
        ElseIf UserID <> 0 Then
            roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND OriginWorkItemID=" & CategoryWorkItemID & " AND UserID=" & UserID, "StageNum", State)
        ElseIf CategoryWorkItemID <> 0 Then
            roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND OriginWorkItemID=" & CategoryWorkItemID, "StageNum", State)
        End If

        If roNew Is Nothing Then
            If DepartmentID <> 0 Then
                roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND DepartmentID=" & DepartmentID & " AND StageNum=" & StageNum, "StageNum", State)
            ElseIf UserID <> 0 Then
                roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND UserID=" & UserID & " AND StageNum=" & StageNum, "StageNum", State)
            End If
        End If

        'If we are looking for deleted records, try again
        If roNew Is Nothing AndAlso State = DataViewRowState.Deleted Then
            If DepartmentID <> 0 Then
                roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND DepartmentID=" & DepartmentID & " AND StageNum=" & StageNum, "StageNum", State)
            ElseIf UserID <> 0 Then
                roNew = Util.FindRow(dsMain.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND UserID=" & UserID & " AND StageNum=" & StageNum, "StageNum", State)
            End If
        End If

        Return roNew
    End Function

    Private Sub SetStageNum(oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow, NewStageNum As Integer)
        Dim aoWorksToAdjust As M2Common.DB_1_0.ResolutionApprovalRow()
        ' Only forward moves are applied. Every row at or above the item's current stage, the item
        ' included, moves by the same amount, so order and gaps stay intact. Example: the item at
        ' 3 moved to 5 turns stages 3, 4 and 6 into 5, 6 and 8.
        Dim iNeed As Integer = NewStageNum - oWorkItem.StageNum
        If iNeed > 0 Then
            aoWorksToAdjust = dsMain.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID & " AND StageNum >= " & oWorkItem.StageNum, "StageNum")
            Try
                ' Grid events are switched off while many rows change and switched back on in
                ' Finally, so an exception cannot leave the grid silent.
                gridResolutionApproval.EventManager.AllEventsEnabled = False
                For Each oWorkItem In aoWorksToAdjust
                    oWorkItem.StageNum += iNeed
                Next

            Finally
                gridResolutionApproval.EventManager.AllEventsEnabled = True
            End Try
        End If
    End Sub


    Private Sub FixRowState()
        'Remove current changes from any rows whose only changes are recalculated changes.
        On Error Resume Next
        Dim aRows() As DataRow = dsMain.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID)
        For Each oRow As M2Common.DB_1_0.ResolutionApprovalRow In aRows
            ' RejectChanges returns the row to its original values, so rows that Util.HasChanges
            ' reports as unchanged stop counting as pending edits when saving.
            If Not Util.HasChanges(oRow, Nothing) Then oRow.RejectChanges()
        Next
    End Sub


    Private Sub lblSponsors_Click(sender As Object, e As EventArgs) Handles lblSponsors.Click

    End Sub
    Public Sub tbForm_FilePrintPreviewResolutionClick()
        ' Only the current, never-saved record is blocked; a revision being viewed (step above
        ' zero) can still be previewed.
        If miRevisionStep = 0 AndAlso moRecord.RowState = DataRowState.Added Then
            MsgBox("You must save the " & msFileType & " before you can generate a print preview.", MsgBoxStyle.Information, "Print Preview")
            Return
        End If
        M2Generator.GenerateResolutionPrintout(moRecord, New AMClientGeneratorInterop(GetNewAPIDataForGenerator), M2Common.GenerateMode.PrintPreview, M2Common.ResolutionTemplateSetting.Default, -1)
    End Sub

    Private Sub txtTitle_KeyUp(sender As Object, e As KeyEventArgs) Handles txtTitle.KeyUp
        ResizeTitle()
    End Sub

    Private Sub txtTitle_TextChanged(sender As Object, e As EventArgs) Handles txtTitle.TextChanged
    End Sub

    Private Sub tmrTitleResize_Tick(sender As Object, e As EventArgs) Handles tmrTitleResize.Tick
        ' Disabling first makes each enable of the timer trigger a single resize.
        tmrTitleResize.Enabled = False
        ResizeTitle()
    End Sub
    Private Sub ResizeTitle()

        Dim g As Graphics = txtTitle.CreateGraphics
        ' Measuring with the box width as layout width accounts for word wrap, so the height
        ' follows the wrapped line count.
        Dim sz As SizeF = g.MeasureString(txtTitle.Text, txtTitle.Font, txtTitle.Width, StringFormat.GenericDefault)
        ' Adds 14 for padding and never goes below 48. Example: 30 measured gives 48, and 50
        ' measured gives 64.
        Dim iHeight As Integer = Math.Max(48, CInt(sz.Height + 14))
        ' A trailing line break adds one more line's height, measured with "T", so the empty last
        ' line has room.
        If txtTitle.Text.EndsWith(vbCrLf) Then iHeight += CInt(g.MeasureString("T", txtTitle.Font, txtTitle.Width, StringFormat.GenericDefault).Height)
        g.Dispose()

        ' The heading panel keeps 8 pixels below the title box.
        pnlBodyHeading.Height = txtTitle.Top + iHeight + 8
        txtTitle.Height = iHeight
    End Sub

    Private Sub btnHistoryBack_Click(sender As Object, e As EventArgs) Handles btnHistoryBack.Click

        ' Select(...).Length is used as a Boolean, so any revision numbered below the one shown
        ' allows a step back. Example: with original revision 5 at step 0, a revision under 5
        ' raises the step to 1 and asks for revision 4.
        If dsMain.DocRevision.Select("ResolutionID=" & moRecord.ResolutionID & " and RevisionNum < " & moOriginal.RevisionNum - miRevisionStep).Length Then
            miRevisionStep += 1
            ShowRevision(moOriginal.RevisionNum - miRevisionStep)
        End If
    End Sub

    Private Sub btnHistoryNext_Click(sender As Object, e As EventArgs) Handles btnHistoryNext.Click
        ' A non-zero step counts as True. Stepping forward from 1 requests moOriginal.RevisionNum,
        ' which restores the saved dataset.
        If miRevisionStep Then
            miRevisionStep -= 1
            ShowRevision(moOriginal.RevisionNum - miRevisionStep)
        End If
    End Sub

    ''' <summary>
    ''' Both branches replace dsMain and moRecord, and rebind the same four grids afterwards,
    ''' because the grids would otherwise still show the previous dataset's tables.
    ''' </summary>
    Private Sub ShowRevision(iNum As Integer)
        If iNum = moOriginal.RevisionNum Then
            'return to original data
            dsMain = dsOriginal
            ' moOriginal and dsOriginal hold the saved record, so returning to them discards
            ' nothing that was loaded for a revision.
            moRecord = moOriginal
            LoadDataFromNewAPI(Nothing)

            gridResolutionApproval.DataSource = dsMain.ResolutionApproval
            gridAttachment.DataSource = dsMain.Attachment
            gridResolutionBudgetLine.DataSource = dsMain.ResolutionBudgetLine
            gridLink.DataSource = dsMain.ResLink
            LoadFields()
        Else
            'load the appropriate revision
            Dim oDocRev As M2Common.DB_1_0.DocRevisionRow = Util.FindRow(Data.Cache.DocRevision, "ResolutionID=" & moRecord.ResolutionID & " AND RevisionNum=" & iNum, Nothing, DataViewRowState.CurrentRows)
            ' An uncached revision leaves the current view as it is and skips RefreshReadOnly.
            If oDocRev Is Nothing Then Return
            ' The revision XML is looked for in the local file cache by DocRevisionID. When
            ' absent, LoadDocRevisionAsync is run under the loading display to fetch it.
            Dim sRevFile As String = Data.GetCachedFilePath(M2Common.DataFileType.DocXml, oDocRev.DocRevisionID, Nothing)
            If Not File.Exists(sRevFile) Then
                'load docxml as well as the docrevision file that it relates to.
                Main.App.OpenLoading("Loading...", New System.Threading.WaitCallback(AddressOf LoadDocRevisionAsync), oDocRev.DocRevisionID)
            End If
            ' The ID is kept before dsMain is swapped, because moRecord must then be found again
            ' in the new dataset.
            Dim iResID As Long = moRecord.ResolutionID
            Dim dsRevision As New M2Common.DB
            dsRevision.ReadXml(sRevFile)
            dsMain = dsRevision
            ' LegiFileType rows from the cache are merged in, since the revision XML is read into
            ' a fresh DB on its own.
            dsMain.Merge(Data.Cache.LegiFileType)

            moRecord = dsMain.Resolution.FindByResolutionID(iResID)
            LoadDataFromNewAPI(Nothing)

            gridResolutionApproval.DataSource = dsMain.ResolutionApproval
            gridAttachment.DataSource = dsMain.Attachment
            gridResolutionBudgetLine.DataSource = dsMain.ResolutionBudgetLine
            gridLink.DataSource = dsMain.ResLink
            LoadFields()

            'fix reported bug in revision history that causes rows to remain with changes
            For Each oRow As M2Common.DB_1_0.AttachmentRow In dsMain.Attachment.Select("", "", DataViewRowState.Added)
                ' Attachment rows left in the Added state with an AttachmentID above zero are
                ' accepted, so they no longer count as new rows in the revision view.
                If oRow.AttachmentID > 0 Then oRow.AcceptChanges()
            Next

        End If
        RefreshReadOnly()
    End Sub
    Private Sub LoadDocRevisionAsync(iDocRevisionID As Long)
        ' Run through a WaitCallback, so the loading display is closed from here once
        ' DocRevisionGet returns.
        Data.DocRevisionGet(iDocRevisionID, True)
        MinuteTraqApp.CloseLoading(Nothing)
    End Sub
    Private Sub RefreshRevisionArrows()
        If moOriginal Is Nothing Then
            btnHistoryBack.Enabled = False
            btnHistoryNext.Enabled = False
            btnHistoryBack.Visible = False
            btnHistoryNext.Visible = False
            lblRevisionInfo.Width = pnlHeaderFields.Width - lblRevisionInfo.Left
        Else
            SuspendLayout()
            ' iNext is the revision number currently shown. Back is possible while any lower
            ' revision exists, and forward while the step is above zero.
            Dim iNext As Integer = moOriginal.RevisionNum - miRevisionStep
            Dim bCanMoveBack As Boolean = dsMain.DocRevision.Select("ResolutionID=" & moRecord.ResolutionID & " and RevisionNum < " & iNext).Length > 0
            Dim bCanMoveForward As Boolean = miRevisionStep > 0
            btnHistoryBack.Left = 0
            btnHistoryNext.Left = btnHistoryBack.Width
            If Not bCanMoveForward AndAlso Not bCanMoveBack Then
                pnlRevision.Width = 0
            Else
                ' The panel is exactly as wide as the two side-by-side buttons, or 0 when neither
                ' direction is possible.
                pnlRevision.Width = btnHistoryNext.Right
            End If
            pnlRevision.Height = lblRevisionInfo.Height
            pnlRevision.Left = pnlHeaderFields.Width - pnlRevision.Width

            ' The panel is right-aligned in the header and the label fills what is left. Example:
            ' header 600, label left 100 and buttons 24 each give a panel at 552 and a label width
            ' of 452.
            lblRevisionInfo.Width = pnlHeaderFields.Width - lblRevisionInfo.Left - pnlRevision.Width

            pnlRevision.Visible = pnlRevision.Width > 0
            btnHistoryBack.Enabled = bCanMoveBack
            btnHistoryNext.Enabled = bCanMoveForward
            btnHistoryBack.Visible = bCanMoveBack Or bCanMoveForward
            btnHistoryNext.Visible = bCanMoveBack Or bCanMoveForward
            ResumeLayout(True)
        End If

    End Sub

    Private Sub lnkWorkflowEditView_Click(sender As Object, e As EventArgs) Handles lnkWorkflowEditView.Click
        ' Both links set mfKeepWorkflowVisible before RefreshApprovalGrid, and differ only in the
        ' edit-view flag.
        mfWorkflowEditView = True
        mfKeepWorkflowVisible = True
        RefreshApprovalGrid()
    End Sub

    Private Sub lnkWorkflowNormalView_Click(sender As Object, e As EventArgs) Handles lnkWorkflowNormalView.Click
        mfWorkflowEditView = False
        mfKeepWorkflowVisible = True
        RefreshApprovalGrid()
    End Sub

    Private Sub gridResolutionApproval_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridResolutionApproval.AfterCellUpdate
        ' A null ID cell becomes 0, which matches no row, so the handler returns.
        Dim iResolutionApprovalID As Long = Util.Nz(e.Cell.Row.Cells("ResolutionApprovalID").Value, 0)
        Dim oResAppr As M2Common.DB_1_0.ResolutionApprovalRow = dsMain.ResolutionApproval.FindByResolutionApprovalID(iResolutionApprovalID)
        If oResAppr Is Nothing Then Return
        ' The meeting is looked up three ways: the typed relation, then dsMain's Meeting table,
        ' then the cache. The first one found is used.
        Dim oMeeting As M2Common.DB_1_0.MeetingRow = oResAppr.MeetingRow
        'I don't know if the FK is on the page, so check a couple ways
        If oMeeting Is Nothing AndAlso Not oResAppr.IsMeetingIDNull Then
            'try local datastore
            oMeeting = dsMain.Meeting.FindByMeetingID(oResAppr.MeetingID)
        End If

        If oMeeting Is Nothing AndAlso Not oResAppr.IsMeetingIDNull Then
            'try cache datastore
            oMeeting = Data.Cache.Meeting.FindByMeetingID(oResAppr.MeetingID)
        End If

        If e.Cell.Column.Key = "Placement" AndAlso Not Util.Empty(e.Cell.Text) Then
            ' Segments are matched by name among active segments. The search is narrowed to the
            ' meeting's type only when a meeting was found; an unmatched name leaves
            ' MeetingSegmentID unchanged.
            Dim oSeg As M2Common.DB_1_0.MeetingSegmentRow = Util.FindRow(Data.Cache.MeetingSegment, "Inactive=False AND MeetingSegmentName=" & Util.Quote(e.Cell.Text) & If(Not oMeeting Is Nothing, " AND MeetingTypeID=" & oMeeting.MeetingTypeID, String.Empty), Nothing, DataViewRowState.CurrentRows)
            If Not oSeg Is Nothing Then
                oResAppr.MeetingSegmentID = oSeg.MeetingSegmentID
            End If
        End If
        ' The due date is taken from the cell only for steps without a meeting. A value that
        ' Date.Parse rejects is dropped and leaves DueDate as it was.
        If e.Cell.Column.Key = "DueDateMeeting" AndAlso oResAppr.IsMeetingIDNull Then
            Try
                Dim dDate As Date = Date.Parse(e.Cell.Value)
                oResAppr.DueDate = dDate
            Catch ex As Exception
                'ignore
            End Try
        End If
    End Sub
    Private Sub HandleFragEditorContentResized(newRectangle As Rectangle, editor As MinuteTraq.GarnoDor.Controls.FragmentEditor, container As MinuteTraq.GarnoDor.Controls.Panel, borderPanel As Windows.Forms.Panel)
        Const knMaxEditorHeight As Integer = 22937
        ' The content height is capped at 22937 and floored at 70, and both panels are sized from
        ' that target.
        newRectangle.Height = Math.Min(newRectangle.Height, knMaxEditorHeight)
        Dim iTargetHeight As Integer = newRectangle.Height
        If iTargetHeight < 70 Then iTargetHeight = 70
        ' iDiff is the growth over the editor's current height and can be negative when the
        ' content shrinks.
        Dim iDiff As Integer = iTargetHeight - editor.Height

        borderPanel.Height = iTargetHeight + borderPanel.DockPadding.Top + borderPanel.DockPadding.Bottom
        container.Height = borderPanel.Height + borderPanel.Top + 4  'border around it
        ' AutoScrollPosition reads back negative offsets but takes positive ones, hence the
        ' negated Y. Example: a read of -200 with iDiff 30 sets 230, so the view moves by the
        ' editor's growth.
        frmResolution_Fill_Panel.AutoScrollPosition = New Drawing.Point(frmResolution_Fill_Panel.AutoScrollPosition.X, -frmResolution_Fill_Panel.AutoScrollPosition.Y + iDiff)


    End Sub

    Private Sub gridLink_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridLink.KeyPress
        Dim cTargetCell As Infragistics.Win.UltraWinGrid.UltraGridCell = gridLink.ActiveCell
        If cTargetCell Is Nothing Then Return
        ' Only Title column keys with codes 48 to 122 start a lookup, a range that covers digits,
        ' letters and a few symbols, so control keys and spaces do not.
        If cTargetCell.Column.Key = AttachmentGridColumns.Title.ToString AndAlso Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 122 Then
            ctlResolutionLinkAutocomplete.BeginAutocompleteLookup(cTargetCell.Text)
        End If
    End Sub

    Private Sub ctlResolutionLinkAutocomplete_PopulateList(aResolutionIDs() As Long, aResolutionTitles() As String) Handles ctlResolutionLinkAutocomplete.PopulateList
        ' The active cell's text and selection are saved first, because swapping the column's
        ' value list can change what the cell shows.
        Dim sActiveText As String = ""
        Dim iActiveSelStart As Integer
        Dim iActiveSelLength As Integer
        If gridLink.ActiveCell IsNot Nothing Then
            If gridLink.ActiveCell.Column.Key = AttachmentGridColumns.Title.ToString Then
                sActiveText = gridLink.ActiveCell.Text
                iActiveSelStart = gridLink.ActiveCell.SelStart
                iActiveSelLength = gridLink.ActiveCell.SelLength
            End If
        End If

        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn = gridLink.DisplayLayout.Bands(0).Columns(AttachmentGridColumns.Title.ToString)
        Dim cValueList As Infragistics.Win.ValueList = col.ValueList
        If cValueList Is Nothing Then
            cValueList = New Infragistics.Win.ValueList
        Else
            cValueList.ValueListItems.Clear()
        End If
        ' IDs and titles are paired by index, so both arrays must have the same length.
        For i = 0 To aResolutionIDs.Length - 1
            cValueList.ValueListItems.Add(aResolutionIDs(i), aResolutionTitles(i))
        Next
        cValueList.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        col.ValueList = cValueList

        If gridLink.ActiveCell IsNot Nothing Then
            If gridLink.ActiveCell.Column.Key = AttachmentGridColumns.Title.ToString Then
                If cValueList.ValueListItems.Count > 0 Then
                    gridLink.ActiveCell.DroppedDown = True
                End If

                ' After the list drops down, the saved text and caret selection are put back so
                ' typing continues where the user left it.
                gridLink.ActiveCell.Value = sActiveText
                gridLink.ActiveCell.SelStart = iActiveSelStart
                gridLink.ActiveCell.SelLength = iActiveSelLength
            End If
        End If
    End Sub
End Class
End Namespace

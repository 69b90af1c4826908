' Shows a dashboard of resolutions, tasks and attachments that wait on the current user, all
' filtered from one local dataset (dsMain). OnLoad restores the saved date window and "include
' skipped" choice while requeries are blocked, then calls RequeryData once. RequeryDataEx runs
' under the loading screen: it empties dsMain, merges a fresh DashboardGet result for the chosen
' date and skipped flag, and calls RefreshDisplay. RefreshDisplay rebuilds the resolution view
' list with approval counts per user, delegator and department, then sizes the grids to their
' visible rows. While the form is open, RefreshApprovals is subscribed to a shared data event and
' merges pushed approval changes into dsMain. Option Compare Text makes every string "=" here
' case-insensitive.
Option Compare Text

Imports M2Common.Util
Imports M2Common.ExUtil
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Threading
Imports MinuteTraq.GarnoDor.Controls
Imports M2Common
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports AttachmentReviewStatusGroup = M2Common.AttachmentReviewStatus

Partial Public Class frmDashboard
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbForm As GarnoDor.Controls.ToolBarsManager
    ''' <summary>
    ''' Local dataset behind all three grids; RequeryDataEx empties and refills it, and
    ''' RefreshApprovals merges pushed approval rows into it.
    ''' </summary>
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents gridTask As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pnlRes As System.Windows.Forms.Panel
    Friend WithEvents pnlAttachment As System.Windows.Forms.Panel
    Friend WithEvents pnlTask As System.Windows.Forms.Panel
    Friend WithEvents cmdLegiFileFilter As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents cmdDateFilter As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents gridRes As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridAttachment As GarnoDor.Controls.Grid

    ''' <summary>
    ''' Pairs OnLoad with OnClosed so the shared event handler is added at most once and removed
    ''' when the form closes.
    ''' </summary>
    Private mfAddedHandlers As Boolean
    ''' <summary>
    ''' While True, RequeryData and RequeryDataEx return without loading, so calls made while OnLoad
    ''' restores the toolbar are ignored.
    ''' </summary>
    Private mfPreventRequery As Boolean
    ''' <summary>
    ''' True only while RequeryDataEx clears and refills dsMain; gridAttachment_FilterRow does
    ''' nothing during that window.
    ''' </summary>
    Private mfRequerying As Boolean

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        mfPreventRequery = True

        ' Fills the task grid's TaskStatus value list from the cached status table so the column
        ' shows status names, then filters the grid to Pending tasks by default.
        TableToValueList(gridTask.DisplayLayout.ValueLists("TaskStatus"), Data.Cache.TaskStatus, "TaskStatusName", Nothing, Nothing)
        gridTask.DisplayLayout.Bands(0).ColumnFilters("TaskStatusID").FilterConditions.Add(FilterComparisionOperator.Equals, CStr(TaskStatusID.Pending))

        ' Data.RefreshResolutionApprovals is shared, so without the matching RemoveHandler in
        ' OnClosed a closed form would still receive approval updates.
        If Not mfAddedHandlers Then
            mfAddedHandlers = True
            AddHandler Data.RefreshResolutionApprovals, AddressOf RefreshApprovals
        End If

        'show "include skipped" and "date filter" always chosen
        Try
            ' Keys are compared as numbers, so a saved value of 6 selects the item whose key is
            ' "6". Any failure is swallowed, and the form opens with no date item selected, where
            ' FilterDateMonths falls back to 3.
            SetCheckTool(tbForm, "IncludeSkipped", Main.App.DashboardIncludeSkippedItems)
            Dim oSelectedToolItem As ListTool = GetListTool(tbForm, "DateFilterList", False)
            For Each oItem As ListToolItem In oSelectedToolItem.ListToolItems
                If CDbl(oItem.Key) = Main.App.DashboardDateFilter Then
                    oSelectedToolItem.SelectedItemIndex = oItem.Index
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        ' Requeries are allowed again, and the call below loads once with the restored choices.
        mfPreventRequery = False

        'populate data
        RequeryData()
    End Sub


    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        MyBase.OnClosed(e)
        If mfAddedHandlers Then
            mfAddedHandlers = False
            RemoveHandler Data.RefreshResolutionApprovals, AddressOf RefreshApprovals
        End If
    End Sub

    ''' <summary>
    ''' Returns the key of the selected resolution view. With no selection it matches the drop-down
    ''' button's caption against item texts. "Waiting for My Approval" still maps to the
    ''' all-approvals key even when no item carries that text. Nothing is returned when no match is
    ''' found.
    ''' </summary>
    Private ReadOnly Property ResolutionFilter() As String
        Get
            Dim oSelectedToolItem As ListTool = GetListTool(tbForm, "ResolutionViewList", False)
            If oSelectedToolItem.SelectedItem IsNot Nothing Then
                Return oSelectedToolItem.SelectedItem.Key
            Else
                For Each oItem As ListToolItem In oSelectedToolItem.ListToolItems
                    If cmdLegiFileFilter.Text = oItem.Text Then
                        Return oItem.Key
                    End If
                Next
                If cmdLegiFileFilter.Text = "Waiting for My Approval" Then
                    Return "ResolutionViewAllApprovals"
                Else
                    Return Nothing
                End If
            End If
        End Get
    End Property

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRefresh.Click
        RequeryData()
    End Sub


    ''' <summary>
    ''' Every grid's row activation and focus handler refreshes the task pane; On Error Resume Next
    ''' drops any failure so moving through a grid is never interrupted.
    ''' </summary>
    Private Sub gridRes_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles gridRes.AfterRowActivate
        On Error Resume Next
        Main.App.RefreshTaskPaneDetails()
    End Sub

    Private Sub gridTask_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles gridTask.AfterRowActivate
        On Error Resume Next
        Main.App.RefreshTaskPaneDetails()
    End Sub

    Private Sub gridAttachment_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles gridAttachment.AfterRowActivate
        On Error Resume Next
        Main.App.RefreshTaskPaneDetails()
    End Sub

    Private Sub gridRes_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles gridRes.GotFocus
        On Error Resume Next
        Main.App.RefreshTaskPaneDetails()
    End Sub

    Private Sub gridTask_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles gridTask.GotFocus
        On Error Resume Next
        Main.App.RefreshTaskPaneDetails()
    End Sub

    Private Sub gridAttachment_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles gridAttachment.GotFocus
        On Error Resume Next
        Main.App.RefreshTaskPaneDetails()
    End Sub

    ''' <summary>
    ''' A negative month count means no lower bound and returns a fixed early date. Otherwise the
    ''' result is now minus that many months, so 3 gives the moment three months ago.
    ''' </summary>
    Private ReadOnly Property FilterDate() As DateTime
        Get
            Dim iMonths As Integer = FilterDateMonths
            If iMonths < 0 Then Return New DateTime(1900, 1, 1)
            Return DateTime.Now.AddMonths(-iMonths)
        End Get
    End Property

    ''' <summary>
    ''' Falls back to 3 months with nothing selected; a selected key must parse as an integer, or
    ''' this throws.
    ''' </summary>
    Private ReadOnly Property FilterDateMonths() As Integer
        Get
            Dim oSelectedToolItem As ListTool = GetListTool(tbForm, "DateFilterList", False)
            If oSelectedToolItem.SelectedItem Is Nothing Then
                Return 3
            Else
                Return Integer.Parse(oSelectedToolItem.SelectedItem.Key)
            End If
        End Get
    End Property

    Private ReadOnly Property IncludeSkippedItems() As Boolean
        Get
            Return GetCheckTool(tbForm, "IncludeSkipped", False).Checked
        End Get
    End Property

    ''' <summary>
    ''' Runs RequeryDataEx under the application's loading screen; RequeryDataEx closes that screen
    ''' itself in its Finally block.
    ''' </summary>
    Private Sub RequeryData()
        If Not mfPreventRequery Then
            Main.App.OpenLoading("Loading...", AddressOf RequeryDataEx, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The flag is checked again here because RequeryDataEx can be started through the loading
    ''' screen apart from RequeryData.
    ''' </summary>
    Private Sub RequeryDataEx()
        Dim dtMark As DateTime = Now()
        Try
            ' Leaving here still runs Finally, but RefreshDisplay below is skipped, so nothing is
            ' redrawn.
            If mfPreventRequery Then Exit Sub
            mfRequerying = True
            Cursor = Cursors.WaitCursor

            ' Merge adds and updates rows but never removes them, so without these clears rows
            ' outside the new date window would stay.
            dsMain.Resolution.Clear()
            dsMain.ResolutionApproval.Clear()
            dsMain.Task.Clear()
            dsMain.Attachment.Clear()
            dsMain.AttachmentReview.Clear()


            ' Validates the focused control before the filter properties are read for the query.
            Validate()
            Dim oDB As DB = Data.DashboardGet(FilterDate, IncludeSkippedItems)
            dsMain.Merge(oDB)
            ' Approval answers cached while the files came in, before their steps did, or by the
            ' last load are dropped, as RefreshApprovals drops them.
            If dsMain.Tables.Contains("CanUpdateResoStatus") Then dsMain.Tables("CanUpdateResoStatus").Clear()
        Catch ex As Exception
            ' After an error Finally still resets the cursor, closes the loading screen and clears
            ' mfRequerying, and RefreshDisplay then shows whatever dsMain holds.
            ExBox(ex, MsgBoxStyle.Critical, "Error Refreshing List")
        Finally
            Cursor = Cursors.Default
            MinuteTraqApp.CloseLoading(Nothing)
            mfRequerying = False
        End Try

        RefreshDisplay()
    End Sub

    ''' <summary>
    ''' Handler for the shared approval event. The cached CanUpdateResoStatus answers are cleared
    ''' first, with any error ignored in case the table is missing. The pushed approval and notice
    ''' rows are then merged in.
    ''' </summary>
    Private Sub RefreshApprovals(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        On Error Resume Next
        dsMain.Tables("CanUpdateResoStatus").Clear()
        On Error GoTo 0

        dsMain.Merge(dsReturn.ResolutionApproval)
        dsMain.Merge(dsReturn.WorkItemNotice)
        ' Accepting changes keeps the merged rows from looking like unsaved local edits.
        dsMain.ResolutionApproval.AcceptChanges()
        dsMain.WorkItemNotice.AcceptChanges()
        RefreshDisplay()
    End Sub

    Private Sub RefreshDisplay()
        ' Touches toolbar and grid controls, so a call from any other thread re-enters on the
        ' form's thread and returns.
        If InvokeRequired Then
            Invoke(New Action(AddressOf RefreshDisplay))
            Exit Sub
        End If

        ' The key of the current view is kept so the same view can be selected again after the
        ' list is rebuilt.
        Dim oSelectedToolItem As ListTool = GetListTool(tbForm, "ResolutionViewList", False)
        Dim sOldSelection As String = ""
        If oSelectedToolItem.SelectedItem IsNot Nothing Then sOldSelection = oSelectedToolItem.SelectedItem.Key

        oSelectedToolItem.ListToolItems.Clear()
        ' Fixed order: two standard views first, then the user's own approvals, then delegators',
        ' then departments', and "My Skipped Steps" last; entries with a zero count are left out.
        oSelectedToolItem.ListToolItems.Add("ResolutionViewActive", "My Pending Items")
        oSelectedToolItem.ListToolItems.Add("ResolutionViewAllApprovals", "Waiting for My Approval")

        'add approvals for user by departments
        AddUserApprovalListItem(oSelectedToolItem, M2Common.Main.Master.CurrentUser.UserID)
        ' Each row names a user for whom the current user is a delegate, giving one approval entry
        ' for each such user.
        For Each oRow As DB.UserDelegateRow In Data.Cache.UserDelegate.Select("DelegateUserID=" & M2Common.Main.Master.CurrentUser.UserID)
            AddUserApprovalListItem(oSelectedToolItem, oRow.UserID)
        Next

        'delegate department        
        For Each oRow As DB.UserDepartmentRow In Data.Cache.UserDepartment.Select("UserID = " & M2Common.Main.Master.CurrentUser.UserID & " AND Approver=1")
            ' Adds one entry per department where the current user is flagged as an approver.
            AddDepartmentApprovalListItem(oSelectedToolItem, oRow.DepartmentID)
        Next
        oSelectedToolItem.ListToolItems.Add("ResolutionViewSkipped", "My Skipped Steps")

        'reset old selection
        If Not Empty(sOldSelection) Then
            ' If the old entry is gone, for example because its count fell to zero, nothing is
            ' selected and the all-approvals view is chosen below.
            For Each oItem As ListToolItem In oSelectedToolItem.ListToolItems
                If oItem.Key = sOldSelection Then
                    oSelectedToolItem.SelectedItemIndex = oItem.Index
                    Exit For
                End If
            Next
        End If

        'set a selection if no selection found
        If oSelectedToolItem.SelectedItem Is Nothing Then
            ResolutionFilterChange("ResolutionViewAllApprovals")
        End If

        ResizeGrids()
    End Sub

    ''' <summary>
    ''' The resolution panel stays visible even when its grid is empty; the task and attachment
    ''' panels hide with their grids.
    ''' </summary>
    Sub ResizeGrids()
        ResizeGrid(gridRes, pnlRes, True)
        ResizeGrid(gridTask, pnlTask)
        ResizeGrid(gridAttachment, pnlAttachment)
    End Sub

    ''' <summary>
    ''' Height is visible rows times row height plus 25 for headers, never below 25. Row height
    ''' comes from the first row only when there are at least two rows, otherwise 20. For 4 visible
    ''' rows of 22: 4*22+25 = 113. For 0 rows the grid is hidden.
    ''' </summary>
    Private Sub ResizeGrid(ByVal oGrid As UltraGrid, ByVal oPanel As System.Windows.Forms.Panel, Optional ByVal fAlwaysShowPanel As Boolean = False)
        If oGrid Is Nothing OrElse oGrid.Rows Is Nothing Then Exit Sub

        'get calculation of grid
        Dim lRows As Integer
        Dim iVal As Integer
        Dim fRowVisible As Boolean = True
        lRows = If(oGrid.Rows.Count > 1, oGrid.Rows(0).Height, 20)
        iVal = oGrid.Rows.VisibleRowCount * lRows
        iVal += 25 '(column headers)
        iVal = System.Math.Max(25, iVal)
        oGrid.Height = iVal

        'show/hide grid
        fRowVisible = oGrid.Rows.VisibleRowCount > 0
        oGrid.Visible = fRowVisible
        oPanel.Visible = fAlwaysShowPanel Or fRowVisible
    End Sub

    ''' <summary>
    ''' These read the ID from the grid's active row; callers treat 0 as no row.
    ''' </summary>
    Private Function ResolutionID() As Long
        Return MTCUtil.InfragisticsUtil.GridID(gridRes.ActiveRow, Nothing)
    End Function

    Private Function TaskID() As Long
        Return MTCUtil.InfragisticsUtil.GridID(gridTask.ActiveRow, Nothing)
    End Function

    Private Function AttachmentID() As Long
        Return MTCUtil.InfragisticsUtil.GridID(gridAttachment.ActiveRow, Nothing)
    End Function

    ''' <summary>
    ''' Fills Title and Info by reference for the task pane, based on which grid has focus. They are
    ''' left unchanged when no grid is active. Rows are looked up in Data.Cache, not dsMain.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        If ActiveControl Is Nothing Then Exit Sub

        'custom detail info for grids
        Dim sControl As String = ActiveControl.Name
        If sControl = gridRes.Name Then
            Main.App.SummarizeResolution(Data.Cache.Resolution.FindByResolutionID(ResolutionID), Title, Info)
        ElseIf sControl = gridTask.Name Then
            Main.App.SummarizeTask(Data.Cache.Task.FindByTaskID(TaskID), Title, Info)
        ElseIf sControl = gridAttachment.Name Then
            Main.App.SummarizeAttachment(Data.Cache.Attachment.FindByAttachmentID(AttachmentID), Title, Info)
        End If
    End Sub

    Private Sub tbForm_BeforeToolDropdown(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        Select Case e.Tool.Key
            Case "ResolutionView"
        End Select
    End Sub

    ''' <summary>
    ''' The item key is "ResolutionViewUser:" plus the user ID, and the text ends in the count, e.g.
    ''' "(3)"; with a zero count no item is added.
    ''' </summary>
    Private Sub AddUserApprovalListItem(ByVal oListTool As ListTool, ByVal iUserID As Long)
        Dim iCount As Integer = ApprovalGetCount(iUserID, 0)
        If iCount = 0 Then Exit Sub

        oListTool.ListToolItems.Add("ResolutionViewUser:" & iUserID, "Approval for " & Data.Cache.Util.GetUserFullName(iUserID, "Unknown") & "  (" & iCount & ")")
    End Sub

    Private Sub AddDepartmentApprovalListItem(ByVal oListTool As ListTool, ByVal iDepartmentID As Long)
        Dim iCount As Integer = ApprovalGetCount(0, iDepartmentID)
        If iCount = 0 Then Exit Sub

        oListTool.ListToolItems.Add("ResolutionViewDepartment:" & iDepartmentID, "Approval for " & Data.Cache.Util.GetDepartmentName(iDepartmentID, "Unknown") & "  (" & iCount & ")")
    End Sub

    ''' <summary>
    ''' With a department ID its filter replaces any user filter, because it is assigned second.
    ''' With both IDs 0 the filter is empty and every loaded resolution is checked. The function
    ''' name serves as the counter, starting from 0.
    ''' </summary>
    Private Function ApprovalGetCount(ByVal iUserID As Long, ByVal iDeptID As Long) As Integer
        Dim oRow As DB.ResolutionRow
        Dim sFilter As String = ""
        If iUserID > 0 Then sFilter = GetFilterUserApprovals(iUserID)
        If iDeptID > 0 Then sFilter = GetFilterDepartmentApproval(iDeptID)
        For Each oRow In dsMain.Resolution.Select(sFilter)
            If ResolutionCanApproveNow(oRow.ResolutionID, iUserID, iDeptID) Then ApprovalGetCount += 1
        Next
    End Function

    ''' <summary>
    ''' Dispatches toolbar clicks; any exception is shown in a message box instead of escaping the
    ''' event.
    ''' </summary>
    Private Sub tbForm_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Try
            Select Case e.Tool.Key
                Case "ViewRefresh" : RequeryData()
                Case "ResolutionEdit" : OpenCurrentResolution()
                Case "ResolutionViewList" : ResolutionFilterChange(ResolutionFilter)
                Case "DateFilterList"
                    ' The button caption follows the chosen date item, then the data reloads with
                    ' the new window.
                    cmdDateFilter.Text = e.ListToolItem.Text
                    RequeryData()
                Case "IncludeSkipped" : RequeryData()
            End Select
        Catch ex As Exception
            ExBox(ex, MsgBoxStyle.Critical, Main.ProgramName & " Error")
        End Try
    End Sub

    Private Sub gridRes_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridRes.DoubleClickRow
        OpenCurrentResolution()
    End Sub

    Private Sub gridTask_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridTask.DoubleClickRow
        ' With no active task row nothing opens.
        If TaskID() = 0 Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Main.App.OpenTask(TaskID, 0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Opening Task")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub gridAttachment_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridAttachment.DoubleClickRow
        If AttachmentID() = 0 Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Main.App.OpenAttachment(AttachmentID, Nothing, AttachmentType.Document, Nothing, Nothing, False, False, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Opening Attachment")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub OpenCurrentResolution()
        If ResolutionID() = 0 Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Main.App.OpenResolution(ResolutionID(), 0, True, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Opening Document")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills each attachment row's display cells: a visibility icon, borrowed from the Lock header
    ''' image when the user can't view the file, then the review status and the lock details.
    ''' </summary>
    Private Sub gridAttachment_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridAttachment.InitializeRow
        Dim iAttachmentID As Long = Nz(e.Row.Cells("AttachmentID").Value, 0)
        If iAttachmentID = 0 Then Exit Sub

        Dim oAttachment As DB.AttachmentRow = dsMain.Attachment.FindByAttachmentID(iAttachmentID)
        If oAttachment Is Nothing Then Exit Sub

        If Data.CanUserView(oAttachment) Then
            e.Row.Cells("Visibility").Value = Nothing
        Else
            e.Row.Cells("Visibility").Value = e.Row.Cells("Lock").Column.Header.Appearance.Image
        End If

        Dim sDetails, sProgress As String
        Dim eStat As ResolutionApprovalStatus = GetAttachmentReviewStatus(iAttachmentID, sDetails, sProgress)
        ' Status is 0 when the attachment has no review rows, so those rows keep empty review and
        ' progress cells.
        If eStat > 0 Then
            e.Row.Cells("ReviewStatus").Appearance.Image = Main.App.GetImage_WorkItemStatus(eStat)
            e.Row.Cells("ReviewStatus").Value = Data.Cache.Util.GetResolutionApprovalStatusName(eStat, "Not Available")
            e.Row.Cells("ReviewStatus").ToolTipText = sDetails
            e.Row.Cells("ReviewStatus").Appearance.ForeColor = Main.App.ResolutionApprovalStatusColor(eStat)
            e.Row.Cells("Progress").Value = sProgress
        End If

        ' A null lock value means unlocked; otherwise the tooltip lists the locking user's contact
        ' details and how long ago the lock was taken.
        If oAttachment.IsLockedNull Then
            e.Row.Cells("Lock").Value = Nothing
            e.Row.Cells("Lock").ToolTipText = Nothing
        Else
            'locked
            e.Row.Cells("Lock").Value = e.Row.Cells("Lock").Column.Header.Appearance.Image
            e.Row.Cells("Lock").ToolTipText = "This attachment is currently locked." _
                & vbCrLf & "Name:  " & Data.Cache.Util.GetUserFullName(oAttachment.LockedUserID, "Unknown") _
                & vbCrLf & "Phone: " & Data.Cache.Util.GetUserPhone(oAttachment.LockedUserID, "") _
                & vbCrLf & "Email: " & Data.Cache.Util.GetUserEmail(oAttachment.LockedUserID, "") _
                & vbCrLf & "When: " & oAttachment.Locked.ToString("ddd, M/d/yy h:mm tt") & "  (" & Duration(oAttachment.Locked, Now, True) & ")"
        End If
    End Sub

    ''' <summary>
    ''' Counts the attachment's reviews by status and joins one detail line per review below a
    ''' summary. For 1 Pending and 2 Completed the summary reads "SUMMARY: 1 Pending, 2 Completed",
    ''' once the trailing ", " is cut. ProgressText counts reviews at or above the Resolved group
    ''' against the total, e.g. "2 / 3".
    ''' </summary>
    Private Function GetAttachmentReviewStatus(ByVal iAttachmentID As Long, Optional ByRef Details As String = Nothing, Optional ByRef ProgressText As String = Nothing) As AttachmentReviewStatus
        Details = String.Empty
        Dim oRows As DataRow() = dsMain.AttachmentReview.Select("AttachmentID=" & iAttachmentID)
        Dim iRejectedCount As Integer
        Dim iSkippedCount As Integer
        Dim iCompletedCount As Integer
        Dim iPendingCount As Integer
        Dim iAppr As Integer
        Dim iTotal As Integer

        Dim sSummary As String
        Dim oRev As DB.AttachmentReviewRow
        For Each oRev In oRows
            iTotal += 1
            Select Case CType(oRev.AttachmentReviewStatusID, AttachmentReviewStatus)
                Case AttachmentReviewStatus.Pending : iPendingCount += 1
                Case AttachmentReviewStatus.Rejected : iRejectedCount += 1
                Case AttachmentReviewStatus.Skipped : iSkippedCount += 1
                Case AttachmentReviewStatus.Completed : iCompletedCount += 1
            End Select
            If oRev.AttachmentReviewStatusID >= AttachmentReviewStatusGroup.Resolved Then iAppr += 1

            If Details.Length > 0 Then Details &= vbCrLf
            Details &= Data.Cache.Util.GetAttachmentReviewName(oRev, "Not Available") _
                & " (" & Data.Cache.Util.GetAttachmentReviewStatusName(oRev) & ")"
        Next

        If Details.Length = 0 Then
            Details = Nothing
        Else
            sSummary = "SUMMARY: "
            If iPendingCount > 0 Then sSummary &= iPendingCount & " Pending, "
            If iRejectedCount > 0 Then sSummary &= iRejectedCount & " Rejected, "
            If iSkippedCount > 0 Then sSummary &= iSkippedCount & " Skipped, "
            If iCompletedCount > 0 Then sSummary &= iCompletedCount & " Completed, "
            If sSummary.Length > 0 Then sSummary = sSummary.Substring(0, sSummary.Length - 2)
            Details = sSummary & vbCrLf & vbCrLf & Details
        End If

        ProgressText = iAppr & " / " & iTotal

        ' Order matters: no reviews gives 0, and any rejection wins even when the rest are
        ' complete. Only then do all-completed or all-resolved count as Completed; anything else
        ' is Pending.
        If iTotal = 0 Then Return 0
        If iRejectedCount > 0 Then Return AttachmentReviewStatus.Rejected
        If iCompletedCount = iTotal Then Return AttachmentReviewStatus.Completed
        If iAppr = iTotal Then Return AttachmentReviewStatus.Completed
        Return AttachmentReviewStatus.Pending
    End Function

    ''' <summary>
    ''' A row stays visible only if dsMain holds an unresolved review of this attachment assigned to
    ''' the current user or to one of the user's approving departments.
    ''' </summary>
    Private Sub gridAttachment_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridAttachment.FilterRow
        If mfRequerying Then Exit Sub
        Dim iAttachmentID As Long = MTCUtil.InfragisticsUtil.GridID(e.Row, Nothing)
        Dim oFindRow As DataRow = FindRow(dsMain.AttachmentReview, "AttachmentID=" & iAttachmentID _
                                        & " AND AttachmentReviewStatusID < " & AttachmentReviewStatusGroup.Resolved _
                                        & " AND (UserID=" & M2Common.Main.Master.CurrentUser.UserID & " OR " & SQLIn("DepartmentID", M2Common.Main.Master.CurrentUserApprovingDepartmentsCSV) & ")", Nothing, DataViewRowState.CurrentRows)
        If oFindRow Is Nothing Then e.RowFilteredOut = True
    End Sub

    ''' <summary>
    ''' In the "My Pending Items" view a resolution is hidden when the user doesn't belong to its
    ''' department; every other view shows only resolutions ResolutionCanApproveNow allows. Rows not
    ''' found in dsMain are left as they are.
    ''' </summary>
    Private Sub gridRes_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridRes.FilterRow
        'if viewing active, does user have dept??
        Dim oResRow As DB.ResolutionRow = FindRow(dsMain.Resolution, "ResolutionID=" & MTCUtil.InfragisticsUtil.GridID(e.Row, Nothing), Nothing, DataViewRowState.CurrentRows)
        If oResRow IsNot Nothing Then
            If ResolutionFilter = "ResolutionViewActive" Then
                If Data.Cache.UserDepartment.Select("UserID=" & M2Common.Main.Master.CurrentUser.UserID & " and DepartmentID=" & oResRow.DepartmentID).Length = 0 Then e.RowFilteredOut = True
            Else
                e.RowFilteredOut = Not ResolutionCanApproveNow(MTCUtil.InfragisticsUtil.GridID(e.Row, Nothing), 0, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an ID filter from approval rows that are waiting or pending, plus skipped ones when
    ''' "include skipped" is checked.
    ''' </summary>
    Private Function GetFilterAllApprovals() As String
        Dim sReturn As String = SQLIn("ResolutionID", dsMain.ResolutionApproval, _
                                "ResolutionApprovalStatusID in (" & ResolutionApprovalStatus.WaitingForApproval & "," & ResolutionApprovalStatus.Pending _
                                & IIf(IncludeSkippedItems, "," & ResolutionApprovalStatus.Skipped, "") _
                                & ")")
        Return sReturn
    End Function

    ''' <summary>
    ''' Same status rule as GetFilterAllApprovals, limited to approval rows assigned to the given
    ''' user.
    ''' </summary>
    Private Function GetFilterUserApprovals(ByVal iUserID As Long) As String
        Dim sReturn As String = SQLIn("ResolutionID", dsMain.ResolutionApproval, _
                                "ResolutionApprovalStatusID in (" & ResolutionApprovalStatus.WaitingForApproval & "," & ResolutionApprovalStatus.Pending _
                                & IIf(IncludeSkippedItems, "," & ResolutionApprovalStatus.Skipped, "") _
                                & ") And UserID = " & iUserID)
        Return sReturn
    End Function


End Class

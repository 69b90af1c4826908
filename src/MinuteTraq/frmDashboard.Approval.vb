' Drives the dashboard's resolution tab, plus a task-grid filter and saving settings on close. A
' toolbar view key such as "ResolutionViewUser:42" goes into ResolutionFilterChange, which builds
' a row filter over the approval rows in dsMain. FilterResolutionList binds the matching
' resolutions to gridRes, and gridRes_InitializeRow then labels each row with its approval state.
' Approving walks the checked, visible rows, finds this user's work step for each and approves it
' through frmResolutionApproval, holding mfPreventRequery True until the loop ends and requerying
' after. Per-form caches (the user and department CSVs and a CanUpdateResoStatus table added to
' dsMain) keep repeated row checks from redoing lookups.
Option Compare Text

Imports M2Common
Imports M2Common.Main.Master
Imports M2Common.Util
Imports MinuteTraq.Main


Partial Public Class frmDashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown or hidden by FilterResolutionList according to whether the current view allows
    ''' approval.
    ''' </summary>
    Friend WithEvents cmdApprove As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Filled on the first ResolutionGetApprovalGroup call and reused after that; an empty value
    ''' makes the next call reload it.
    ''' </summary>
    Private msCurrentUserCSV	 		As String
    Private msCurrentUserDepartmentsCSV As String

    '****************************************************************************************************************************************************************************************************
    'RESOLUTION TAB
    '****************************************************************************************************************************************************************************************************
    Private Function GetFilterSkipped() As String
        ' The resulting filter is handed to FilterResolutionList, which passes it to
        ' DataTable.Select on dsMain.Resolution.
        Return SQLIn("ResolutionID", Me.dsMain.ResolutionApproval, "(UserID=" & CurrentUser.UserID & " OR DepartmentID in (" & CurrentUserDepartmentsCSV & ")) AND ResolutionApprovalStatusID=" & ResolutionApprovalStatus.Skipped)
    End Function

    'Filter by selected department and reso status of more than New
    Private Function GetFilterDepartmentApproval(ByVal iDepartmentID As Long) As String
        Dim sFilter As String
        ' The status IDs are literals; 130 is added only when IncludeSkippedItems is on, so
        ' department 5 with skipped items gives "ResolutionApprovalStatusID in (10,110,130) AND
        ' DepartmentID=5" as the condition.
        sFilter = SQLIn("ResolutionID", Me.dsMain.ResolutionApproval,
                        "ResolutionApprovalStatusID in (" & 10 & "," & 110 & IIf(IncludeSkippedItems, "," & 130, "") & ")" _
                        & " AND DepartmentID=" & iDepartmentID)
        Return sFilter
    End Function
    Private Sub FilterResolutionList(ByVal sFilter As String, ByVal fEnableSelection As Boolean, ByVal fEnableApproval As Boolean)
        ' Select returns an array of rows, so the grid shows a snapshot; the Active view passes
        ' "", for which Select returns every row.
        Me.gridRes.DataSource = Me.dsMain.Resolution.Select(sFilter)
        Me.gridRes.DisplayLayout.Bands(0).Columns("ResolutionSelect").Hidden = Not fEnableSelection
        Me.cmdApprove.Visible = fEnableApproval
        ' Routing status is shown exactly when approval is off, the reverse of the Approve button.
        Me.gridRes.DisplayLayout.Bands(0).Columns("RoutingStatus").Hidden = fEnableApproval
        Me.gridRes.DisplayLayout.Bands(0).Columns("Functions").Header.Caption = MinuteTraq.App.Terminology.Function
        Me.ResizeGrids()
    End Sub
	' DE7288
	Private Sub gridRes_ClickCell(sender As Object, e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles gridRes.ClickCell
		' One click on the select column flips its checkbox, so no edit mode is needed to tick a
		' row.
		If e.Cell.Column.Key = "ResolutionSelect" Then
			If e.Cell.Value Then
				e.Cell.Value = False
			Else
				e.Cell.Value = True
			End If
		End If
	End Sub
    Private Sub cmdApprove_Click(sender As Object, e As System.EventArgs) Handles cmdApprove.Click
        ' The list is already free of duplicates and holds only visible checked rows.
        Dim liSelectedResolutions As List(Of Long) = GetSelectedResolutionIDs()

        Dim liResult As Integer, fFirst As Boolean = True, sComment As String = ""
        Dim sOutput As String = ""
        Dim lstApprovedItemIDs As New List(Of Long)

        For Each liResID As Long In liSelectedResolutions
            ' The comment prompt appears once, before the first approval; cancelling leaves the
            ' method before anything is approved or mfPreventRequery is touched.
            If fFirst Then
                fFirst = False
                Try
                    sComment = frmTextEntry.ShowTextEntry("Approve Items", "Please enter a comment for the items you are approving (optional)", "", False, True)
                Catch exc As CancelledException
                    Exit Sub
                End Try
            End If
            ' Stays True for the whole loop and is cleared only after all approvals.
            mfPreventRequery = True
            If lstApprovedItemIDs.Contains(liResID) = False Then
                lstApprovedItemIDs.Add(liResID)
                Dim drSummary As DB_1_0.ResolutionApprovalRow = GetApprovalStep(liResID)
                ' A resolution with no work step for this user counts neither as approved nor as
                ' failed.
                If Not drSummary Is Nothing Then
                    Dim oFormApp As New frmResolutionApproval(liResID, drSummary, ResolutionApprovalStatus.Approved, Me.dsMain, False, Nothing)
                    ' Every approval in the batch shares the one comment entered above.
                    If oFormApp.ApproveSilently(sComment) Then
                        liResult += 1
                    Else
                        sOutput &= liResID & ","
                    End If
                    oFormApp.Close()
                    oFormApp.Dispose()
                End If
            End If
        Next

        mfPreventRequery = False

        'Requery
        If liResult = 0 And Util.Empty(sOutput) Then
            MsgBox("Please check one or more items before clicking Approve", vbExclamation, "Dashboard")
            Exit Sub
        End If

        MinuteTraq.MTCUtil.StandardUtil.PlaySound(ApplicationSound.Complete)
        ' Drops the trailing separator, e.g. "12,15," becomes "12,15".
        sOutput = sOutput.TrimEnd(",")
        If Not Util.Empty(sOutput) Then
            sOutput = vbCrLf & "Unable to approve the following item(s): " & sOutput
        End If
        MsgBox("Approved " & Plural(liResult, "Item") & sOutput, vbInformation, "Dashboard")
        Me.RequeryData()
    End Sub
    Private Function GetSelectedResolutionIDs() As List(Of Long)
        Dim liSelectedResolutions As New List(Of Long)
		For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridRes.Rows
			' HiddenResolved skips rows hidden or filtered out, so only checked rows the user can
			' see are collected.
			If Not oRow.HiddenResolved AndAlso oRow.Cells("ResolutionSelect").Value Then
				If Not liSelectedResolutions.Contains(Convert.ToInt64(oRow.Cells("ResolutionID").Value)) Then
					liSelectedResolutions.Add(Convert.ToInt64(oRow.Cells("ResolutionID").Value))
				End If
			End If
		Next
        Return liSelectedResolutions
    End Function
    Private Function GetApprovalStep(ByVal iResID As Long) As DB_1_0.ResolutionApprovalRow
        'Custom implementation of MTFormMain.GetFirstWorkStep
        Dim iUserID As Long = 0, iDeptID As Long = 0
        With ResolutionFilter
            ' A key such as "ResolutionViewUser:42" gives iUserID 42; other views leave both IDs
            ' at 0.
            If .StartsWith("ResolutionViewUser") Then iUserID = Convert.ToInt32(.Substring(.IndexOf(":") + 1))
            If .StartsWith("ResolutionViewDepartment") Then iDeptID = Convert.ToInt32(.Substring(.IndexOf(":") + 1))
        End With
        Return CurrentUser.GetFirstUpdatableWorkStep(Me.dsMain.Resolution.FindByResolutionID(iResID), ResolutionApprovalStatus.Approved, iUserID, iDeptID, False)
    End Function
    Private Function ResolutionGetApprovalGroup(ByVal iResID As Long, Optional ByVal iUserID As Long = 0, Optional ByVal iDeptID As Long = 0) As String
        'Custom implementation of MTFormMain.ResolutionGetApprovalGroup
        If Util.Empty(msCurrentUserCSV) Then
            msCurrentUserCSV = M2Common.Main.Master.CurrentUserCSV
        End If
        If Util.Empty(msCurrentUserDepartmentsCSV) Then
            msCurrentUserDepartmentsCSV = M2Common.Main.Master.CurrentUserDepartmentsCSV
        End If
        Dim sUserCSV As String = msCurrentUserCSV
        Dim sDeptCSV As String = msCurrentUserDepartmentsCSV
        Dim sFilter As String = Me.ResolutionFilter
        ' The explicit user ID wins, then the department ID, then the view key; if none apply, the
        ' cached CSVs of the current user are used. The side not chosen is set to "-1".
        If iUserID > 0 Then
            sUserCSV = iUserID
            sDeptCSV = "-1"
        ElseIf iDeptID > 0 Then
            sUserCSV = "-1"
            sDeptCSV = iDeptID
        ElseIf sFilter.StartsWith("ResolutionViewUser") Then
            sUserCSV = sFilter.Substring(sFilter.IndexOf(":") + 1)
            sDeptCSV = "-1"
        ElseIf sFilter.StartsWith("ResolutionViewDepartment") Then
            sUserCSV = "-1"
            sDeptCSV = sFilter.Substring(sFilter.IndexOf(":") + 1)
        End If
        Return Data.GetResolutionApprovalGroup(iResID, sUserCSV, sDeptCSV)
    End Function

    Private Function ResolutionCanApproveNow(ByVal iResID As Long, Optional ByVal iUserID As Long = 0, Optional ByVal iDeptID As Long = 0) As Boolean
        ' FindRow looks only at current rows, so a deleted or missing resolution returns False
        ' here.
        Dim oRes As DB_1_0.ResolutionRow = M2Common.Util.FindRow(Me.dsMain.Resolution, "ResolutionID=" & iResID, Nothing, DataViewRowState.CurrentRows)
        If oRes Is Nothing Then Return False
        ' Status values below 20 return False before the costlier check below.
        If oRes.ResolutionStatusID < 20 Then Return False
        Return CanUpdateStatusEx(oRes, ResolutionApprovalStatus.Approved)
    End Function
	Public Sub ResolutionFilterChange(ByVal sFilter As String)
		'This routine is complete alternative to MTMIS

		'Setup the description in the toolbar item
		If Not Util.Empty(sFilter) Then
			'First update the item selected
			With MTCUtil.InfragisticsUtil.GetListTool(tbForm, "ResolutionViewList", False)
				For Each oItem As Infragistics.Win.UltraWinToolbars.ListToolItem In .ListToolItems
					' Option Compare Text makes these = and <> tests case-insensitive; an item is
					' updated only when the button text differs, so calling again with the same
					' view changes nothing.
					If oItem.Key = sFilter And Me.cmdLegiFileFilter.Text <> oItem.Text Then
						If .SelectedItemIndex <> oItem.Index Then
							.SelectedItemIndex = oItem.Index
						End If
						If Me.cmdLegiFileFilter.Text <> oItem.Text Then Me.cmdLegiFileFilter.Text = oItem.Text
					End If
				Next
			End With

			'Setup the filters
			If sFilter.StartsWith("ResolutionViewUser") Then FilterResolutionList(Me.GetFilterUserApprovals(Convert.ToInt32(sFilter.Substring(sFilter.IndexOf(":") + 1))), True, True)
			If sFilter.StartsWith("ResolutionViewDepartment") Then FilterResolutionList(Me.GetFilterDepartmentApproval(Convert.ToInt32(sFilter.Substring(sFilter.IndexOf(":") + 1))), True, True)
			If sFilter = "ResolutionViewAllApprovals" Then FilterResolutionList(Me.GetFilterAllApprovals(), True, True)
			If sFilter = "ResolutionViewActive" Then FilterResolutionList("", False, False)
			If sFilter = "ResolutionViewSkipped" Then FilterResolutionList(Me.GetFilterSkipped(), True, True)

			'Setup the textbox width
			Dim iWidth As Single
			' The button is sized to its text plus 50 pixels, and the date filter button is placed
			' 8 pixels to its right.
			With Me.CreateGraphics()
				iWidth = .MeasureString(Me.cmdLegiFileFilter.Text, Me.cmdLegiFileFilter.Font, PointF.Empty, StringFormat.GenericDefault).Width
				Me.cmdLegiFileFilter.Width = iWidth + 50
				.Dispose()
			End With
			'Move the cmdDateFilter
			Me.cmdDateFilter.Left = Me.cmdLegiFileFilter.Right + 8
		End If
	End Sub
    ''' <summary>
    ''' Runs for each row as it is bound or refreshed. The checks go in order REJECTED, SKIPPED,
    ''' FUTURE, NOW, and the first match wins.
    ''' </summary>
    Private Sub gridRes_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridRes.InitializeRow
        ' Nz turns a null ID into 0, which FindByResolutionID will not match.
        Dim iResID As Long = Util.Nz(e.Row.Cells("ResolutionID").Value, 0)
        Dim drRes As DB_1_0.ResolutionRow = Me.dsMain.Resolution.FindByResolutionID(iResID)

        e.Row.Cells("RoutingStatus").Value = MinuteTraq.Main.Data.Cache.Util.GetResolutionRoutingStatus(iResID)
        ' String.Contains is a method call, so Option Compare Text does not apply and this test is
        ' case-sensitive.
        If ResolutionGetApprovalGroup(iResID).Contains("Rejected") Then
            e.Row.Cells("ResolutionRejected").Value = "REJECTED"
        ElseIf IncludeSkippedItems AndAlso ResolutionGetApprovalGroup(iResID) = "My Skipped Items" Then
            e.Row.Cells("ResolutionRejected").Value = "SKIPPED"
            e.Row.Cells("ResolutionRejected").Appearance.ForeColor = Color.FromArgb(80, 80, 80)
        ElseIf CurrentUser.IsFirstUpdatableWorkStepCurrent(drRes, ResolutionApprovalStatus.Approved, True) = False Then
            e.Row.Cells("ResolutionRejected").Value = "FUTURE"
            e.Row.Cells("ResolutionRejected").Appearance.ForeColor = Color.FromArgb(0, 65, 242)
        Else
            e.Row.Cells("ResolutionRejected").Value = "NOW"
            e.Row.Cells("ResolutionRejected").Appearance.ForeColor = Color.FromArgb(0, 161, 82)
        End If
    End Sub
    '****************************************************************************************************************************************************************************************************
    'END RESOLUTION TAB
    '****************************************************************************************************************************************************************************************************
    '****************************************************************************************************************************************************************************************************
    Private Sub gridTask_FilterRow(sender As Object, e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridTask.FilterRow
        'filter the task row events
        Dim liTaskID As Long = e.Row.Cells("TaskID").Value
        ' Task rows not assigned to the current user are filtered out of the grid.
        e.RowFilteredOut = Not dsMain.Util.IsTaskAssigned(liTaskID, M2Common.Main.Master.CurrentUser.UserID)
    End Sub
    '****************************************************************************************************************************************************************************************************

    Private Sub frmDashboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the month filter and the skipped-items checkbox so the next dashboard can read
        ' them back.
        App.DashboardDateFilter = Me.FilterDateMonths
        App.DashboardIncludeSkippedItems = MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "IncludeSkipped", False).Checked
    End Sub
    Private Function CanUpdateStatusEx(ByVal oRes As DB_1_0.ResolutionRow, ByVal iAction As ResolutionApprovalStatus) As Boolean
        'Important
        'CanUpdateStatus does a ton of DB queries
        'If Me called it for every reso on the screen once, the form would take forever to redraw 

        'Here we are cacheing the results of CanUpdateStatus
        'CanUpdateStatus doesn't change when you change other fields on resos you can't edit anyway

        Dim dt As DataTable = dsMain.Tables("CanUpdateResoStatus")
        ' The cache table is created once, inside dsMain, and lives as long as that dataset keeps
        ' it.
        If dt Is Nothing Then
            dt = New DataTable("CanUpdateResoStatus")
            dt.Columns.Add("ResolutionID", GetType(Integer))
            dt.Columns.Add("Action", GetType(Integer))
            dt.Columns.Add("CanApprove", GetType(Boolean))
            dsMain.Tables.Add(dt)
        End If

        ' Cached results are keyed by resolution and action, so an approve result and a result for
        ' another action are stored apart.
        Dim dr As DataRow = Util.FindRow(dt, "ResolutionID=" & oRes.ResolutionID & " AND Action=" & iAction, Nothing, DataViewRowState.CurrentRows)

        If dr Is Nothing Then
            'Create the cached row if it doesn't exist yet
            dr = dt.NewRow
            dr("ResolutionID") = oRes.ResolutionID
            dr("Action") = iAction

            'Can they approve this?
            dr("CanApprove") = CurrentUser.CanUpdateStatus(oRes, iAction)

            dt.Rows.Add(dr)
            ' AcceptChanges leaves the cached row Unchanged, so it is not seen as a pending edit
            ' of the dataset.
            dr.AcceptChanges()
            ' The stored Object is converted to Boolean on return.
            Return dr("CanApprove")

        Else
            'Row exists, return it
            Return dr("CanApprove")

        End If

    End Function

End Class

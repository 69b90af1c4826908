' Drives a search form for legislative files: on load the toolbar's search tools are tagged with
' field selectors and the filter combos are filled from Main.Data.Cache. RequeryData then passes
' the chosen selectors and filter values to Main.Data.ResolutionFind, merges the result into
' dsMain and binds it to gridMain. The drop-down buttons cmdText, cmdDate, cmdUser and cmdOther
' hold the current selector in their Tag, which RequeryData, RefreshUserCombo and
' RefreshOtherCombo read. While the form is open it listens to Main.Data.RefreshResolutions so
' rows changed elsewhere are merged back in place. Option Compare Text makes string comparisons
' here, such as cmdOther.Tag = "ProjectID", case-insensitive.
Option Compare Text
Option Explicit On

Imports MinuteTraq.MTCUtil
Imports Infragistics.Win.UltraWinGrid
Imports M2Common
Imports M2Common.Util
Imports M2Common.ExUtil
Imports Infragistics.Win
Imports MinuteTraq.GarnoDor.Controls
Imports System.Collections.Generic

Partial Public Class frmPlanner
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbForm As GarnoDor.Controls.ToolBarsManager
    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Holds the rows shown in gridMain; RequeryData clears and refills its Resolution table, and
    ''' RefreshResolution merges changed rows into it.
    ''' </summary>
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents cboStatus As GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkShowAdvancedFilters As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' Its Tag is cast to ResolutionFindTextFields in RequeryData to choose which text fields
    ''' txtText is matched against.
    ''' </summary>
    Friend WithEvents cmdText As Infragistics.Win.Misc.UltraDropDownButton
    ''' <summary>
    ''' Its Tag, a ResolutionFindUserFields value, decides both which users RefreshUserCombo lists
    ''' and which user field the search uses.
    ''' </summary>
    Friend WithEvents cmdUser As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents tipForm As System.Windows.Forms.ToolTip
    Friend WithEvents txtText As GarnoDor.Controls.TextBox
    Friend WithEvents txtDateTo As GarnoDor.Controls.DateBox
    Friend WithEvents txtDateFrom As GarnoDor.Controls.DateBox
    Friend WithEvents cboUser As GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblFound As GarnoDor.Controls.Label
    ''' <summary>
    ''' Row cap passed to ResolutionFind and compared with the returned count to flag a truncated
    ''' result.
    ''' </summary>
    Friend WithEvents txtLimit As GarnoDor.Controls.NumberBox
    Friend WithEvents cboDepartment As GarnoDor.Controls.ComboTextBox
    Friend WithEvents cboCategory As GarnoDor.Controls.ComboTextBox
    ''' <summary>
    ''' Its Tag holds a column name string ("LegiFileTypeID", "FunctionalCategoryID" or "ProjectID")
    ''' that picks both the list in cboOther and the ResolutionFind argument cboOther.Value is sent
    ''' to.
    ''' </summary>
    Friend WithEvents cmdOther As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents cboOther As GarnoDor.Controls.ComboTextBox
    ''' <summary>
    ''' Entries are resolved to departments by cboMeetingGroups_ValidateItem; RequeryData sends its
    ''' ValueCSV with every ";" turned into ",".
    ''' </summary>
    Friend WithEvents cboMeetingGroups As GarnoDor.Controls.CSVBox
    Friend WithEvents cmdDate As Infragistics.Win.Misc.UltraDropDownButton

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        'Tag the date and text search fields
        tbForm.Tools("SearchTextAll").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftAll
        tbForm.Tools("SearchTextShortTitle").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftMemo
        tbForm.Tools("SearchTextFullTitle").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftTitle
        tbForm.Tools("SearchTextUserText").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftDescription
        tbForm.Tools("SearchTextUserLookup").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftKeywords
        tbForm.Tools("SearchTextDocNum").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftDocNumFull
        tbForm.Tools("SearchTextAttachments").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftAttachments
        tbForm.Tools("SearchTextBody").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftDoc

        tbForm.Tools("SearchDateGridOnly").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtAll
        tbForm.Tools("SearchDateAll").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtAllWithUserDates
        tbForm.Tools("SearchDateCreated").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtCreated
        tbForm.Tools("SearchDateSubmitted").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtSubmitted
        tbForm.Tools("SearchDateAdopted").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtAdopted
        tbForm.Tools("SearchDateMeeting").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtMeeting
        tbForm.Tools("SearchDateUpdated").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtUpdated
        tbForm.Tools("SearchDateLog").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtLog
        tbForm.Tools("SearchDateApprovals").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtApprovals
        tbForm.Tools("SearchDateAnyMeeting").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtAnyMeeting
        tbForm.Tools("SearchDateUserDate").SharedProps.Tag = MinuteTraqService.ResolutionFindDateFields.rfdtUser

        tbForm.Tools("SearchUserAll").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuAll
        tbForm.Tools("SearchUserInitiator").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuInitiator
        tbForm.Tools("SearchUserPreparer").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuPreparer
        tbForm.Tools("SearchUserSponsors").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuSponsor

        ' The Other tools carry a column name instead of an enum; RefreshOtherCombo and
        ' RequeryData compare these strings literally, so they must match the Case labels there.
        tbForm.Tools("SearchOtherType").SharedProps.Tag = "LegiFileTypeID"
        tbForm.Tools("SearchOtherFunctionalCategory").SharedProps.Tag = "FunctionalCategoryID"
        tbForm.Tools("SearchOtherProject").SharedProps.Tag = "ProjectID"

        'Initialize search tool types
        RefreshFilterSet("SearchText", False)
        RefreshFilterSet("SearchDate", False)
        RefreshFilterSet("SearchUser", False)
        RefreshFilterSet("SearchOther", False)

        'Initialize the Filters
        RefreshDepartmentCombo()
        ' Sets the current meeting group by its department name, the same form in which
        ' cboMeetingGroups_ValidateItem receives entries and resolves them to a DepartmentID.
        cboMeetingGroups.Value = Main.Data.Cache.Util.GetDepartmentName(M2Common.Main.Master.CurrentMeetingGroupID, String.Empty)
        cboMeetingGroups.ParseAndValidate()

        ' Only active categories are offered as filter choices.
        TableToValueList(cboCategory, Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", "Inactive=False", Nothing, Nothing, False)

        RefreshUserCombo()
        RefreshOtherCombo()

        'grid value lists
        Grid_AssignValueList(gridMain, "ResolutionStatusID", "ResolutionStatus")
        ' Binds ID columns to named value lists; RefreshValueLists fills those lists on each
        ' requery.
        Grid_AssignValueList(gridMain, "MeetingID", "Meeting")
        Grid_AssignValueList(gridMain, "InitiatorUserID", "User")
        Grid_AssignValueList(gridMain, "PreparerUserID", "User")
        Grid_AssignValueList(gridMain, "LockedUserID", "User")
        Grid_AssignValueList(gridMain, "UpdatedUserID", "User")

        'custom sort
        Me.gridMain.DisplayLayout.Bands(0).Columns("ResolutionNumFormatted").SortComparer = New ResolutionDocNumFormattedCellComparer()
        ' Captions come from Main.App.Terminology so the form shows the configured wording.
        Me.gridMain.DisplayLayout.Bands(0).Columns("Functions").Header.Caption = Main.App.Terminology.Function
        tbForm.Tools("SearchOtherFunctionalCategory").SharedProps.Caption = Main.App.Terminology.Function
        tbForm.Tools("SearchUserInitiator").SharedProps.Caption = Main.App.Terminology.Initiator

        'Initialize the form
        Planner_InitForm()

        ' Paired with the RemoveHandler in OnClosed; the handler is attached only after the grid
        ' and value lists are set up.
        AddHandler Main.Data.RefreshResolutions, AddressOf RefreshResolution

    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' Detaching keeps the long-lived Main.Data event from calling into, and holding a
        ' reference to, a closed form.
        RemoveHandler Main.Data.RefreshResolutions, AddressOf RefreshResolution

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        RequeryData()

    End Sub

    Private Sub gridMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridMain.MouseDown
        Grid_MouseDown(gridMain, e, False)
    End Sub

    Private Sub gridMain_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridMain.AfterSelectChange
        Grid_AfterSelectChange(gridMain, e)
        Main.App.RefreshTaskPaneDetails()

    End Sub

    Private Sub gridMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.DoubleClick
        ' GetID returns 0 without a data row, and IsDataRow is checked first, so OpenResolution is
        ' never asked to open ID 0 from here.
        If IsDataRow(gridMain) Then Main.App.OpenResolution(GetID, 0, True, Nothing)

    End Sub

    Private Sub gridMain_InitializePrintPreview(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintPreviewEventArgs) Handles gridMain.InitializePrintPreview
        ' Print and print preview share the same title and setup so both outputs match.
        Grid_HandlePrintInit(e, "Legislative File Search", False, 1)

    End Sub

    Private Sub gridMain_InitializePrint(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs) Handles gridMain.InitializePrint
        Grid_HandlePrintInit(e, "Legislative File Search", False, 1)

    End Sub

    ''' <summary>
    ''' Reads the ID from the first column of band 0 of the active row, returning 0 when no data row
    ''' is active.
    ''' </summary>
    Private Function GetID() As Long
        If Not IsDataRow(gridMain) Then Return 0
        Return CLng(gridMain.ActiveRow.GetCellValue(Me.gridMain.DisplayLayout.Bands(0).Columns(0)))
    End Function

    Private Sub RequeryData()
        ' Start time feeds Duration for the timing shown in lblFound's tooltip.
        Dim StartSearch As Date = Now

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Clearing first means a failed search leaves an empty list rather than stale rows
            ' from the previous search.
            dsMain.Resolution.Clear()
            ' ValidateChildren runs validation on the filter controls so pending typed edits are
            ' committed before their values are read below.
            Me.ValidateChildren()

            Dim dsFind As M2Common.DB
            ' cboOther.Value goes into exactly one of the project, functional-category or type
            ' arguments according to cmdOther.Tag; the other two receive Nz(Nothing).
            dsFind = Main.Data.ResolutionFind(CType(cmdText.Tag, MinuteTraqService.ResolutionFindTextFields), txtText.Text, cboStatus.SelectedValueString, CType(cmdDate.Tag, MinuteTraqService.ResolutionFindDateFields), txtDateFrom.ValueDateTime, txtDateTo.ValueDateTime, _
                                               Nz(cboDepartment.Value, ""), _
                                               CType(cmdUser.Tag, MinuteTraqService.ResolutionFindUserFields), _
                                               Nz(cboUser.Value, ""), _
                                               Nz(cboCategory.Value, ""), _
                                               Nz(IIf(cmdOther.Tag = "ProjectID", cboOther.Value, Nothing)), _
                                               Nz(IIf(cmdOther.Tag = "FunctionalCategoryID", cboOther.Value, Nothing)), _
                                               "", _
                                               "", _
                                               txtLimit.ValueInt32, _
                                               Nz(IIf(cmdOther.Tag = "LegiFileTypeID", cboOther.Value, Nothing)), _
                                               Ne(cboMeetingGroups.ValueCSV, "").ToString.Replace(";", ","), "", ""
                                               )

            Planner_RefreshColumns()
            dsMain.Merge(dsFind)
            ' For example, 3 rows give "Found 3 Documents" and 1 row gives "Found 1 Document".
            lblFound.Text = "Found " & CStr(dsMain.Resolution.Count) & " Document" & IIf(dsMain.Resolution.Count > 1, "s", String.Empty)
            ' Reaching the cap means more matches may exist: with a limit of 100 and 100 rows
            ' returned, the label turns red and bold and the tooltip asks for a higher limit.
            If dsMain.Resolution.Count >= txtLimit.ValueInt32 Then
                tipForm.SetToolTip(lblFound, "Limit Reached - Increase Limit to See More Results" & vbNewLine & "Search Took " & Duration(StartSearch, Now))
                lblFound.Appearance.ForeColor = Color.Red
                lblFound.Appearance.FontData.Bold = DefaultableBoolean.True
            Else
                tipForm.SetToolTip(lblFound, "Search Took " & Duration(StartSearch, Now))
                ' Both style properties are reset so a red, bold label from an earlier capped
                ' search does not carry over.
                lblFound.Appearance.ForeColor = Nothing
                lblFound.Appearance.FontData.Bold = DefaultableBoolean.False
            End If

            Main.App.RefreshTaskPaneDetails()

            ' Value lists are rebuilt from the cache before DataBind so IDs in the new rows
            ' display as names.
            RefreshValueLists()
            gridMain.DataBind()

        Catch ex As Exception
            ' Any failure in the search or binding is reported in one dialog; the Finally block
            ' still restores the cursor.
            ExBox(ex, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error Refreshing List")

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    ''' <summary>
    ''' Lists active users by first and last name, filtered by the role chosen in cmdUser.Tag; any
    ''' other selector, such as rfuAll, lists every active user.
    ''' </summary>
    Private Sub RefreshUserCombo()
        cboUser.Items.Clear()

        For Each UserRow As DB.UserAccountRow In Main.Data.Cache.UserAccount.Select("Inactive=False", "FirstName, LastName")
            Dim Details() As DB.UserDepartmentRow
            Select Case CType(cmdUser.Tag, MinuteTraqService.ResolutionFindUserFields)
                Case MinuteTraqService.ResolutionFindUserFields.rfuInitiator
                    ' A user counts as an initiator when at least one UserDepartment row for them
                    ' has Initiator=True; users with none are skipped.
                    Details = CType(Main.Data.Cache.UserDepartment.Select("UserID=" & UserRow.UserID & " AND Initiator=True"), DB.UserDepartmentRow())
                    If Details Is Nothing OrElse Details.Length <= 0 Then Continue For
                Case MinuteTraqService.ResolutionFindUserFields.rfuPreparer
                    Details = CType(Main.Data.Cache.UserDepartment.Select("UserID=" & UserRow.UserID & " AND Preparer=True"), DB.UserDepartmentRow())
                    If Details Is Nothing OrElse Details.Length <= 0 Then Continue For
                Case MinuteTraqService.ResolutionFindUserFields.rfuSponsor
                    ' Sponsors are decided by the flag on the user row itself rather than by
                    ' department links.
                    If Not UserRow.Sponsor Then Continue For
            End Select

            cboUser.Items.Add(UserRow.UserName)

        Next

        If CType(cmdUser.Tag, MinuteTraqService.ResolutionFindUserFields) = MinuteTraqService.ResolutionFindUserFields.rfuSponsor Then
            ' In sponsor mode a "My Sponsors" entry at index 0 carries the current user's CSV as
            ' its value, shown in orange on cream like "My Departments".
            Dim Mine As ValueListItem = cboUser.Items.Insert(0, M2Common.Main.Master.CurrentUserCSV, "My Sponsors")
            Mine.Appearance.ForeColor = Color.FromArgb(245, 97, 22)
            Mine.Appearance.BackColor = Color.FromArgb(255, 247, 231)
        End If

    End Sub

    Private Sub RefreshOtherCombo()
        cboOther.Items.Clear()

        ' Each tag loads a different cached table; an unrecognised tag leaves cboOther empty after
        ' the Clear above.
        Select Case CStr(cmdOther.Tag)
            Case "LegiFileTypeID"
                TableToValueList(cboOther, Main.Data.Cache.LegiFileType, "LegiFileTypeName", Nothing, Nothing, Nothing, False)
            Case "FunctionalCategoryID"
                TableToValueList(cboOther, Main.Data.Cache.FunctionalCategory, "FunctionalCategoryName", Nothing, Nothing, Nothing, False)
            Case "ProjectID"
                TableToValueList(cboOther, Main.Data.Cache.Project, "ProjectName", Nothing, Nothing, Nothing, False)
        End Select

    End Sub

    Private Sub RefreshDepartmentCombo()
        TableToValueList(cboDepartment, Main.Data.Cache.Department, "DepartmentName", "Inactive=False", Nothing, Nothing, False)
        ' "My Departments" is placed first with the current user's department CSV as its value, so
        ' choosing it searches all of them at once.
        Dim Mine As ValueListItem = Me.cboDepartment.Items.Insert(0, M2Common.Main.Master.CurrentUserDepartmentsCSV, "My Departments")
        Mine.Appearance.ForeColor = Color.FromArgb(245, 97, 22)
        Mine.Appearance.BackColor = Color.FromArgb(255, 247, 231)

        With cboMeetingGroups
            ' Try/Finally makes EndUpdate run even if the Select or an Add throws, so the list is
            ' not left in update mode.
            Try
                .BeginUpdate()
                .ListBox.Items.Clear()

                ' Only active departments flagged as meeting groups are offered, sorted by name.
                For Each dr As DB.DepartmentRow In Main.Data.Cache.Department.Select("MeetingGroup=True AND Inactive=False", "DepartmentName")
                    .ListBox.Items.Add(dr.DepartmentName)
                Next

            Finally
                .EndUpdate()
            End Try
        End With

    End Sub

    Private Sub RefreshValueLists()
        ' Unlike the filter combos, these lists get no Inactive=False condition, so older records
        ' can still show names for entries no longer active.
        TableToValueList(gridMain.DisplayLayout.ValueLists("ResolutionStatus"), Main.Data.Cache.ResolutionStatus, "ResolutionStatusName", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("ResolutionCategory"), Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "MeetingDate", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("LegiFileType"), Main.Data.Cache.LegiFileType, "LegiFileTypeName", Nothing, Nothing)

        ' Only accounts whose UserTypeID equals UserType.User feed the grid's user columns.
        TableToValueList(gridMain.DisplayLayout.ValueLists("User"), Main.Data.Cache.UserAccount, "UserName", "UserTypeID=" & CInt(M2Common.UserType.User), Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("LegiLookup"), Main.Data.Cache.LegiLookup, "LegiLookupName", Nothing, Nothing)

    End Sub

    Private Sub RefreshResolution(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        ' Other data actions are ignored; only modifications are merged into the list.
        If Action <> MTDataAction.DataModified Then Return
        dsMain.Merge(dsReturn)
        For Each R As DB.ResolutionRow In dsReturn.Resolution
            ' Rows for resolutions not currently in the grid are skipped; the remaining rows are
            ' cleared and reinitialized so they redraw with the merged values.
            Dim gridRow As UltraGridRow = Grid_FindRow(gridMain, "ResolutionID", R.ResolutionID)
            If gridRow Is Nothing Then Continue For
            Grid_ClearRow(gridRow, "MeetingID-")
            Grid_ReInitializeRow(gridRow)
        Next

    End Sub

    Private Sub cboMeetingGroups_ValidateItem( _
            ByVal sender As GarnoDor.Controls.CSVBox, _
            ByVal e As GarnoDor.Controls.CSVBoxItem _
            ) Handles cboMeetingGroups.ValidateItem

        Dim dr() As DB.DepartmentRow
        ' Lookup runs in three steps and stops at the first hit: exact DepartmentName over all
        ' departments, then DepartmentName beginning with the text among active meeting groups,
        ' then DepartmentFormalName containing the text among active meeting groups.
        dr = CType(Main.Data.Cache.Department.Select("DepartmentName=" & Quote(e.DisplayText)), DB.DepartmentRow())
        If dr Is Nothing OrElse dr.Length <= 0 Then
            dr = CType(Main.Data.Cache.Department.Select(
                       "(MeetingGroup = True) AND " & _
                       "(Inactive = False) AND " & _
                       SQLLike("DepartmentName", e.DisplayText, SQLWildcardMatching.BeginsWith)), DB.DepartmentRow())
        End If
        If dr Is Nothing OrElse dr.Length <= 0 Then
            dr = CType(Main.Data.Cache.Department.Select(
                       "(MeetingGroup = True) AND " & _
                       "(Inactive = False) AND " & _
                       "(" & SQLLike("DepartmentFormalName", e.DisplayText, SQLWildcardMatching.Contains) & ")"), DB.DepartmentRow())
        End If

        If dr Is Nothing OrElse dr.Length <= 0 Then
            ' Text matching no department is marked invalid and keeps no value.
            e.Valid = False
            Return
        End If

        ' With several matches the first row returned is used, and no sort order is given; e.g.
        ' "Fin" matching one group named "Finance Committee" is rewritten to that name with its
        ' DepartmentID as the value.
        Dim Dept As DB.DepartmentRow = dr(0)
        e.DisplayText = Dept.DepartmentName
        e.Value = Dept.DepartmentID
        e.Valid = True

    End Sub

    Private Sub tbForm_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        Select Case e.Tool.Key
            Case "Edit", "Resolution", "View"
                Dim bGridHasData As Boolean = IsDataRow(gridMain)
                ' Edit, history and preview need exactly one selected row, while the mini packet
                ' only needs some data.
                Dim bGridOneRow As Boolean = bGridHasData AndAlso gridMain.Selected.Rows.Count = 1

                ' GetID gives 0 with no data row, so this can be Nothing; it is only dereferenced
                ' after bGridOneRow is True, thanks to AndAlso.
                Dim ResolutionRow As DB.ResolutionRow = dsMain.Resolution.FindByResolutionID(GetID)
                tbForm.Tools("ResolutionEdit").SharedProps.Enabled = bGridOneRow
                ' Deletion is offered only for statuses ordered below Abandoned in the
                ' ResolutionStatus enum.
                tbForm.Tools("ResolutionDelete").SharedProps.Enabled = bGridOneRow AndAlso ResolutionRow.ResolutionStatusID < M2Common.ResolutionStatus.Abandoned

                tbForm.Tools("ResolutionHistory").SharedProps.Enabled = bGridOneRow
                tbForm.Tools("ResolutionPrintPreview").SharedProps.Enabled = bGridOneRow
                tbForm.Tools("ResolutionMiniPacket").SharedProps.Enabled = bGridHasData

                ' Check tools are set from the live control state each time the menu opens, so
                ' they reflect changes made outside the menu.
                GetCheckTool(tbForm, "ResolutionShowFiltersAdvanced", False).InitializeChecked(chkShowAdvancedFilters.Checked)
                GetCheckTool(tbForm, "ViewGroupBy", False).InitializeChecked(Not gridMain.DisplayLayout.GroupByBox.Hidden)

        End Select

    End Sub

End Class

' Searches documents and shows them in an editable-free grid, driven by toolbar option sets that
' pick which field each filter applies to. OnLoad stores a field code in each search tool's Tag;
' RefreshFilterSet copies the selected tool's Tag onto a drop-down button, and RequeryData reads
' those buttons to build the ResolutionFind call, merging the result into dsMain and rebinding the
' grid. RunQuery and OpenSavedView both set the filters first and then call RequeryData. Changes
' reported through Main.Data.RefreshResolutions are merged into the shown rows while the form is
' open. Option Compare Text makes every string = and Select Case here ignore case.
Option Compare Text
Option Explicit On

Imports System.IO
Imports TalraLix
Imports MinuteTraq.MTCUtil
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
Imports M2Common.Util
Imports M2Common.ExUtil

''' <summary>
''' Search > Documents: finds documents by text, status or vote result, dates, department, user
''' and other fields. The quick links of the main window run their canned searches through
''' RunQuery, and saved views open through OpenSavedView.
''' </summary>
Partial Public Class frmResolutionList
    Inherits System.Windows.Forms.Form

#Region " Designer fields "

    ''' <summary>
    ''' Container for designer-created components, released in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdResolutions As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents chkShowAdvancedFilters As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblFound As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlFilters As System.Windows.Forms.Panel
    Friend WithEvents cboVoteResult As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cmdStatus As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents txtText As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdText As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents cboStatus As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cmdRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtDateTo As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents cmdDate As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents lblDateTo As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDateFrom As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents Label3 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartment As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents pnlFiltersAdvanced As System.Windows.Forms.Panel
    Friend WithEvents cboMeetingGroup As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMeetingGroup As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cmdOther As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents cboOther As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents txtLimit As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblLimit As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboCategory As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cmdUser As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents cboUser As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents Label1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents tipForm As System.Windows.Forms.ToolTip
    Friend WithEvents expExcel As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TextBox1 As MinuteTraq.GarnoDor.Controls.TextBox

#End Region

    ''' <summary>
    ''' ID of the saved view this list was opened from or last saved as; 0 means none, which makes
    ''' SaveView ask for a name and create a new view.
    ''' </summary>
    Public miSavedViewID As Integer

    ''' <summary>
    ''' Creates the designer controls; the filters and grid are set up later in OnLoad, not here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposes the designer component container only on an explicit dispose, then lets the base
    ''' form release the rest.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Setup order matters: tool tags must be assigned before RefreshFilterSet copies them to the
    ''' buttons, and the user and other combos read those button tags to decide which rows to list.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        ' Each search tool's tag carries the field it selects; RefreshFilterSet copies the selected
        ' tool's tag to its drop-down button, where RequeryData reads it.
        tbForm.Tools("SearchTextAll").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftAll
        tbForm.Tools("SearchTextShortTitle").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftMemo
        tbForm.Tools("SearchTextFullTitle").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftTitle
        tbForm.Tools("SearchTextUserText").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftDescription
        tbForm.Tools("SearchTextUserLookup").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftKeywords
        tbForm.Tools("SearchTextDocNum").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftDocNumFull
        tbForm.Tools("SearchTextAttachments").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftAttachments
        tbForm.Tools("SearchTextBody").SharedProps.Tag = MinuteTraqService.ResolutionFindTextFields.rftDoc

        ' SearchDateAll maps to the variant that also includes user dates, not only the fixed date
        ' fields.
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

        ' The user tags also decide which accounts RefreshUserCombo lists (initiators, preparers,
        ' sponsors or all).
        tbForm.Tools("SearchUserAll").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuAll
        tbForm.Tools("SearchUserInitiator").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuInitiator
        tbForm.Tools("SearchUserPreparer").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuPreparer
        tbForm.Tools("SearchUserSponsors").SharedProps.Tag = MinuteTraqService.ResolutionFindUserFields.rfuSponsor

        ' These tags are column names; RequeryData sends cboOther's value in the matching argument.
        tbForm.Tools("SearchOtherType").SharedProps.Tag = "LegiFileTypeID"
        tbForm.Tools("SearchOtherFunctionalCategory").SharedProps.Tag = "FunctionalCategoryID"
        tbForm.Tools("SearchOtherProject").SharedProps.Tag = "ProjectID"
        tbForm.Tools("SearchOtherTag").SharedProps.Tag = "TagID"

        ' "Status" and "Result" are compared in RequeryData and RefreshFilterSet to decide whether
        ' the status list or the vote result list filters the search.
        tbForm.Tools("SearchByStatus").SharedProps.Tag = "Status"
        tbForm.Tools("SearchByResult").SharedProps.Tag = "Result"

        ' Copies each set's currently checked tool onto its button without moving focus;
        ' "SearchStatus" is cut to "SearchStat", which RefreshFilterSet accepts.
        RefreshFilterSet("SearchText", False)
        RefreshFilterSet("SearchDate", False)
        RefreshFilterSet("SearchUser", False)
        RefreshFilterSet("SearchOther", False)
        RefreshFilterSet("SearchStatus", False)

        ' The department combo gets a "My Departments" entry at the top in addition to the active
        ' departments.
        RefreshDepartmentCombo()
        ' Only active categories and vote results are offered; vote results are ordered by their
        ' Sort column.
        TableToValueList(cboCategory, Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", "Inactive=False", Nothing, Nothing, False)
        TableToValueList(cboVoteResult, Main.Data.Cache.VoteResult, "VoteResultName", "Inactive=False", "Sort", Nothing, False)

        RefreshUserCombo()
        RefreshOtherCombo()

        ' Maps ID columns to named value lists so the grid shows names instead of numbers; the
        ' lists themselves are filled by RefreshValueLists after each query.
        Grid_AssignValueList(gridMain, "ResolutionStatusID", "ResolutionStatus")
        Grid_AssignValueList(gridMain, "MeetingID", "Meeting")
        Grid_AssignValueList(gridMain, "InitiatorUserID", "User")
        Grid_AssignValueList(gridMain, "PreparerUserID", "User")
        Grid_AssignValueList(gridMain, "LockedUserID", "User")
        Grid_AssignValueList(gridMain, "UpdatedUserID", "User")

        ' Document numbers sort with a dedicated comparer rather than as plain text.
        gridMain.DisplayLayout.Bands(0).Columns("ResolutionNumFormatted").SortComparer = New ResolutionDocNumFormattedCellComparer()
        ' Captions follow the application's configurable terminology for function and initiator.
        gridMain.DisplayLayout.Bands(0).Columns("Functions").Header.Caption = Main.App.Terminology.Function
        tbForm.Tools("SearchOtherFunctionalCategory").SharedProps.Caption = Main.App.Terminology.Function
        tbForm.Tools("SearchUserInitiator").SharedProps.Caption = Main.App.Terminology.Initiator

        ' The advanced filter panel starts in the state of its check box.
        pnlFiltersAdvanced.Visible = chkShowAdvancedFilters.Checked

        ' Subscribes to data changes made elsewhere; OnClosed removes the handler so the shared
        ' event no longer calls into this form once it is closed.
        AddHandler Main.Data.RefreshResolutions, AddressOf RefreshResolution
    End Sub

    ''' <summary>
    ''' Unhooks the handler added in OnLoad; without this the data object would keep calling
    ''' RefreshResolution on a closed form.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        RemoveHandler Main.Data.RefreshResolutions, AddressOf RefreshResolution
    End Sub

#Region " Queries "

    ''' <summary>
    ''' Runs a canned search. TextField and UserField name the search tool without its prefix
    ''' ("DocNum" is SearchTextDocNum, "Sponsors" SearchUserSponsors); empty means All. Status,
    ''' Department and User are the texts of their lists ("Active", "My Departments", "My
    ''' Sponsors"). The other filters are cleared. GroupBy names a grid column to group the results
    ''' by; ExpandGroups opens every group.
    ''' </summary>
    Public Sub RunQuery(ByVal TextField As String, ByVal Text As String, ByVal Status As String, ByVal Department As String,
                        ByVal UserField As String, ByVal User As String, ByVal GroupBy As String, ByVal ExpandGroups As Boolean)
        ' IIf turns an empty field name into "All", so "" checks SearchTextAll and "DocNum" checks
        ' SearchTextDocNum.
        InfragisticsUtil.GetCheckTool(tbForm, "SearchText" & IIf(String.IsNullOrEmpty(TextField), "All", TextField), False).Checked = True
        txtText.Text = Text

        ' A canned search always filters by status, never by vote result, so the vote result value
        ' is cleared.
        InfragisticsUtil.GetCheckTool(tbForm, "SearchByStatus", False).Checked = True
        ' Status is matched by its displayed text, so the caller passes names such as "Active".
        cboStatus.Text = Status
        cboVoteResult.Value = Nothing

        ' Dates are reset to the "all dates" field with no range, so the date filter does not
        ' narrow the search.
        InfragisticsUtil.GetCheckTool(tbForm, "SearchDateAll", False).Checked = True
        txtDateFrom.Value = Nothing
        txtDateTo.Value = Nothing

        ' Set by text, so "My Departments" selects the inserted entry whose value is the current
        ' user's department list.
        cboDepartment.Text = Department

        ' Same empty-to-"All" rule as the text field: "Sponsors" checks SearchUserSponsors.
        InfragisticsUtil.GetCheckTool(tbForm, "SearchUser" & IIf(String.IsNullOrEmpty(UserField), "All", UserField), False).Checked = True
        cboUser.Text = User

        ' Category, other and meeting group filters are cleared so only the given criteria apply.
        cboCategory.Value = Nothing
        cboOther.Value = Nothing
        cboMeetingGroup.Value = Nothing

        ' Existing sorting and grouping are removed first so a previous query's grouping does not
        ' carry over.
        With gridMain.DisplayLayout
            .Bands(0).SortedColumns.Clear()
            If Not String.IsNullOrEmpty(GroupBy) Then
                ' Adds the column ascending and as a group-by column, and shows the group-by box
                ' so the grouping is visible.
                .Bands(0).SortedColumns.Add(GroupBy, False, True)
                .GroupByBox.Hidden = False
            End If
        End With

        ' The grid is re-queried before expanding, because the group rows only exist after the new
        ' data is bound.
        RequeryData()

        ' Expands every group row, including nested levels.
        If ExpandGroups Then gridMain.Rows.ExpandAll(True)
    End Sub

    ''' <summary>
    ''' Runs the search from the current filter controls, replaces dsMain's documents with the
    ''' results and rebinds the grid; every refresh path of the form ends here.
    ''' </summary>
    Private Sub RequeryData()
        ' Start time for the duration shown in the result count's tooltip.
        Dim StartSearch As Date = Now

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Merge combines rows, so the old results are cleared first.
            dsMain.Resolution.Clear()
            ' Raises validation on the child controls so their values are current before they are
            ' read below.
            Me.ValidateChildren()

            ' Either the status or the vote result filters the documents, as SearchStatus selects.
            Dim fByResult As Boolean = (CStr(cmdStatus.Tag) = "Result")
            ' Exactly one of the two strings is filled: with "Result" selected the status is sent
            ' empty, otherwise the vote result is.
            Dim sStatus As String = IIf(fByResult, String.Empty, cboStatus.SelectedValueString)
            ' With no vote result chosen this gives an empty string.
            Dim sVoteResult As String = IIf(fByResult, Nz(cboVoteResult.Value, "").ToString, String.Empty)

            ' Only the argument that matches cmdOther.Tag receives cboOther's value.
            Dim dsFind As M2Common.DB = Main.Data.ResolutionFind(CType(cmdText.Tag, MinuteTraqService.ResolutionFindTextFields), txtText.Text, sStatus,
                                               CType(cmdDate.Tag, MinuteTraqService.ResolutionFindDateFields), txtDateFrom.ValueDateTime, txtDateTo.ValueDateTime,
                                               Nz(cboDepartment.Value, "").ToString,
                                               CType(cmdUser.Tag, MinuteTraqService.ResolutionFindUserFields),
                                               Nz(cboUser.Value, "").ToString,
                                               Nz(cboCategory.Value, "").ToString,
                                               Nz(IIf(CStr(cmdOther.Tag) = "ProjectID", cboOther.Value, Nothing), "").ToString,
                                               Nz(IIf(CStr(cmdOther.Tag) = "FunctionalCategoryID", cboOther.Value, Nothing), "").ToString,
                                               "",
                                               "",
                                               txtLimit.ValueInt32,
                                               Nz(IIf(CStr(cmdOther.Tag) = "LegiFileTypeID", cboOther.Value, Nothing), "").ToString,
                                               Nz(cboMeetingGroup.Value, "").ToString,
                                               Nz(IIf(CStr(cmdOther.Tag) = "TagID", cboOther.Value, Nothing), "").ToString,
                                               sVoteResult)

            ' dsMain.Resolution was cleared above, so the merge leaves just the new results.
            dsMain.Merge(dsFind)
            ' One document reads "Found 1 Document"; two read "Found 2 Documents".
            lblFound.Text = "Found " & CStr(dsMain.Resolution.Count) & " Document" & IIf(dsMain.Resolution.Count > 1, "s", String.Empty)
            ' A result count equal to the limit means more rows may exist; for example a limit of
            ' 100 with 100 rows found turns the label red and bold with the limit warning in its
            ' tooltip.
            If dsMain.Resolution.Count >= txtLimit.ValueInt32 Then
                tipForm.SetToolTip(lblFound, "Limit Reached - Increase Limit to See More Results" & vbNewLine & "Search Took " & Duration(StartSearch, Now))
                lblFound.Appearance.ForeColor = Color.Red
                lblFound.Appearance.FontData.Bold = DefaultableBoolean.True
            Else
                tipForm.SetToolTip(lblFound, "Search Took " & Duration(StartSearch, Now))
                lblFound.Appearance.ForeColor = Nothing
                lblFound.Appearance.FontData.Bold = DefaultableBoolean.False
            End If

            ' The task pane shows a summary from GetDetailInfo, which depends on the new results.
            Main.App.RefreshTaskPaneDetails()

            ' Value lists are reloaded from the cache before binding so the ID columns display
            ' current names.
            RefreshValueLists()
            gridMain.DataBind()

        Catch ex As Exception
            ' Any failure of the search is reported; the old results have already been cleared at
            ' that point.
            ExBox(ex, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error Refreshing List")

        Finally
            ' Restores the cursor whether the search succeeded or failed.
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Handler for Main.Data.RefreshResolutions: merges changed documents into dsMain and redraws
    ''' their grid rows.
    ''' </summary>
    Private Sub RefreshResolution(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        ' Only modified records are merged into the current results.
        If Action <> MTDataAction.DataModified Then Return
        ' The merge updates rows with matching keys in place, so the grid picks up the changed
        ' values.
        dsMain.Merge(dsReturn)
        ' Each changed document already shown in the grid is re-initialized so
        ' gridMain_InitializeRow refills its derived cells; documents not in the grid are skipped.
        For Each R As DB.ResolutionRow In dsReturn.Resolution
            Dim gridRow As UltraGridRow = Grid_FindRow(gridMain, "ResolutionID", R.ResolutionID)
            If gridRow Is Nothing Then Continue For
            Grid_ReInitializeRow(gridRow)
        Next
    End Sub

#End Region

#Region " Filters "

    Private Sub RefreshFilterSet(ByVal Key As String, Optional ByVal FocusField As Boolean = False)
        ' Keys are cut to their first ten characters: "SearchTextAll" gives the set "SearchText",
        ' "SearchOtherTag" gives "SearchOthe" and "SearchByStatus" gives "SearchBySt".
        Key = Key.Substring(0, 10)

        Dim ToolButton As StateButtonTool
        ' Only the ten-character prefixes listed below are handled; any other key does nothing.
        Select Case Key
            Case "SearchText"
                ToolButton = tbForm.OptionSets("SearchText").SelectedTool
                SetFilterButton(cmdText, ToolButton, txtText)
                If FocusField Then txtText.Focus()

            Case "SearchDate"
                ToolButton = tbForm.OptionSets("SearchDate").SelectedTool
                SetFilterButton(cmdDate, ToolButton, txtDateFrom)
                tipForm.SetToolTip(lblDateTo, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(txtDateTo, ToolButton.ToolTipTextResolved)
                If FocusField Then txtDateFrom.Focus()

            Case "SearchUser"
                ToolButton = tbForm.OptionSets("SearchUser").SelectedTool
                SetFilterButton(cmdUser, ToolButton, cboUser)
                RefreshUserCombo()
                If FocusField Then cboUser.Focus()

            Case "SearchOthe"
                ToolButton = tbForm.OptionSets("SearchOther").SelectedTool
                SetFilterButton(cmdOther, ToolButton, cboOther)
                RefreshOtherCombo()
                If FocusField Then cboOther.Focus()

            ' "SearchStat" comes from OnLoad's "SearchStatus", while "SearchBySt" and "SearchByRe"
            ' come from clicking SearchByStatus or SearchByResult.
            Case "SearchStat", "SearchBySt", "SearchByRe"
                ToolButton = tbForm.OptionSets("SearchStatus").SelectedTool
                cmdStatus.Text = ToolButton.SharedProps.Caption
                cmdStatus.Tag = ToolButton.SharedProps.Tag
                ' The vote result list takes the place of the status list.
                Dim fByResult As Boolean = (CStr(cmdStatus.Tag) = "Result")
                ' The vote result combo is moved and sized onto the status combo's place, so
                ' switching swaps one visible list for the other.
                cboVoteResult.Location = cboStatus.Location
                cboVoteResult.Size = cboStatus.Size
                cboVoteResult.Visible = fByResult
                cboStatus.Visible = Not fByResult
                If FocusField Then
                    If fByResult Then cboVoteResult.Focus() Else cboStatus.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' The customizer description wins over the caption; the caption is used only when the
    ''' description is empty.
    ''' </summary>
    Private Sub SetFilterButton(ByVal button As Infragistics.Win.Misc.UltraDropDownButton, ByVal ToolButton As StateButtonTool, ByVal field As Control)
        ' A filter set with no choice checked leaves its button as it is.
        If ToolButton Is Nothing Then Return
        ' The button text uses the tool's customizer description when it has one, otherwise its
        ' caption.
        button.Text = IIf(String.IsNullOrEmpty(ToolButton.SharedProps.CustomizerDescription), ToolButton.SharedProps.Caption, ToolButton.SharedProps.CustomizerDescription)
        ' The Tag copied here is what RequeryData, RefreshUserCombo and RefreshOtherCombo later
        ' read from the button.
        button.Tag = ToolButton.SharedProps.Tag
        tipForm.SetToolTip(button, ToolButton.ToolTipTextResolved)
        tipForm.SetToolTip(field, ToolButton.ToolTipTextResolved)
    End Sub

    ''' <summary>
    ''' Rebuilds the user list to match the selected user field, using the cached active accounts
    ''' ordered by first and last name.
    ''' </summary>
    Private Sub RefreshUserCombo()
        ' Clearing first prevents entries from the previous user field, including "My Sponsors",
        ' from staying in the list.
        cboUser.Items.Clear()

        ' Cached rows are filtered to active accounts here, so inactive users never appear.
        For Each UserRow As DB.UserAccountRow In Main.Data.Cache.UserAccount.Select("Inactive=False", "FirstName, LastName")
            Dim Details() As DB.UserDepartmentRow
            ' Initiators and preparers need a matching UserDepartment flag, and sponsors need the
            ' Sponsor flag. Any other field lists every active user.
            Select Case CType(cmdUser.Tag, MinuteTraqService.ResolutionFindUserFields)
                Case MinuteTraqService.ResolutionFindUserFields.rfuInitiator
                    Details = CType(Main.Data.Cache.UserDepartment.Select("UserID=" & UserRow.UserID & " AND Initiator=True"), DB.UserDepartmentRow())
                    If Details Is Nothing OrElse Details.Length <= 0 Then Continue For
                Case MinuteTraqService.ResolutionFindUserFields.rfuPreparer
                    Details = CType(Main.Data.Cache.UserDepartment.Select("UserID=" & UserRow.UserID & " AND Preparer=True"), DB.UserDepartmentRow())
                    If Details Is Nothing OrElse Details.Length <= 0 Then Continue For
                Case MinuteTraqService.ResolutionFindUserFields.rfuSponsor
                    If Not UserRow.Sponsor Then Continue For
            End Select

            ' The user name is both the item's value and its text, so RequeryData sends the name
            ' for a chosen user.
            cboUser.Items.Add(UserRow.UserName)
        Next

        ' "My Sponsors" stays first; its value is the current user CSV.
        If CType(cmdUser.Tag, MinuteTraqService.ResolutionFindUserFields) = MinuteTraqService.ResolutionFindUserFields.rfuSponsor Then
            ' Inserted at index 0 with the current user CSV as its value and "My Sponsors" as its
            ' text, so RunQuery can select it by that text.
            Dim Mine As ValueListItem = cboUser.Items.Insert(0, M2Common.Main.Master.CurrentUserCSV, "My Sponsors")
            Mine.Appearance.ForeColor = Color.FromArgb(245, 97, 22)
            Mine.Appearance.BackColor = Color.FromArgb(255, 247, 231)
        End If
    End Sub

    ''' <summary>
    ''' Fills cboOther with the lookup table that matches the selected other field; an unknown tag
    ''' leaves the list empty.
    ''' </summary>
    Private Sub RefreshOtherCombo()
        cboOther.Items.Clear()

        Select Case CStr(cmdOther.Tag)
            Case "LegiFileTypeID"
                TableToValueList(cboOther, Main.Data.Cache.LegiFileType, "LegiFileTypeName", Nothing, Nothing, Nothing, False)
            Case "FunctionalCategoryID"
                TableToValueList(cboOther, Main.Data.Cache.FunctionalCategory, "FunctionalCategoryName", Nothing, Nothing, Nothing, False)
            Case "ProjectID"
                TableToValueList(cboOther, Main.Data.Cache.Project, "ProjectName", Nothing, Nothing, Nothing, False)
            Case "TagID"
                ' Tags are the only other-field lookup limited to active entries; the other tables
                ' list all rows.
                TableToValueList(cboOther, Main.Data.Cache.Tag, "TagName", "Inactive=False", Nothing, Nothing, False)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the department combo with a personal entry on top and the meeting group combo with
    ''' departments flagged as meeting groups.
    ''' </summary>
    Private Sub RefreshDepartmentCombo()
        TableToValueList(cboDepartment, Main.Data.Cache.Department, "DepartmentName", "Inactive=False", Nothing, Nothing, False)
        ' "My Departments" sits at the top; its value is the CSV of the current user's departments.
        Dim Mine As ValueListItem = cboDepartment.Items.Insert(0, M2Common.Main.Master.CurrentUserDepartmentsCSV, "My Departments")
        Mine.Appearance.ForeColor = Color.FromArgb(245, 97, 22)
        Mine.Appearance.BackColor = Color.FromArgb(255, 247, 231)

        ' Meeting groups come from the same department cache, limited to active rows with
        ' MeetingGroup set.
        TableToValueList(cboMeetingGroup, Main.Data.Cache.Department, "DepartmentName", "MeetingGroup=True AND Inactive=False", Nothing, Nothing, False)
    End Sub

    ''' <summary>
    ''' Reloads the grid's value lists from the data cache, so ID columns show the current names
    ''' after each query.
    ''' </summary>
    Private Sub RefreshValueLists()
        TableToValueList(gridMain.DisplayLayout.ValueLists("ResolutionStatus"), Main.Data.Cache.ResolutionStatus, "ResolutionStatusName", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("ResolutionCategory"), Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", Nothing, Nothing)
        ' Meeting IDs are displayed as the meeting's date.
        TableToValueList(gridMain.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "MeetingDate", Nothing, Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("LegiFileType"), Main.Data.Cache.LegiFileType, "LegiFileTypeName", Nothing, Nothing)
        ' Only accounts whose UserTypeID equals UserType.User feed the list used for the grid's
        ' user columns.
        TableToValueList(gridMain.DisplayLayout.ValueLists("User"), Main.Data.Cache.UserAccount, "UserName", "UserTypeID=" & CInt(M2Common.UserType.User), Nothing)
        TableToValueList(gridMain.DisplayLayout.ValueLists("LegiLookup"), Main.Data.Cache.LegiLookup, "LegiLookupName", Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Keeps the advanced panel in step with the check box; the toolbar tool sets this check box
    ''' too.
    ''' </summary>
    Private Sub chkShowAdvancedFilters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowAdvancedFilters.CheckedChanged
        pnlFiltersAdvanced.Visible = chkShowAdvancedFilters.Checked
    End Sub

    ''' <summary>
    ''' Enter in the text box runs the search directly.
    ''' </summary>
    Private Sub txtText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks the key as handled so the Enter press goes no further.
            e.Handled = True
            RequeryData()
        End If
    End Sub

#End Region

#Region " Commands "

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        RequeryData()
    End Sub

    ''' <summary>
    ''' Routes toolbar clicks: filter tools refresh their filter set and focus its field, others run
    ''' their command; any error is shown in a message box.
    ''' </summary>
    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles tbForm.ToolClick
        Try
            ' Every tool whose key starts with "Search" belongs to a filter set.
            If e.Tool.Key.StartsWith("Search") Then
                RefreshFilterSet(e.Tool.Key, True)
            Else
                Select Case e.Tool.Key
                    Case "ResolutionDelete"
                        ' Anything other than Ok from the delete prompt cancels the delete.
                        If StandardUtil.PromptDelete("Resolution", "") <> MsgBoxResult.Ok Then Exit Sub
                        ' The server delete comes first; the local row is removed only if it did
                        ' not throw.
                        Main.Data.ResolutionDelete(GetID())
                        StandardUtil.PlaySound(M2Common.ApplicationSound.M2DeleteItem)
                        ' The local row goes last, because removing it changes the active row
                        ' that GetID reads.
                        M2Common.Util.RemoveRowByKey(dsMain.Resolution, GetID())

                    Case "ResolutionEdit"
                        Main.App.OpenResolution(GetID(), 0, True, Nothing)

                    Case "ResolutionNew"
                        ' ID 0 opens the editor for a new document.
                        Main.App.OpenResolution(0L, 0, True, Nothing)

                    Case "ResolutionDuplicate"
                        ' As the file window's Duplicate: the copy is made from the file itself (its record and custom fields, not the list's row).
                        Main.App.DuplicateRes(Main.Data.ResolutionGet(GetID()).Resolution.FindByResolutionID(GetID()), New ElteVia.RemoteClient.MeetingDocPresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected).GetCustomFields(GetID()), YesNoPrompt.Prompt)

                    Case "ResolutionHistory"
                        Main.App.OpenResolutionHistory(GetID())

                    Case "ResolutionPrintPreview"
                        ' Printed from the list's own row in dsMain, wrapped so the older
                        ' generator can read the dataset.
                        M2Generator.GenerateResolutionPrintout(dsMain.Resolution.FindByResolutionID(GetID()), New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)), M2Common.GenerateMode.Normal, M2Common.ResolutionTemplateSetting.Default, -1L)

                    Case "ResolutionMiniPacket"
                        GenerateMiniPacket()

                    Case "ResolutionExportExcel"
                        ExportToExcel()

                    Case "ResolutionShowFiltersAdvanced"
                        ' The tool's check state drives the check box, whose CheckedChanged shows
                        ' or hides the panel.
                        chkShowAdvancedFilters.Checked = InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked

                    Case "ResolutionAutoPreview"
                        ' Auto preview swaps columns: when on, number and short title are hidden
                        ' and category and updated are shown; when off, the reverse.
                        Dim bAutoPreview As Boolean = InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked
                        gridMain.DisplayLayout.Bands(0).AutoPreviewEnabled = bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("ResolutionNumFormatted").Hidden = bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("ShortTitle").Hidden = bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("ResolutionCategoryID").Hidden = Not bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("Updated").Hidden = Not bAutoPreview

                    Case "ResolutionRefreshList"
                        RequeryData()

                    Case "FilePrint"
                        gridMain.Print()

                    Case "FilePrintPreview"
                        gridMain.PrintPreview()

                    Case "ViewChooseColumns"
                        gridMain.ShowColumnChooser("Choose Columns")

                    Case "ViewGroupBy"
                        ' A checked tool shows the group-by box and an unchecked tool hides it.
                        gridMain.DisplayLayout.GroupByBox.Hidden = Not DirectCast(e.Tool, StateButtonTool).Checked

                End Select
            End If
        Catch ex As Exception
            M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Critical, Main.ProgramName & " Error")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the enabled and checked state of menu tools each time the Edit, Resolution or View menu
    ''' opens, based on the current selection.
    ''' </summary>
    Private Sub tbForm_BeforeToolDropdown(ByVal sender As Object, ByVal e As BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        Select Case e.Tool.Key
            Case "Edit", "Resolution", "View"
                ' False when the active row is missing or not a data row, such as a group row.
                Dim bGridHasData As Boolean = IsDataRow(gridMain)
                ' Edit, duplicate, history and preview need exactly one selected row.
                Dim bGridOneRow As Boolean = bGridHasData AndAlso gridMain.Selected.Rows.Count = 1

                ' Nothing when GetID returns 0, which the delete check below allows for.
                Dim ResolutionRow As DB.ResolutionRow = dsMain.Resolution.FindByResolutionID(GetID)
                tbForm.Tools("ResolutionEdit").SharedProps.Enabled = bGridOneRow
                tbForm.Tools("ResolutionDuplicate").SharedProps.Enabled = bGridOneRow
                ' Delete also needs a status ordered below Canceled.
                tbForm.Tools("ResolutionDelete").SharedProps.Enabled = bGridOneRow AndAlso ResolutionRow IsNot Nothing AndAlso ResolutionRow.ResolutionStatusID < M2Common.ResolutionStatus.Abandoned
                tbForm.Tools("ResolutionHistory").SharedProps.Enabled = bGridOneRow
                tbForm.Tools("ResolutionPrintPreview").SharedProps.Enabled = bGridOneRow
                ' The mini-packet works on any number of selected rows, so it only needs data in
                ' the grid.
                tbForm.Tools("ResolutionMiniPacket").SharedProps.Enabled = bGridHasData

                ' Syncs the check tools with the panel and group-by box, which may have changed by
                ' other means.
                GetCheckTool(tbForm, "ResolutionShowFiltersAdvanced", False).InitializeChecked(chkShowAdvancedFilters.Checked)
                GetCheckTool(tbForm, "ViewGroupBy", False).InitializeChecked(Not gridMain.DisplayLayout.GroupByBox.Hidden)
        End Select
    End Sub

#End Region

#Region " Grid "

    ''' <summary>
    ''' Delegates mouse handling to the shared grid helper.
    ''' </summary>
    Private Sub gridMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridMain.MouseDown
        Grid_MouseDown(gridMain, e, False)
    End Sub

    Private Sub gridMain_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridMain.AfterSelectChange
        Grid_AfterSelectChange(gridMain, e)
        ' The task pane summary follows the selection through GetDetailInfo.
        Main.App.RefreshTaskPaneDetails()
    End Sub

    ''' <summary>
    ''' Double-clicking a data row opens that document; group rows and empty areas do nothing.
    ''' </summary>
    Private Sub gridMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.DoubleClick
        If IsDataRow(gridMain) Then Main.App.OpenResolution(GetID, 0, True, Nothing)
    End Sub

    ''' <summary>
    ''' Fills each row's derived cells from dsMain; RefreshResolution triggers this again for
    ''' changed rows.
    ''' </summary>
    Private Sub gridMain_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridMain.InitializeRow
        InfragistsDataUtil.UltraGrid_FillResolutionRow(gridMain, dsMain, e.Row, Nothing)
    End Sub

    Private Sub gridMain_InitializePrintPreview(ByVal sender As Object, ByVal e As CancelablePrintPreviewEventArgs) Handles gridMain.InitializePrintPreview
        ' Print and preview both use the form title, which is the saved view name once one is
        ' open.
        Grid_HandlePrintInit(e, lblTitle.Text, False, 1)
    End Sub

    Private Sub gridMain_InitializePrint(ByVal sender As System.Object, ByVal e As CancelablePrintEventArgs) Handles gridMain.InitializePrint
        Grid_HandlePrintInit(e, lblTitle.Text, False, 1)
    End Sub

    ''' <summary>
    ''' ID of the active document, read from the grid's ResolutionID cell.
    ''' </summary>
    Private Function GetID() As Long
        ' No active data row, for example a group row or an empty grid, gives 0.
        If Not IsDataRow(gridMain) Then Return 0
        ' A null cell value also becomes 0.
        Return CLng(Nz(gridMain.ActiveRow.Cells("ResolutionID").Value, 0))
    End Function

    ''' <summary>
    ''' With no active row Title and Info give the number of documents found; with several selected
    ''' rows, the selection count; otherwise they summarise the active document.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        ' The checks run in order: no active row, then several selected rows, then the single
        ' active document.
        If gridMain.ActiveRow Is Nothing Then
            Title = "Document Search"
            Info = "Found " & dsMain.Resolution.Count & " Documents"
            Exit Sub
        End If

        ' With more than one row selected the summary gives only the count, for example "3
        ' Selected Items".
        If gridMain.Selected.Rows.Count > 1 Then
            Title = "Document Search"
            Info = gridMain.Selected.Rows.Count & " Selected Items"
            Exit Sub
        End If

        ' The active row's document is looked up in dsMain and summarised into Title and Info.
        Main.App.SummarizeResolution(dsMain.Resolution.FindByResolutionID(GetID()), Title, Info)
    End Sub

    ''' <summary>
    ''' Builds a mini-packet from the IDs of the selected data rows, asking first whether to include
    ''' attachments.
    ''' </summary>
    Public Sub GenerateMiniPacket()
        Dim colResolutions As New ArrayList

        Try
            ' Yes includes attachments, No leaves them out, and Cancel stops.
            Dim iAttach As MsgBoxResult = MsgBox("Would you like the attachments included in the mini-packet?",
                MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Generate Mini-Packet")

            ' Cancel stops before any row is collected.
            If iAttach = MsgBoxResult.Cancel Then Exit Sub

            ' Group rows in the selection are skipped; a null ID is added as 0.
            For Each rowGrid As UltraGridRow In gridMain.Selected.Rows
                If rowGrid.IsDataRow Then colResolutions.Add(Nz(rowGrid.Cells("ResolutionID").Value, 0))
            Next

            ' True is passed only when the answer was Yes.
            GeneratorUtil.GenerateMiniPacket(colResolutions, iAttach = MsgBoxResult.Yes, False, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Generating Mini-Packet")
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as shown to a file the user picks and then opens that file.
    ''' </summary>
    Public Sub ExportToExcel()
        Try
            Dim sFilePath As String = StandardUtil.BrowseSaveFile("Excel Export", "Excel Files (*.xls)|*.xls|All Files (*.*)|*.*", Nothing)
            ' A cancelled save dialog gives Nothing, and nothing is exported.
            If sFilePath Is Nothing Then Exit Sub

            expExcel.Export(gridMain, sFilePath)
            ' Opens the exported file with the program associated with its type.
            System.Diagnostics.Process.Start(sFilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Exporting to Excel")
        End Try
    End Sub

#End Region

#Region " Saved views "

    ''' <summary>
    ''' Loads a saved view: its grid layout, then its filters, then runs the search with them.
    ''' </summary>
    Public Sub OpenSavedView(ByVal SavedViewID As Integer)
        Try
            Dim rowSavedView As M2Common.DB_1_0.SavedViewRow = Main.Data.SavedViewGetIfNeeded(SavedViewID)
            ' An unknown view leaves the form unchanged.
            If rowSavedView Is Nothing Then Exit Sub

            ' Remembering the ID makes a later plain Save update this view instead of creating a
            ' new one.
            miSavedViewID = rowSavedView.SavedViewID
            lblTitle.Text = rowSavedView.SavedViewName
            ' The layout goes in before the filters and requery, so the new results appear in the
            ' saved layout.
            InfragisticsUtil.Grid_LoadView(rowSavedView, gridMain)
            ' The Filters setter checks the saved filter tools and fills the controls.
            Filters = rowSavedView.Filters

            ' The saved filters only take effect once the search is run again.
            RequeryData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Saved View")
        End Try
    End Sub

    ''' <summary>
    ''' The grid layout as an XML string, the form SaveView stores in a saved view row.
    ''' </summary>
    Public Property GridLayout() As String
        Get
            ' The layout is written to memory and decoded as UTF-8 text.
            Dim stream As New MemoryStream()
            gridMain.DisplayLayout.SaveAsXml(stream)
            Return System.Text.Encoding.UTF8.GetString(stream.ToArray())
        End Get
        Set(ByVal value As String)
            ' The setter encodes the text back to UTF-8 bytes so LoadFromXml reads what the getter
            ' wrote.
            Dim stream As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(value))
            gridMain.DisplayLayout.LoadFromXml(stream)
        End Set
    End Property

    ''' <summary>
    ''' The filters as XML under fixed names, as saved views store them.
    ''' </summary>
    Public Property Filters() As String
        Get
            ' Builds a name/value table; each filter becomes one named entry.
            Dim ctFilters As DataTable = M2Common.Util.CTCreate("Filters")

            ' The field choices are stored as tool keys such as "SearchTextDocNum", which the
            ' setter checks again by key.
            M2Common.Util.CTAdd(ctFilters, "TextField", tbForm.OptionSets("SearchText").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "Text", txtText.Text)
            M2Common.Util.CTAdd(ctFilters, "DateField", tbForm.OptionSets("SearchDate").SelectedTool.Key)
            ' Dates are stored as the boxes' text and restored through their Value.
            M2Common.Util.CTAdd(ctFilters, "DateFrom", txtDateFrom.Text)
            M2Common.Util.CTAdd(ctFilters, "DateTo", txtDateTo.Text)
            M2Common.Util.CTAdd(ctFilters, "Category", cboCategory.Value)
            M2Common.Util.CTAdd(ctFilters, "Department", cboDepartment.Value)
            M2Common.Util.CTAdd(ctFilters, "MeetingGroup", cboMeetingGroup.Value)
            M2Common.Util.CTAdd(ctFilters, "OtherField", tbForm.OptionSets("SearchOther").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "Other", cboOther.Value)
            M2Common.Util.CTAdd(ctFilters, "StatusField", tbForm.OptionSets("SearchStatus").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "Status", cboStatus.Value)
            M2Common.Util.CTAdd(ctFilters, "VoteResult", cboVoteResult.Value)
            M2Common.Util.CTAdd(ctFilters, "UserField", tbForm.OptionSets("SearchUser").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "User", cboUser.Value)
            M2Common.Util.CTAdd(ctFilters, "Limit", txtLimit.Value)

            ' The whole table's dataset is serialized, which the setter reads back with CTFromXML
            ' under the same table name.
            Return ctFilters.DataSet.GetXml
        End Get
        Set(ByVal value As String)
            ' Restores the filters from XML made by the getter; entries missing from the XML fall
            ' back to the defaults given to CTGet.
            Dim ctFilters As DataTable = M2Common.Util.CTFromXML(value, "Filters")

            ' Checking a tool selects it within its option set; the second argument of CTGet is
            ' the default when the saved XML lacks that entry.
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "TextField", "SearchTextAll"), False).Checked = True
            txtText.Text = M2Common.Util.CTGet(ctFilters, "Text")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "DateField", "SearchDateAll"), False).Checked = True
            ' Without a default argument, CTGet returns whatever it gives for a missing entry for
            ' each value.
            txtDateFrom.Value = M2Common.Util.CTGet(ctFilters, "DateFrom")
            txtDateTo.Value = M2Common.Util.CTGet(ctFilters, "DateTo")
            cboCategory.Value = M2Common.Util.CTGet(ctFilters, "Category")
            cboDepartment.Value = M2Common.Util.CTGet(ctFilters, "Department")
            cboMeetingGroup.Value = M2Common.Util.CTGet(ctFilters, "MeetingGroup")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "OtherField", "SearchOtherType"), False).Checked = True
            cboOther.Value = M2Common.Util.CTGet(ctFilters, "Other")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "StatusField", "SearchByStatus"), False).Checked = True
            cboStatus.Value = M2Common.Util.CTGet(ctFilters, "Status")
            cboVoteResult.Value = M2Common.Util.CTGet(ctFilters, "VoteResult")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "UserField", "SearchUserAll"), False).Checked = True
            cboUser.Value = M2Common.Util.CTGet(ctFilters, "User")
            ' The result limit is restored last; RequeryData compares the result count against it.
            txtLimit.Value = M2Common.Util.CTGet(ctFilters, "Limit")
        End Set
    End Property

#End Region

End Class

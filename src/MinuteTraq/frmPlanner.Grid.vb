' Drives a planner form that lists resolutions in a grid and adds one button column for each
' meeting in a date range. Toolbar clicks are routed by key: keys starting with "Search" refresh
' one filter set's button and tooltips, and every other key runs a grid or resolution action.
' OpenSavedView restores the grid layout and the filter controls from a stored view before it
' requeries. Planner_InitForm sets the default dates and the frozen pane before
' Planner_RefreshColumns builds the "MeetingID-<id>" columns. For each row, InitializeRow fills
' the standard cells and then Planner_InitRow fills those meeting cells from cached approvals.
' Option Compare Text makes the string Select Case matches below case-insensitive, but StartsWith
' is unaffected.
Option Compare Text

Imports System.IO
Imports TalraLix

Imports MinuteTraq.MTCUtil
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls

Partial Public Class frmPlanner
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlFiltersAdvanced As System.Windows.Forms.Panel
    Friend WithEvents lblDateTo As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents expExcel As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' Holds the ID of the saved view last loaded by OpenSavedView; the shown code never sets it
    ''' anywhere else.
    ''' </summary>
    Public miSavedViewID As Integer

    ''' <summary>
    ''' Copies the selected tool of one option set onto its filter button, as caption and Tag, and
    ''' onto the tooltips of its input controls, then optionally focuses the input.
    ''' </summary>
    Private Sub RefreshFilterSet(ByVal Key As String, Optional ByVal FocusField As Boolean = False)
        ' Keys are matched on their first 10 characters, so a tool key such as "SearchTextAll"
        ' selects the "SearchText" case. A key shorter than 10 characters makes Substring throw,
        ' and the caller's Catch reports it.
        Key = Key.Substring(0, 10)

        Dim ToolButton As StateButtonTool
        Select Case Key
            Case "SearchText"
                ToolButton = tbForm.OptionSets(Key).SelectedTool

                ' The customizer description wins when it is non-empty; otherwise the tool caption
                ' is shown.
                cmdText.Text = IIf(ToolButton.SharedProps.CustomizerDescription.Length = 0, ToolButton.SharedProps.Caption, ToolButton.SharedProps.CustomizerDescription)
                cmdText.Tag = ToolButton.SharedProps.Tag

                tipForm.SetToolTip(cmdText, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(txtText, ToolButton.ToolTipTextResolved)

                If FocusField Then txtText.Focus()

            Case "SearchDate"
                ToolButton = tbForm.OptionSets(Key).SelectedTool

                cmdDate.Text = IIf(ToolButton.SharedProps.CustomizerDescription.Length = 0, ToolButton.SharedProps.Caption, ToolButton.SharedProps.CustomizerDescription)
                cmdDate.Tag = ToolButton.SharedProps.Tag

                tipForm.SetToolTip(cmdDate, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(txtDateFrom, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(lblDateTo, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(txtDateTo, ToolButton.ToolTipTextResolved)

                If FocusField Then txtDateFrom.Focus()

            Case "SearchUser"
                ToolButton = tbForm.OptionSets(Key).SelectedTool

                cmdUser.Text = IIf(ToolButton.SharedProps.CustomizerDescription.Length = 0, ToolButton.SharedProps.Caption, ToolButton.SharedProps.CustomizerDescription)
                cmdUser.Tag = ToolButton.SharedProps.Tag

                tipForm.SetToolTip(cmdUser, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(cboUser, ToolButton.ToolTipTextResolved)

                ' Refresh
                RefreshUserCombo()

                If FocusField Then cboUser.Focus()

            ' "SearchOther" is 11 characters long, so the truncated key is "SearchOthe", and the
            ' full name has to be spelled out for the OptionSets lookup.
            Case "SearchOthe"
                ToolButton = tbForm.OptionSets("SearchOther").SelectedTool

                cmdOther.Text = IIf(ToolButton.SharedProps.CustomizerDescription.Length = 0, ToolButton.SharedProps.Caption, ToolButton.SharedProps.CustomizerDescription)
                cmdOther.Tag = ToolButton.SharedProps.Tag

                tipForm.SetToolTip(cmdOther, ToolButton.ToolTipTextResolved)
                tipForm.SetToolTip(cboOther, ToolButton.ToolTipTextResolved)

                ' Refresh
                RefreshOtherCombo()

                If FocusField Then cboOther.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Any key beginning with "Search" is treated as a filter-set choice; all other keys go through
    ''' the Select Case, and any exception is shown in a critical message box.
    ''' </summary>
    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Try
            If e.Tool.Key.StartsWith("Search") Then
                RefreshFilterSet(e.Tool.Key, True)
            Else
                Select Case e.Tool.Key

                    Case "ResolutionDelete"
                        ' The database delete happens only after confirmation, and the local
                        ' dsMain row is removed afterwards, so the grid still shows the row if the
                        ' delete throws.
                        If StandardUtil.PromptDelete("Resolution", "") <> MsgBoxResult.Ok Then Exit Sub
                        Main.Data.ResolutionDelete(GetID())
                        StandardUtil.PlaySound(M2Common.ApplicationSound.M2DeleteItem)
                        M2Common.Util.RemoveRowByKey(dsMain.Resolution, GetID())

                    Case "ResolutionEdit"
                        Main.App.OpenResolution(GetID(), 0, True, Nothing)

                    Case "ResolutionNew"
                        ' Passes zero instead of GetID(), so no existing resolution is named.
                        Main.App.OpenResolution(0L, 0, True, Nothing)

                    Case "ResolutionHistory"
                        Main.App.OpenResolutionHistory(GetID())

                    Case "ResolutionPrintPreview"
                        M2Generator.GenerateResolutionPrintout(dsMain.Resolution.FindByResolutionID(GetID()), New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)), M2Common.GenerateMode.Normal, M2Common.ResolutionTemplateSetting.Default, -1L)

                    Case "ResolutionMiniPacket"
                        GenerateMiniPacket()

                    Case "ResolutionExportExcel"
                        ExportToExcel()

                    Case "ResolutionShowFiltersAdvanced"
                        ' Only mirrors the toolbar check state into the checkbox; its
                        ' CheckedChanged handler is what shows or hides the advanced panel.
                        chkShowAdvancedFilters.Checked = InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked

                    Case "ResolutionAutoPreview"
                        ' Auto preview and the column set are toggled together: when it is on, the
                        ' number and short-title columns hide and the category and updated columns
                        ' show; when it is off, the opposite holds.
                        Dim bAutoPreview As Boolean = InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked
                        gridMain.DisplayLayout.Bands(0).AutoPreviewEnabled = bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("ResolutionNumFormatted").Hidden = bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("ShortTitle").Hidden = bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("ResolutionCategoryID").Hidden = Not bAutoPreview
                        gridMain.DisplayLayout.Bands(0).Columns("Updated").Hidden = Not bAutoPreview

                    Case "ResolutionRefreshList"
                        ' Reload the data from the database
                        RequeryData()

                    Case "FilePrint"
                        gridMain.Print()

                    Case "FilePrintPreview"
                        gridMain.PrintPreview()

                    Case "ViewChooseColumns"
                        gridMain.ShowColumnChooser("Choose Columns")

                    Case "ViewGroupBy"
                        ' The group-by box is visible exactly when the state button is checked.
                        gridMain.DisplayLayout.GroupByBox.Hidden = Not DirectCast(e.Tool, StateButtonTool).Checked

                End Select
            End If
        Catch ex As Exception
            M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Critical, Main.ProgramName & " Error")
        End Try
    End Sub

    Private Sub chkShowAdvancedFilters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowAdvancedFilters.CheckedChanged
        pnlFiltersAdvanced.Visible = chkShowAdvancedFilters.Checked
    End Sub

    ''' <summary>
    ''' Standard resolution cells are filled first, and then the planner's meeting columns for the
    ''' same row.
    ''' </summary>
    Private Sub gridMain_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridMain.InitializeRow
        InfragistsDataUtil.UltraGrid_FillResolutionRow(gridMain, dsMain, e.Row, Nothing)

        ' Initialize
        Planner_InitRow(e.Row)
    End Sub

    ''' <summary>
    ''' Returns a title and text through the ByRef parameters in one of three cases: no active row
    ''' gives the total row count of dsMain.Resolution, more than one selected row gives the
    ''' selection count, and anything else summarizes the single resolution from GetID().
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        If gridMain.ActiveRow Is Nothing Then
            Title = "Document Search"
            Info = "Found " & dsMain.Resolution.Count & " Documents"
            Exit Sub
        End If

        If gridMain.Selected.Rows.Count > 1 Then
            Title = "Document Search"
            Info = gridMain.Selected.Rows.Count & " Selected Items"
            Exit Sub
        End If

        Dim rowResolution As ResolutionRow = dsMain.Resolution.FindByResolutionID(GetID())

        Main.App.SummarizeResolution(rowResolution, Title, Info)
    End Sub

    ''' <summary>
    ''' Cancel aborts before anything is collected; Yes includes attachments and No excludes them.
    ''' </summary>
    Public Sub GenerateMiniPacket()
        Dim colResolutions As New ArrayList

        Try
            Dim iAttach As MsgBoxResult = MsgBox("Would you like the attachments included in the mini-packet?", _
                MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Generate Mini-Packet")

            If iAttach = MsgBoxResult.Cancel Then Exit Sub

            For Each rowGrid As UltraGridRow In gridMain.Selected.Rows
                ' Only data rows are collected, so group-by header rows in the selection are
                ' skipped, and a null ResolutionID is added as 0. An empty selection passes an
                ' empty list.
                If rowGrid.IsDataRow Then colResolutions.Add(M2Common.Util.Nz(rowGrid.Cells("ResolutionID").Value, 0))
            Next

            GeneratorUtil.GenerateMiniPacket(colResolutions, iAttach = MsgBoxResult.Yes, False, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Generating Mini-Packet")
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing path from the save dialog is treated as cancel. After a successful export, the
    ''' file is opened through its shell association by Process.Start.
    ''' </summary>
    Public Sub ExportToExcel()
        Try
            Dim sFilePath As String = StandardUtil.BrowseSaveFile("Excel Export", "Excel Files (*.xls)|*.xls|All Files (*.*)|*.*", Nothing)

            If sFilePath Is Nothing Then Exit Sub

            expExcel.Export(gridMain, sFilePath)

            System.Diagnostics.Process.Start(sFilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Exporting to Excel")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the layout and the filter controls are restored first, so RequeryData
    ''' runs with the saved view's filters. A Nothing row leaves the form unchanged.
    ''' </summary>
    Public Sub OpenSavedView(ByVal SavedViewID As Integer)
        Try
            Dim rowSavedView As M2Common.DB_1_0.SavedViewRow = Main.Data.SavedViewGetIfNeeded(SavedViewID)

            If rowSavedView Is Nothing Then Exit Sub

            miSavedViewID = rowSavedView.SavedViewID
            lblTitle.Text = rowSavedView.SavedViewName
            InfragisticsUtil.Grid_LoadView(rowSavedView, gridMain)
            Filters = rowSavedView.Filters

            RequeryData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Saved View")
        End Try
    End Sub

    ''' <summary>
    ''' Serializes the grid display layout to XML text and back through a MemoryStream.
    ''' </summary>
    Public Property GridLayout() As String
        Get
            Dim stream As New MemoryStream()

            ' ToArray returns every written byte whatever the stream position is, so no rewind is
            ' needed before reading.
            gridMain.DisplayLayout.SaveAsXml(stream)

            ' The getter and setter both use UTF-8, so the setter expects text produced by this
            ' getter.
            Return System.Text.Encoding.UTF8.GetString(stream.ToArray())
        End Get
        Set(ByVal value As String)
            ' A stream built over a byte array starts at position 0, so LoadFromXml reads the
            ' whole layout.
            Dim stream As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(value))

            gridMain.DisplayLayout.LoadFromXml(stream)
        End Set
    End Property

    ''' <summary>
    ''' Packs each filter control into a "Filters" table and returns its DataSet as XML. The setter
    ''' reads the same names back, so both sides must use identical names.
    ''' </summary>
    Public Property Filters() As String
        Get
            Dim ctFilters As DataTable = M2Common.Util.CTCreate("Filters")

            ' Filter-set choices are stored as the selected tool's key, which the setter later
            ' checks again by that key.
            M2Common.Util.CTAdd(ctFilters, "TextField", tbForm.OptionSets("SearchText").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "Text", txtText.Text)
            M2Common.Util.CTAdd(ctFilters, "DateField", tbForm.OptionSets("SearchDate").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "DateFrom", txtDateFrom.Text)
            M2Common.Util.CTAdd(ctFilters, "DateTo", txtDateTo.Text)
            M2Common.Util.CTAdd(ctFilters, "Category", cboCategory.Value)
            M2Common.Util.CTAdd(ctFilters, "Department", cboDepartment.Value)
            M2Common.Util.CTAdd(ctFilters, "MeetingGroups", cboMeetingGroups.Value)
            M2Common.Util.CTAdd(ctFilters, "OtherField", tbForm.OptionSets("SearchOther").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "Other", cboOther.Value)
            M2Common.Util.CTAdd(ctFilters, "Status", cboStatus.Value)
            M2Common.Util.CTAdd(ctFilters, "UserField", tbForm.OptionSets("SearchUser").SelectedTool.Key)
            M2Common.Util.CTAdd(ctFilters, "User", cboUser.Value)
            M2Common.Util.CTAdd(ctFilters, "Limit", txtLimit.Value)

            Return ctFilters.DataSet.GetXml
        End Get
        Set(ByVal value As String)
            Dim ctFilters As DataTable = M2Common.Util.CTFromXML(value, "Filters")

            ' The third CTGet argument is the tool key used when the entry is missing, so older or
            ' partial XML still selects a tool in each option set.
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "TextField", "SearchTextAll"), False).Checked = True
            txtText.Text = M2Common.Util.CTGet(ctFilters, "Text")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "DateField", "SearchDateGridOnly"), False).Checked = True
            ' The getter stores the date boxes' Text, but the setter assigns that text to Value.
            txtDateFrom.Value = M2Common.Util.CTGet(ctFilters, "DateFrom")
            txtDateTo.Value = M2Common.Util.CTGet(ctFilters, "DateTo")
            cboCategory.Value = M2Common.Util.CTGet(ctFilters, "Category")
            cboDepartment.Value = M2Common.Util.CTGet(ctFilters, "Department")
            cboMeetingGroups.Value = M2Common.Util.CTGet(ctFilters, "MeetingGroups")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "OtherField", "SearchOtherType"), False).Checked = True
            cboOther.Value = M2Common.Util.CTGet(ctFilters, "Other")
            cboStatus.Value = M2Common.Util.CTGet(ctFilters, "Status")
            InfragisticsUtil.GetCheckTool(tbForm, M2Common.Util.CTGet(ctFilters, "UserField", "SearchUserAll"), False).Checked = True
            cboUser.Value = M2Common.Util.CTGet(ctFilters, "User")
            txtLimit.Value = M2Common.Util.CTGet(ctFilters, "Limit")
        End Set
    End Property

#Region " View Grid "

    ''' <summary>
    ''' Must run before Planner_RefreshColumns, which reads these dates and adds columns after the
    ''' split exists.
    ''' </summary>
    Private Sub Planner_InitForm()
        ' Initialize the settings
        Dim dtNow As New Date(Now.Year, Now.Month, 1)
        ' The dates are based on the first of the current month: From is one month earlier, and To
        ' is one year later. Midway through any month, the range therefore runs from the first of
        ' the previous month to the first of the same month next year.
        txtDateFrom.ValueDateTime = dtNow.AddMonths(-1)
        txtDateTo.ValueDateTime = dtNow.AddYears(1)

        ' Frozen panes
        gridMain.DisplayLayout.ColScrollRegions(0).Split()
        ' Only columns that exist at this moment are bound exclusively to the 425-pixel left
        ' region; meeting columns added later by Planner_RefreshColumns get no exclusive region.
        gridMain.DisplayLayout.ColScrollRegions(0).Width = 425
        For Each colGrid As UltraGridColumn In gridMain.DisplayLayout.Bands(0).Columns
            colGrid.Header.ExclusiveColScrollRegion = gridMain.DisplayLayout.ColScrollRegions(0)
        Next

        Planner_RefreshColumns()
    End Sub

    ''' <summary>
    ''' Rebuilds the dynamic meeting columns for meetings in the cached Meeting table within the
    ''' date range and, optionally, the selected groups.
    ''' </summary>
    Private Sub Planner_RefreshColumns()
        Dim sInitials As String

        ' Remove columns
        For i As Integer = gridMain.DisplayLayout.Bands(0).Columns.Count - 1 To 0 Step -1
            ' Iterating backwards keeps the remaining indices valid while columns are removed.
            If gridMain.DisplayLayout.Bands(0).Columns(i).Key.StartsWith("MeetingID-") Then gridMain.DisplayLayout.Bands(0).Columns.Remove(i)
        Next

        ' Compute date work
        Dim dtFrom As Date
        Dim dtTo As Date
        ' An empty From or To box falls back to 1 January or 31 December of the current year.
        If txtDateFrom.IsEmpty Then
            dtFrom = New Date(Now.Year, 1, 1)
        Else
            dtFrom = txtDateFrom.ValueDateTime
        End If
        If txtDateTo.IsEmpty Then
            dtTo = New Date(Now.Year, 12, 31)
        Else
            dtTo = txtDateTo.ValueDateTime
        End If

        'Get the list of departments to display
        Dim strDepts As String = M2Common.Util.Ne(cboMeetingGroups.ValueCSV, "").ToString.Replace(";", ",")
        ' If some groups are filtered on then build then CSV List of meeting ids for our SQL statement
        ' If empty list then grab all meetings
        If strDepts IsNot Nothing AndAlso strDepts.Length > 0 Then
            ' The semicolon list becomes a comma list inside an IN clause; when no group is
            ' selected the string stays empty and no department condition is added.
            strDepts = " AND DepartmentID IN (" & strDepts & ")"
        End If

        ' Add the meeting columns
        Dim colColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection
        Dim colColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' The upper bound is the day after To and is exclusive, so meetings at any time on the To
        ' date are included; To = 31 Dec gives "MeetingDate < 1 Jan" of the next year. Sorting by
        ' MeetingDate adds the columns in date order.
        For Each rowMeeting As MeetingRow In Main.Data.Cache.Meeting.Select("MeetingDate >= " & M2Common.Util.SQLDate(dtFrom, False) & _
                                                                            " AND MeetingDate < " & M2Common.Util.SQLDate(dtTo.Date.AddDays(1), False) & strDepts, "MeetingDate")

            colColumns = gridMain.DisplayLayout.Bands(0).Columns
            ' The existence check prevents duplicate keys if a meeting appears twice.
            If Not colColumns.Exists("MeetingID-" & rowMeeting.MeetingID) Then
                sInitials = Main.Data.Cache.Util.GetDepartmentInitials(rowMeeting.DepartmentID, "")
                ' The line break puts the department initials above the "M/d" date in the header;
                ' without initials, only the date is shown.
                If sInitials IsNot Nothing AndAlso sInitials.Length > 0 Then sInitials &= vbCrLf

                colColumn = colColumns.Add("MeetingID-" & rowMeeting.MeetingID)
                colColumn.Header.Caption = sInitials & rowMeeting.MeetingDate.ToString("M/d")
                colColumn.Width = 40
                ' Button-style cells raise ClickCellButton, which hands the cell to
                ' Planner_ClickCell.
                colColumn.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                colColumn.Header.ToolTipText = rowMeeting.MeetingDate.ToString("M/d/yyyy h:mm tt") & vbCrLf & _
                                               Main.Data.Cache.Util.GetDepartmentName(rowMeeting.DepartmentID, "Unknown") & " - " & Main.Data.Cache.Util.GetMeetingTypeName(rowMeeting.MeetingTypeID, "Unknown")
            End If

            colColumns = Nothing
        Next

    End Sub

    ''' <summary>
    ''' True when the resolution's current stage is below this approval's stage, so the approval has
    ''' not been reached yet: current stage 2 with StageNum 3 gives True.
    ''' </summary>
    Public Function HasIncompleteItemsBefore(ByVal oItem As M2Common.DB_1_0.ResolutionApprovalRow) As Boolean
        Return Main.Data.Cache.Util.GetResolutionCurrentStage(oItem.ResolutionID) < oItem.StageNum
    End Function

    ''' <summary>
    ''' Reads the cached ResolutionApproval rows rather than dsMain, and writes into a meeting
    ''' column only when that meeting's column exists, so meetings outside the range are ignored.
    ''' </summary>
    Private Sub Planner_InitRow(ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Dim colColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim dtDue As Date
        Dim rowResolution As ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(M2Common.Util.Nz(row.Cells("ResolutionID").Value, 0))

        If rowResolution Is Nothing Then Exit Sub

        ' The approvals are sorted by StageNum, so if two stages share a meeting, the later
        ' stage's description ends up in the cell.
        For Each row_Approval As M2Common.DB_1_0.ResolutionApprovalRow In DirectCast(Main.Data.Cache.ResolutionApproval.Select("ResolutionID=" & rowResolution.ResolutionID & " AND MeetingID Is Not Null", "StageNum"), M2Common.DB_1_0.ResolutionApprovalRow())
            If gridMain.DisplayLayout.Bands(0).Columns.Exists("MeetingID-" & row_Approval.MeetingID) Then
                colColumn = gridMain.DisplayLayout.Bands(0).Columns("MeetingID-" & row_Approval.MeetingID)
                row.Cells(colColumn).Value = row_Approval.Description

                If row_Approval.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Skipped Then
                    row.Cells(colColumn).Appearance.ForeColor = System.Drawing.Color.Gray
                    row.Cells(colColumn).Appearance.FontData.Strikeout = DefaultableBoolean.True
                Else
                    ' Resetting the appearance clears a gray strikeout left from an earlier
                    ' initialization of the same row.
                    row.Cells(colColumn).Appearance = Nothing
                End If

                ' Due-date shading applies only to stages not yet reached and to meetings that
                ' have a row.
                If HasIncompleteItemsBefore(row_Approval) AndAlso Not row_Approval.MeetingRow Is Nothing Then
                    dtDue = row_Approval.MeetingRow.ResolutionDueDate
                    ' The checks run from the nearest threshold outward: with 3 critical and 7
                    ' warning days and a due date on day 10, the cell is red from day 7 onward,
                    ' yellow on days 3 to 6, and cleared before day 3.
                    If Now >= dtDue.AddDays(-Main.App.PlannerCriticalDays) Then
                        row.Cells(colColumn).Appearance.BackColor = System.Drawing.Color.FromArgb(252, 200, 199)
                    ElseIf Now >= dtDue.AddDays(-Main.App.PlannerWarningDays) Then
                        row.Cells(colColumn).Appearance.BackColor = System.Drawing.Color.FromArgb(255, 244, 199)
                    Else
                        row.Cells(colColumn).Appearance.BackColor = Nothing
                    End If
                End If
            End If
        Next

    End Sub

    Private Sub gridMain_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridMain.ClickCellButton
        Planner_ClickCell(e.Cell)
    End Sub

    Private Sub gridMain_BeforeColRegionRemoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColRegionRemovedEventArgs) Handles gridMain.BeforeColRegionRemoved
        ' Cancelling every removal keeps the split created in Planner_InitForm, so the left pane
        ' cannot be closed.
        e.Cancel = True
    End Sub

    Private Sub gridMain_BeforeColRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColRegionSizeEventArgs) Handles gridMain.BeforeColRegionSize
    End Sub
#End Region

End Class

' Partial form code behind the meeting-minutes editor's attendance roll-call grid, the
' time-dimensions tab, default outlines, resolution numbering, and the communications and
' resolutions source grids. Every section reads and writes the shared dsMain dataset, scoped to
' the current record's MinutesID and MeetingID, and then refreshes the outline tree or task pane
' so the change shows. Attendance rows are built from the current meeting group's members,
' renumbered so voters come first, and checked for duplicates and missing statuses when the form
' validates. Edits to attendance rows set EBUserDataNeedsSync.
Option Compare Text

Imports MinuteTraq.MTCUtil

Imports M2Common
Imports MinuteTraqMisc
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabs
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinExplorerBar
Imports MinuteTraqDataClient.Util
Imports LMClientServices.ClassicServices
Imports Infragistics.Win
Imports System.Reflection
Imports LMClientServices
Imports M2Common.Logic
Imports M2Common.Model.Logic
Imports M2Common.Data
Imports M2Common.Data.HistoryApi
Imports MinutetraqGPTransferUtility


Partial Public Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop

#Region "Private Member Variables"
#End Region

#Region "Controls"
#End Region

#Region "Time Dimensions Section Methods"

    ''' <summary>
    ''' Selects the Time Mode tab and rebuilds the time grid before refreshing the task pane, then
    ''' opens the DurationMin cell of the active row for editing, or of row 0 when no row is active.
    ''' </summary>
    Public Sub OpenTimeDimensions()
        SetupTab("TimeMode", "Time Mode.png", "Time Dimensions", "Enter the Meeting timeline for each item.")
        mTimeGridHelper.RefreshTimeDimensionGrid()
        App.RefreshTaskPaneTasks()
        Dim iRowIndex As Integer = 0
        If gridTime.ActiveRow IsNot Nothing Then iRowIndex = gridTime.ActiveRow.Index
        InfragisticsUtil.Grid_EditCell(gridTime, iRowIndex, "DurationMin")
    End Sub

    ''' <summary>
    ''' Commits any in-progress row edit before navigating away, so a duration still being typed
    ''' reaches the data row rather than being left in the grid editor.
    ''' </summary>
    Public Sub CloseTimeDimensions()
        gridTime.PerformAction(UltraGridAction.CommitRow)
        NavigateHome()
        App.RefreshTaskPaneTasks()
    End Sub

    ''' <summary>
    ''' True only while the time tab is the selected tab page.
    ''' </summary>
    Private ReadOnly Property IsTimeDimensionsOpen() As Boolean
        Get
            Return pgeTime.Tab.Selected
        End Get
    End Property

    ''' <summary>
    ''' Sums Duration over every MinutesItem row of the current minutes, skipping rows whose
    ''' Duration is null, with 0 as the fallback argument when the SUM gives no value.
    ''' </summary>
    Private ReadOnly Property TotalMeetingTime() As Integer
        Get
            Return NzI(dsMain.MinutesItem.Compute("SUM(Duration)", "MinutesID=" & moRecord.MinutesID & " AND Duration Is Not Null"), 0)
        End Get
    End Property

    ''' <summary>
    ''' Integer division drops the remainder: a total of 3725 gives 62, and anything under 60 gives
    ''' 0.
    ''' </summary>
    Private ReadOnly Property TotalMeetingTimeMinutes() As Integer
        Get
            Return TotalMeetingTime \ 60
        End Get
    End Property

    Private Sub lblMeetingTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMeetingTime.Click
        OpenTimeDimensions()
    End Sub

    ''' <summary>
    ''' Has two modes. With updateDataRow False it only returns the media position estimate and
    ''' leaves the item alone. With updateDataRow True it writes the estimate into
    ''' item.MediaPosition and returns Nothing. When no meeting media exists, the update mode hands
    ''' the item to the time grid helper's CalcMediaIndex, and the query mode returns Nothing.
    ''' </summary>
    Private Function CalcMediaPositionFromStartTime(ByVal item As IHasTimestamp, ByVal updateDataRow As Boolean) As Decimal?
        If MeetingMedia IsNot Nothing Then
            ' The second argument is True whenever the media status is anything other than
            ' NoMedia.
            Dim pe As ElteVia.PresentationModels.MediaModels.MediaPositionEstimate = MeetingMedia.CalcMediaPositionFromStartTimeEx(item.StartTime.GetValueOrDefault, MeetingMedia.Status <> Enums.MediaStatus.NoMedia)
            If pe IsNot Nothing Then
                If updateDataRow = False Then
                    Return pe.PositionEstimate
                End If

                ' An estimate without a value leaves the item's existing MediaPosition unchanged.
                If pe.PositionEstimate.HasValue Then
                    item.MediaPosition = pe.PositionEstimate
                End If

                ' The position is still stored before this warning, so the user is told the chosen
                ' start time falls in a trimmed pause but is not stopped.
                If pe.ClosestTranscriptLineType = Enums.TranscriptLineType.PausedForAccommodation Then
                    MsgBox("The start time you have chosen corresponds with a pause that has been trimmed out of the video.", MsgBoxStyle.Information, "Start Time Value Warning")
                End If
            End If
            Return Nothing
        ElseIf updateDataRow Then
            mTimeGridHelper.CalcMediaIndex(item)
        End If
        Return Nothing
    End Function

#End Region

#Region "Default Outline"

    ''' <summary>
    ''' The local dsMain hides the form field of the same name, which is why the source tables are
    ''' reached through Me.dsMain. Merging MinutesItem and Minutes into a fresh DB gives the save
    ''' dialog its own dataset, along with the meeting type to store the outline under.
    ''' </summary>
    Public Sub SaveDefaultOutline()
        Dim dsMain As New M2Common.DB
        Try
            dsMain.Merge(Me.dsMain.MinutesItem)
            dsMain.Merge(Me.dsMain.Minutes)
            Dim dlgSaveDefaultOutline As New frmSaveDefaultOutline
            dlgSaveDefaultOutline.ShowForm(dsMain, moMeeting.MeetingTypeID)
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Saving Default Outline")
        End Try
    End Sub

    Public Sub ClearDefaultOutline()
        Dim dsMain As New M2Common.DB
        ' Any answer except Cancel goes ahead. The meeting type name is looked up with "Unknown"
        ' as the fallback text.
        If MsgBox("This will Clear the Default outline for Meeting Types: " & MinuteTraq.Main.Data.Cache.Util.GetMeetingTypeName(moMeeting.MeetingTypeID, "Unknown"), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Clear Default Outline?") <> MsgBoxResult.Cancel Then
            Try
                ' Brings the cached MeetingType row for this meeting into the empty local dataset,
                ' so MeetingType(0) on the next line is expected to be that row. Nulling its
                ' DefaultOutline and sending the dataset through MeetingTypeUpdate clears the
                ' stored outline.
                M2Common.Util.MergeRow(dsMain, Data.Cache.MeetingType.FindByMeetingTypeID(moMeeting.MeetingTypeID))
                dsMain.MeetingType(0).SetDefaultOutlineNull()
                Main.Data.MeetingTypeUpdate(dsMain)
                MsgBox("The default outline has been cleared for: " & MinuteTraq.Main.Data.Cache.Util.GetMeetingTypeName(moMeeting.MeetingTypeID, "Unknown") & ".", MsgBoxStyle.Information, "Default Outline Cleared")
            Catch ex As System.Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Clearing Default Outline")
            End Try
        End If
    End Sub

#End Region

#Region "Resolution Numbering"

    ''' <summary>
    ''' Declared WithEvents so that any new helper assigned by the NumberingHelper property is wired
    ''' to the handlers below without manual AddHandler calls.
    ''' </summary>
    Private WithEvents moNumberingHelper As FormalNumberingHelper

    ''' <summary>
    ''' Assigning to all items can touch many resolutions, so the whole tree is rebuilt rather than
    ''' single nodes.
    ''' </summary>
    Private Sub moNumberingHelper_AfterAssignToAll() Handles moNumberingHelper.AfterAssignToAll
        RefreshEntireTree()
        App.RefreshTaskPaneDetails()
    End Sub

    ''' <summary>
    ''' Keeps numbers unique within a LegiFileTypeID. Before a number is given to oResolution, every
    ''' resolution of the same type already holding that number has its number cleared and its tree
    ''' node redrawn. For example, assigning 12 to a resolution first strips 12 from any other
    ''' resolution of its type.
    ''' </summary>
    Private Sub moNumberingHelper_BeforeNumberAssigned(oResolution As M2Common.DB_1_0.ResolutionRow, oNumber As FormalNumber) Handles moNumberingHelper.BeforeNumberAssigned
        'See if we need to clear any number that is currently using this number
        Dim aoRows() As DataRow = dsMain.Resolution.Select("LegiFileTypeID=" & oResolution.LegiFileTypeID & " AND " & _
                                                              "ResolutionNum=" & oNumber.Value)
        For Each oRow As M2Common.DB_1_0.ResolutionRow In aoRows
            dsMain.Util.ResolutionClearNumber(oRow)

            UpdateTreeItem(GetMinutesItem(oRow), False)
        Next

    End Sub

    Private Sub moNumberingHelper_AfterNumberAssigned(oResolution As M2Common.DB_1_0.ResolutionRow) Handles moNumberingHelper.AfterNumberAssigned
        Dim oItem As M2Common.DB_1_0.MinutesItemRow = GetMinutesItem(oResolution)
        UpdateTreeItem(oItem, False)
    End Sub

    ''' <summary>
    ''' Creates the helper lazily. A new one is built when none exists, or when a non-zero year is
    ''' asked for that differs from the helper's Year. With the default 0 the existing helper is
    ''' reused whatever its year, so after NumberingHelper(2023), a call to NumberingHelper()
    ''' returns the 2023 helper and NumberingHelper(2024) replaces it.
    ''' </summary>
    Private ReadOnly Property NumberingHelper(Optional ByVal iYear As Integer = 0) As FormalNumberingHelper
        Get
            If moNumberingHelper Is Nothing OrElse (iYear <> 0 AndAlso moNumberingHelper.Year <> iYear) Then
                moNumberingHelper = New FormalNumberingHelper(dsMain, Nothing, moRecord, iYear)
            End If
            Return moNumberingHelper
        End Get
    End Property

    ''' <summary>
    ''' Starts at the top-level items in ItemNum order and lets the recursive overload walk each
    ''' subtree, passing True so CanClearResolutionNumber knows this is a clear-all.
    ''' </summary>
    Public Sub ClearResolutionNumbers()
        For Each oItemRow As DB_1_0.MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID IS NULL", "ItemNum")
            ClearResolutionNumbers(AgendaItemWrapperUtil.Wrap(oItemRow), True)
        Next

        App.RefreshTaskPaneDetails()
    End Sub

    ''' <summary>
    ''' Depth-first walk. The item itself is handled first, then its children in ItemNum order, each
    ''' with the same fClearingAll flag. A number is cleared only when the resolution row exists,
    ''' the cache rules allow it, and it actually has a number.
    ''' </summary>
    Private Sub ClearResolutionNumbers(oItem As IOutlineItem, fClearingAll As Boolean)
        'Used by ClearResolutionNumbers() to clear the number of the specified item
        If oItem.ItemType = Enums.MinutesItemType.Resolution Then
            Dim oResolution As DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(AgendaItemWrapperUtil.ResolutionID(oItem))
            If oResolution IsNot Nothing AndAlso Data.Cache.Util.CanClearResolutionNumber(oResolution, fClearingAll) _
                    AndAlso Not oResolution.IsResolutionNumNull() Then

                dsMain.Util.ResolutionClearNumber(oResolution)
                UpdateTreeItem(AgendaItemWrapperUtil.AsMinutesItem(oItem), False)
            End If
        End If

        For Each oChildItem As M2Common.DB_1_0.MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID=" & AgendaItemWrapperUtil.MinutesItemID(oItem), "ItemNum")
            ClearResolutionNumbers(AgendaItemWrapperUtil.Wrap(oChildItem), fClearingAll)
        Next
    End Sub

#End Region

#Region "Attendance Section Methods"

    ''' <summary>
    ''' Adds an attendance row for each group member who has none yet for this meeting. iSort counts
    ''' every member, including those skipped, so a new row's Sort is its position in the member
    ''' list. AttendanceReSort then renumbers everything, and the chairperson is checked off
    ''' afterwards.
    ''' </summary>
    Private Sub AttendanceFill()
        Dim iSort As Short = 1

        For Each oUser As M2Common.DB_1_0.UserAccountRow In MinuteTraq.Main.Data.Cache.Util.GetMembers(CurrentMeetingGroupID)
            'Make sure this user is not in the attendance list
            Dim oExistingAttendanceRow As M2Common.DB_1_0.AttendanceRow = _
                M2Common.Util.FindRow(dsMain.Attendance, "MeetingID=" & moRecord.MeetingID & " AND UserID=" & oUser.UserID, Nothing, DataViewRowState.CurrentRows)
            If oExistingAttendanceRow Is Nothing Then
                Dim oAttendanceRow As M2Common.DB_1_0.AttendanceRow = dsMain.Attendance.NewAttendanceRow()
                oAttendanceRow.MeetingID = moRecord.MeetingID
                oAttendanceRow.UserID = oUser.UserID
                ' Voter status, title and organization are copied at fill time. The title is
                ' written only when the cache returns one, leaving the column's default otherwise.
                oAttendanceRow.Voter = MinuteTraq.Main.Data.Cache.Util.IsUserVoterFor(oAttendanceRow.UserID, CurrentMeetingGroupID)
                oAttendanceRow.Sort = iSort
                oAttendanceRow.FullName = Main.Data.Cache.Util.GetUserFullName(oUser, "Unknown")
                Dim sTitle As String = Main.Data.Cache.Util.GetUserTitle(oUser.UserID, CurrentMeetingGroupID)
                If sTitle IsNot Nothing Then
                    oAttendanceRow.Title = sTitle
                End If
                oAttendanceRow.Organization = Data.AgencySettings.AgencyName
                dsMain.Attendance.AddAttendanceRow(oAttendanceRow)
            End If
            iSort += 1
        Next
        AttendanceReSort()
        AttendanceCheckOffChairperson()
        EBUserDataNeedsSync = True
    End Sub

    ''' <summary>
    ''' Does nothing when the group has no chairperson. Otherwise it marks only the first grid row
    ''' whose UserID matches the chairperson and whose Voter flag is False, and mirrors that into
    ''' the permissions module through the matching attendance row.
    ''' </summary>
    Private Sub AttendanceCheckOffChairperson()

        Dim oChairperson As M2Common.DB_1_0.UserAccountRow = MinuteTraq.Main.Data.Cache.Util.GetMeetingGroupChairperson(CurrentMeetingGroupID)
        If oChairperson Is Nothing Then Exit Sub
        For Each gridRowInner As UltraGridRow In gridAttendance.Rows
            If Not Convert.IsDBNull(gridRowInner.Cells.Item("UserID").Value) AndAlso CType(gridRowInner.Cells.Item("UserID").Value, Integer) = oChairperson.UserID AndAlso Not CType(gridRowInner.Cells.Item("Voter").Value, Boolean) Then
                gridRowInner.Cells.Item("Chairperson").Value = True
                Dim iAttendanceId As Long = NzI(gridRowInner.Cells.Item("AttendanceID").Value, 0)
                UserEBPermissionsViewModule.SetChairperson(FindRowT(Of DB_1_0.AttendanceRow)(dsMain.Attendance, "AttendanceID=" & iAttendanceId, Nothing, DataViewRowState.CurrentRows), True)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls AllPresent only when the current minutes have no AllPresent item yet, so repeated
    ''' calls do not add a second one.
    ''' </summary>
    Public Sub AttendanceMarkAllPresentIfNeeded()
        Dim dt As DataTable = dsMain.MinutesItem
        Dim aiRows() As DataRow = dt.Select("MinutesID=" & moRecord.MinutesID & _
                                            " and MinutesItemTypeID=" & Enums.MinutesItemType.AllPresent)
        If aiRows.Length <= 0 Then
            AllPresent()
        End If
    End Sub

    ''' <summary>
    ''' Requires an opening time, otherwise it warns and returns home without changing anything.
    ''' After filling the roster, each voter whose Arrived is still null gets the meeting date
    ''' merged with the opening time. Voters who already have an arrival keep it, and non-voters are
    ''' left alone.
    ''' </summary>
    Public Sub AttendanceFillArrivals()
        If txtOpened.IsEmpty Then
            MsgBox("You must have an opening time in the Call to Order section of the minutes to use this function.", MsgBoxStyle.Exclamation, "Opening Time is Blank")
            NavigateHome()
            Exit Sub
        End If
        AttendanceFill()
        For Each oAttendanceRow As M2Common.DB_1_0.AttendanceRow In dsMain.Attendance
            ' Deleted DataRows throw when their current values are read, so they are skipped.
            If oAttendanceRow.RowState <> DataRowState.Deleted Then
                If oAttendanceRow.Voter AndAlso oAttendanceRow.IsArrivedNull Then
                    oAttendanceRow.Arrived = M2Common.Util.DateTimeMerge(moRecord.MeetingRowByMeetingMinutes.MeetingDate, txtOpened.ValueDateTime)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirror of AttendanceFillArrivals, using the closing time to fill Departed for voters who
    ''' have no departure yet.
    ''' </summary>
    Public Sub AttendanceFillDepartures()
        If txtClosed.IsEmpty Then
            MsgBox("You must have a closing time for the meeting to use this function.", MsgBoxStyle.Exclamation, "Closing Time is Blank")
            NavigateHome()
            Exit Sub
        End If
        AttendanceFill()
        For Each oAttendanceRow As M2Common.DB_1_0.AttendanceRow In dsMain.Attendance
            If oAttendanceRow.RowState <> DataRowState.Deleted Then
                If oAttendanceRow.Voter AndAlso oAttendanceRow.IsDepartedNull Then
                    oAttendanceRow.Departed = M2Common.Util.DateTimeMerge(moRecord.MeetingRowByMeetingMinutes.MeetingDate, txtClosed.ValueDateTime)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prompts once per voter row being deleted. Cancelling any prompt cancels the entire multi-row
    ''' delete, including rows already confirmed.
    ''' </summary>
    Private Sub gridAttendance_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles gridAttendance.BeforeRowsDeleted
        For Each uggRow As UltraGridRow In e.Rows
            If CType(Nz(uggRow.Cells("Voter").Value, False), Boolean) Then
                If MsgBox("Deleting a Voter from the Roll-call can cause problems when inputting the Vote Records." & vbNewLine & _
                            "Are you sure you want to delete the attendance record for " & Ne(uggRow.Cells("FullName").Value, "this Voter."), _
                            MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Deleting Voter from Roll Call") = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The flag below makes AttendanceSortGrid run only on the first InitializeRow event, since it
    ''' is set there and not reset in this code.
    ''' </summary>
    Private ke As Boolean
    ''' <summary>
    ''' Voters are tinted blue. Non-voters whose UserID converts to True, meaning a nonzero ID, are
    ''' tinted yellow. Rows with neither get no tint and a hidden Voter cell.
    ''' </summary>
    Private Sub gridAttendance_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridAttendance.InitializeRow
        If CType(Nz(e.Row.Cells("Voter").Value, False), Boolean) Then
            e.Row.Appearance.BackColor = Color.FromArgb(235, 240, 249)
            e.Row.Cells("Voter").Hidden = False
        ElseIf CType(Nz(e.Row.Cells("UserID").Value, False), Boolean) Then
            e.Row.Appearance.BackColor = Color.FromArgb(255, 244, 199)
            e.Row.Cells("Voter").Hidden = False
        Else
            e.Row.Appearance.BackColor = Nothing
            e.Row.Cells("Voter").Hidden = True
        End If
        ' A null Chairperson cell is pushed to the permissions module as False for the matching
        ' attendance row.
        If Convert.IsDBNull(e.Row.Cells.Item("Chairperson").Value) Then
            Dim iAttendanceId As Long = NzL(e.Row.Cells.Item("AttendanceID").Value, 0)
            Dim oAttendance As DB_1_0.AttendanceRow = FindRowT(Of DB_1_0.AttendanceRow)(dsMain.Attendance, "AttendanceID=" & iAttendanceId, Nothing, DataViewRowState.CurrentRows)
            If oAttendance IsNot Nothing Then
                UserEBPermissionsViewModule.SetChairperson(oAttendance, False)
            End If
        End If
        If Not ke Then
            ke = True
            AttendanceSortGrid()
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the detail error check so validation messages follow the edit, and flags the EB user
    ''' data for sync.
    ''' </summary>
    Private Sub gridAttendance_AfterRowUpdate(sender As Object, e As RowEventArgs) Handles gridAttendance.AfterRowUpdate
        RefreshDetailError(True)
        EBUserDataNeedsSync = True
    End Sub

    ''' <summary>
    ''' Example: when the highest Sort present is 7 the new row gets 8. In an empty table the
    ''' fallback 0 gives 1.
    ''' </summary>
    Private Sub gridAttendance_AfterRowInsert(sender As Object, e As RowEventArgs) Handles gridAttendance.AfterRowInsert
        'Provides the unbound sort number for the inserted row 
        '+1 to increment to get the next one added to the end of the list.
        e.Row.Cells("Sort").Value = NzI(dsMain.Attendance.Compute("MAX(Sort)", String.Empty), 0) + 1
        EBUserDataNeedsSync = True
    End Sub

    ''' <summary>
    ''' The FullName column's value list holds user IDs. The selected entry's value is copied into
    ''' UserID, and a value of 0 or less stores DBNull instead.
    ''' </summary>
    Private Sub gridAttendance_CellListSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridAttendance.CellListSelect
        'Provides the unbound connecting value from the member grid column to set the UESRID in the datasource
        If e.Cell.Column.Key = "FullName" Then
            Dim iUserID As Integer = NzI(e.Cell.Column.ValueList.GetValue(e.Cell.Column.ValueList.SelectedItemIndex), 0)
            e.Cell.Row.Cells("UserID").Value = IIf(iUserID > 0, iUserID, DBNull.Value)
        End If
    End Sub

    ''' <summary>
    ''' While the user types a name, the text is looked up in the value list. A negative ID, meaning
    ''' no match, clears UserID so the row is not left pointing at the previously chosen user.
    ''' </summary>
    Private Sub gridAttendance_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridAttendance.CellChange
        'Allows you to type to look for a specific name.
        If e.Cell.Column.Key = "FullName" Then
            Dim iUserID As Integer
            e.Cell.Column.ValueList.GetValue(ToStringOrNothing(e.Cell.EditorResolved.Value), iUserID)
            If iUserID < 0 Then
                e.Cell.Row.Cells("UserID").Value = DBNull.Value
            End If
        End If

        If e.Cell.Column.Key = "Chairperson" Then
            Dim oAttendance As DB_1_0.AttendanceRow = dsMain.Attendance.FindByAttendanceID(NzL(e.Cell.Row.Cells("AttendanceID").Value, 0))
            ' Reads the editor's pending value, because CellChange fires before the cell value is
            ' committed.
            Dim fCheck As Boolean = CType(e.Cell.EditorResolved.Value, Boolean)
            If oAttendance IsNot Nothing Then
                UserEBPermissionsViewModule.SetChairperson(oAttendance, fCheck)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a name is committed and UserID maps to a cached user, the row's Organization becomes
    ''' the agency name and its Title the user's title in the current group, when one exists.
    ''' </summary>
    Private Sub gridAttendance_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridAttendance.AfterCellUpdate
        'Updates the like values to the other updated values of the updated grid row
        If e.Cell.Column.Key = "FullName" Then
            Dim iUserID As Integer = NzI(e.Cell.Row.Cells.Item("UserID").Value, 0)
            Dim oUser As M2Common.DB_1_0.UserAccountRow = Data.Cache.UserAccount.FindByUserID(iUserID)
            If oUser IsNot Nothing Then
                e.Cell.Row.Cells("Organization").Value = Data.AgencySettings.AgencyName
                Dim sTitle As String = Main.Data.Cache.Util.GetUserTitle(oUser.UserID, Me.CurrentMeetingGroupID)
                If sTitle IsNot Nothing Then
                    e.Cell.Row.Cells("Title").Value = sTitle
                End If
                ' A numeric cell value is a user ID from the list. It is replaced with that
                ' entry's display text so the name, not the number, is shown.
                If (IsNumeric(e.Cell.Value)) Then 'if it is not numeric we are probably within the Resource SELECT-->
                    Dim iIndex As Integer = 0
                    e.Cell.Value = e.Cell.Column.ValueList.GetText(Nz(e.Cell.Value, 0), iIndex)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips the checks until the dataset and record are loaded. UpdateData first commits pending
    ''' grid edits so both checks see them. When both checks fail, the status message overwrites the
    ''' duplicate message, so only the latter is shown.
    ''' </summary>
    Private Sub gridAttendance_Validate(ByVal sender As Object, ByVal e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) Handles gridAttendance.Validate
        If dsMain Is Nothing OrElse moRecord Is Nothing Then Exit Sub

        gridAttendance.UpdateData()
        Dim sError As String = Nothing
        'Make sure there are no attendance rows for the same person
        If Not IsValidUniqueConstraint(dsMain.Attendance, "MeetingID, UserID", "MeetingID = " & moRecord.MeetingID & " AND UserID IS Not Null") Then
            sError = "You can NOT list the same user more than once on the roll-call." & vbNewLine & _
                     "Please fix the roll-call so each person is only listed once."
        End If

        'Make sure attendance status select for each person (unless this is the Recap Minutes)
        If moRecord.MeetingRowByMeetingMinutes.MeetingStatusID <> Enums.MeetingStatus.RecapMinutes _
                AndAlso FindRow(dsMain.Attendance, "MeetingID = " & moRecord.MeetingID & " AND AttendanceStatusID IS NULL", Nothing, DataViewRowState.CurrentRows) IsNot Nothing Then
            sError = "All Attendance records must have a status."
        End If

        If Not String.IsNullOrEmpty(sError) Then
            e.SetError(sError)
            NavigateRollCall()
        End If
    End Sub

    ''' <summary>
    ''' Voters get Sort 1..n in the order GetVoters returns them, counting only those with an
    ''' attendance row. Non-voter rows then continue the sequence, ordered by their old Sort,
    ''' Organization and FullName. For example, with three voters present and two non-voters, the
    ''' voters get 1 to 3 and the non-voters 4 and 5. Values are assigned only when they differ, to
    ''' avoid needless row modifications.
    ''' </summary>
    Private Sub AttendanceReSort()
        Dim iSort As Short = 1
        'Make sure we have at least had a look at these members to ensure their connection to the current group.
        For Each oUser As M2Common.DB_1_0.UserAccountRow In MinuteTraq.Main.Data.Cache.Util.GetVoters(CurrentMeetingGroupID)
            Dim oAttendanceRow As DB_1_0.AttendanceRow = _
                M2Common.Util.FindRowT(Of DB_1_0.AttendanceRow)(dsMain.Attendance, "UserID=" & oUser.UserID, Nothing, DataViewRowState.CurrentRows)
            If oAttendanceRow IsNot Nothing Then
                If oAttendanceRow.Sort <> iSort Then
                    oAttendanceRow.Sort = iSort
                End If
                iSort += 1
            End If
        Next
        For Each oNonVoterRow As M2Common.DB_1_0.AttendanceRow In dsMain.Attendance.Select("Voter = False", "Sort,Organization, FullName")
            If oNonVoterRow.Sort <> iSort Then
                oNonVoterRow.Sort = iSort
            End If
            iSort += 1
        Next
        AttendanceSortGrid()
    End Sub

    ''' <summary>
    ''' The second argument of SortedColumns.Add is "descending", so voters (True) come first, then
    ''' ascending Sort, with FullName breaking ties.
    ''' </summary>
    Private Sub AttendanceSortGrid()
        gridAttendance.DisplayLayout.Bands(0).SortedColumns.Clear()
        gridAttendance.DisplayLayout.Bands(0).SortedColumns.Add("Voter", True)
        gridAttendance.DisplayLayout.Bands(0).SortedColumns.Add("Sort", False)
        gridAttendance.DisplayLayout.Bands(0).SortedColumns.Add("FullName", False)
    End Sub

#End Region

#Region "Communications Grid"

    Private Sub gridCommunications_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridCommunications.AfterSelectChange
        RefreshMainForm()
    End Sub

    ''' <summary>
    ''' A double-click adds the selected rows to the outline tree at the root, the same way a drop
    ''' with no target node would.
    ''' </summary>
    Private Sub gridCommunications_DoubleClick(sender As Object, e As EventArgs) Handles gridCommunications.DoubleClick
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridCommunications.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub

    ''' <summary>
    ''' Rows with no matching communication keep their default look. Any exception while colouring
    ''' is swallowed so grid loading continues.
    ''' </summary>
    Private Sub gridCommunications_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridCommunications.InitializeRow
        'gets the minutes item record and returns the appearance row values needed to show the item is being used in the minutes.
        Try
            Dim oRow As M2Common.DB_1_0.CommunicationRow = dsMain.Communication.FindByCommunicationID(NzL(e.Row.Cells("CommunicationID").Value, 0))
            If oRow Is Nothing Then Exit Sub
            InfragistsDataUtil.UltraGrid_ColorMinutesItemRow(oRow, moRecord.MinutesID, moRecord.MeetingID, dsMain, e.Row)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gridCommunications_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles gridCommunications.MouseDown
        InfragisticsUtil.Grid_MouseDown(gridCommunications, e, False)
    End Sub

    ''' <summary>
    ''' The drag carries the selected grid rows as the data, with a Copy effect, so the source grid
    ''' keeps its rows.
    ''' </summary>
    Private Sub gridCommunications_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridCommunications.SelectionDrag
        'Clear the tree selection
        treeMain.SelectedNodes.Clear()
        'Setting this member variable to false indicates that we are focussed on the tree, not the grid
        mfSectionSelected = False

        gridCommunications.DoDragDrop(gridCommunications.Selected.Rows, DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' Only the first selected row is used when several are selected. The result is Nothing when
    ''' none is selected or no matching row is found.
    ''' </summary>
    Private Function GetSelectedCommunicationFromGrid() As M2Common.DB_1_0.CommunicationRow
        If gridCommunications.Selected.Rows.Count = 0 Then
            Return Nothing
        Else
            Return dsMain.Communication.FindByCommunicationID(gridCommunications.Selected.Rows(0).Cells("CommunicationID").Value)
        End If
    End Function

#End Region

#Region "Resolution Grid"

    Private Sub gridResolutions_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridResolutions.AfterSelectChange
        RefreshMainForm()
    End Sub

    ''' <summary>
    ''' Same behaviour as the communications grid double-click, applied to the selected resolutions.
    ''' </summary>
    Private Sub gridResolutions_DoubleClick(sender As Object, e As EventArgs) Handles gridResolutions.DoubleClick
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridResolutions.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub

    Private Sub gridResolutions_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles gridResolutions.MouseDown
        InfragisticsUtil.Grid_MouseDown(gridResolutions, e, False)
    End Sub


#End Region

End Class

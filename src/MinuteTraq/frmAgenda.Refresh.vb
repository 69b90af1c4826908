' Option Compare Text makes string comparisons case-insensitive. This part of the agenda form
' reloads its side grids (resolutions, speaker signup, public hearings, communications and
' minutes) and refreshes the value lists, toolbar state, tab captions and meeting drop-down that
' depend on them. It also runs the meeting time grid and the saving and clearing of a meeting
' type's default outline. Each Requery method fetches rows from Main.Data only when GetData is
' true, passes them through RemoveWorkingData or MergeWithoutWorkingData, and merges them into the
' shared dsMain dataset. It then rebinds its grid and calls Main.App.RefreshTaskPaneDetails. Most
' members read moRecord, the current agenda row, without checking it for Nothing.
Option Compare Text

#Region " Imports "

Imports System.Configuration.Install
Imports System.Deployment.Application
Imports System.Runtime.InteropServices

Imports log4net
Imports LMClassicServiceClient
Imports LMClassicServiceClient.Clients

Imports M2Common
Imports M2Common.DBConstants
Imports M2Common.SerializationUtil
Imports M2Common.Tree
Imports M2Generator35
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinExplorerBar
#End Region

Partial Public Class frmAgenda
	Inherits Form
	Implements IFormWithOutline


#Region " Rollup - Requery "
	''' <summary>
	''' A filter value of "0" hides the MeetingID column and sends Nothing as the meeting argument.
	''' Otherwise the value is passed on. The meeting group ID is sent only while the filter's
	''' CheckedIndex is 0 or 1.
	''' </summary>
	Public Sub RequeryResolutions(Optional ByVal GetData As Boolean = True)
		Dim sMeetingFilter As String = Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterMeeting.Value)
		Dim bVisible As Boolean = (sMeetingFilter <> "0")
		gridResolutions.DisplayLayout.Bands(0).Columns("MeetingID").Hidden = Not bVisible

		If GetData Then
			Dim loDB As DB = Main.Data.ResolutionMeetingFind( _
			  moRecord.MeetingID, _
			  Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterStatus.Value), _
			  Util.IIfT(sMeetingFilter = "0", Nothing, sMeetingFilter), _
			  Util.IIfT(Main.App.MainForm.optResolutionFilterMeeting.CheckedIndex < 2, miMeetingGroupID.ToString, Nothing))

			' Like the other Requery methods, the fetched set goes through RemoveWorkingData
			' before it reaches dsMain.
			loDB = RemoveWorkingData(loDB)
			' DataSet.Merge adds and updates rows but never removes them, so attachments from an
			' earlier query would stay in dsMain unless the table is cleared first.
			dsMain.Attachment.Clear()
			dsMain.Merge(loDB)
			dsMain.ResolutionApproval.RejectChanges() 'Otherwise the disposal will call for delete confirmation
		End If

		' _ResDataViewCache holds this meeting's tagged agenda items sorted by ResolutionID. It
		' exists only while DataBind and Grid_ReInitializeAll run and is Nothing again afterwards,
		' so any code that reads it must run inside those calls.
		_ResDataViewCache = New DataView(dsMain.AgendaItem, "TagID IS NOT NULL", "ResolutionID ASC", DataViewRowState.CurrentRows)
		gridResolutions.DataBind()
		InfragisticsUtil.Grid_ReInitializeAll(gridResolutions)
		_ResDataViewCache = Nothing

		Main.App.RefreshTaskPaneDetails()
	End Sub
	''' <summary>
	''' The result is first merged into a fresh DB so that RemoveWorkingData receives a DB. Only its
	''' SpeakerSignup table is then merged into dsMain.
	''' </summary>
	Public Sub RequerySpeakerSignup(Optional ByVal GetData As Boolean = True)
		If GetData Then
			Dim loDB As New DB
			loDB.Merge(Main.Data.SpeakerSignupGet(moRecord.MeetingID))
			loDB = RemoveWorkingData(loDB)
			dsMain.Merge(loDB.SpeakerSignup)
		End If

		mSpeakerSignupGridHandler.ReloadGrid()

		Main.App.RefreshTaskPaneDetails()
	End Sub
	''' <summary>
	''' PreserveChanges goes to DataSet.Merge. When it is True, rows the user has edited in dsMain
	''' keep their current values over the incoming ones. The grid's MeetingID filter must already
	''' have a first condition, which is pointed at this meeting before binding.
	''' </summary>
	Public Sub RequeryPublicHearings(Optional ByVal GetData As Boolean = True, Optional ByVal PreserveChanges As Boolean = True)
		gridPublicHearings.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions(0).CompareValue = moRecord.MeetingID

		If GetData Then
			Dim loDB As DB = Main.Data.PublicHearingGet(0, Nothing, Nothing, Nothing, moRecord.MeetingID)
			loDB = RemoveWorkingData(loDB)
			dsMain.Merge(loDB, PreserveChanges)
		End If

		gridPublicHearings.DataBind()

		Main.App.RefreshTaskPaneDetails()
	End Sub
	Public Sub RequeryCommunications(Optional ByVal GetData As Boolean = True)
		gridCommunications.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions(0).CompareValue = moRecord.MeetingID

		If GetData Then
			' The query asks for communications of this meeting only, and the grid filter above
			' limits the display to the same meeting.
			MergeWithoutWorkingData(Main.Data.CommunicationFind(Nothing, Nothing, Nothing, Nothing, False, moRecord.MeetingID, 0, 0))
		End If

		gridCommunications.DataBind()

		Main.App.RefreshTaskPaneDetails()
	End Sub
	Public Sub RequeryMinutes(Optional ByVal GetData As Boolean = True)
		gridMinutes.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions(0).CompareValue = moRecord.MeetingID
		' The Opened filter compares against this meeting's date. The meeting must be present in
		' Main.Data.Cache.Meeting, or FindByMeetingID returns Nothing and reading MeetingDate
		' fails.
		gridMinutes.DisplayLayout.Bands(0).ColumnFilters("Opened").FilterConditions(0).CompareValue = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID).MeetingDate

		If GetData Then
			MergeWithoutWorkingData(Main.Data.MinutesGetUnaccepted())
		End If

		' _MinutesDataViewCache lists this agenda's items ordered by AcceptMinutesID. Like the
		' resolution view, it is valid only during DataBind.
		_MinutesDataViewCache = New DataView(dsMain.AgendaItem, "AgendaID=" & moRecord.AgendaID, "AcceptMinutesID ASC", DataViewRowState.CurrentRows)
		gridMinutes.DataBind()
		_MinutesDataViewCache = Nothing

		Main.App.RefreshTaskPaneDetails()
	End Sub
#End Region

#Region " Rollup - ValueLists "
	''' <summary>
	''' Refresh all value lists in the side tabs
	''' </summary>
	Private Sub RefreshTemplates()
		Main.App.RefreshTemplatesForAgendaOrMinutes(tbForm, True)
	End Sub
	Private Sub RefreshValueLists()
		' The lists in this block load once per form. After mfStaticValueListsLoaded is set they are skipped, while
		' the lists below reload on every call.
		If Not mfStaticValueListsLoaded Then
			InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("ResolutionStatus"), Main.Data.Cache.ResolutionStatus, "ResolutionStatusName", Nothing, Nothing)

			InfragisticsUtil.TableToValueList(gridPublicHearings.DisplayLayout.ValueLists("PublicHearingStatus"), Main.Data.Cache.PublicHearingStatus, "PublicHearingStatusName", Nothing, Nothing)
			InfragisticsUtil.TableToValueList(gridCommunications.DisplayLayout.ValueLists("CommunicationStatus"), Main.Data.Cache.CommunicationStatus, "CommunicationStatusName", Nothing, Nothing)
			InfragisticsUtil.TableToValueList(gridMinutes.DisplayLayout.ValueLists("MinutesStatus"), Main.Data.Cache.MinutesStatus, "MinutesStatusName", Nothing, Nothing)

			InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("UserLookup"), Main.Data.Cache.LegiLookup, "LegiLookupName", Nothing, Nothing)
			InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("UserUser"), Main.Data.Cache.UserAccount, "UserName", Nothing, Nothing)
			InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("UserDepartment"), Main.Data.Cache.Department, "DepartmentName", Nothing, Nothing)

			mfStaticValueListsLoaded = True
		End If

		' Department fills two lists: UserDepartment once per form and Department on every call.
		InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("LegiFileType"), Main.Data.Cache.LegiFileType, "LegiFileTypeName", Nothing, Nothing)
		InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName", Nothing, Nothing)
		InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("ResolutionCategory"), Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", Nothing, Nothing)

		' The display member is a format pattern over MeetingDate. Resolutions and hearings show
		' the short date with a two-digit year, while the minutes list at the end uses a
		' four-digit year and the weekday.
		InfragisticsUtil.TableToValueList(gridResolutions.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "{MeetingDate:M/d/yy h:mm tt}", Nothing, Nothing)
		InfragisticsUtil.TableToValueList(gridPublicHearings.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "{MeetingDate:M/d/yy h:mm tt}", Nothing, Nothing)

		' The "Inactive=False" filter offers only active communication types.
		InfragisticsUtil.TableToValueList(gridCommunications.DisplayLayout.ValueLists("CommunicationType"), Main.Data.Cache.CommunicationType, "CommunicationTypeName", "Inactive=False", Nothing)

		InfragisticsUtil.TableToValueList(gridMinutes.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt (ddd)}", Nothing, Nothing)
	End Sub
#End Region

#Region " ToolBars "
	''' <summary>
	''' mfRefreshingToolbar is True while tool states change and is reset before the captions and
	''' report list are updated.
	''' </summary>
	Private Sub RefreshToolbar()
		mfRefreshingToolbar = True

		Dim lfIsNewRecord As Boolean
		If moRecord IsNot Nothing Then
			lfIsNewRecord = (moRecord.RowState = DataRowState.Added)
		Else
			lfIsNewRecord = True
		End If

		' Each open command needs a record whose Generated value is set, plus either a local work
		' path for that version or a stored file format for it.
		tbForm.Tools("AgendaOpenFull").SharedProps.Enabled = (moRecord IsNot Nothing) AndAlso (Not moRecord.IsGeneratedNull) AndAlso ((msWorkPath IsNot Nothing) OrElse Not moRecord.IsFileFormatNull)
		tbForm.Tools("AgendaOpenPublic").SharedProps.Enabled = (moRecord IsNot Nothing) AndAlso (Not moRecord.IsGeneratedNull) AndAlso ((msWorkPathPublic IsNot Nothing) OrElse Not moRecord.IsFileFormatPublicNull)
		tbForm.Tools("AgendaOpenBoard").SharedProps.Enabled = (moRecord IsNot Nothing) AndAlso (Not moRecord.IsGeneratedNull) AndAlso ((msWorkPathBoard IsNot Nothing) OrElse Not moRecord.IsFileFormatBoardNull)
		tbForm.Tools("AgendaOpenStaff").SharedProps.Enabled = (moRecord IsNot Nothing) AndAlso (Not moRecord.IsGeneratedNull) AndAlso ((msWorkPathStaff IsNot Nothing) OrElse Not moRecord.IsFileFormatStaffNull)

		' The parent AgendaOpen tool is enabled when at least one of the four versions can be
		' opened.
		tbForm.Tools("AgendaOpen").SharedProps.Enabled = tbForm.Tools("AgendaOpenFull").SharedProps.Enabled _
		  OrElse tbForm.Tools("AgendaOpenPublic").SharedProps.Enabled _
		  OrElse tbForm.Tools("AgendaOpenBoard").SharedProps.Enabled _
		  OrElse tbForm.Tools("AgendaOpenStaff").SharedProps.Enabled

		' The sync tool is hidden entirely when the integration is off. When it is on, it is
		' enabled only for published agendas, and its tooltip is copied to the status text so both
		' explain the state.
		tbForm.Tools("AgendaGPSync").SharedProps.Visible = Main.App.TallerioPlatformIntegrationEnabled
		If Main.App.TallerioPlatformIntegrationEnabled Then
			' Add publish ability for agendas
			If IsAgendaPublished Then
				' Enable publish to Tallerio Platform for agenda publish
				tbForm.Tools("AgendaGPSync").SharedProps.Enabled = True
				tbForm.Tools("AgendaGPSync").SharedProps.ToolTipText = "Publish contents to Tallerio Platform"
			Else
				' Disable agenda publish to Tallerio Platform if agenda isn't published
				tbForm.Tools("AgendaGPSync").SharedProps.Enabled = False
				tbForm.Tools("AgendaGPSync").SharedProps.ToolTipText = "Only published and saved agendas may be synchronized"
			End If
			tbForm.Tools("AgendaGPSync").SharedProps.StatusText = tbForm.Tools("AgendaGPSync").SharedProps.ToolTipText
		End If

		RefreshToolbarMode()

		mfRefreshingToolbar = False
		' Captions come from Main.App.Terminology, so the four versions show the installation's
		' own wording.
		tbForm.Tools("AgendaOpenFull").SharedProps.Caption = Main.App.Terminology.FullAgenda
		tbForm.Tools("AgendaOpenPublic").SharedProps.Caption = Main.App.Terminology.PublicAgenda
		tbForm.Tools("AgendaOpenBoard").SharedProps.Caption = Main.App.Terminology.BoardAgenda
		tbForm.Tools("AgendaOpenStaff").SharedProps.Caption = Main.App.Terminology.StaffAgenda
		' History is offered only for an agenda that has a positive AgendaID.
		tbForm.Tools("ViewAgendaHistory").SharedProps.Enabled = (moRecord IsNot Nothing AndAlso moRecord.AgendaID > 0)

		InfragisticsUtil.AddSupplementalReportTemplates(InfragisticsUtil.GetListTool(tbForm, "ListReports", False), TemplateType.SupplementalReports)
	End Sub
	Private Sub RefreshToolbarMode()
		' The three check tools mirror the form's current modes: editor open, time tab selected
		' and requests tab open.
		InfragisticsUtil.GetCheckTool(tbForm, "AgendaEditMode", False).InitializeChecked(IsEditorOpen)
		InfragisticsUtil.GetCheckTool(tbForm, "AgendaTimeMode", False).InitializeChecked(IsTimeDimensionsOpen)
		InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewUpdateRequests", False).InitializeChecked(IsRequestsTabOpen)
	End Sub
#End Region

#Region " TabItems "
	Private Sub RefreshTabItemCounts()
		' "Update Requests" tab
		Dim lnCount As Integer = dsMain.AgendaUpdateRequest.Select("Reviewed is NULL").Length
		InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewUpdateRequests", False).SharedProps.Caption = Util.IIfT(lnCount = 0, "Requests", "Requests (" & lnCount & ")")

		' "View Changes tab" tab
		Dim lnChangesCount As Integer = Main.App.ChangesGrid_ChangedItemCount(dsMain, moRecord.AgendaID, 0, ChangeIndicatorSelectedDate)
		InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewChanges", False).SharedProps.Caption = Util.IIfT(lnChangesCount = 0, "Changes", "Changes (" & lnChangesCount & ")")

		' "Resolutions" tab
		Dim lnResolutionCount As Integer
		' A resolution counts only if no agenda item uses it yet and IsResolutionForMeeting
		' accepts it for this meeting.
		For Each loRow As DB_1_0.ResolutionRow In dsMain.Resolution
			If GetAgendaItem(loRow) Is Nothing AndAlso dsMain.Util.IsResolutionForMeeting(loRow, moRecord.MeetingID, False) Then
				lnResolutionCount += 1
			End If
		Next
		SetTabText(pgeResolutions.Tab, lnResolutionCount)

		' "Communications" tab
		Dim lnCommCount As Integer
		' Communications and public hearings count whenever no agenda item uses them, with no
		' meeting check here.
		For Each loRow As DB_1_0.CommunicationRow In dsMain.Communication
			If GetAgendaItem(loRow) Is Nothing Then lnCommCount += 1
		Next
		SetTabText(pgeCommunications.Tab, lnCommCount)

		' "Public Hearings" tab
		Dim lnPHCount As Integer
		For Each loRow As DB_1_0.PublicHearingRow In dsMain.PublicHearing
			If GetAgendaItem(loRow) Is Nothing Then lnPHCount += 1
		Next
		SetTabText(pgePublicHearings.Tab, lnPHCount)

		' "Speaker Signup" tab
		SetTabText(pgePublicSpeakers.Tab, mSpeakerSignupGridHandler.GetFilledRows(True))

	End Sub
#End Region

#Region " Drop-Down Filter "
	Private Sub RefreshMeetings()
		Dim lnMeetingID As Integer
		Dim loGrid As Infragistics.Win.UltraWinToolbars.ListTool = Util.Cast(Of Infragistics.Win.UltraWinToolbars.ListTool)(tbForm.Tools("Meetings"))
		' Without a record, lnMeetingID stays 0.
		If moRecord IsNot Nothing Then lnMeetingID = moRecord.MeetingID

		' The selection is cleared before the items are removed, so no index points into the
		' emptied list.
		loGrid.SelectedItemIndex = -1
		loGrid.ListToolItems.Clear()

		Dim loItem As Infragistics.Win.UltraWinToolbars.ListToolItem

		' The list holds the current meeting plus every meeting in miMeetingGroupID whose
		' MeetingStatusID is 10, ordered by MeetingDate. Each item is keyed by its MeetingID as
		' text.
		Dim laRows() As DataRow = Main.Data.Cache.Meeting.Select("MeetingID = " & lnMeetingID & " OR (DepartmentID = " & miMeetingGroupID & " AND MeetingStatusID = " & 10 & ")", "MeetingDate")
		For Each loRowBase As DataRow In laRows
			Dim loRow As DB_1_0.MeetingRow = DirectCast(loRowBase, DB_1_0.MeetingRow)
			loItem = loGrid.ListToolItems.Add(loRow.MeetingID.ToString, loRow.MeetingDate.ToString("MM/dd/yyyy hh:mm tt (ddd)") & " - " & loRow.MeetingTypeRow.MeetingTypeName)

			Util.FindRowT(Of DB_1_0.AgendaRow)(Main.Data.Cache.Agenda, "MeetingID=" & loRow.MeetingID, Nothing, DataViewRowState.CurrentRows)
		Next

		' The current meeting is found by that key. If it is not in the list, nothing is selected.
		loItem = loGrid.ListToolItems(CStr(lnMeetingID))
		If loItem IsNot Nothing Then
			loGrid.SelectedItemIndex = loItem.Index 'Select meeting 
		End If
	End Sub
#End Region

#Region "Refresh Row"
	Private Sub RefreshResolution(ByVal ResolutionID As Integer)
		' Grid_RefreshRow is called with FireInitializeRow, so the row's calculated cells are
		' rebuilt like those of a newly loaded row. The three methods below do the same for their
		' grids.
		InfragisticsUtil.Grid_RefreshRow(gridResolutions, "ResolutionID", ResolutionID.ToString, RefreshRow.FireInitializeRow)
	End Sub
	Private Sub RefreshCommunication(ByVal CommunicationID As Integer)
		InfragisticsUtil.Grid_RefreshRow(gridCommunications, "CommunicationID", CommunicationID.ToString, RefreshRow.FireInitializeRow)
	End Sub
	Private Sub RefreshPublicHearing(ByVal PublicHearingID As Integer)
		InfragisticsUtil.Grid_RefreshRow(gridPublicHearings, "PublicHearingID", PublicHearingID.ToString, RefreshRow.FireInitializeRow)
	End Sub
	Private Sub RefreshMinutes(ByVal MinutesID As Integer)
		InfragisticsUtil.Grid_RefreshRow(gridMinutes, "MinutesID", MinutesID.ToString, RefreshRow.FireInitializeRow)
	End Sub
#End Region

#Region " Meeting Time Dimensions: Open and Close"
	Public Sub OpenTimeDimensions()
		' The tab is selected before the grid is reinitialized. Editing then starts in DurationMin
		' on the active row, or on row 0 when no row is active.
		tabOuter.SelectedTab = pgeTime.Tab
		RefreshTimeDimensionGrid()

		Dim lnRowIndex As Integer = 0
		If gridTime.ActiveRow IsNot Nothing Then
			lnRowIndex = gridTime.ActiveRow.Index
		End If
		InfragisticsUtil.Grid_EditCell(gridTime, lnRowIndex, "DurationMin")
	End Sub
	Public Sub CloseTimeDimensions()
		' Leaving edit mode before switching tabs lets a pending duration or start edit pass
		' through AfterCellUpdate first.
		gridTime.PerformAction(UltraGridAction.ExitEditMode)
		tabOuter.SelectedTab = pgeAddItems.Tab
	End Sub
	Private ReadOnly Property IsTimeDimensionsOpen() As Boolean
		Get
			Return pgeTime.Tab.Selected
		End Get
	End Property
#End Region

#Region " Meeting Time Dimensions "
	Private Sub RefreshTimeDimensionGrid()
		' Reinitializing fires InitializeRow for every row, and RefreshSort(True) reorders the
		' rows after their values change.
		InfragisticsUtil.Grid_ReInitializeAll(gridTime)
		gridTime.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
	End Sub

	Private Sub RefreshTimeDimensionTotal()

		' The test uses whole minutes, so a total under 60 seconds still shows the prompt. For
		' example, durations of 1800 and 2700 seconds add up to 4500, so a meeting starting at
		' 7:00 PM shows "7:00 PM to 8:15 PM" followed by the duration in brackets.
		If TotalMeetingTimeMinutes <= 0 Then
			lblMeetingTime.Text = "Click to Schedule Items"

		Else
			Dim ldStart As Date = moRecord.MeetingRow.MeetingDate
			Dim ldEnd As Date = ldStart.AddSeconds(TotalMeetingTime)
			lblMeetingTime.Text = ldStart.ToString("h:mm tt") & " to " & ldEnd.ToString("h:mm tt") & "  [" & Util.Duration(ldStart, ldEnd, True) & "]"
		End If

	End Sub
	Private Sub gridTime_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTime.InitializeRow
		Dim loRow As DB_1_0.AgendaItemRow = dsMain.AgendaItem.FindByAgendaItemID(CInt(e.Row.Cells("AgendaItemID").Value))
		If loRow IsNot Nothing Then
			' Only rows that belong to this agenda and have an ItemNum get their display cells
			' filled.
			If moRecord IsNot Nothing AndAlso moRecord.AgendaID = loRow.AgendaID Then
				If Not loRow.IsNull("ItemNum") Then
					e.Row.Cells("OutlineNum").Value = MTUtil.GetOutlineNumFull(loRow, ".", True)
					Dim lsItemTitle As String = Main.Data.Cache.Util.GetItemTitle(loRow, False, False, True)
					' The title is indented three spaces per outline level, so a level-2 item gets
					' six leading spaces.
					e.Row.Cells("ItemTitle").Value = lsItemTitle.PadLeft(lsItemTitle.Length + MTUtil.GetLevel(loRow) * 3)
					e.Row.Appearance.FontData.Bold = Util.IIfT(loRow.MinutesItemTypeID = 70, Infragistics.Win.DefaultableBoolean.True, Infragistics.Win.DefaultableBoolean.Default)

					If loRow.IsDurationNull Then
						e.Row.Cells("DurationMin").Value = DBNull.Value
					Else
						' Duration is stored in seconds and shown in whole minutes, so 150 seconds
						' displays as 2.
						e.Row.Cells("DurationMin").Value = loRow.Duration \ 60
					End If
				End If
			End If
		End If
	End Sub

	Private ReadOnly Property TotalMeetingTime() As Integer
		Get
			' SUM over no matching rows gives DBNull, and NzI turns that into 0. The result is in
			' seconds.
			Return Util.NzI(dsMain.AgendaItem.Compute("SUM(Duration)", "AgendaID=" & moRecord.AgendaID & " AND Duration Is Not Null"), 0)
		End Get
	End Property
	Private ReadOnly Property TotalMeetingTimeMinutes() As Integer
		Get
			Return TotalMeetingTime \ 60
		End Get
	End Property

	Private Sub lblMeetingTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMeetingTime.Click
		OpenTimeDimensions()
	End Sub
	Private Sub gridTime_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridTime.AfterCellUpdate
		Dim loRow As DB_1_0.AgendaItemRow = dsMain.AgendaItem.FindByAgendaItemID(CInt(e.Cell.Row.Cells("AgendaItemID").Value))

		If loRow IsNot Nothing Then
			If e.Cell.Column.Key = "DurationMin" Then
				' The entered minutes become seconds. A blank, zero or negative entry clears
				' Duration.
				Dim lnDuration As Integer = Util.NzI(e.Cell.Value, 0) * 60
				If lnDuration <= 0 Then
					If Not loRow.IsDurationNull Then loRow.SetDurationNull()
				Else
					' Duration is assigned only when it actually changes, so an unchanged row is
					' not marked as modified.
					If loRow.IsDurationNull OrElse (loRow.Duration <> lnDuration) Then
						loRow.Duration = lnDuration
					End If
				End If
				' The item editor's duration box shows it too, so the editor's save writes back no earlier value.
				If loRow Is moCurrentItem Then
					If loRow.IsDurationNull Then txtDuration.Text = String.Empty Else txtDuration.ValueInt32 = loRow.Duration \ 60
				End If

			ElseIf e.Cell.Column.Key = "Start" Then
				If IsDate(e.Cell.Value) Then
					Dim ltTime As DateTime = CDate(e.Cell.Value)
					' Only the time of day is taken from the cell. It is merged onto the meeting's
					' date, and an entry that is not a date is ignored.
					ltTime = Util.DateTimeMerge(moRecord.MeetingRow.MeetingDate, ltTime)
					If loRow.IsStartNull OrElse loRow.Start <> ltTime Then
						loRow.Start = ltTime
					End If
				End If
			End If
		End If
	End Sub
	Private Sub gridTime_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles gridTime.BeforeExitEditMode

	End Sub
#End Region

#Region " Save Default Outline "
	Public Sub SaveDefaultOutline()
		' The dialog works on a copy in a new DB that holds this form's agenda and agenda items,
		' so dsMain itself is not handed over.
		Dim loDB As New DB
		Try
			loDB.Merge(dsMain.AgendaItem)
			loDB.Merge(dsMain.Agenda)

			' Show save dialog 
			Dim lofrmDefault As New frmSaveDefaultOutline()
			' The meeting type here comes from moMeeting, not from moRecord.MeetingRow.
			lofrmDefault.ShowForm(loDB, moMeeting.MeetingTypeID)

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Saving Default Outline")
		End Try
	End Sub
	Public Sub ClearDefaultOutline()
		Dim loDB As New DB

		' Any answer other than Cancel proceeds with clearing.
		If MsgBox("This will Clear the Default outline for Meeting Types: " + Main.Data.Cache.Util.GetMeetingTypeName(moRecord.MeetingRow.MeetingTypeID, "Unknown"), MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Clear Default Outline?") <> MsgBoxResult.Cancel Then
			Try
				' Only this meeting type's row is copied into the new DB, so Rows(0) is that row.
				' Setting DefaultOutline to null there and sending the set through
				' MeetingTypeUpdate clears it on the server.
				Util.MergeRow(loDB, Main.Data.Cache.MeetingType.FindByMeetingTypeID(moRecord.MeetingRow.MeetingTypeID))
				DirectCast(loDB.MeetingType.Rows(0), DB_1_0.MeetingTypeRow).SetDefaultOutlineNull()
				Main.Data.MeetingTypeUpdate(loDB)
				MsgBox("The default outline has been cleared for: " + Main.Data.Cache.Util.GetMeetingTypeName(moRecord.MeetingRow.MeetingTypeID, "Unknown") + ".", MsgBoxStyle.Information, "Default Outline Cleared")

			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Clearing Default Outline")
			End Try
		End If
	End Sub
#End Region

End Class

' Manages the working document files for one minutes record and refreshes the form's data grids.
' There are four output variants: full, public, board and staff. PrepareWorkFilesForGenerate or
' SetWorkPaths sets the msWorkPath fields and resets their mdWorkPath stamps, and the IsWorkFile
' properties later compare each file's last write time with its stamp. Every requery method
' filters its grid to moRecord's meeting, passes fetched data through RemoveWorkingData before
' merging into dsMain, and then rebinds. RefreshValueLists fills grid and combo lookups from the
' cache, and some of those lists depend on moRecord and CurrentMeetingGroupID.
Option Compare Text

Imports System.Data.SqlClient
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.LMUtil
Imports System.IO
Imports MinuteTraq.Main
Imports M2Common.DB_1_0
Imports RowItemType = M2Common.UserType

Partial Public Class frmMinutes
	Inherits GarnoDor.Controls.Form
	Implements IEBVoteRefresher, IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop

#Region " Windows Form Designer generated code "

#End Region

#Region " Work file management "

	''' <summary>
	''' Prepare work files for create or generate - If Modify, doesn't
	''' create a work file yet to avoid creating unnecessary .tmp.doc
	''' </summary>
	Private Sub PrepareWorkFilesForGenerate()

		'We've just generated - clear out the map to the server CSC file
		With moRecord
			' Clears the generated flag and all four file format columns, so no format from an
			' earlier output stays on the record after a new generate.
			.SetGeneratedNull()
			.SetFileFormatNull()
			.SetFileFormatPublicNull()
			.SetFileFormatBoardNull()
			.SetFileFormatStaffNull()
		End With

		'Unfortunately we presently always have to create the files
		'If we ever use an object or bit map model for generate that
		'requires only one file we can be smarter here.
		'13.0 Changed to docx for version 14.0 and later.
		Dim sExtension As String = If(M2Common.Main.Master.AgencySettings.GenerateInDocx _
									  AndAlso CydeVio.GeneralUtils.OfficeUtils.GetWordVersion().FileMajorPart >= 14 _
									  , "docx", "doc")
		' The full and public work files are always created, and the board and staff files only
		' when the generate parameters ask for them. All of them use the extension chosen above:
		' "docx" when the agency setting is on and Word's major version is 14 or higher, otherwise
		' "doc".
		msWorkPath = Main.Data.CreateNewWorkFile(M2Common.DataFileType.Minutes, moRecord.MinutesID, sExtension)
		' Each new file gets the same fixed baseline stamp, and the modified properties report a
		' change only when the file's last write time is later than that stamp.
		mdWorkPathModified = New DateTime(864000000000L)
		msWorkPathPublic = Main.Data.CreateNewWorkFile(M2Common.DataFileType.MinutesPublic, moRecord.MinutesID, sExtension)
		mdWorkPathPublicModified = New DateTime(864000000000L)
		If moGenerateParameters.BuildBoard Then
			msWorkPathBoard = Main.Data.CreateNewWorkFile(M2Common.DataFileType.MinutesBoard, moRecord.MinutesID, sExtension)
			mdWorkPathBoardModified = New DateTime(864000000000L)
		Else
			' The path must be cleared here because IsWorkFileBoardModified tests this field for
			' Nothing first, and a path left from an earlier generate would otherwise still be
			' checked.
			msWorkPathBoard = Nothing
		End If
		If moGenerateParameters.BuildStaff Then
			msWorkPathStaff = Main.Data.CreateNewWorkFile(M2Common.DataFileType.MinutesStaff, moRecord.MinutesID, sExtension)
			mdWorkPathStaffModified = New DateTime(864000000000L)
		Else
			msWorkPathStaff = Nothing
		End If
	End Sub

	''' <summary>
	''' Adopts four given paths as the work files and stores each path's file format on the record.
	''' An empty public, board or staff path sets that format column to null instead.
	''' </summary>
	Private Sub SetWorkPaths(ByVal FullPath As String, ByVal PublicPath As String, ByVal BoardPath As String, ByVal StaffPath As String)
		msWorkPath = FullPath
		msWorkPathPublic = PublicPath
		msWorkPathBoard = BoardPath
		msWorkPathStaff = StaffPath
		With moRecord
			.FileFormat = M2Common.Util.GetFileFormat(FullPath)
			If M2Common.Util.Empty(PublicPath) Then
				.SetFileFormatPublicNull()
			Else
				.FileFormatPublic = M2Common.Util.GetFileFormat(PublicPath)
			End If
			If M2Common.Util.Empty(BoardPath) Then
				.SetFileFormatBoardNull()
			Else
				.FileFormatBoard = M2Common.Util.GetFileFormat(BoardPath)
			End If
			If M2Common.Util.Empty(StaffPath) Then
				.SetFileFormatStaffNull()
			Else
				.FileFormatStaff = M2Common.Util.GetFileFormat(StaffPath)
			End If
			' These checks test strictly for Nothing, unlike the Empty checks above. The stored
			' board update time and data are cleared only if they are not already null.
			If BoardPath Is Nothing Then
				If Not .IsFileUpdatedBoardNull Then .SetFileUpdatedBoardNull()
				If Not .IsFileDataBoardNull Then .SetFileDataBoardNull()
			End If
			If StaffPath Is Nothing Then
				If Not .IsFileUpdatedStaffNull Then .SetFileUpdatedStaffNull()
				If Not .IsFileDataStaffNull Then .SetFileDataStaffNull()
			End If
		End With
		' All four stamps are reset, even for board and staff paths that are Nothing, because the
		' modified checks skip a path that is Nothing.
		mdWorkPathModified = New DateTime(864000000000L)
		mdWorkPathPublicModified = New DateTime(864000000000L)
		mdWorkPathBoardModified = New DateTime(864000000000L)
		mdWorkPathStaffModified = New DateTime(864000000000L)
	End Sub

	''' <summary>
	''' True if any work file was written after its stamp. For example, if only the staff file was
	''' saved after SetWorkPaths, the result is still True.
	''' </summary>
	Private ReadOnly Property HasWorkFilesChanged() As Boolean
		Get
			Return IsWorkFileModified OrElse IsWorkFilePublicModified OrElse IsWorkFileBoardModified OrElse IsWorkFileStaffModified
		End Get
	End Property

	Private ReadOnly Property IsWorkFileModified() As Boolean
		Get
			' DateTime.Compare is negative when the stamp is earlier than the last write time.
			' AndAlso reads the write time only when msWorkPath is set.
			Return (Not msWorkPath Is Nothing AndAlso DateTime.Compare(mdWorkPathModified, File.GetLastWriteTime(WorkPath)) < 0)
		End Get
	End Property

	Private ReadOnly Property IsWorkFilePublicModified() As Boolean
		Get
			Return (Not msWorkPathPublic Is Nothing AndAlso DateTime.Compare(mdWorkPathPublicModified, File.GetLastWriteTime(WorkPathPublic)) < 0)
		End Get
	End Property

	Private ReadOnly Property IsWorkFileBoardModified() As Boolean
		Get
			Return (Not msWorkPathBoard Is Nothing AndAlso DateTime.Compare(mdWorkPathBoardModified, File.GetLastWriteTime(WorkPathBoard)) < 0)
		End Get
	End Property

	Private ReadOnly Property IsWorkFileStaffModified() As Boolean
		Get
			Return (Not msWorkPathStaff Is Nothing AndAlso DateTime.Compare(mdWorkPathStaffModified, File.GetLastWriteTime(WorkPathStaff)) < 0)
		End Get
	End Property

	''' <summary>
	''' Strips the fetched rows for this minutes record, its items and its meeting's attendance
	''' before merging, so dsMain's own copies of those rows are not overwritten.
	''' </summary>
	Private Sub MergeWithoutWorkingData(ByVal ds As M2Common.DB)
		dsMain.Merge(RemoveWorkingData(ds))
	End Sub

	''' <summary>
	''' Removes livebinding/working data (e.g., attendees, agenda items, id for file transfer)
	''' from the DataSet
	''' </summary>
	Private Function RemoveWorkingData(ByVal ds As M2Common.DB) As M2Common.DB
		' Changes the dataset passed in and returns that same object, so the caller's dataset ends
		' up without these rows.
		Dim minutes As M2Common.DB_1_0.MinutesRow

		' For each item of this minutes record, its votes, snapshot usages and resolution
		' approvals are removed before the item itself.
		For Each drItem As MinutesItemRow In DirectCast(ds, M2Common.DB_1_0).MinutesItem.Select("MinutesID=" & moRecord.MinutesID)
			Dim minutesItemId As Long

			' Reading the current version of a deleted row throws, so for a deleted item the ID is
			' taken from the Original version.
			If drItem.RowState = DataRowState.Deleted Then
				minutesItemId = CLng(drItem("MinutesItemID", DataRowVersion.Original))
			Else
				minutesItemId = drItem.MinutesItemID
			End If

			For Each drIV As MinutesItemVoteRow In DirectCast(ds, M2Common.DB_1_0).MinutesItemVote.Select("MinutesItemID=" & minutesItemId)
				DirectCast(ds, M2Common.DB_1_0).MinutesItemVote.RemoveMinutesItemVoteRow(drIV)
			Next

			For Each drUsage As SnapshotUsageRow In DirectCast(ds, M2Common.DB_1_0).SnapshotUsage.Select("MinutesItemID=" & minutesItemId)
				DirectCast(ds, M2Common.DB_1_0).SnapshotUsage.RemoveSnapshotUsageRow(drUsage)
			Next

			For Each drRA As ResolutionApprovalRow In DirectCast(ds, M2Common.DB_1_0).ResolutionApproval.Select("OriginMinutesItemID=" & minutesItemId)
				DirectCast(ds, M2Common.DB_1_0).ResolutionApproval.RemoveResolutionApprovalRow(drRA)
			Next

			DirectCast(ds, M2Common.DB_1_0).MinutesItem.RemoveMinutesItemRow(drItem)
		Next

		' If a resolution already in dsMain has a ClerkLocked value whose original and current
		' versions differ, that is an unsaved local lock. Its three lock columns are copied into
		' the incoming row so the merge does not undo the lock.
		For Each resolutionDataRow As ResolutionRow In DirectCast(ds, M2Common.DB_1_0).Resolution
			Dim existing As ResolutionRow = dsMain.Resolution.FindByResolutionID(resolutionDataRow.ResolutionID)
			If existing IsNot Nothing Then
				' Both the original and the current values go through the same conversion before
				' being compared. A null original with a set current value therefore counts as a
				' change.
				If CDate(M2Common.Util.Ne(existing("ClerkLocked", DataRowVersion.Original), New DateTime(864000000000L))) <> CDate(M2Common.Util.Ne(existing("ClerkLocked", DataRowVersion.Current), New DateTime(864000000000L))) Then
					resolutionDataRow("ClerkLocked") = existing("ClerkLocked")
					resolutionDataRow("ClerkLockedUserID") = existing("ClerkLockedUserID")
					resolutionDataRow("ClerkLockedMeetingID") = existing("ClerkLockedMeetingID")
				End If
			End If
		Next

		' The meeting's attendance rows and the minutes row itself are removed as well, so dsMain
		' keeps its own versions of them.
		For Each drAttendance As AttendanceRow In DirectCast(ds, M2Common.DB_1_0).Attendance.Select("MeetingID=" & moRecord.MeetingID)
			DirectCast(ds, M2Common.DB_1_0).Attendance.RemoveAttendanceRow(drAttendance)
		Next
		minutes = DirectCast(ds, M2Common.DB_1_0).Minutes.FindByMinutesID(moRecord.MinutesID)
		If Not minutes Is Nothing Then
			DirectCast(ds, M2Common.DB_1_0).Minutes.RemoveMinutesRow(minutes)
		End If

		'reject changes on removed records
		For Each dtMyTable As DataTable In DirectCast(ds, M2Common.DB_1_0).Tables
			' Every row still marked Deleted in any table is restored to its original values, so
			' merging the result carries no deletions into dsMain.
			For Each dr As DataRow In dtMyTable.Select("", "", DataViewRowState.Deleted)
				dr.RejectChanges()
			Next
		Next
		Return ds
	End Function

#End Region

#Region " Specialized Refreshes "
	''' <summary>
	''' Reloads resolutions using the main form's status and meeting filter options, then rebinds
	''' the grid. The MeetingID column is shown only when the meeting filter value is not "0".
	''' </summary>
	Public Sub RequeryResolutions(Optional ByVal GetData As Boolean = True)
		Dim MeetingFilter As String = M2Common.Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterMeeting.Value)
		Dim filterMeeting As Boolean
		filterMeeting = MeetingFilter <> "0"
		Me.gridResolutions.DisplayLayout.Bands(0).Columns("MeetingID").Hidden = (Not filterMeeting)

		If GetData Then
			' The meeting argument is Nothing when the filter is "0". The meeting group ID is
			' passed only when the filter's checked index is below 2.
			Dim ds As M2Common.DB = Main.Data.ResolutionMeetingFind(moRecord.MeetingID, M2Common.Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterStatus.Value), M2Common.Util.IifT(MeetingFilter = "0", Nothing, MeetingFilter), M2Common.Util.IifT(Main.App.MainForm.optResolutionFilterMeeting.CheckedIndex < 2, CurrentMeetingGroupID.ToString(), Nothing))
			ds = RemoveWorkingData(ds)
			' Attachment rows are cleared before the merge so none remain from the previous query.
			dsMain.Attachment.Clear()
			' Records which resolution approvals are already deleted in dsMain before the merge.
			' After the merge, only deleted rows that are not in this list are restored, so the
			' form's own deletions survive.
			Dim resolutionApprovals() As DataRow = dsMain.ResolutionApproval.Select("", "", DataViewRowState.Deleted)
			Dim resolutionApprovalsList As New List(Of M2Common.DB_1_0.ResolutionApprovalRow)(resolutionApprovals.Cast(Of M2Common.DB_1_0.ResolutionApprovalRow)())
			dsMain.Merge(ds)
			For Each er As M2Common.DB_1_0.ResolutionApprovalRow In dsMain.ResolutionApproval.Select("", "", DataViewRowState.Deleted)
				If (Not resolutionApprovalsList.Contains(er)) Then
					'rejects changes if it was an element that isn't referenced any longer
					er.RejectChanges()
				End If
			Next
		End If

		' This view exists only while DataBind runs and is Nothing at every other time, so code
		' reading it must allow for Nothing. With DataViewRowState.CurrentRows it holds the current rows.
		_ResDataViewCache = New DataView(dsMain.AgendaItem, "TagID IS NOT NULL", "ResolutionID ASC", DataViewRowState.CurrentRows)

		Me.gridResolutions.DataBind()
		_ResDataViewCache = Nothing
		RefreshMainForm()
	End Sub

	''' <summary>
	''' Speaker data is reloaded only when GetData is True. The grid and the task pane details are
	''' refreshed on every call.
	''' </summary>
	Public Sub RequerySpeakers(Optional ByVal GetData As Boolean = True)
		If GetData Then
			mSpeakerSignupHandler.ReloadData(False)
		End If
		mSpeakerSignupGridHandler.ReloadGrid()
		MinuteTraq.Main.App.RefreshTaskPaneDetails()
	End Sub

	''' <summary>
	''' PreserveChanges goes straight to Merge. With the default True, local edits in dsMain win
	''' over fetched values, and with False, fetched values overwrite them.
	''' </summary>
	Public Sub RequeryPublicHearings(Optional ByVal GetData As Boolean = True, Optional ByVal PreserveChanges As Boolean = True)
		' The grid filter limits the display to this meeting, even if dsMain holds hearings from
		' other meetings.
		Me.gridPublicHearings.DisplayLayout.Bands(0).ColumnFilters.Item("MeetingID").FilterConditions(0).CompareValue = moRecord.MeetingID
		If GetData Then
			Dim ds As M2Common.DB = Main.Data.PublicHearingGet(0, New Date, New Date, Nothing, moRecord.MeetingID)
			ds = RemoveWorkingData(ds)
			dsMain.Merge(ds, PreserveChanges)
		End If
		Me.gridPublicHearings.DataBind()
		RefreshMainForm()
	End Sub

	Public Sub RequeryCommunications(Optional ByVal GetData As Boolean = True)
		Me.gridCommunications.DisplayLayout.Bands(0).ColumnFilters.Item("MeetingID").FilterConditions(0).CompareValue = moRecord.MeetingID
		If GetData Then
			MergeWithoutWorkingData(Main.Data.CommunicationFind(New Date, New Date, 0, Nothing, False, moRecord.MeetingID, 0, 0))
		End If
		Me.gridCommunications.DataBind()
		RefreshMainForm()
	End Sub

	''' <summary>
	''' Filters the minutes grid by this meeting and by its meeting date from the cache, then merges
	''' unaccepted minutes with the working data removed.
	''' </summary>
	Public Sub RequeryMinutes(Optional ByVal GetData As Boolean = True)
		Me.gridMinutes.DisplayLayout.Bands(0).ColumnFilters.Item("MeetingID").FilterConditions(0).CompareValue = moRecord.MeetingID
		Me.gridMinutes.DisplayLayout.Bands(0).ColumnFilters.Item("Opened").FilterConditions(0).CompareValue = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID).MeetingDate
		If GetData Then
			MergeWithoutWorkingData(Main.Data.MinutesGetUnaccepted())
		End If
		Me.gridMinutes.DataBind()
		RefreshMainForm()
	End Sub
#End Region

	''' <summary>
	''' Starts False and is set True at the end of the first block in RefreshValueLists, so that
	''' block runs only once per form instance.
	''' </summary>
	Private kd As Boolean
	''' <summary>
	''' The guarded lists below are filled once. The lists after the guard are rebuilt on every
	''' call, because they use filters such as inactive flags, the current meeting group or the
	''' loaded record.
	''' </summary>
	Private Sub RefreshValueLists()
		If Not kd Then
			TableToValueList(Me.gridAttendance.DisplayLayout.ValueLists("AttendanceStatus"), Main.Data.Cache.AttendanceStatus, "AttendanceStatusName", Nothing, "Sort")
			TableToValueList(gridMinutesItemVote.DisplayLayout.ValueLists("VoterRole"), Main.Data.Cache.VoterRole, "VoterRoleName", Nothing, Nothing)
			TableToValueList(gridMinutesItemVote.DisplayLayout.ValueLists("Vote"), Main.Data.Cache.Vote, "VoteName", Nothing, Nothing)
			TableToValueList(gridResolutions.DisplayLayout.ValueLists("ResolutionStatus"), Main.Data.Cache.ResolutionStatus, "ResolutionStatusName", Nothing, Nothing)
			TableToValueList(gridCommunications.DisplayLayout.ValueLists("CommunicationStatus"), Main.Data.Cache.CommunicationStatus, "CommunicationStatusName", Nothing, Nothing)
			TableToValueList(gridPublicHearings.DisplayLayout.ValueLists("PublicHearingStatus"), Main.Data.Cache.PublicHearingStatus, "PublicHearingStatusName", Nothing, Nothing)
			TableToValueList(Me.gridMinutes.DisplayLayout.ValueLists("MinutesStatus"), Main.Data.Cache.MinutesStatus, "MinutesStatusName", Nothing, Nothing)
			TableToValueList(gridResolutions.DisplayLayout.ValueLists("UserLookup"), Main.Data.Cache.LegiLookup, "LegiLookupName", Nothing, Nothing)
			TableToValueList(gridResolutions.DisplayLayout.ValueLists("UserUser"), Main.Data.Cache.UserAccount, "{FirstName} {MiddleName} {LastName}", Nothing, Nothing)
			TableToValueList(gridResolutions.DisplayLayout.ValueLists("UserDepartment"), Main.Data.Cache.Department, "DepartmentName", Nothing, Nothing)
			kd = True
		End If

		' Attendance offers only active public users.
		TableToValueList(Me.gridAttendance.DisplayLayout.ValueLists("User"), Main.Data.Cache.UserAccount, "{FirstName} {MiddleName} {LastName}", "UserTypeID=" & RowItemType.PublicUser & " AND Inactive=False", Nothing)

		TableToValueList(gridResolutions.DisplayLayout.ValueLists("LegiFileType"), Main.Data.Cache.LegiFileType, "LegiFileTypeName", Nothing, Nothing)
		TableToValueList(gridResolutions.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName", Nothing, Nothing)
		TableToValueList(gridResolutions.DisplayLayout.ValueLists("ResolutionCategory"), Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", Nothing, Nothing)
		TableToValueList(gridResolutions.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "{MeetingDate:M/d/yy h:mm tt}", Nothing, Nothing)
		TableToValueList(gridPublicHearings.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "{MeetingDate:M/d/yy h:mm tt}", Nothing, Nothing)
		TableToValueList(gridCommunications.DisplayLayout.ValueLists("CommunicationType"), Main.Data.Cache.CommunicationType, "CommunicationTypeName", "Inactive=False", Nothing)
		TableToValueList(gridMinutes.DisplayLayout.ValueLists("Meeting"), Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt (ddd)}", Nothing, Nothing)
		TableToValueList(gridMinutesItemVote.DisplayLayout.ValueLists("Voters"), Main.Data.Cache.UserAccount, "{FirstName} {MiddleName} {LastName}", Nothing, Nothing)

		'find the "@legistarfirstname legistarmiddlename legistarlastname" for cbo Opened User
		If moRecord Is Nothing OrElse moRecord.IsOpenedUserIDNull Then
			' The opened-user combo lists active public users in the current meeting group who are
			' voters or have a roll call sort. When the record already has an opened user, that
			' user is added with Or, so the saved choice still appears even if it no longer
			' matches, for example after becoming inactive.
			TableToValueList(Me.cboOpenedUserID, Main.Data.Cache.UserAccount, "{FirstName} {MiddleName} {LastName}", "(Inactive = False AND UserTypeID=" & RowItemType.PublicUser & " AND " & M2Common.Util.SQLIn("UserID", Main.Data.Cache.UserDepartment, ("DepartmentID=" & (CurrentMeetingGroupID & " AND (Voter=True OR RollCallSort IS NOT null)"))) & ")", Nothing, Nothing, False)
		Else
			TableToValueList(Me.cboOpenedUserID, Main.Data.Cache.UserAccount, "{FirstName} {MiddleName} {LastName}", "(Inactive = False AND UserTypeID=" & RowItemType.PublicUser & " AND " & M2Common.Util.SQLIn("UserID", Main.Data.Cache.UserDepartment, ("DepartmentID=" & (CurrentMeetingGroupID & " AND (Voter=True OR RollCallSort IS NOT null)"))) & ") Or (UserID = " & moRecord.OpenedUserID & ")", Nothing, Nothing, False)
		End If

		' Public Hearings Changes begin
		If Not moRecord Is Nothing Then
			' Runs only when a record is loaded. The hearing meeting combo offers this group's
			' meetings dated after the current meeting, plus any meeting already used by a public
			' hearing in dsMain. The date is written as text so the filter expression can compare
			' it.
			frmMeetingCancel.RefreshValueLists(Me.CurrentMeetingGroupID, M2Common.CommonUtil.CommonUtilMod.ToInt(moMeeting.ID))
			TableToValueList(cboPublicHearingMeetingID, Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt}", "(DepartmentID = " & Me.CurrentMeetingGroupID & ") AND MeetingDate > '" & Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID).MeetingDate.ToString("M/d/yyyy h:mm:ss tt") & "' OR " & M2Common.Util.SQLIn("MeetingID", dsMain.PublicHearing), "MeetingDate", Nothing, False)
		End If
		' Public Hearing Changes end
	End Sub
End Class

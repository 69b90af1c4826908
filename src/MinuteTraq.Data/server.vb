' Extends the base data layer with local caching, permission checks and an approval-status label.
' The wrapped ListGet and DashboardGet fetches merge their results into the shared cache before
' returning them. The permission checks read the current user from Main.Master and look only at
' rows already loaded into Me.Cache. GetResolutionApprovalGroup runs a fixed series of approval
' filters and returns the label of the first one that matches. A small separate class writes and
' reads a media-encoder remote command as a one-element XML string.
Option Compare Binary
Option Explicit On
Imports M2Common
Imports M2Common.Util
Imports M2Common.M2LM
Imports M2Common.ReflectionUtil
Imports LM.Auth
Imports LM.Auth.Models
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports MinuteTraq.MinuteTraqService

Partial Public Class MinuteTraqData
	Inherits Data_1_0

	'common procedures
	Public Shadows Function ListGet(ByVal DataList1 As String, Optional DataList2 As String = Nothing, Optional DataList3 As String = Nothing, Optional DataList4 As String = Nothing, Optional DataList5 As String = Nothing, Optional DataList6 As String = Nothing, Optional DataList7 As String = Nothing, Optional DataList8 As String = Nothing, Optional DataList9 As String = Nothing, Optional DataList10 As String = Nothing) As DB
		' Each non-Nothing argument is added to one comma list in order and Nothing arguments are
		' skipped, so ListGet("A", Nothing, "C") asks the base class for "A,C". The result goes
		' into a fresh DB, then into the shared cache through CacheMerge, and is also returned to
		' the caller.
		Dim cache1 As New DB
		Try
			Dim datalist As String = DataList1
			If DataList2 IsNot Nothing Then datalist = datalist & "," & DataList2
			If DataList3 IsNot Nothing Then datalist = datalist & "," & DataList3
			If DataList4 IsNot Nothing Then datalist = datalist & "," & DataList4
			If DataList5 IsNot Nothing Then datalist = datalist & "," & DataList5
			If DataList6 IsNot Nothing Then datalist = datalist & "," & DataList6
			If DataList7 IsNot Nothing Then datalist = datalist & "," & DataList7
			If DataList8 IsNot Nothing Then datalist = datalist & "," & DataList8
			If DataList9 IsNot Nothing Then datalist = datalist & "," & DataList9
			If DataList10 IsNot Nothing Then datalist = datalist & "," & DataList10

			cache1.Merge(MyBase.ListGet(datalist))
			CacheMerge(Nothing, cache1)
			' Only the UserMRU table is copied into WorkCache. With preserveChanges True, rows
			' already edited in WorkCache keep their current values, and Ignore drops any columns
			' that WorkCache lacks instead of adding them.
			Me.WorkCache.Merge(cache1.UserMRU, True, MissingSchemaAction.Ignore)
		Catch ex As Exception
			ExUtil.ExRethrow(ex, False)
		End Try

		Return cache1
	End Function

	Public Shadows Function DashboardGet(ByVal dFrom As Date, fIncludeSkippedSteps As Boolean) As DB
		' Works like ListGet: the base result is copied into a new DB and merged into the shared
		' cache, but WorkCache is not updated here.
		Dim cache1 As New DB
		Try
			cache1.Merge(MyBase.DashboardGet(dFrom, fIncludeSkippedSteps))
			CacheMerge(Nothing, cache1)
		Catch ex As Exception
			ExUtil.ExRethrow(ex, False)
		End Try

		Return cache1
	End Function


	''' <summary>
	''' The values equal the framework's SecurityProtocolType members of the same names.
	''' </summary>
	Private Enum SecurityProtocolType_Defined
		TLS10 = 192
		TLS11 = 768
		TLS12 = 3072
	End Enum


	Public Enum FileDataType
		None = 0
		BigFile = 1
		BLOB = 2
	End Enum

#Region " Events "
	''' <summary>
	''' Most Refresh handlers share the (Action, dsReturn) shape. The attachment handler adds the ID
	''' of a deleted attachment, and the vote-pass-basis handler takes only the data set.
	''' </summary>
	Public Delegate Sub ConnectionChangedEventHandler(ByVal Secure As Boolean, ByVal Server As String, ByVal Agency As String, ByVal UserLogin As String, ByVal URL As String)
	Public Delegate Sub RefreshNetStatisticsEventHandler(ByVal e As EventArgs)
	Public Delegate Sub RefreshMeetingsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshAgendasEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMinutesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMinutesItemEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTranscriptsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshResolutionsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshResolutionCategoriesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshResolutionApprovalsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshCategoryWorkItemsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshVoteResultEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshUserAccountsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshUserSettingsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshUserMRUsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshWebUsersEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshAgencySettingsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTermsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshDistributionListsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshRecipientsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshAttachmentsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB, ByVal DeletedAttachmentID As Long)
	Public Delegate Sub RefreshMediasEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMediaEventsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMediaRoutingsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMeetingTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMeetingLocationsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshBudgetSourcesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshDocumentsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshDocRevisionsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshLegiLookupEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshDocumentTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	''' <summary>
	''' In the BigFile handlers, Result is ByRef so the handler can report success back to the code
	''' that raised the event. The Multi variants pair each IDs entry with the LocalPaths entry at
	''' the same index.
	''' </summary>
	Public Delegate Sub BigFileNeededEventHandler(ByVal FileType As DataFileType, ByVal ID As Long, ByVal LocalPath As String, ByRef Result As Boolean)
	Public Delegate Sub BigFileNeededMultiEventHandler(ByVal FileType As DataFileType, ByVal IDs() As Long, ByVal LocalPaths() As String, ByRef Result As Boolean)
	Public Delegate Sub BigFileUploadEventHandler(ByVal FileType As DataFileType, ByVal ID As Long, ByVal LocalPath As String, ByRef Result As Boolean)
	Public Delegate Sub BigFileUploadMultiEventHandler(ByVal FileType As DataFileType, ByVal IDs() As Long, ByVal LocalPaths() As String, ByRef Result As Boolean)
	Public Delegate Sub RefreshDepartmentsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshResolutionSaveReasonsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMediaEncodersEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshSavedViewsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshPublicHearingsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshContentFileEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTemplatesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTemplateSetsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTagsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshFunctionalCategoriesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshLegalNoticesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshLegalNoticeTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshMediaEventTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub NetRequestChangedEventHandler(ByVal Status As MTNetRequestStatus)
	Public Delegate Sub RefreshCommunicationTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshCommunicationsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshLegiFileTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshLettersEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshOrgGroupTypesEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshProjectsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTaidenConfigsEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshTasksEventHandler(ByVal Action As MTDataAction, ByVal dsReturn As DB)
	Public Delegate Sub RefreshVotePassBasisEventHandler(ByVal dsReturn As DB)

#End Region


	Public Function IsResolutionPublic(ByVal oResolution As DB.ResolutionRow) As Boolean
		Return Me.Cache.Util.IsResolutionPublic(oResolution)
	End Function

	Public Function CanDelete(ByVal oApproval As DB.ResolutionApprovalRow) As Boolean
		' An approval whose parent resolution is not in the cache can never be deleted.
		If oApproval.ResolutionRow Is Nothing Then Return False
		' A step counts as derived when it has an origin work item or origin category, or is
		' flagged OriginTargetMeeting. A derived step may be removed only while the resolution is
		' still Draft and the agency setting allows deletes in draft.
		If Not oApproval.IsOriginWorkItemIDNull OrElse _
			oApproval.OriginTargetMeeting OrElse _
			Not oApproval.IsOriginCategoryIDNull _
			Then
			'work item created via other work item
			'can not remove steps that reference workflow items in previous steps
			If oApproval.ResolutionRow.ResolutionStatusID > ResolutionStatus.Draft OrElse _
				Not Me.AgencySettings.WorkflowAllowDeleteInDraft _
				Then
				Return False
			End If
		End If
		' This relies on the status enum ordering: Rejected and every status above it are closed,
		' so only statuses below Rejected can be deleted.
		If oApproval.ResolutionApprovalStatusID >= ResolutionApprovalStatus.Rejected Then
			'closed things can not be removed withing workflow
			Return False
		End If
		' The empty Then branch means a clerk of the resolution's meeting group falls through to
		' True even when not a preparer in its department.
		If Not Main.Master.CurrentUserIsPreparer(oApproval.ResolutionRow.DepartmentID) Then
			If Main.Master.CurrentUserIsClerk(oApproval.ResolutionRow.MeetingGroupID) Then
			Else
				Return False
			End If
		End If

		Return True
	End Function


	Public Function CanAddWorkItem(ByVal oResolution As DB.ResolutionRow) As Boolean
		' A resolution that has not been saved yet (RowState Added) accepts work items from
		' anyone, before any department or clerk check.
		If oResolution.RowState = DataRowState.Added Then Return True
		If Not Main.Master.CurrentUserIsPreparer(oResolution.DepartmentID) Then
			If Main.Master.CurrentUserIsClerk(oResolution.MeetingGroupID) Then
			Else
				Return False
			End If
		End If
		Return True
	End Function

	Public Function CanDelete(ByVal oReview As DB.AttachmentReviewRow) As Boolean
		If oReview.AttachmentRow Is Nothing Then
			Return False
		End If
		' Membership in the attachment's department, or clerk rights in any group (not tied to a
		' meeting group), is enough to delete a review.
		If Main.Master.CurrentUser.IsInDepartment(oReview.AttachmentRow.DepartmentID) Then
			Return True
		End If
		If Main.Master.CurrentUser.Clerk Then
			Return True
		End If
		Return False
	End Function

	Public Function CanUpdateStatus(oReview As DB.AttachmentReviewRow, Status As AttachmentReviewStatus) As Boolean
		If oReview.AttachmentRow Is Nothing Then
			Return False
		End If
		' The decision rests entirely on CurrentUser.CanApprove for this review, once the review's
		' attachment row is known to be loaded.
		Return Main.Master.CurrentUser.CanApprove(oReview)
	End Function

	''' <summary>
	''' Unknown visibility values fall through to False. Public returns True here for every user;
	''' Confidential needs the owning department or clerk rights.
	''' </summary>
	Public Function CanUserView(oAttachment As DB.AttachmentRow) As Boolean
		Select Case oAttachment.AttachmentVisibilityID
			Case AttachmentVisibility.Private
				' Only the user who created the attachment sees a Private one.
				Return oAttachment.CreatedUserID = Main.Master.CurrentUser.UserID
			Case AttachmentVisibility.Departmental
				Return Main.Master.CurrentUserDepartment(oAttachment.DepartmentID) IsNot Nothing
			Case AttachmentVisibility.Confidential
				Return Main.Master.CurrentUserDepartment(oAttachment.DepartmentID) IsNot Nothing OrElse Main.Master.CurrentUser.Clerk
			Case AttachmentVisibility.Internal
				' Internal attachments are shown only to accounts whose UserTypeID is
				' UserType.User.
				Return Main.Master.CurrentUser.UserTypeID = LM.Auth.Models.UserType.User
			Case AttachmentVisibility.Public
				Return True
		End Select
		Return False
	End Function

	''' <summary>
	''' Each limit field uses -1 to mean "not applied". Every applied limit must pass, and then the
	''' row must belong to the user CSV or the department CSV. For example, with StatusLessThan =
	''' Final and StageNumLessOrEqual = 3, an open stage-2 row whose UserID is in UserCSV matches,
	''' while the same row at stage 4 does not.
	''' </summary>
	Private Class GetResolutionApprovalGroup_Filter
		Public UserCSV As String
		Public DepartmentCSV As String
		Public StatusEqual As ResolutionApprovalStatus = -1
		Public StatusLessThan As ResolutionApprovalStatus = -1
		Public StageNumGreaterThan As Integer = -1
		Public StageNumLessOrEqual As Integer = -1
		Public Function IsMatch(ByVal oApproval As DB.ResolutionApprovalRow)
			' CalculateTime work items are excluded from every filter, so they never affect the
			' group label.
			If oApproval.WorkItemTypeID = WorkItemType.CalculateTime Then Return False
			If Me.StatusEqual <> -1 Then
				If oApproval.ResolutionApprovalStatusID <> Me.StatusEqual Then Return False
			End If

			If Me.StatusLessThan <> -1 Then
				If oApproval.ResolutionApprovalStatusID >= Me.StatusLessThan Then Return False
			End If

			If Me.StageNumGreaterThan <> -1 Then
				If oApproval.StageNum <= Me.StageNumGreaterThan Then Return False
			End If

			If Me.StageNumLessOrEqual <> -1 Then
				If oApproval.StageNum > Me.StageNumLessOrEqual Then Return False
			End If
			Dim ofUser As Boolean = Not oApproval.IsUserIDNull AndAlso Util.CSVContains(Me.UserCSV, oApproval.UserID)
			Dim ofDept As Boolean = Not oApproval.IsDepartmentIDNull AndAlso Util.CSVContains(Me.DepartmentCSV, oApproval.DepartmentID)
			' A row with a null UserID can still match through its DepartmentID, and the reverse
			' also holds.
			Return ofUser Or ofDept
		End Function
	End Class

	Public Function GetResolutionApprovalGroup(ByVal ResolutionID As Integer, Optional ByVal sUserCSV As String = "", Optional ByVal sDeptCSV As String = "") As String
		' An empty CSV argument is replaced by the current user's identities or approving
		' departments, so the IN lists in the attachment query below always get the current user's
		' values when the caller passes none.
		If Empty(sUserCSV) Then sUserCSV = Main.Master.CurrentUserCSV
		If Empty(sDeptCSV) Then sDeptCSV = Main.Master.CurrentUserApprovingDepartmentsCSV
		Dim oRes As DB.ResolutionRow = Me.Cache.Resolution.FindByResolutionID(ResolutionID)
		Dim aoApprovals() As DB.ResolutionApprovalRow
		' Three cases give an empty label before any filter runs: the resolution is not cached, it
		' is below Submitted, or it is abandoned without a file-completed mark.
		If oRes Is Nothing Then Return String.Empty
		' Resolutions before Submitted have no approval work yet.
		If oRes.ResolutionStatusID < ResolutionStatus.Submitted Then
			Return String.Empty
		End If
		If (Not oRes.IsAbandonedNull) AndAlso oRes.IsFileCompletedNull() Then
			'abandoned but not filed
			Return String.Empty
		End If


		' Every filter below compares stage numbers against this current stage. Stages up to and
		' including it count as current; later stages count as future.
		Dim iCurrentStageNum As Integer = Me.Cache.Util.GetResolutionCurrentStage(ResolutionID)


		' The checks run in priority order and the first match wins: open current work, rejected
		' current work, open attachment reviews, future work, then skipped current work. For
		' example, a user with both a stage-1 rejected step and a stage-5 future step gets
		' "Rejected".
		Dim ofActiveCurrent1 As New GetResolutionApprovalGroup_Filter
		ofActiveCurrent1.UserCSV = sUserCSV
		ofActiveCurrent1.DepartmentCSV = sDeptCSV
		ofActiveCurrent1.StatusLessThan = ResolutionApprovalStatus.Final
		ofActiveCurrent1.StageNumLessOrEqual = iCurrentStageNum
		aoApprovals = Me.Cache.Util.ResolutionApprovalSelect(ResolutionID, AddressOf ofActiveCurrent1.IsMatch)
		If aoApprovals.Length > 0 Then
			' The "(Rejected)" suffix reflects the resolution's own status, not the status of the
			' matched step.
			If oRes.ResolutionStatusID = ResolutionStatus.Rejected Then
				Return "Now (Rejected)"
			End If
			Return "Now"
		End If
		Dim ofRejectedCurrent1 As New GetResolutionApprovalGroup_Filter
		ofRejectedCurrent1.UserCSV = sUserCSV
		ofRejectedCurrent1.DepartmentCSV = sDeptCSV
		ofRejectedCurrent1.StatusEqual = ResolutionApprovalStatus.Rejected
		ofRejectedCurrent1.StageNumLessOrEqual = iCurrentStageNum
		aoApprovals = Me.Cache.Util.ResolutionApprovalSelect(ResolutionID, AddressOf ofRejectedCurrent1.IsMatch)
		If aoApprovals.Length > 0 Then
			Return "Rejected"
		End If

		' It counts any attachment review on this resolution below Final as current work.
		Dim oOtherWork1() As DB.AttachmentReviewRow = Me.Cache.AttachmentReview.Select( _
			SQLIn(Me.Cache.Attachment, "ResolutionID=" & ResolutionID) & _
			" AND AttachmentReviewStatusID < " & CByte(AttachmentReviewStatus.Final) & _
			" AND (UserID IN (" & sUserCSV & ") OR " & _
			"DepartmentID IN (" & sDeptCSV & "))")

		If oOtherWork1.Length > 0 Then Return "Now"

		' No status limit is set for future stages, so any status beyond the current stage yields
		' "Future", including steps already marked Skipped or Final.
		Dim ofActiveFuture As New GetResolutionApprovalGroup_Filter
		ofActiveFuture.UserCSV = sUserCSV
		ofActiveFuture.DepartmentCSV = sDeptCSV
		ofActiveFuture.StageNumGreaterThan = iCurrentStageNum

		aoApprovals = Me.Cache.Util.ResolutionApprovalSelect(ResolutionID, AddressOf ofActiveFuture.IsMatch)

		If aoApprovals.Length > 0 Then
			If oRes.ResolutionStatusID = ResolutionStatus.Rejected Then
				Return "Future (Rejected)"
			End If
			Return "Future"
		End If

		' This is the last filter tried, so a skipped step only produces "My Skipped Items" when
		' no current, rejected, review or future work matched first.
		Dim ofSkippedCurrent1 As New GetResolutionApprovalGroup_Filter
		ofSkippedCurrent1.UserCSV = sUserCSV
		ofSkippedCurrent1.DepartmentCSV = sDeptCSV
		ofSkippedCurrent1.StageNumLessOrEqual = iCurrentStageNum
		ofSkippedCurrent1.StatusEqual = ResolutionApprovalStatus.Skipped
		aoApprovals = Me.Cache.Util.ResolutionApprovalSelect(ResolutionID, AddressOf ofSkippedCurrent1.IsMatch)
		If aoApprovals.Length > 0 Then
			Return "My Skipped Items"
		End If

		Return String.Empty

	End Function


	Public Function CanUnlock(ByVal oRes As DB.ResolutionRow) As Boolean
		If oRes Is Nothing Then Return False
		' A resolution with no lock mark cannot be unlocked. Otherwise any one of these is enough:
		' the user can act as the lock holder, is a clerk of the meeting group, manages the
		' department, or has a nonzero Admin value.
		If oRes.IsLockedNull Then Return False
		If Main.Master.CurrentUser.CanBe(oRes.LockedUserID) Then Return True
		If Main.Master.CurrentUserIsClerk(oRes.MeetingGroupID) Then Return True
		If Main.Master.CurrentUserIsManager(oRes.DepartmentID) Then Return True
		If Main.Master.CurrentUser.Admin <> 0 Then Return True

		Return False
	End Function
	''' <summary>
	''' Connects a second instance with the same secure flag, server, agency, login and password as
	''' the current master connection, always as UserType.User.
	''' </summary>
	Public Sub ConnectOther(ByVal oOther As MinuteTraqData)
		Dim oInfo As ConnectionInfo = Main.Master.ConnectionInfo
		oOther.Connect(oInfo.Secure, oInfo.ConnectServer, oInfo.ConnectAgency, 5000, LM.Auth.Models.UserType.User, oInfo.ConnectUserLogin, oInfo.ConnectPassword, 100000)
	End Sub
End Class

''' <summary>
''' GetXML and Parse form a round trip: GetXML(cmd, 42) gives &lt;Command Name="n"
''' MeetingID="42"/&gt; with the enum written as its integer n, and Parse reads both attributes
''' back.
''' </summary>
Public Class MediaEncoderRemoteCommandData
	Public Command As MediaEncoderRemoteCommand
	Public MeetingID As Integer

	Public Shared Function Parse(ByVal sXML As String) As MediaEncoderRemoteCommandData
		Dim oDoc As New System.Xml.XmlDocument
		' Wrapping the text in a root element lets a bare fragment load as a document.
		' SelectSingleNode then takes the first Command child of that root.
		oDoc.LoadXml("<root>" & sXML & "</root>")
		Dim oNode As System.Xml.XmlNode = oDoc.SelectSingleNode("root/Command")
		' The Name attribute holds the enum's integer value, as GetXML writes it, so it is
		' converted with CInt and then cast to the enum.
		Dim iCommand As MediaEncoderRemoteCommand = CType(CInt(oNode.Attributes("Name").Value), MediaEncoderRemoteCommand)
		Dim iMeetingID As Integer = CInt(oNode.Attributes("MeetingID").Value)
		Return New MediaEncoderRemoteCommandData With {.Command = iCommand, .MeetingID = iMeetingID}
	End Function

	Public Shared Function GetXML(ByVal iCommandType As MediaEncoderRemoteCommand, ByVal iMeetingID As Integer) As String
		' Both values are written as integers, which is the form Parse reads back.
		Return String.Format("<Command Name=""{0}"" MeetingID=""{1}""/>", CInt(iCommandType), iMeetingID)
	End Function
End Class

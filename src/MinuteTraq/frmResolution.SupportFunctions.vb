' Manages the resolution form's toolbar and workflow actions. Just before a toolbar dropdown
' opens, the form works out which tools are enabled or visible. It uses the selected attachment
' and its cached e-signature folder status, the selected work item and the user's rights on it,
' and field security. The helper properties read and write the current record (moRecord) and the
' form's dataset (dsMain), and the status setter only checks a toolbar tool. Abandon, Complete,
' Submit and Reset all follow the same order: refuse while there are unsaved changes, ask the user
' to confirm, call the server, then close or reopen the record. Option Compare Text makes every
' string comparison here, including the toolbar key tests, case-insensitive.
Option Compare Text

#Region " Imports "

Imports GarnoDor.Resources
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Collections
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports GarnoDor.Base
Imports M2Common.Util
Imports MinuteTraq.WordForms

#End Region

Partial Public Class frmResolution
  Inherits GarnoDor.Controls.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Private Variables "

#End Region


#Region " Form Events "

	''' <summary>
	''' Recomputes tool states each time a dropdown opens, so they always reflect the current grid
	''' selection and record. Any exception is shown in a message box instead of escaping the event.
	''' </summary>
	Private Sub tbForm_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
		Try

			' When the form is read-only, the whole Attach dropdown is cancelled, so none of its
			' tools can be reached.
			If e.Tool.Key = "Attach" Then
				If Me.[ReadOnly] Then
					e.Cancel = True
				Else
					Dim oGridActiveRow As UltraGridRow = gridAttachment.ActiveRow
					Dim oAttachmentRow As DB_1_0.AttachmentRow = Me.SelectedAttachment
					' Needs both the grid's active row and the bound attachment row. The move and
					' update checks below read oGridActiveRow and oAttachmentRow only after this
					' flag short-circuits.
					Dim fHasActiveAttachment As Boolean = (oAttachmentRow IsNot Nothing AndAlso oGridActiveRow IsNot Nothing)

					' These flags stay False when no e-signature status is cached for the
					' attachment. In that case eSignatureSubmit and eSignatureVoid keep whatever
					' enabled state they had, and the delete and lock rules treat the attachment
					' as not checked out.
					Dim fAttachmentCheckedOut As Boolean = False
					Dim fCanSend As Boolean = False
					Dim fIsInUserTree As Boolean = False

					Dim remoteServiceStatus As ElteVia.Models.PresentationModels.AttachmentModels.ESignatureFolderModel = Nothing
					' Only attachments with an entry in the e-signature status dictionary, keyed
					' by AttachmentID, get the checked-out and void evaluation.
					If oAttachmentRow IsNot Nothing AndAlso mESignatureRemoteFolderStatus.TryGetValue(oAttachmentRow.AttachmentID, remoteServiceStatus) Then

						' Also counts as checked out when the local dataset has a work item of
						' WorkItemTypeID 60 for the same attachment ID.
						Dim retrieveFromLocalDBContext = remoteServiceStatus IsNot Nothing AndAlso dsMain.ResolutionApproval.Select("WorkItemTypeID=" & 60 & " AND AttachmentID=" & remoteServiceStatus.Attachment.ID).Length > 0

						' AndAlso binds tighter than Or, so this is (status present AndAlso
						' FolderStatus <> 0) Or the local match. For example, FolderStatus 0 with
						' a matching local work item still gives True.
						fAttachmentCheckedOut = remoteServiceStatus IsNot Nothing AndAlso remoteServiceStatus.FolderStatus <> 0 Or retrieveFromLocalDBContext

						' Void is offered only while the attachment is checked out and its folder
						' is neither Completed nor Declined.
						fCanSend = fAttachmentCheckedOut AndAlso remoteServiceStatus IsNot Nothing AndAlso
									  remoteServiceStatus.FolderStatus <> MinuteTraqMisc.Enums.FolderStatus.Completed AndAlso remoteServiceStatus.FolderStatus <> MinuteTraqMisc.Enums.FolderStatus.Declined

						tbForm.Tools("eSignatureSubmit").SharedProps.Enabled = Not fAttachmentCheckedOut

						tbForm.Tools("eSignatureVoid").SharedProps.Enabled = fCanSend
						' True when the remote folder's editor is the current user. This lets that
						' user delete an attachment even while it is checked out.
						fIsInUserTree = remoteServiceStatus IsNot Nothing AndAlso remoteServiceStatus.Editor.ID = M2Common.Main.Master.CurrentUser.UserID

					End If

					' Delete requires an active grid row, plus either no checkout or the current
					' user being the folder's editor.
					tbForm.Tools("AttachDelete").SharedProps.Enabled = ((Not fAttachmentCheckedOut) OrElse fIsInUserTree) AndAlso gridAttachment.ActiveRow IsNot Nothing
					tbForm.Tools("AttachLockAndEdit").SharedProps.Enabled = Not _IsDuplicate AndAlso (Not fAttachmentCheckedOut) AndAlso gridAttachment.ActiveRow IsNot Nothing
					' Move Up needs a row that is not first. With three visible rows (indices 0 to
					' 2), Move Down is enabled only for indices 0 and 1.
					tbForm.Tools("AttachMoveUp").SharedProps.Enabled = fHasActiveAttachment AndAlso oGridActiveRow.VisibleIndex > 0
					tbForm.Tools("AttachMoveDown").SharedProps.Enabled = fHasActiveAttachment AndAlso oGridActiveRow.VisibleIndex < gridAttachment.Rows.VisibleRowCount - 1

					' Update is limited to File and PDF attachments on a non-duplicate form that
					' are not checked out. The fHasActiveAttachment check runs before the type is
					' read.
					tbForm.Tools("AttachmentUpdate").SharedProps.Enabled = (Not _IsDuplicate) AndAlso (Not fAttachmentCheckedOut) AndAlso fHasActiveAttachment AndAlso (oAttachmentRow.AttachmentTypeID = AttachmentType.File Or oAttachmentRow.AttachmentTypeID = AttachmentType.PDF)

					' The column is checked first because DataRow.IsNull with an unknown column
					' name throws. The sync tool shows only when the column exists and holds a
					' value.
					Dim fIsIntegrationEnabled As Boolean = moRecord.Table.Columns.Contains("ExternalKeyID")
					tbForm.Tools("AttachmentSyncAccela").SharedProps.Visible = fIsIntegrationEnabled AndAlso Not moRecord.IsNull("ExternalKeyID")

					' The e-signature menu needs a selected File or PDF attachment and a license
					' that includes e-signatures.
					tbForm.Tools("eSignature").SharedProps.Visible = (fHasActiveAttachment AndAlso mAgencyService.StartupData.LicenseInfo.HasESignatures AndAlso (oAttachmentRow.AttachmentTypeID = AttachmentType.File Or oAttachmentRow.AttachmentTypeID = AttachmentType.PDF))
				End If

			ElseIf e.Tool.Key = "AttachPDFInbox" Then
				' The list is cleared and rebuilt on every open. It shows only finished,
				' successful, unprocessed print jobs, newest first. Each item is keyed by JobGUID,
				' and its caption holds the time, page count, size and title.
				Dim oListTool As ListTool = tbForm.Tools("AttachPDFInboxItem")
				oListTool.ListToolItems.Clear()
				For Each oRow As MinuteTraq.PDFPrinting.PrintJobData.PrintJobRow In Main.App.PDFPrintManager.PrintJobs.Select("Finished Is Not Null AND Successful = True AND Processed Is Null", "Created DESC")
					oListTool.ListToolItems.Add(oRow.JobGUID, oRow.Created.ToString("MM/dd/yy hh:mm tt") & "  (" & oRow.PageCount & " Pages, " & FileSizeString(oRow.FileSize, "n2") & ")  " & oRow.Title)
				Next

			ElseIf e.Tool.Key = "WorkItem" Then

				Dim oWorkItem As M2Common.DB_1_0.ResolutionApprovalRow = Me.SelectedWorkItem
				Dim fHasSelectedWorkItem As Boolean = oWorkItem IsNot Nothing

				' New depends only on the record, not on any selected work item.
				tbForm.Tools("WorkItemNew").SharedProps.Enabled = Main.Data.CanAddWorkItem(moRecord)	'enable the new if we meet the criteria
				tbForm.Tools("WorkItemDelete").SharedProps.Enabled = (fHasSelectedWorkItem AndAlso Main.Data.CanDelete(oWorkItem))
				tbForm.Tools("WorkItemComplete").SharedProps.Enabled = (fHasSelectedWorkItem AndAlso M2Common.Main.Master.CurrentUser.CanUpdateStatus(oWorkItem, M2Common.ResolutionApprovalStatus.Completed))
				tbForm.Tools("WorkItemReject").SharedProps.Enabled = (fHasSelectedWorkItem AndAlso M2Common.Main.Master.CurrentUser.CanUpdateStatus(oWorkItem, M2Common.ResolutionApprovalStatus.Rejected))
				tbForm.Tools("WorkItemSkip").SharedProps.Enabled = (fHasSelectedWorkItem AndAlso M2Common.Main.Master.CurrentUser.CanUpdateStatus(oWorkItem, M2Common.ResolutionApprovalStatus.Skipped))
				' Reset is not gated on a selection, so the current oWorkItem is passed even when
				' it is Nothing. Its visibility copies its enabled state, so it is hidden rather
				' than greyed out.
				tbForm.Tools("WorkItemReset").SharedProps.Enabled = M2Common.Main.Master.CurrentUser.CanUpdateStatus(oWorkItem, M2Common.ResolutionApprovalStatus.Pending)
				tbForm.Tools("WorkItemReset").SharedProps.Visible = tbForm.Tools("WorkItemReset").SharedProps.Enabled

				Dim iMaxStageNumber As Integer = 0
				' The highest StageNum among all other work items; it stays 0 when nothing is
				' selected.
				If fHasSelectedWorkItem Then iMaxStageNumber = CInt(Nz(dsMain.ResolutionApproval.Compute("MAX(StageNum)", "ResolutionApprovalID <> " & oWorkItem.ResolutionApprovalID), 0))
				' Move Up applies only to a pending item whose stage is later than the form's
				' current stage.
				tbForm.Tools("WorkItemMoveUp").SharedProps.Enabled = (fHasSelectedWorkItem AndAlso oWorkItem.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending AndAlso oWorkItem.StageNum > Me.CurrentStage)
				' Move Down applies only to a pending item whose stage is not past the others'
				' maximum. With the others' maximum at 3, stage 3 is enabled and stage 4 is
				' disabled.
				tbForm.Tools("WorkItemMoveDown").SharedProps.Enabled = (fHasSelectedWorkItem AndAlso oWorkItem.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending AndAlso Not (oWorkItem.StageNum > iMaxStageNumber))

      ElseIf e.Tool.Key = "View" Then

        ' Both flags start False and are replaced by the field-security lookup for this
        ' ResolutionID, which controls whether Discussion and Comments are shown.
        Dim bLegiFileView_Discussion As Boolean = False
        Dim bLegiFileView_Comments As Boolean = False

        bLegiFileView_Discussion = Util.TryGet(LegiFieldSecurity.UserCanReadDiscussion, moRecord.ResolutionID, False)
        bLegiFileView_Comments = Util.TryGet(LegiFieldSecurity.UserCanReadComments, moRecord.ResolutionID, False)

        tbForm.Tools("ResolutionDiscussion").SharedProps.Visible = bLegiFileView_Discussion
        tbForm.Tools("ResolutionComments").SharedProps.Visible = bLegiFileView_Comments

      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Handling Toolbar Dropdown")
    End Try
  End Sub

	''' <summary>
	''' Hands the editor's new content rectangle, the editor and its two hosting panels to the
	''' shared resize helper.
	''' </summary>
	Private Sub fragBody_ContentsResized(ByVal sender As Object, ByVal e As System.Windows.Forms.ContentsResizedEventArgs) Handles fragBody.ContentsResized
		Me.HandleFragEditorContentResized(e.NewRectangle, Me.fragBody, Me.pnlBody, Me.pnlBodyBorder)
	End Sub

	'Scrolling in chrome on the border of the editor would not scroll the form.
	Private Sub fragBody_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles fragBody.MouseWheel
		' The AutoScrollPosition getter returns negative offsets while the setter takes positive
		' ones, so Y is negated first. For example, at 200 px scrolled the getter gives -200, and
		' a wheel-down Delta of -120 sets the offset to 320.
		frmResolution_Fill_Panel.AutoScrollPosition = New Point(frmResolution_Fill_Panel.AutoScrollPosition.X, 0 - frmResolution_Fill_Panel.AutoScrollPosition.Y - e.Delta)
	End Sub

#End Region

#Region " Public Interface "

#Region " Private Helper Properties "

  ''' <summary>
  ''' The getter falls back to Draft when no record is loaded. The setter never changes the record.
  ''' It only checks the toolbar tool that matches the status and throws for any status not listed.
  ''' </summary>
  Private Property ResolutionStatus() As M2Common.ResolutionStatus
    Get
      If moRecord Is Nothing Then
        Return M2Common.ResolutionStatus.Draft
      Else
        Return CType(moRecord.ResolutionStatusID, M2Common.ResolutionStatus)
      End If
    End Get
    Set(ByVal Value As M2Common.ResolutionStatus)
      Select Case Value
        Case M2Common.ResolutionStatus.Draft : GetCheckTool(Me.tbForm, "ResolutionStatusDraft").Checked = True
        Case M2Common.ResolutionStatus.Submitted : GetCheckTool(Me.tbForm, "ResolutionStatusSubmitted").Checked = True
        Case M2Common.ResolutionStatus.Rejected : GetCheckTool(Me.tbForm, "ResolutionStatusRejected").Checked = True
        Case M2Common.ResolutionStatus.Reviewed : GetCheckTool(Me.tbForm, "ResolutionStatusReviewed").Checked = True
        Case M2Common.ResolutionStatus.Scheduled : GetCheckTool(Me.tbForm, "ResolutionStatusScheduled").Checked = True
        Case M2Common.ResolutionStatus.Tabled : GetCheckTool(Me.tbForm, "ResolutionStatusTabled").Checked = True
        Case M2Common.ResolutionStatus.Abandoned : GetCheckTool(Me.tbForm, "ResolutionStatusAbandoned").Checked = True
        Case M2Common.ResolutionStatus.UserCompleted : GetCheckTool(Me.tbForm, "ResolutionStatusUserCompleted").Checked = True
        Case M2Common.ResolutionStatus.Defeated : GetCheckTool(Me.tbForm, "ResolutionStatusDefeated").Checked = True
        Case M2Common.ResolutionStatus.Withdrawn : GetCheckTool(Me.tbForm, "ResolutionStatusWithdrawn").Checked = True
        Case M2Common.ResolutionStatus.Adopted : GetCheckTool(Me.tbForm, "ResolutionStatusAdopted").Checked = True
        Case M2Common.ResolutionStatus.Completed : GetCheckTool(Me.tbForm, "ResolutionStatusCompleted").Checked = True
        Case M2Common.ResolutionStatus.Amended : GetCheckTool(Me.tbForm, "ResolutionStatusAmended").Checked = True
        Case M2Common.ResolutionStatus.Replaced : GetCheckTool(Me.tbForm, "ResolutionStatusReplaced").Checked = True
        Case M2Common.ResolutionStatus.Rescinded : GetCheckTool(Me.tbForm, "ResolutionStatusRescinded").Checked = True
        Case Else : Throw New Exception("Unhandled Resolution Status in property SET ResolutionStatus.")
      End Select
    End Set
	End Property

	''' <summary>
	''' The getter returns 0 when no record is loaded.
	''' </summary>
	Private Property MeetingGroupID() As Integer
		Get
			If moRecord Is Nothing Then Return 0
			Return moRecord.MeetingGroupID
		End Get
		Set(ByVal Value As Integer)
			' Only applies while the status is below Submitted in the enum's order. At later
			' statuses the assignment is ignored without any message.
			If Me.ResolutionStatus < M2Common.ResolutionStatus.Submitted Then

				Dim oLegiFileType As DB_1_0.LegiFileTypeRow = Main.Data.Cache.Util.GetLegiFileType(moRecord)
				' Without a file type, nothing is changed.
				If oLegiFileType Is Nothing Then Exit Property

				'If they set the Legi File Type to a mtg group specific then use it 
				'otherwise ignore the mtg group passed to this routine and use what's in the legifile type
				'(either mtg group specific or not).
				If Not oLegiFileType.IsMeetingGroupIDNull Then
					Value = oLegiFileType.MeetingGroupID
				End If

				' The record is written only when the value is null or different, so meeting group
				' info and then the meeting list are refreshed once per real change.
				If moRecord.IsNull("MeetingGroupID") OrElse moRecord.MeetingGroupID <> Value Then

					moRecord.MeetingGroupID = Value
          RefreshMeetingGroupInfo()
          RefreshMeetings()
				End If
			End If
		End Set
	End Property

  ''' <summary>
  ''' Work items belonging to any department the current user approves for, or to the user's own
  ''' IDs, built as two IN lists in a DataTable filter.
  ''' </summary>
  Private ReadOnly Property MyApprovals() As M2Common.DB_1_0.ResolutionApprovalRow()
    Get
      Dim oFilter As String = "DepartmentID IN (" & M2Common.Main.Master.CurrentUserApprovingDepartmentsCSV & ") OR UserID IN (" & M2Common.Main.Master.CurrentUserCSV & ")"
      Return CType(dsMain.ResolutionApproval.Select(oFilter), M2Common.DB_1_0.ResolutionApprovalRow())
    End Get
  End Property

  ''' <summary>
  ''' Returns a row only when exactly one work item matches; zero matches or several give Nothing.
  ''' </summary>
  Private ReadOnly Property MyApproval() As M2Common.DB_1_0.ResolutionApprovalRow
    Get
      Dim oApprovals As M2Common.DB_1_0.ResolutionApprovalRow() = Me.MyApprovals
      If oApprovals Is Nothing OrElse oApprovals.Length <> 1 Then Return Nothing
      Return oApprovals(0)
    End Get
  End Property

#End Region

#Region " Public Menu Events "

	''' <summary>
	''' Opens history only for a record that has already been saved, not for one still in the Added
	''' state.
	''' </summary>
	Private Sub OpenHistory()
		If moRecord IsNot Nothing Then
			If moRecord.RowState <> DataRowState.Added Then
        Main.App.OpenResolutionHistory(moRecord.ResolutionID)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Cancelling or entering only whitespace adds nothing. The comment is added only to the dataset
  ''' with the local clock time and is saved with the record; warnings are then refreshed.
  ''' </summary>
  Private Sub AddComment()
    Dim sComment As String = InputBox("Enter your Comment and it will be Date and Time stamped with your User information when you save." & vbCrLf & _
                                      "NOTE: Comments can NOT be edited later.", "Add Comment")
    If sComment IsNot Nothing AndAlso sComment.Trim.Length > 0 Then
      Dim oResLogRow As DB_1_0.ResLogRow = dsMain.ResLog.NewResLogRow
      oResLogRow.ResolutionID = moRecord.ResolutionID
      oResLogRow.UserID = M2Common.Main.Master.CurrentUser.UserID
      oResLogRow.Created = Now
      oResLogRow.Comment = sComment
      dsMain.ResLog.AddResLogRow(oResLogRow)
      RefreshWarnings()
    End If
  End Sub

#End Region

#Region " Private Support Functions "

  ''' <summary>
  ''' Runs only before Scheduled and with a category chosen. Routing is re-synced whenever the
  ''' category row is found, even when the functional category is left alone.
  ''' </summary>
  Private Sub HandleResolutionCategoryChange()

    'If they have selected a resolution category and they do not have a functional category selected
    'then use the resolutioncategory default function. Only change the functional category if they
    'currently do not have a function selected already.

    If ResolutionStatus < M2Common.ResolutionStatus.Scheduled AndAlso cboResolutionCategoryID.IsEmpty = False Then

      Dim oRCRow As DB_1_0.ResolutionCategoryRow = Main.Data.Cache.ResolutionCategory.FindByResolutionCategoryID(cboResolutionCategoryID.SelectedValueLong)
      If oRCRow IsNot Nothing Then

        SynchRoutingAuto()

        If Not oRCRow.IsFunctionalCategoryIDNull AndAlso txtFunctions.IsEmpty = True Then
          ' The box matches its text by name before it tries an ID, so it is given the name.
          txtFunctions.Value = Main.Data.Cache.Util.GetFunctionalCategoryName(oRCRow.FunctionalCategoryID, CStr(oRCRow.FunctionalCategoryID))
          txtFunctions.ParseAndValidate()
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Never asks a question. With unsaved changes it shows a notice and returns Cancel, otherwise it
  ''' returns Ok. Action is placed at the end of the message, for example "and then Submit.", and
  ''' Nothing gives "try again." instead.
  ''' </summary>
  Private Function ConfirmSaveChanges(Optional ByVal Action As String = Nothing) As MsgBoxResult
    If Me.HasChanges Then
      MsgBox("This " & msFileType & " has unsaved changes. Please save the " & msFileType & " first or close and re-open the " & msFileType & " and then " & IIf(Action Is Nothing, "try again.", Action) & ".", MsgBoxStyle.Information, "Unsaved Changes")
      Return MsgBoxResult.Cancel
    End If
    Return MsgBoxResult.Ok
  End Function

  ''' <summary>
  ''' Order matters here: tracked changes get the Abandoned stamp and are saved before the server
  ''' abandon call, and the form closes only after that call succeeds. Any failure shows an error
  ''' and leaves the form open.
  ''' </summary>
  Private Sub Abandon()
    If ConfirmSaveChanges("Abandon") = MsgBoxResult.Cancel Then Exit Sub
    If MsgBox("Are you sure you want to Abandon the " & msFileType & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm Abandon") = MsgBoxResult.Cancel Then Exit Sub
    Try
      If moRecord.TrackChanges Then
        moRecord.Abandoned = Date.Now
        SaveRecord(False)
      End If
      Main.Data.ResolutionAbandon(moRecord.ResolutionID)
      PlaySound(ApplicationSound.Alert)
      Me.Close(True)
    Catch oEx As Exception
      ExUtil.ExBox(oEx, MsgBoxStyle.Exclamation, "Error Abandoning " & msFileType)
    End Try
  End Sub

  ''' <summary>
  ''' Saves tracked changes, marks the file completed through the LegiFile service, then completes
  ''' the resolution on the server. A failure at any step skips the remaining steps and the close.
  ''' </summary>
  Private Sub Complete()

    If ConfirmSaveChanges("Complete") = MsgBoxResult.Cancel Then Exit Sub

    If MsgBox("Are you sure you want to Complete the " & msFileType & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm Complete") = MsgBoxResult.Cancel Then Exit Sub

    Try
      If moRecord.TrackChanges Then
        SaveRecord(False)
      End If

      mLegiFileService.SetLegiFileFileCompleted(moRecord.ResolutionID)

      Main.Data.ResolutionComplete(moRecord.ResolutionID)
      PlaySound(ApplicationSound.Alert)
      Me.Close(True)
    Catch oEx As Exception
      ExUtil.ExBox(oEx, MsgBoxStyle.Exclamation, "Error Abandoning " & msFileType)
    End Try

  End Sub

  ''' <summary>
  ''' Field checks run in a fixed order. The first one that fails shows a message, moves focus to
  ''' the control concerned and stops the submission.
  ''' </summary>
  Private Sub Submit()
    'Handles Submit Validation.
    If cboMeetingID.IsEmpty Then
      MsgBox("Target Meeting is a required field for submitting a " & msFileType & ".", MsgBoxStyle.Exclamation, "Target Meeting Required")
      cboMeetingID.Focus()
      Exit Sub
    End If

    If txtSponsors.IsEmpty AndAlso RequireSponsor Then
      MsgBox("You must have at least one Sponsor before submitting a " & msFileType & ".", MsgBoxStyle.Exclamation, "Sponsor Required")
      txtSponsors.Focus()
      Exit Sub
    End If

    If txtProjects.IsEmpty AndAlso RequireProject Then
      MsgBox("You must have at least one Project before submitting a " & msFileType & ".", MsgBoxStyle.Exclamation, "Project Required")
      txtProjects.Focus()
      Exit Sub
    End If

    If txtFunctions.IsEmpty AndAlso RequireFunction Then
      MsgBox("You must have at least one " & Main.App.Terminology.[Function] & " before submitting a " & msFileType & ".", MsgBoxStyle.Exclamation, Main.App.Terminology.[Function] & " Required")
      txtFunctions.Focus()
      Exit Sub
    End If

    Dim oRCRow As DB_1_0.ResolutionCategoryRow = dsMain.ResolutionCategory.FindByResolutionCategoryID(cboResolutionCategoryID.SelectedValueLong)

    Dim isFinancialImpactRequiredByResolutionType As Boolean = RequireFiscalImpact

    If txtFinImpDescription.IsEmpty AndAlso isFinancialImpactRequiredByResolutionType Then
      MsgBox("You must create a Financial Impact statement before Submitting any " & msFileType & ".", MsgBoxStyle.Exclamation, "Financial Impact Required")
      ' Instead of focusing a control, this opens the financial impact insert directly by calling
      ' its click handler with Nothing arguments.
      lblFinImpInsert_Click(Nothing, Nothing)
      Exit Sub
    End If

    If fragBody.IsEmpty AndAlso RequireBody Then
      MsgBox("The Body is required before submitting a " & msFileType & ".", MsgBoxStyle.Exclamation, "Body Required")
      fragBody.Focus()
      Exit Sub
    End If

    ' The unsaved-changes check comes after the field checks, so missing fields are reported
    ' first.
    If Me.ConfirmSaveChanges("Submit") = MsgBoxResult.Cancel Then Exit Sub

    Dim oMtgRow As DB_1_0.MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
    ' Nothing around this point catches the exception, so it leaves Submit.
    If oMtgRow Is Nothing Then Throw New Exception("Unable to find the selected Meeting record.")

    ' Past the due date, users who are not clerks are blocked when the agency enforces due dates.
    ' Everyone else gets a warning confirmation whose default button is the second one.
    If Date.Now > oMtgRow.ResolutionDueDate Then

      If M2Common.Main.Master.AgencySettings.WorkflowEnforceDueDate AndAlso Not M2Common.Main.Master.CurrentUserIsClerk(Me.MeetingGroupID) Then

        MsgBox(msFileType & "s for this meeting were due " & oMtgRow.ResolutionDueDate.ToString("dddd, MMMM d, yyyy h:mm tt") & "." & vbCrLf & _
               "You can not submit for the selected Meeting. Please select a different meeting date.", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Due Date Passed")
        Exit Sub

      Else
        If MsgBox(msFileType & "s for this meeting were due " & oMtgRow.ResolutionDueDate.ToString("dddd, MMMM d, yyyy h:mm tt") & "." & vbCrLf & _
                 "Are you sure you want to Submit the " & msFileType & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Due Date Passed - Confirm Submit") _
                 = MsgBoxResult.Cancel Then Exit Sub
      End If

    ElseIf MsgBox("Are you sure you want to Submit the " & msFileType & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm Submit") = MsgBoxResult.Cancel Then
      Exit Sub
    End If

    'Resolution is scheduled and Automated meeting matching is turned ON so
    'run the workflow with disposition checking.
    Try
      ' The placement-check flag is set only while ValidateAll runs. Finally clears it whether
      ' validation passes, fails or throws. A failed validation refreshes the approval grid and
      ' stops.
      mfIsCheckingForPlacement = True
      If Not ValidateAll(True) Then RefreshApprovalGrid() : Exit Sub
    Catch oEx As Exception
    Finally
      mfIsCheckingForPlacement = False
    End Try

    Try
      ' The submit call's returned data is merged into a new DB object. The record is reopened and
      ' then that data is passed to the email step.
      Dim oDB As New M2Common.DB
      oDB.Merge(Main.Data.ResolutionSubmit(moRecord.ResolutionID))
      PlaySound(ApplicationSound.Complete)
      OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, False)
      Main.App.SendEmailIfNecessary(oDB, moRecord.ResolutionID)
    Catch oEx As Exception
      ExUtil.ExBox(oEx, MsgBoxStyle.Exclamation, "Error Submitting " & msFileType)
    End Try

  End Sub

  ''' <summary>
  ''' Resets the file to Draft on the server, reopens it, then offers an email notice only when the
  ''' agency's email method is not NoEmail and the user answers Yes.
  ''' </summary>
  Private Sub Reset()

    If ConfirmSaveChanges("Reset") = MsgBoxResult.Cancel Then Exit Sub

    Dim sMsg As New StringBuilder
    sMsg.AppendFormat("Are you sure you want to Reset the {0} back to Draft?", msFileType)
    If MsgBox(sMsg.ToString, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm Reset") = MsgBoxResult.Cancel Then Exit Sub
    Try
      Main.Data.ResolutionReset(moRecord.ResolutionID)
      PlaySound(ApplicationSound.Alert)
      OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, False)
      If M2Common.Main.Master.AgencySettings.WorkflowEmailMethod <> EmailNotificationMethod.NoEmail AndAlso MsgBox("The " & msFileType & " has been reset and users outside of your department will no longer be able to open it." & vbCrLf & _
                         "Do you want to send them an email notice?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Send Email Notice?") = MsgBoxResult.Yes Then
        Dim sSubj As String = msFileType & " Reset - " & Main.Data.Cache.Util.GetResolutionNumShortTitle(moRecord, False)
        ' A non-empty agency prefix is added to the front of the subject with a single space.
        If M2Common.Main.Master.AgencySettings.WorkflowEmailPrefix.Length > 0 Then sSubj = M2Common.Main.Master.AgencySettings.WorkflowEmailPrefix & " " & sSubj

        Main.App.CreateEmail(moRecord, sSubj, "This " & msFileType & " has been reset back to a draft status and will no longer be able to be opened.", -1, EmailSendOption.NoOff)

      End If

    Catch oEx As Exception
      ExUtil.ExBox(oEx, MsgBoxStyle.Exclamation, "Error Resetting " & msFileType)
    End Try
  End Sub

#End Region

#End Region

End Class

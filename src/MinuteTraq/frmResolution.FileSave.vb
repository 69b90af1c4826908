' Option Compare Text makes string comparisons written with `=` and `Select Case`
' case-insensitive, but not .NET string methods such as `StartsWith` or `Replace`. This part of
' the resolution form does three things. It fills the current record and its child tables from a
' template row. It duplicates the document and produces PDF previews or printouts. It routes every
' toolbar click to the matching form action. `LoadTemplate` copies the header fields first, then
' each related table re-keyed to `moRecord.ResolutionID`, and finally adjusts the attachments. The
' toolbar handler first syncs the status display and required fields. It then picks an action name
' and dispatches on it, so both steps can run for one click.
Option Compare Text

Imports M2Common

Partial Public Class frmResolution
    Inherits GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

#Region " Record Variables "

#End Region

    'flag to indicate whether the form has been chosen to be saved as a template and is, therefore,
    'currently loading itself up with an xml blueprint rather than populating from the database

    'steps forward or backwards through revision history (0 is last revision)

    Private Sub LoadTemplate(ByVal oRes As M2Common.DB_1_0.ResolutionRow)
        ' The related template tables are read from the dataset that owns the template row.
        ' `relationalFields` goes to both `CopyRowValues` and `FixData`, so one edit to the string
        ' changes both steps. `mfXMLTemplateLoaded` is set before any child rows are copied.
        Dim odsTemplate As M2Common.DB_1_0
        ' Only the `ResLink` copy below filters template rows to `oRes.ResolutionID`. The other
        ' tables are passed whole, and `AttachmentReview` uses an empty key name and 0.
        ' Attachments are copied last, after the approval and review rows whose `AttachmentID`
        ' columns are named in its final argument.
        odsTemplate = DirectCast(oRes.Table.DataSet, M2Common.DB)

        'setup relational fields of main table
        Dim relationalFields As String = "ResolutionStatusID, LegiFileTypeID, MeetingGroupID, " &
                                         "RevisionNum, Created, Updated, PreparerUserID, UpdatedUserID, Abandoned, " &
                                         "Completed, Adopted, MeetingID, DepartmentID, InitiatorUserID, " &
                                         "ResolutionNum, Submitted, TrackChanges, ResolutionNumFormatted, ResolutionNumDate"

        'copy row values from template row to current record
        M2Common.Util.CopyRowValues(oRes, moRecord, relationalFields)

        'correct any data mismatches between properties
        M2Common.Util.FixData(moRecord, relationalFields, True)

        'notify this form that the source document to be opened is actually just a proxy template and
        'that the next opened document should not be open readonlyidentity, etc.
        mfXMLTemplateLoaded = True

        '------------------------------------
        'open related data and show on form
        '------------------------------------
        'approvals
        M2Common.Util.CopyTemplateRows(odsTemplate.ResolutionApproval,
                dsMain.ResolutionApproval, "ResolutionID", moRecord.ResolutionID,
                "DueDate, MeetingID, ResolutionApprovalStatusID, Updated, UpdatedUserID, StatusUpdated, StatusUpdatedUserID, StatusUpdatedConnectionID, Comment")

        'copy budget lines from resolutionbudgetline table in template to resolutionbudgetline table in current document
        M2Common.Util.CopyTemplateRows(odsTemplate.ResolutionBudgetLine,
                dsMain.ResolutionBudgetLine, "ResolutionID", moRecord.ResolutionID)

        'copy links from reslink table in template to reslink table in current document
        M2Common.Util.CopyTemplateRows(odsTemplate.ResLink.Select("ResolutionID=" & oRes.ResolutionID),
                dsMain.ResLink, "ResolutionID", moRecord.ResolutionID)

        'copy recipients
        M2Common.Util.CopyTemplateRows(odsTemplate.ResolutionRecipient,
                Me.dsMain.ResolutionRecipient, "ResolutionID", moRecord.ResolutionID)

        ''copy sponsors
        M2Common.Util.CopyTemplateRows(odsTemplate.ResolutionSponsor,
                dsMain.ResolutionSponsor, "ResolutionID", moRecord.ResolutionID)

        ''copy projects
        M2Common.Util.CopyTemplateRows(odsTemplate.ResolutionProject,
            dsMain.ResolutionProject, "ResolutionID", moRecord.ResolutionID)

        ''copy functions
        M2Common.Util.CopyTemplateRows(odsTemplate.ResolutionFunction,
            dsMain.ResolutionFunction, "ResolutionID", moRecord.ResolutionID)


        'copy attachment reviews
        M2Common.Util.CopyTemplateRows(odsTemplate.AttachmentReview,
            dsMain.AttachmentReview, String.Empty, 0,
            "DueDate, AttachmentReviewStatusID, Updated, UpdatedUserID, " &
            "StatusUpdated, StatusUpdatedUserID, StatusUpdatedConnectionID, Comment")


        'copy attachments
        M2Common.Util.CopyTemplateRows(odsTemplate.Attachment,
            dsMain.Attachment, "ResolutionID", moRecord.ResolutionID,
            "RevisionNum, Locked, LockedUserID, Created, CreatedUserID, Updated, UpdatedUserID",
            "ResolutionApproval.AttachmentID,AttachmentReview.AttachmentID")

        'make sure attachment departments are accessible (not hidden) by the current user - basically if it is hidden - set to prime which should be unhidden
        For Each oAtt In Me.dsMain.Attachment
            ' This loop visits every row now in `dsMain.Attachment`, not only the rows just
            ' copied. A department the current user does not belong to is replaced with the user's
            ' prime department.
            If Not M2Common.Main.Master.CurrentUser.IsInDepartment(oAtt.DepartmentID) Then oAtt.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()

            'copy actual data into work file to persist until docm updates
            If Not oAtt.IsFileDataNull Then
                ' Only file data classified as `BigFile` gets a work file here. Other non-null
                ' file data is left in the row as it is.
                If MinuteTraqData.GetFileDataType(oAtt.FileData) = MinuteTraqData.FileDataType.BigFile Then
                    ' The work file is keyed by the attachment's `AttachmentID` in this dataset
                    ' and uses its format and the `Attachment` data type.
                    Main.Data.CreateWorkFileFromCachedBigFile(oAtt.FileData, oAtt.AttachmentID, oAtt.FileFormat, M2Common.DataFileType.Attachment)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Duplicates the open document from its in-memory state, including edits that have not been
    ''' saved.
    ''' </summary>
    Private Sub Duplicate()
        Try
            ' Field values are pushed into `moRecord` first, so `DuplicateRes` sees the form's
            ' current values rather than the last loaded ones.
            Me.SaveFields()
            Main.App.DuplicateRes(Me.moRecord, Me.CustomFields, YesNoPrompt.Prompt)

        Catch ex As Exception
            ' Failures are reported to the user and not rethrown, so the form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Duplicating Document")
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same call as the `FilePrintPreviewResolution` toolbar case. It passes -1 as the
    ''' template argument, where the `PrintPreviewTemplate` path passes an ID parsed from the tool
    ''' key.
    ''' </summary>
    Public Sub HandlePrintPreviewClick()
        TalraLix.M2Generator.GenerateResolutionPrintout(Me.moRecord, New AMClientGeneratorInterop(GetNewAPIDataForGenerator()), M2Common.GenerateMode.PreviewPDF, M2Common.ResolutionTemplateSetting.Default, -1)
    End Sub

    ''' <summary>
    ''' Interaction logic for tbForm
    ''' </summary>
    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        ' One `Try` covers status handling, dispatch and template preview. Any exception from an
        ' action ends in the message box at the bottom and does not propagate to the toolbar.
        Try
#Region "Handle Resolution Status Change"

            ' Status tools share the `ResolutionStatus` key prefix. After this block the key still
            ' reaches the `Select` below, where no case begins with that prefix, so nothing more
            ' runs for it.
            If e.Tool.Key.StartsWith("ResolutionStatus") Then

                'Mimic change to the status button
                '-----------------------------------------------------------------------
                cmdSetStatus.Text = e.Tool.SharedProps.Caption
                ' The status button copies the clicked tool's small image as well as its caption.
                cmdSetStatus.Appearance.Image = e.Tool.SharedProps.AppearancesSmall.Appearance.Image
                ' The main `ResolutionStatus` tool is given the same caption and image, so the
                ' button and the toolbar show the same status.
                Me.tbForm.Tools("ResolutionStatus").SharedProps.Caption = e.Tool.SharedProps.Caption
                Me.tbForm.Tools("ResolutionStatus").SharedProps.AppearancesSmall.Appearance.Image = e.Tool.SharedProps.AppearancesSmall.Appearance.Image
                ' The meeting becomes required once `Me.ResolutionStatus` is at or above `Active`.
                ' `ActiveVoid` and `VoidResolutionAfterAdoption` are excluded by name, so they
                ' never make it required even if they compare at or above `Active`.
                cboMeetingID.RequiredField = Me.ResolutionStatus >= M2Common.ResolutionStatus.Active AndAlso
                    (Me.ResolutionStatus <> M2Common.ResolutionStatus.ActiveVoid AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.VoidResolutionAfterAdoption)

                ' Same status rule as the meeting combo, but projects are only required when
                ' `RequireProject` is also set.
                txtProjects.RequiredField = Me.RequireProject AndAlso Me.ResolutionStatus >= M2Common.ResolutionStatus.Active AndAlso
                    (Me.ResolutionStatus <> M2Common.ResolutionStatus.ActiveVoid AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.VoidResolutionAfterAdoption)

                ' Functions follow the status rule and are further gated by `RequireFunction`.
                txtFunctions.RequiredField = Me.RequireFunction AndAlso Me.ResolutionStatus >= M2Common.ResolutionStatus.Active AndAlso
                    (Me.ResolutionStatus <> M2Common.ResolutionStatus.ActiveVoid AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.VoidResolutionAfterAdoption)

                ' Sponsors use the status rule with the `RequireSponsor` setting checked last,
                ' after the status tests.
                txtSponsors.RequiredField = Me.ResolutionStatus >= M2Common.ResolutionStatus.Active AndAlso
                    (Me.ResolutionStatus <> M2Common.ResolutionStatus.ActiveVoid AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.VoidResolutionAfterAdoption) AndAlso Me.RequireSponsor

                ' Fiscal impact description uses the status rule combined with
                ' `RequireFiscalImpact`.
                txtFinImpDescription.RequiredField = Me.ResolutionStatus >= M2Common.ResolutionStatus.Active AndAlso
                    (Me.ResolutionStatus <> M2Common.ResolutionStatus.ActiveVoid AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.VoidResolutionAfterAdoption) AndAlso Me.RequireFiscalImpact


                ' The meeting label text comes from the status, with a colon appended.
                lblTargetMeetingID.Text = Me.ResolutionStatus.GetMeetingLabelName & ":"

                ' Toolbar actions are refreshed only after the status and required flags above are
                ' updated.
                Me.RefreshToolbarActions()
            End If

#End Region

            ' For the `ResolutionAction` tool the action name is its `Tag`; for every other tool
            ' it is the key. For example, a `ResolutionAction` tool tagged "FileSave" runs the
            ' same case as the `FileSave` button.
            Dim actionTool As String
            If e.Tool.Key = "ResolutionAction" Then
                actionTool = e.Tool.Tag
            Else
                actionTool = e.Tool.Key
            End If

#Region "Handle FileSave Logic"
            ' Matching is case-insensitive under Option Compare Text. Keys with no case here fall
            ' through silently, since there is no `Case Else`.
            Select Case actionTool
                Case "FileSave"
                    ' The result of `SaveRecord` is ignored here, unlike the save-and-close case.
                    SaveRecord(False, False, False)

                Case "FilePrintPreviewResolution"
                    TalraLix.M2Generator.GenerateResolutionPrintout(Me.moRecord, New AMClientGeneratorInterop(GetNewAPIDataForGenerator()), M2Common.GenerateMode.PreviewPDF, M2Common.ResolutionTemplateSetting.Default, -1)

                Case "FilePrint"
                    TalraLix.M2Generator.GenerateResolutionPrintout(Me.moRecord, New AMClientGeneratorInterop(GetNewAPIDataForGenerator()), M2Common.GenerateMode.Printout, M2Common.ResolutionTemplateSetting.Default, -1)

                Case "ResolutionSaveClose"
                    ' A cancelled save returns before `Close`, so the form stays open with its
                    ' edits.
                    If SaveRecord(False, False, False) = vbCancel Then Return
                    Me.Close(True)

                Case "ResolutionHistory"
                    OpenHistory()

                Case "ResolutionAddComment"
                    Me.AddComment()

                Case "ResolutionFinancialImpact"
                    ' These panel toggles set visibility from the check tool's `Checked` state
                    ' after the click, not by flipping the current visibility.
                    pnlFinImp.Visible = MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked


                Case "ResolutionDiscussion"
                    SetDiscussionVisibility(MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked)

                Case "ResolutionComments"
                    SetCommentsVisibility(MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked)

                Case "ResolutionProjectsFunctions"
                    SetProjectsFunctionsVisible(MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked)

                Case "ResLink"
                    pnlResLink.Visible = MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked

                Case "ResolutionRecipientTracking"
                    pnlRecipientTracking.Visible = MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked

                Case "ResolutionAttachments"
                    pnlAttachment.Visible = MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked

                Case "ResolutionApprovals"
                    pnlResolutionApproval.Visible = MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked

                Case "ResolutionLock"
                    ' Passes the opposite of the current lock state, so each click alternates
                    ' between locking and unlocking.
                    LockUnlock(Not IsLocked, False)

                Case "ResolutionClerkLock"
                    ClerkLockUnlock(Not IsClerkLocked)

                Case "ResolutionConfidential"
                    ' Only the in-memory flag is flipped and the display refreshed; nothing here
                    ' saves the change.
                    moRecord.Confidential = Not moRecord.Confidential
                    RefreshConfidential()

                Case "ResolutionRefresh"
                    ' Reopens the current record by its own ID, with zeros and `Nothing` for the
                    ' remaining arguments.
                    OpenRecord(CInt(moRecord.ResolutionID), 0, 0, Nothing, Nothing, False)

                Case "ResolutionSubmit"
                    Submit()

                Case "ResolutionReset"
                    Reset()

                Case "ResolutionChangeFileType"
                    ChangeFileType()

                Case "ResolutionChangePreparer"
                    ChangePreparer()

                Case "ResolutionAbandon"
                    Abandon()

                Case "ResolutionComplete"
                    Complete()

                Case "ResolutionSaveAsRevision"
                    SaveAsRevision()


                Case "ResolutionDelete"
                    DeleteResolution()

                ' These grouping keys match deliberately and do nothing.
                Case "ResolutionApproval"
                    'all the subsequent actions
                Case "ResolutionActions"
                    'all the subsequent actions

                Case "ResolutionApprove"
                    ' The work item cases below reuse `ApproveReject` with `True` as the second
                    ' argument.
                    ApproveReject(ResolutionApprovalStatus.Approved, False)

                Case "ResolutionReject"
                    ApproveReject(ResolutionApprovalStatus.Rejected, False)

                Case "ResolutionSendEmail"
                    Main.App.SendExternalResolutionReviewEmail(moRecord, -1, -1, ResolutionApprovalStatus.Approved, False)

                Case "AttachPDFInboxItem"
                    ' The inbox item to attach comes from the key of the chosen list item, not
                    ' from the tool key.
                    AddAttachmentFromPDFInbox(e.ListToolItem.Key)

                Case "AttachFile"
                    AddAttachment(AttachmentType.File, Nothing)

                Case "AttachFileLink"
                    ' File links are added with the `FileLinkSafeReadOnly` attachment type.
                    AddAttachment(AttachmentType.FileLinkSafeReadOnly, Nothing)

                Case "AttachNote"
                    AddAttachment(AttachmentType.Note, Nothing)

                Case "AttachWebLink"
                    AddAttachment(AttachmentType.WebLink, Nothing)

                Case "AttachEDMSLink"
                    ' EDMS links reuse the `WebLink` type, passing the agency EDMS URL where plain
                    ' web links pass `Nothing`.
                    AddAttachment(AttachmentType.WebLink, Main.Data.AgencySettings.EDMSLinkURL)

                Case "AttachDelete"
                    DeleteSelectedAttachment()

                Case "AttachLockAndEdit"
                    OpenAttachment(True, False)

                Case "AttachMoveUp"
                    AttachmentMoveUp()

                Case "AttachMoveDown"
                    AttachmentMoveDown()

                Case "AttachmentUpdate"
                    AttachmentEditSelected()

                Case "AttachmentSyncAccela"
                    ShowAccelaAttachmentSync()

                Case "eSignatureSubmit"
                    ShowESignatureSync()

                Case "eSignatureVoid"
                    VoidESignatureDocument()

                Case "WorkItemOpen"
                    WorkItemOpen(Nothing)

                Case "WorkItemNew"
                    WorkItemAdd()

                Case "WorkItemDelete"
                    WorkItemDelete(Nothing)

                Case "WorkItemSkip"
                    ' Skip maps to `Underway`, and reset further down maps to `NotStarted`.
                    ApproveReject(ResolutionApprovalStatus.Underway, True)

                Case "WorkItemComplete"
                    ApproveReject(ResolutionApprovalStatus.Approved, True)

                Case "WorkItemReject"
                    ApproveReject(ResolutionApprovalStatus.Rejected, True)

                Case "WorkItemReset"
                    ApproveReject(ResolutionApprovalStatus.NotStarted, True)

                Case "WorkItemMoveUp"
                    ' The second argument is the direction: -1 moves the work item up and 1 moves
                    ' it down.
                    WorkItemMove(Nothing, -1)

                Case "WorkItemMoveDown"
                    WorkItemMove(Nothing, 1)

                Case "EditSaveAsTemplate"
                    SaveAsTemplate()

                Case "EditDuplicate"
                    Duplicate()

            End Select
#End Region

            'print preview with a chosen template
            If e.Tool.Key.StartsWith("PrintPreviewTemplate") Then
                ' Preview is refused only when the latest revision is shown and the row has never
                ' been saved (`RowState` is `Added`). `Exit Sub` leaves before any generator call.
                If Me.miRevisionStep = 0 AndAlso Me.moRecord.RowState = DataRowState.Added Then
                    MsgBox("You must save the " & msFileType & " before you can generate a print preview.", MsgBoxStyle.Information, "Print Preview")
                    Exit Sub
                End If

                ' The template ID is the key with its prefix removed; for example,
                ' "PrintPreviewTemplate12" gives 12. An empty or non-numeric suffix makes
                ' `Convert.ToInt64` throw, which is caught below.
                Dim templateID As Long = Convert.ToInt64(e.Tool.Key.Replace("PrintPreviewTemplate", ""))
                TalraLix.M2Generator.GenerateResolutionPrintout(Me.moRecord, New AMClientGeneratorInterop(GetNewAPIDataForGenerator()), M2Common.GenerateMode.PreviewPDF, M2Common.ResolutionTemplateSetting.Default, templateID)
            End If
        Catch ex As Exception
            ' Every failing action lands here with the exception's message and a shared caption.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Performing Action")
        End Try
    End Sub
End Class

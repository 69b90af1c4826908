' Runs the attachment grid on the resolution form. It sizes the grid to its visible rows, fills
' the display-only cells (type, visibility, revision, review or e-signature status, lock) as each
' row initializes, and turns add, open, replace, delete and reorder actions into work on
' dsMain.Attachment rows. Each grid row maps back to its data row through GetAttachmentIDFromRow,
' and most actions exit quietly when no data row is found. Adding and opening go through the
' application-level OpenAttachment, and are refused while the record involved is still unsaved.
' Option Compare Text makes the = string comparisons here case-insensitive. The region is followed
' by small handlers for the routing panel and its grid height.
Option Compare Text
Imports System.IO
Imports M2Common.Util
Imports M2Common.Enums
Imports M2Common.DB_1_0
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Util
Imports MinuteTraq.MTCUtil
Imports Infragistics.Win.UltraWinGrid
Imports MinuteTraq.Main.Data
Imports MinuteTraq.Main.Data.Cache
Imports ElteVia.Models.PresentationModels.ESignatureModels
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports M2Common
Imports ResolutionApprovalStatus = M2Common.ResolutionApprovalStatus
Imports WorkItemType = M2Common.WorkItemType
Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region "Attachments"

    ''' <summary>
    ''' Fixed-height sizing gives 19 pixels per visible row plus a 22-pixel header. For example, 3
    ''' rows make a 79-pixel grid, and the panel is set to the grid's top + 79 + 7. With no rows the
    ''' grid keeps only the header height.
    ''' </summary>
    Public Sub ResizeAttachmentGrid()
        Dim iHeight As Integer

        iHeight = gridAttachment.Rows.VisibleRowCount * 19  'Supports fixed height
        iHeight += 22 'adjust for column header
        iHeight = Math.Max(22, iHeight)
        gridAttachment.Height = iHeight
        pnlAttachment.Height = gridAttachment.Top + gridAttachment.Height + 7

    End Sub

    Public Sub RefreshAttachmentGrid()
        ' Only the five listed columns stay visible. The grid is resized and then its rows are
        ' re-initialized, so each row's InitializeRow logic runs again on the refreshed layout.
        MinuteTraq.MTCUtil.InfragisticsUtil.HideAllExcept(gridAttachment, New String() {AttachmentGridColumns.AttachmentType.ToString(), AttachmentGridColumns.Title.ToString(), AttachmentGridColumns.Visibility.ToString(), AttachmentGridColumns.ReviewStatus.ToString(), AttachmentGridColumns.Revision.ToString()})
        ResizeAttachmentGrid()
        MinuteTraq.MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridAttachment)
    End Sub

    ''' <summary>
    ''' Keeps the grid height matched to the row count after rows are removed.
    ''' </summary>
    Private Sub gridAttachment_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridAttachment.AfterRowsDeleted
        ResizeAttachmentGrid()
    End Sub
    ''' <summary>
    ''' Keeps the grid height matched to the row count after a row is added.
    ''' </summary>
    Private Sub gridAttachment_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridAttachment.AfterRowInsert
        ResizeAttachmentGrid()
    End Sub
    Private Sub lnkAttachmentAddFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAttachmentAddFile.LinkClicked
        ' Passing vbNullString as the URL means AddAttachment starts no external process.
        AddAttachment(AttachmentType.File, vbNullString)
    End Sub
    Private Sub lnkAttachmentAddNote_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAttachmentAddNote.LinkClicked
        AddAttachment(AttachmentType.Note, vbNullString)
    End Sub

    Private Sub gridAttachment_Validate(ByVal sender As Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles gridAttachment.Validate
        With e
            ' Rows are cleaned up only during the FormValidating stage, not at other validation
            ' stages.
            If .Stage = GarnoDor.Controls.FormValidationStage.FormValidating Then
                'Delete any blank rows
                Dim aBlankRows = DirectCast(dsMain.Attachment.Select("Title IS NULL"), AttachmentRow())
                For Each oRow In aBlankRows
                    oRow.Delete()
                Next
                ' The grid is resized only when at least one blank row was removed.
                If aBlankRows.Length > 0 Then ResizeAttachmentGrid()

            End If
        End With
    End Sub

    Private Sub gridAttachment_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridAttachment.ClickCellButton
        ' Pending cell edits are committed to the data source first, so the lookup and the opened
        ' attachment reflect them.
        gridAttachment.UpdateData()
        Dim oAttachment = dsMain.Attachment.FindByAttachmentID(GetAttachmentIDFromRow(e.Cell.Row))
        If oAttachment IsNot Nothing Then
            ' Opens read-only whenever the form itself is read-only.
            OpenAttachment(oAttachment, False, [ReadOnly])
        End If

    End Sub

    Private Sub gridAttachment_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridAttachment.InitializeRow
        Dim iAttachmentID = GetAttachmentIDFromRow(e.Row)
        ' A row whose ID converts to zero has no attachment behind it, so its display cells are
        ' left as they are.
        If iAttachmentID = Nothing Then
            Exit Sub
        End If

        Dim oAttachment = dsMain.Attachment.FindByAttachmentID(iAttachmentID)
        If oAttachment IsNot Nothing Then
            Dim sType = [Enum].GetName(GetType(AttachmentType), oAttachment.AttachmentTypeID)
            ' Cuts the type name off just after the first Space resource, keeping that resource in
            ' the result.
            If sType.Contains(My.Resources.Space) Then sType = sType.Substring(0, sType.IndexOf(My.Resources.Space) + 1)
            e.Row.Cells("AttachmentType").Value = sType

            Dim visibility = [Enum].GetName(GetType(AttachmentVisibility), oAttachment.AttachmentVisibilityID)
            ' Names longer than 7 characters are shortened to their first 4 characters plus the
            ' Dot resource. For example, a 10-character name becomes 4 characters and Dot, while
            ' the tooltip below carries the full visibility name.
            If visibility.Length > 7 Then visibility = visibility.Substring(0, 4) & My.Resources.Dot
            e.Row.Cells(AttachmentGridColumns.Visibility.ToString()).Value = visibility
            e.Row.Cells(AttachmentGridColumns.Visibility.ToString()).ToolTipText = Main.Data.Cache.Util.GetAttachmentVisibilityName(CInt(oAttachment.AttachmentVisibilityID), String.Empty)

            ' A revision of zero or less shows as an empty cell.
            If oAttachment.RevisionNum > 0 Then
                e.Row.Cells(AttachmentGridColumns.Revision.ToString()).Value = oAttachment.RevisionNum
            Else
                e.Row.Cells(AttachmentGridColumns.Revision.ToString()).Value = Nothing
            End If
            Dim reviewStatusDetails As String = Nothing
            Dim reviewProgress As String = Nothing
            ' Details receives the per-reviewer text for the tooltip, and reviewProgress receives
            ' the "approved / total" text.
            Dim reviewStatus As ResolutionApprovalStatus = GetAttachmentReviewStatus(iAttachmentID, reviewStatusDetails, reviewProgress)

            Dim folderModel As ESignatureFolderModel = Nothing
            ' A known e-signature folder takes precedence over the review status. If there is
            ' neither a folder nor a review status above None, the ReviewStatus cells are not
            ' touched.
            If mESignatureRemoteFolderStatus.TryGetValue(iAttachmentID, folderModel) AndAlso folderModel IsNot Nothing Then
                'Set eSignature based column values
                SetAttachmentESignatureStatus(folderModel, e.Row)
            ElseIf reviewStatus > ResolutionApprovalStatus.None Then
                e.Row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Appearance.Image = Main.App.GetImage_WorkItemStatus(reviewStatus)
                ' Shows the status name followed by the progress in parentheses. For example,
                ' progress "2 / 3" appends "(2 / 3)". Blank progress appends nothing.
                e.Row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Value = String.Format(My.Resources.SpaceDelimitedFormat_2, Main.Data.Cache.Util.GetResolutionApprovalStatusName(CInt(reviewStatus), My.Resources.NotAvailable), If(IsNullOrEmptyOrWhitespace(reviewProgress), String.Empty, String.Format("({0})", reviewProgress)))
                e.Row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).ToolTipText = reviewStatusDetails
                e.Row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Appearance.ForeColor = Main.App.ResolutionApprovalStatusColor(reviewStatus)
                e.Row.Cells(AttachmentGridColumns.Progress.ToString()).Value = reviewProgress
            End If
            ' A null Locked value means unlocked and clears the icon. Otherwise the cell shows the
            ' column header's lock image, and the tooltip gives the locking user's name, phone,
            ' email, the lock time and how long ago that was.
            If oAttachment.IsLockedNull Then
                e.Row.Cells("Lock").Value = Nothing
                e.Row.Cells("Lock").ToolTipText = Nothing
            Else
                e.Row.Cells("Lock").Value = e.Row.Cells("Lock").Column.Header.Appearance.Image
                e.Row.Cells("Lock").ToolTipText = String.Concat("This attachment is currently locked.", vbCrLf, "Name:  ", Main.Data.Cache.Util.GetUserFullName(oAttachment.LockedUserID, My.Resources.Unknown), vbCrLf, "Phone: ", Main.Data.Cache.Util.GetUserPhone(oAttachment.LockedUserID, vbNullString), vbCrLf, "Email: ", Main.Data.Cache.Util.GetUserEmail(oAttachment.LockedUserID, vbNullString), vbCrLf, "When: ", oAttachment.Locked.ToString("ddd, M/d/yy h:mm tt"), "  (", Duration(oAttachment.Locked, Now, True), ")")
            End If
        End If
    End Sub

    Private Sub SetAttachmentESignatureStatus(folderModel As ESignatureFolderModel, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            ' A missing folder is shown as a red "Error" status instead of a folder status.
            If folderModel Is Nothing Then
                'The Attachment was sent for signature with this resolution.  However, it has been deleted by external action outside of updates from this instance of MinuteTraq.PC
                row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Value = "Error"
                row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Appearance.ForeColor = Color.Red
                Return
            End If
            ' Counts the recipients whose status is ESigned. A null or empty recipient list counts
            ' as 0.
            Dim completed As Integer = If(folderModel.Recipients Is Nothing OrElse Not Enumerable.Any(Of ESignatureUser)(folderModel.Recipients), 0, folderModel.Recipients.Where(Function(u As ESignatureUser) As Boolean
                                                                                                                                                                                      Return u.Status = MinuteTraqMisc.Enums.UserStatus.ESigned
                                                                                                                                                                                  End Function).Count())
            Dim numRecipients = Ne(folderModel.Recipients).Count

            Dim img As System.Drawing.Image = My.Resources.document_16
            Dim txt As String = ""
            ' True when dsMain holds any ResolutionApproval row of the Attachment work-item type
            ' for this attachment. This decides whether a draft folder reads as pending or as
            ' draft.
            Dim approvalRequested As Boolean = dsMain.ResolutionApproval.Select("WorkItemTypeID=" & WorkItemType.Attachment & " AND AttachmentID=" & folderModel.Attachment.ID).Length > 0
            ' For example, 2 signed out of 3 recipients feeds (2, 3) into the ProgressFormat
            ' resource, which is appended to the Sent and Complete texts.
            Dim progressTxt As String = String.Format(My.Resources.ProgressFormat, completed, numRecipients)
            Select Case folderModel.FolderStatus
                Case MinuteTraqMisc.Enums.FolderStatus.Draft
                    If approvalRequested Then
                        txt = My.Resources.Pending_eSignature
                    Else
                        txt = My.Resources.Draft_eSignature
                    End If
                Case MinuteTraqMisc.Enums.FolderStatus.Sent
                    txt = My.Resources.Pending_eSignature & " " & progressTxt
                Case MinuteTraqMisc.Enums.FolderStatus.Complete
                    txt = My.Resources.eSigned & " " & progressTxt
                    img = My.Resources.DocumentSigned_16
                Case MinuteTraqMisc.Enums.FolderStatus.Void
                    txt = My.Resources.Voided
                    img = My.Resources.void_stamp
                ' Expired sets nothing, so the cell shows the default document image with empty
                ' text.
                Case MinuteTraqMisc.Enums.FolderStatus.Expired
            End Select
            row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Appearance.Image = img
            row.Cells(AttachmentGridColumns.ReviewStatus.ToString()).Value = txt
        Catch ex As Exception
            ' Errors are logged and the row keeps whatever cells were already set.
            ExLog(ex, MTErrorLevel.Error, True)
            'do nothing, move on...
        End Try
    End Sub

    ''' <summary>
    ''' Counts the review rows for the attachment and derives one overall status, a
    ''' reviewer-by-reviewer Details text and an "approved / total" ProgressText. The ByRef outputs
    ''' are always assigned, even when there are no review rows.
    ''' </summary>
    Private Function GetAttachmentReviewStatus(ByVal iAttachmentID As Long, Optional ByRef Details As String = Nothing, Optional ByRef ProgressText As String = Nothing) As AttachmentReviewStatus
        Details = String.Empty
        Dim numSkipped As Integer, numStopped As Integer, numCompleted As Integer, numPending As Integer
        Dim AttachmentCompleted As Integer, AttachmentCount As Integer
        Dim iCounter As Integer
        For Each oRow As AttachmentReviewRow In dsMain.AttachmentReview.Select($"AttachmentID={iAttachmentID}")
            iCounter += 1
            Select Case CType(oRow.AttachmentReviewStatusID, AttachmentReviewStatus)
                Case AttachmentReviewStatus.Pending
                    numPending += 1
                Case AttachmentReviewStatus.Stopped
                    numStopped += 1
                Case AttachmentReviewStatus.Completed
                    numCompleted += 1
            End Select
            ' Every status numerically at or above Approved counts toward the progress numerator,
            ' not only Completed.
            If oRow.AttachmentReviewStatusID >= AttachmentReviewStatus.Approved Then AttachmentCompleted += 1
            If Details.Length > 0 Then Details &= vbCrLf
            ' Details gets one line per reviewer in the form "name (status)".
            Details &= Main.Data.Cache.Util.GetAttachmentReviewName(oRow) & " (" & Main.Data.Cache.Util.GetAttachmentReviewStatusName(oRow) & ")"
        Next
        If Details.Length = 0 Then
            Details = Nothing
        Else
            ' Builds a "SUMMARY: n Pending, m Rejected, ..." line that goes in front of the detail
            ' lines. Stopped reviews are labelled Rejected.
            Dim sSummary As String = "SUMMARY: "
            If numPending > 0 Then sSummary &= numPending & " Pending, "
            If numStopped > 0 Then sSummary &= numStopped & " Rejected, "
            If numSkipped > 0 Then sSummary &= numSkipped & " Skipped, "
            If numCompleted > 0 Then sSummary &= numCompleted & " Completed, "
            ' The summary always has text, so this trims the trailing two characters. With none of
            ' the counts set, "SUMMARY: " becomes "SUMMARY".
            If sSummary.Length > 0 Then sSummary = sSummary.Substring(0, sSummary.Length - 2)
            Details = sSummary & vbCrLf & vbCrLf & Details
        End If
        ' For example, 3 reviews with 2 at or above Approved give "2 / 3". No reviews give "0 /
        ' 0".
        ProgressText = AttachmentCompleted & " / " & iCounter
        ' Precedence: no reviews gives None, and any Stopped review wins over everything else. All
        ' reviews Completed, or all at or above Approved, gives Completed. Anything else, such as
        ' 2 of 3 approved, is Pending.
        If iCounter = 0 Then
            Return AttachmentReviewStatus.None
        ElseIf numStopped > 0 Then
            Return AttachmentReviewStatus.Stopped
        ElseIf numCompleted = iCounter Then
            Return AttachmentReviewStatus.Completed
        ElseIf AttachmentCompleted = iCounter Then
            Return AttachmentReviewStatus.Completed
        Else
            Return AttachmentReviewStatus.Pending
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when there is no active grid row or when that row has no matching data row.
    ''' </summary>
    Public ReadOnly Property SelectedAttachment As AttachmentRow
        Get
            Dim row = gridAttachment.ActiveRow
            If row Is Nothing Then
                Return Nothing
            Else
                Return dsMain.Attachment.FindByAttachmentID(GetAttachmentIDFromRow(row))
            End If
        End Get
    End Property

    Private Sub AddAttachmentFromPDFInbox(ByVal JobGUID As String)
        Try
            ' A job GUID that is not among the print jobs is ignored without a message. Other
            ' failures are reported in a message box.
            Dim oJob = MinuteTraq.Main.App.PDFPrintManager.PrintJobs.FindByJobGUID(JobGUID)
            If oJob Is Nothing Then Exit Sub
            AddAttachment(AttachmentType.File, oJob.Path, oJob.Title)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Adding Attachment from PDF Inbox")
        End Try
    End Sub
    Private Sub AddAttachment(ByVal AttachmentType As AttachmentType, ByVal Path As String, ByVal Title As String)
        ' A new attachment can be added only after the resolution record is saved, because it is
        ' attached to moRecord.
        If moRecord.RowState = DataRowState.Added Then
            MsgBox("You must save the " & msFileType & " before you can add an Attachment.", MsgBoxStyle.Information, "Add Attachment")
            Exit Sub
        End If
        ' Starts a new File attachment on moRecord, pre-filled with the given path and title.
        MinuteTraq.Main.App.OpenAttachment(Nothing, moRecord, AttachmentType.File, Path, Title, False, False, picConfidential.Visible)
    End Sub
    Private Sub AddAttachment(ByVal AttachmentType As AttachmentType, Optional ByVal URL As String = Nothing)
        If moRecord.RowState = DataRowState.Added Then
            MsgBox("You must save the " & msFileType & " before you can add an Attachment.", MsgBoxStyle.Information, "Add Attachment")
            Exit Sub
        End If
        ' Opens the editor for a new attachment of the requested type. Only after that is a
        ' non-blank URL launched through the shell.
        MinuteTraq.Main.App.OpenAttachment(Nothing, moRecord, AttachmentType, Nothing, Nothing, False, False, picConfidential.Visible)
        If URL IsNot Nothing AndAlso URL.Trim.Length > 0 Then System.Diagnostics.Process.Start(URL)
    End Sub

    Private Function OpenAttachment(Optional ByVal LockAndEdit As Boolean = False, Optional ByVal OpenReadOnly As Boolean = False) As MsgBoxResult
        ' Returns Cancel when no grid row is active.
        If gridAttachment.ActiveRow Is Nothing Then Return MsgBoxResult.Cancel
        Dim iAttachmentID As Integer = GetAttachmentIDFromRow(gridAttachment.ActiveRow)
        Return OpenAttachment(iAttachmentID, LockAndEdit, OpenReadOnly)

    End Function
    Private Function OpenAttachment(ByVal oAttachment As AttachmentRow, Optional ByVal LockAndEdit As Boolean = False, Optional ByVal OpenReadOnly As Boolean = False) As MsgBoxResult
        ' Attachments not yet saved cannot be opened, and the caller gets Cancel.
        If oAttachment.RowState = DataRowState.Added Then
            MsgBox("This Attachment can not be opened because it has not been saved yet." & vbCrLf & "Please Save this " & msFileType & " and try again.", MsgBoxStyle.Information, "Open Attachment")
            Return MsgBoxResult.Cancel
        End If
        ' An existing attachment is opened by its ID alone, and the lock/edit and read-only flags
        ' are passed through.
        MinuteTraq.Main.App.OpenAttachment(oAttachment.AttachmentID, Nothing, AttachmentType.File, Nothing, Nothing, LockAndEdit, OpenReadOnly, picConfidential.Visible)
    End Function
    Private Function OpenAttachment(ByVal iAttachmentID As Long, Optional ByVal LockAndEdit As Boolean = False, Optional ByVal OpenReadOnly As Boolean = False) As MsgBoxResult
        ' An ID with no matching data row is ignored.
        Dim oAttachment = dsMain.Attachment.FindByAttachmentID(iAttachmentID)
        If oAttachment IsNot Nothing Then OpenAttachment(oAttachment, LockAndEdit, OpenReadOnly)
    End Function


    ''' <summary>
    ''' First renumbers Sort as 1, 2, 3 ... in the grid's current row order, skipping rows with no
    ''' data row and writing only the values that change. Direction 0 only does this renumbering. A
    ''' nonzero direction then swaps Sort with the nearest neighbour within the same resolution.
    ''' </summary>
    Public Sub AttachmentMove(ByVal Direction As Integer)
        Dim f As AttachmentRow
        Dim mainRow As AttachmentRow 'The main attachment being moved

        Dim iIndex As Integer = 1
        For Each oRow As UltraGridRow In gridAttachment.Rows
            f = dsMain.Attachment.FindByAttachmentID(GetAttachmentIDFromRow(oRow))
            If f IsNot Nothing Then
                If f.Sort <> iIndex Then f.Sort = iIndex
                iIndex += 1
            End If
        Next
        If Direction = 0 Then Exit Sub

        mainRow = Me.SelectedAttachment

        If mainRow Is Nothing Then Exit Sub

        ' Moving down looks for Sort values above the selected row, in ascending order. Moving up
        ' looks for values below it, in descending order, so the nearest neighbour comes first.
        ' For example, with Sort 1, 2, 3 and row 2 moving up, the neighbour is 1, and after the
        ' swap the selected row holds Sort 1.
        f = M2Common.Util.FindRow(dsMain.Attachment, "ResolutionID = " & mainRow.ResolutionID & " AND Sort " & IIf(Direction > 0, ">", "<") & mainRow.Sort, "Sort" & IIf(Direction < 0, " DESC", ""), DataViewRowState.CurrentRows)
        ' The first or last row has no neighbour in that direction, so nothing moves.
        If f Is Nothing Then Exit Sub

        M2Common.Util.Swap(mainRow.Sort, f.Sort)
        ' The grid is resorted so the swapped Sort values show at once.
        MinuteTraq.MTCUtil.InfragisticsUtil.Grid_Resort(gridAttachment)
    End Sub
    Public Sub AttachmentMoveUp()
        AttachmentMove(-1)
    End Sub
    Public Sub AttachmentMoveDown()
        AttachmentMove(1)
    End Sub

    Private Sub gridAttachment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridAttachment.MouseDown
        MinuteTraq.MTCUtil.InfragisticsUtil.Grid_MouseDown(gridAttachment, e, True)
    End Sub

    Private Sub gridAttachment_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridAttachment.AfterSelectChange
        MinuteTraq.MTCUtil.InfragisticsUtil.Grid_AfterSelectChange(gridAttachment, e)
    End Sub

    Private Sub gridAttachment_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridAttachment.DoubleClickRow
        ' Double-clicking opens the row's attachment, read-only when the form is read-only.
        OpenAttachment(GetAttachmentIDFromRow(e.Row), False, [ReadOnly])
    End Sub


    ''' <summary>
    ''' Replaces the file behind the selected attachment. The user picks a file, it is validated and
    ''' possibly repaired, the row is updated, an optional change-log entry is taken, and the change
    ''' is sent as a one-row dataset whose result is merged back into dsMain.
    ''' </summary>
    Private Sub AttachmentEditSelected()
        If gridAttachment.ActiveRow Is Nothing Then Exit Sub
        Try
            If ofdBrowse.ShowDialog = DialogResult.Cancel Then Exit Sub

            If Empty(ofdBrowse.FileName) OrElse Not IO.File.Exists(ofdBrowse.FileName) Then Exit Sub

            ' The file may be repaired during validation, so the returned Filename is used from
            ' here on instead of the browsed name.
            Dim validationResult = frmPromptRepairPDF.ValidateFile(ofdBrowse.FileName)
            If validationResult.WasCancelled Then Exit Sub

            Dim f = validationResult.Filename

            If validationResult.PerformedRepair Then
                MsgBox("The PDF Repair was successful." & vbCrLf & vbCrLf & "You may need to review the PDF for errors.", MsgBoxStyle.Exclamation)
            End If

            Dim lAttachmentID = GetAttachmentIDFromRow(gridAttachment.ActiveRow)
            Dim oAttachment = dsMain.Attachment.FindByAttachmentID(lAttachmentID)
            If oAttachment Is Nothing Then Exit Sub

            Dim sOldPath As String
            If oAttachment.IsPathNull Then
                sOldPath = String.Empty
            Else
                sOldPath = oAttachment.Path
            End If
            If oAttachment.AttachmentTypeID = AttachmentType.File Then
                ' Only File attachments take the new format, data and timestamp. The format is the
                ' extension with the Dot resource removed.
                oAttachment.FileFormat = Path.GetExtension(f).Replace(My.Resources.Dot, My.Resources.Empty)
                oAttachment.FileData = BigFileDataFromPath(f)
                oAttachment.FileUpdated = File.GetLastWriteTime(f)
            End If
            oAttachment.Path = f
            ' The title follows the new file name only when it is empty or still equals the old
            ' file name, compared case-insensitively. For example, title "budget" with old file
            ' budget.pdf and new file Budget v2.pdf becomes "Budget v2", but a custom title is
            ' kept.
            If oAttachment.IsTitleNull OrElse (oAttachment.Title = Path.GetFileNameWithoutExtension(sOldPath)) Then oAttachment.Title = Path.GetFileNameWithoutExtension(f)

            Dim dsCopy As New DB
            ' The edited row is copied into its own DB, so the update is sent without the rest of
            ' dsMain.
            Dim oRow As AttachmentRow = M2Common.Util.MergeRow(dsCopy, oAttachment)

            If validationResult.SkippedRepair Then
                frmPromptRepairPDF.AddSkipRepairLogEntry(oRow)
            End If

            ' When changes are tracked, the user must confirm a log entry. Cancelling reverts the
            ' in-memory edits through RejectChanges.
            If moRecord.TrackChanges AndAlso New frmResLog(oRow).ShowDialog = DialogResult.Cancel Then
                oAttachment.RejectChanges()
                Exit Sub
            End If

            Dim ds As New DB
            ' What the update returns is merged into dsMain, so the local row matches the stored
            ' data.
            ds.Merge(MinuteTraq.Main.Data.AttachmentUpdate(dsCopy))
            dsMain.Merge(ds)
            MsgBox("Attachment updated!", MsgBoxStyle.Exclamation, "Attachment Updated")
        Catch ex As Exception
            ExBox(ex, "Error updating attachment")
        End Try
    End Sub
    Private Sub DeleteSelectedAttachment()
        If gridAttachment.ActiveRow Is Nothing Then Exit Sub
        If StandardUtil.PromptDelete("Attachment", "") <> MsgBoxResult.Ok Then Exit Sub
        Try
            Dim lAttachmentID = GetAttachmentIDFromRow(gridAttachment.ActiveRow)
            Dim oAttachment = dsMain.Attachment.FindByAttachmentID(lAttachmentID)
            If oAttachment Is Nothing Then Exit Sub
            ' An unsaved attachment is only removed from the local dataset. A saved one is deleted
            ' on the data side by ID.
            If oAttachment.RowState = DataRowState.Added Then
                oAttachment.Delete()
            Else
                ' Draft resolutions keep no log. Otherwise a "deleted" entry is added to the local
                ' ResLog.
                If moRecord.ResolutionStatusID <> ResolutionStatus.Draft Then
                    Dim oLog As ResLogRow = dsMain.ResLog.NewResLogRow
                    oLog.ResolutionID = moRecord.ResolutionID
                    oLog.Created = Now
                    oLog.UserID = M2Common.Main.Master.CurrentUser.UserID
                    oLog.Comment = "Attachment deleted: " & oAttachment.Title
                    dsMain.ResLog.AddResLogRow(oLog)
                    ' AcceptChanges leaves the log row Unchanged in dsMain instead of a pending
                    ' insert.
                    oLog.AcceptChanges()
                End If

                MinuteTraq.Main.Data.AttachmentDelete(lAttachmentID)
            End If
            StandardUtil.PlaySound(ApplicationSound.DeleteComplete)
            ' Routing rows for the deleted attachment are removed from the local
            ' ResolutionApproval table.
            DeleteAllRows(dsMain.ResolutionApproval, "AttachmentID=" & lAttachmentID, True, DataViewRowState.CurrentRows)
        Catch ex As Exception
            ExBox(ex, MsgBoxStyle.Exclamation, "Error Deleting Attachment")
        End Try
    End Sub

#End Region

    Private Sub lblResolutionApprovalInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResolutionApprovalInsert.Click
        ' Checking the ResolutionApprovals toolbar tool is how the routing section is shown.
        InfragisticsUtil.GetCheckTool(tbForm, "ResolutionApprovals", False).Checked = True
    End Sub

    Private Sub pnlResolutionApprovalInsert_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlResolutionApprovalInsert.VisibleChanged
        ' The prompt says "insert" when the routing grid has no visible rows and "view" otherwise.
        lblResolutionApprovalInsert.Text = IIf(gridResolutionApproval.Rows.VisibleRowCount = 0, "Click here to insert the Routing information.", "Click here to view the Routing information.")
    End Sub
    Private Sub pnlResolutionApproval_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlResolutionApproval.VisibleChanged
        ' In simple mode the prompt panel is left alone. Otherwise it is visible exactly when the
        ' routing panel is hidden.
        If Not Main.Data.AgencySettings.ResolutionSimpleMode Then
            pnlResolutionApprovalInsert.Visible = Not pnlResolutionApproval.Visible
        End If
    End Sub

    Private Sub lnkSynchRouting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSynchRouting.LinkClicked
        SynchRouting(False)
        ' The link is hidden once routing has been synchronised.
        lnkSynchRouting.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same 19-pixel row and 22-pixel header sizing as the attachment grid, with 47 pixels
    ''' added for the panel. For example, 2 rows give a 60-pixel grid and a 107-pixel panel.
    ''' </summary>
    Public Sub ResizeResolutionApprovalGrid()
        Dim iHeight As Integer
        iHeight = gridResolutionApproval.Rows.VisibleRowCount * 19
        iHeight += 22 'adjust for column header
        iHeight = Math.Max(22, iHeight)
        gridResolutionApproval.Height = iHeight
        pnlResolutionApproval.Height = iHeight + 47
    End Sub


End Class

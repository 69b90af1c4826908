' Handles the review, revision, snapshot and history parts of the attachment dialog. It works on
' rows of dsMain that belong to the attachment held in moRecord. Reviewers are picked in
' cboReviewer as a one-letter prefix ("D" or "U") plus an ID. cmdReviewUpdate_Click inserts a new
' row when moReview is Nothing and edits moReview otherwise; ReviewItemOpen sets moReview and
' ClearReviewForm resets it, so an open must come before an update for it to edit. Status changes
' and the Reviewed button stamp rows and then call SaveRecord; the snapshot and history grids hide
' rows not linked to this attachment. Option Compare Text makes the = and <> string comparisons
' here ignore case.
Option Compare Text

Imports Microsoft.Office.Interop
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports M2Common
Imports M2Common.DB_1_0
Imports FileType = M2Common.AttachmentType

Partial Public Class frmAttachment

    Inherits GarnoDor.Controls.Form

    ' (declared in frmAttachment.vb; this repeat is left as a comment)
    ' Private Const eSignatureAdvertisementURL As String = "http://engage.vendor.example/LP-2016-02-ESignatures_learnmore.html"

    Private Sub gridAttachmentReview_Validate(ByVal sender As Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles gridAttachmentReview.Validate

        'Verify unique combination [UserID, DepartmentID]
        If Util.IsValidUniqueConstraint(dsMain.AttachmentReview, "DepartmentID, UserID", "AttachmentID=" & moRecord.AttachmentID) = False Then
            ' Util.IsValidUniqueConstraint checks the DepartmentID/UserID pair across this
            ' attachment's review rows; a repeated pair, such as the same department twice with no
            ' user, fails form validation with this message.
            e.SetError("A Group or User can only appear once per attachment.")
        End If

    End Sub

#Region " Attachment Review "

    Private Sub lnkAddReview_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddReview.LinkClicked

        ' The panel's VisibleChanged handler relabels the link, so this toggle only flips
        ' visibility and sets focus when the panel opens.
        pnlReviewAdd.Visible = Not pnlReviewAdd.Visible
        If pnlReviewAdd.Visible = True Then cboReviewer.Focus()

    End Sub

    Private Sub cmdReviewUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReviewUpdate.Click

        ' moReview is Nothing for a fresh entry and holds the row chosen by ReviewItemOpen when
        ' editing; this decides insert versus update below.
        Dim oReview As AttachmentReviewRow = moReview

        'Validate
        cboReviewer.RequiredField = True
        cboReviewDescription.RequiredField = True
        Dim bOK As Boolean = cboReviewer.ReValidate(FormValidationStage.FormValidating)
        ' The required flags are set only around this one ReValidate call and are cleared before
        ' any exit, so they are off outside this click.
        cboReviewer.RequiredField = False
        cboReviewDescription.RequiredField = False
        If bOK = False Then Exit Sub

        'Load user / department ids
        Dim lUserID As Integer = 0
        Dim lDepartmentID As Integer = 0
        ' A valid value is a prefix plus an ID, e.g. "D12" or "U7"; anything shorter than two
        ' characters carries no ID and is ignored silently.
        If cboReviewer.SelectedValueString.Length < 2 Then Exit Sub
        If cboReviewer.SelectedValueString.StartsWith("D") Then
            ' "D12" yields lDepartmentID 12, with 0 passed to Util.Ez as the fallback; a value
            ' that ends up 0 falls through to the exit below.
            lDepartmentID = CInt(Util.Ez(cboReviewer.SelectedValueString.Substring(1), 0))
        ElseIf cboReviewer.SelectedValueString.StartsWith("U") Then
            lUserID = CInt(Util.Ez(cboReviewer.SelectedValueString.Substring(1), 0))
        End If
        ' A value with any other prefix, e.g. "X5", leaves both IDs at 0, so the click does
        ' nothing and shows no message.
        If lDepartmentID = 0 AndAlso lUserID = 0 Then Exit Sub

        'Check for duplicate
        Dim oExistingReview As AttachmentReviewRow = Util.FindRow(dsMain.AttachmentReview, "AttachmentID=" & moRecord.AttachmentID & IIf(lDepartmentID > 0, " AND DepartmentID = " & lDepartmentID, " AND UserID = " & lUserID), Nothing, DataViewRowState.CurrentRows)
        ' The filter matches on department when one was chosen, else on user, e.g. "AttachmentID=5
        ' AND DepartmentID = 12". The row being edited may match itself, hence the IsNot oReview
        ' test.
        If (oExistingReview IsNot Nothing) AndAlso (oExistingReview IsNot oReview) Then
            MsgBox("The Reviewer is already on the Review list. Duplicates are not allowed.", MsgBoxStyle.Exclamation, "Duplicate Review")
            cboReviewer.Focus()
            Exit Sub
        End If

        'Update or add
        If oReview Is Nothing Then
            'Add
            oReview = dsMain.AttachmentReview.NewAttachmentReviewRow
            ' Exactly one of the two IDs is non-zero here, so the other column is set to Null.
            ' Edits never reach this block, and ReviewItemOpen disables cboReviewer, so an edit
            ' keeps its reviewer.
            If lDepartmentID = 0 Then oReview.SetDepartmentIDNull() Else oReview.DepartmentID = lDepartmentID
            If lUserID = 0 Then oReview.SetUserIDNull() Else oReview.UserID = lUserID

        End If

        With oReview
            'Set values
            If cboReviewDescription.IsEmpty Then
                ' A blank description falls back to "Review", the same default that
                ' ClearReviewForm loads.
                .Description = "Review"
            Else
                .Description = cboReviewDescription.Text
            End If
            If txtReviewDueDate.IsEmpty Then
                .SetDueDateNull()
            Else
                .DueDate = txtReviewDueDate.ValueDateTime
            End If
            If txtReviewInstructions.IsEmpty Then
                .SetInstructionsNull()
            Else
                .Instructions = txtReviewInstructions.Text()
            End If

            ' Only a row made by NewAttachmentReviewRow is Detached; it is added after all values
            ' are set, while an edited row is changed in place.
            If .RowState = DataRowState.Detached Then dsMain.AttachmentReview.AddAttachmentReviewRow(oReview)

            ' ReviewItemExpand exits on rows without a DepartmentID, and chkReviewExpand is
            ' enabled only for "D" values by cboReviewer_ValueChanged.
            If chkReviewExpand.Checked = True Then ReviewItemExpand(oReview)

        End With

        'Update
        RefreshReviewGrid()
        RefreshReviewedButton()
        ' Clearing after the save resets moReview, so the next click inserts; the panel stays open
        ' with focus on the reviewer for another entry.
        ClearReviewForm()
        cboReviewer.Focus()

    End Sub

    Private Sub cmdReviewCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReviewCancel.Click

        ' Edits are written to the row only by cmdReviewUpdate_Click, so cancelling just drops the
        ' panel's values and the edit state.
        ClearReviewForm()
        pnlReviewAdd.Visible = False

    End Sub

    Private Sub cboReviewer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReviewer.ValueChanged
        ' Expanding into users applies only to departments, so the check box is enabled only for
        ' "D" values.
        chkReviewExpand.Enabled = cboReviewer.SelectedValueString.StartsWith("D")
    End Sub

    ''' <summary>
    ''' Returns the add panel to insert mode: reviewer enabled and empty, defaults loaded, button
    ''' labelled Insert, and moReview cleared so the next update creates a new row.
    ''' </summary>
    Public Sub ClearReviewForm()

        cboReviewer.Enabled = True
        cboReviewer.Value = String.Empty
        chkReviewExpand.Checked = False
        cboReviewDescription.Value = "Review"
        txtReviewDueDate.Value = String.Empty
        txtReviewInstructions.Value = String.Empty
        cmdReviewUpdate.Text = "Insert"
        moReview = Nothing

    End Sub

    ''' <summary>
    ''' Departments take priority: the first department whose name matches Text at a word start
    ''' wins, and users are then not searched. Only one ByRef argument is assigned; with no match
    ''' both keep the caller's values.
    ''' </summary>
    Public Sub FindDepartmentOrUser(ByVal Text As String, ByRef DepartmentID As Integer, ByRef UserID As Integer)

        'Find first department
        Dim oDepartments() As DB_1_0.DepartmentRow = DirectCast(Main.Data.Cache.Department.Select(SQLLike("DepartmentName", Text, SQLWildcardMatching.WordStart)), DB_1_0.DepartmentRow())
        If oDepartments.Length > 0 Then
            DepartmentID = oDepartments(0).DepartmentID
            Exit Sub
        End If

        'Find first user
        Dim oUsers() As DB_1_0.UserAccountRow = DirectCast(Main.Data.Cache.UserAccount.Select(SQLLike("UserName", Text, SQLWildcardMatching.WordStart)), DB_1_0.UserAccountRow())
        If oUsers.Length > 0 Then
            UserID = oUsers(0).UserID
            Exit Sub
        End If

    End Sub

    Private Sub pnlReviewAdd_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlReviewAdd.VisibleChanged
        ' IIf returns Object, which is assigned here as the link text.
        lnkAddReview.Text = IIf(pnlReviewAdd.Visible, "Hide Add Options", "Add Review Items")
    End Sub

    Private Sub pnlReviewAdd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlReviewAdd.Leave
        'OK is enabled only when Review Add is not visible
        'This is required so that the Enter+Escape key presses do not accidently save / cancel the Attachment Dialog
        AcceptButton = cmdOK
        CancelButton = Nothing
    End Sub

    Private Sub pnlReviewAdd_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlReviewAdd.Enter
        'Set these at lost-focus / enter.  Form level versus specific control level
        AcceptButton = cmdReviewUpdate
        ' Works in pairs with pnlReviewAdd_Leave: while focus is inside the panel, Enter and
        ' Escape act on the review Insert/Update and Cancel buttons.
        CancelButton = cmdReviewCancel
    End Sub

    Public Sub RefreshReviewGrid()
        ' Re-applies the band's current sort without regrouping, so added or edited rows move to
        ' their sorted places.
        gridAttachmentReview.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
    End Sub

    Private Sub ReviewItemOpen(Optional ByVal oReview As DB_1_0.AttachmentReviewRow = Nothing)

        ' Callers that pass no row fall back to the grid's active row; with no selection there is
        ' nothing to open.
        If oReview Is Nothing Then oReview = SelectedReviewItem
        If oReview Is Nothing Then Exit Sub
        ' Setting moReview first switches cmdReviewUpdate_Click into update mode for this row.
        moReview = oReview

        Try
            'Open Work Item
            If (oReview.IsDepartmentIDNull = False) Then
                ' Rebuilds the combo value from the row, e.g. DepartmentID 12 becomes "D12"; when
                ' both IDs are set, the department wins.
                cboReviewer.SelectedValue = "D" & oReview.DepartmentID
            ElseIf (oReview.IsUserIDNull = False) Then
                cboReviewer.SelectedValue = "U" & oReview.UserID
            End If
            ' The reviewer is locked while editing, so only the description, due date and
            ' instructions can change.
            cboReviewer.Enabled = False
            cboReviewDescription.Value = oReview.Description
            If oReview.IsDueDateNull Then
                txtReviewDueDate.Value = String.Empty
            Else
                txtReviewDueDate.Value = oReview.DueDate
            End If
            If oReview.IsInstructionsNull Then
                txtReviewInstructions.Value = String.Empty
            Else
                txtReviewInstructions.Value = oReview.Instructions
            End If
            cmdReviewUpdate.Text = "Update"
            pnlReviewAdd.Visible = True
            cboReviewer.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Editing Work Item")
        End Try

    End Sub

    Private Sub ReviewItemDelete(Optional ByVal oReview As DB_1_0.AttachmentReviewRow = Nothing)

        If oReview Is Nothing Then oReview = SelectedReviewItem
        If oReview Is Nothing Then Exit Sub

        ' Main.Data.CanDelete decides. DataRow.Delete removes a row added since the last accept
        ' and marks any other row Deleted for the next save.
        If Main.Data.CanDelete(oReview) Then

            'Delete Work Item
            oReview.Delete()
            RefreshReviewGrid()

        End If

    End Sub

    Private Sub ReviewItemStatusUpdate(ByVal Status As AttachmentReviewStatus, ByVal Comment As String)

        ' Status update for whatever row is active in the review grid.
        ReviewItemStatusUpdate(Nothing, Status, Comment)

    End Sub

    Private Sub ReviewItemStatusUpdate(ByVal oReviewItem As DB_1_0.AttachmentReviewRow, ByVal Status As AttachmentReviewStatus, ByVal Comment As String)

        'Acquire Selected item
        If oReviewItem Is Nothing Then oReviewItem = SelectedReviewItem
        ' Pending form changes are confirmed before the status prompt; Cancel at either prompt
        ' leaves the row unchanged.
        If oReviewItem Is Nothing Then Exit Sub

        'Save changes
        If ConfirmSaveChanges(Nothing) = MsgBoxResult.Cancel Then Exit Sub

        'Confirm status update
        Dim sText As String
        ' The status picks the verb in the prompt, e.g. Reject gives "Are you sure you want to
        ' Reject this work item?"; any other status reads "Update".
        Select Case Status
            Case AttachmentReviewStatus.Reset : sText = "Reset"
            Case AttachmentReviewStatus.Reject : sText = "Reject"
            Case AttachmentReviewStatus.Complete : sText = "Complete"
            Case Else : sText = "Update"
        End Select
        If MsgBox("Are you sure you want to " & sText & " this work item?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, sText & " Work Item?") = MsgBoxResult.Cancel Then Exit Sub

        With oReviewItem
            'Update status
            .AttachmentReviewStatusID = Status
            ' Status, time and current user are stamped together, and the record is then saved
            ' straight away.
            .StatusUpdated = Now
            .StatusUpdatedUserID = M2Common.Main.Master.CurrentUser.UserID

            'Save data
            SaveRecord(False, True, False, False)

        End With

    End Sub

    Private Sub ReviewItemComment(Optional ByVal oReview As DB_1_0.AttachmentReviewRow = Nothing)

        'Acquire Selected item
        If oReview Is Nothing Then oReview = SelectedReviewItem
        If oReview Is Nothing Then Exit Sub

        'Get existing review comment
        Dim sComment As String = String.Empty
        ' A Null comment opens the prompt empty; otherwise the existing text is prefilled for
        ' editing.
        If oReview.IsCommentNull = False Then sComment = oReview.Comment

        'Prompt user
        sComment = InputBox("Make a Comment for your Review:", "Review Comment", sComment)

        'Update review
        If sComment IsNot Nothing Then
            sComment = sComment.Trim
            ' Input is trimmed, and a blank result stores Null rather than an empty string, so "
            ' " clears the comment.
            If sComment.Length = 0 Then
                oReview.SetCommentNull()
            Else
                oReview.Comment = sComment
            End If
            RefreshReviewGrid()
        End If

    End Sub

    Private Sub ReviewItemExpand(Optional ByVal oReview As DB_1_0.AttachmentReviewRow = Nothing)

        'Get selected item
        If oReview Is Nothing Then oReview = SelectedReviewItem
        ' Rows without a DepartmentID, such as single users, are left unchanged.
        If oReview Is Nothing Then Exit Sub

        'Ignore users
        If oReview.IsDepartmentIDNull Then Exit Sub

        'Expand
        Dim oUsers() As UserAccountRow = DirectCast(Main.Data.Cache.UserAccount.Select(SQLIn("UserID", Main.Data.Cache.UserDepartment, "DepartmentID=" & oReview.DepartmentID & " AND Approver=True") & " AND NOT (" & SQLIn("UserID", dsMain.AttachmentReview) & ")"), UserAccountRow())

        'Msgbox if nobody to add
        If oUsers.Length = 0 Then
            ' Judging by its filter, the query picks users marked Approver in the row's department
            ' who do not already appear in the review table. If none remain, the group row is kept
            ' and this message shown.
            MsgBox("There were no NEW Reviewers in this Group / Department.", MsgBoxStyle.Information, "Expand Group")
            Exit Sub
        End If

        'Add users
        For Each oUser As UserAccountRow In oUsers
            ' Util.CopyRowValues moves values from the group row into the new row, given the
            ' listed columns. UserID and the Reset status are then set on the new row.
            Dim oNewReview As DB_1_0.AttachmentReviewRow = dsMain.AttachmentReview.NewAttachmentReviewRow
            Util.CopyRowValues(oReview, oNewReview, "DepartmentID, UserID, StatusUpdated, StatusUpdatedUserID, StatusUpdatedConnectionID, AttachmentReviewStatusID, Updated, UpdatedUserID, Comment")
            oNewReview.UserID = oUser.UserID
            oNewReview.AttachmentReviewStatusID = AttachmentReviewStatus.Reset
            dsMain.AttachmentReview.AddAttachmentReviewRow(oNewReview)
        Next

        'Delete group
        oReview.Delete()
        ' The group row is deleted only after its users are added, so a department with 3 new
        ' approvers becomes 3 user rows.
        RefreshReviewGrid()

    End Sub

    Public ReadOnly Property MyReviews() As DB_1_0.AttachmentReviewRow()
        Get
            ' Returns this attachment's rows assigned to the current user directly or to any
            ' department the user approves for. DataTable.Select returns current rows by default,
            ' so deleted rows are excluded.
            Return DirectCast(dsMain.AttachmentReview.Select("AttachmentID=" & moRecord.AttachmentID & " AND (UserID=" & M2Common.Main.Master.CurrentUser.UserID & " OR " & Util.SQLIn("DepartmentID", M2Common.Main.Master.CurrentUserApprovingDepartmentsCSV) & ")"), DB_1_0.AttachmentReviewRow())
        End Get
    End Property

    Private Sub cmdReviewed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReviewed.Click

        'Get reviews
        Dim oReviews() As DB_1_0.AttachmentReviewRow = MyReviews
        ' With nothing assigned to the current user, the button does nothing.
        If oReviews.Length = 0 Then Exit Sub

        'Confirm review
        Dim vPrompt As Object = String.Format("There are {0} reviews that will be completed.{1}Are you sure you want to continue?", oReviews.Length, Environment.NewLine)
        ' Only more than one row asks for confirmation; a single review is completed without a
        ' prompt.
        If oReviews.Length > 1 Then If MsgBox(vPrompt, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Multiple Reviews") = MsgBoxResult.Cancel Then Exit Sub

        'Update reviews
        For Each oReview As DB_1_0.AttachmentReviewRow In MyReviews
            'Update status
            oReview.AttachmentReviewStatusID = AttachmentReviewStatus.Complete
            oReview.StatusUpdatedUserID = M2Common.Main.Master.CurrentUser.UserID
            ' Every matching row is marked Complete with the same user and time. The form then
            ' closes only if SaveRecord does not return Cancel.
            oReview.StatusUpdated = Now
        Next

        'Update Attachment, save and close
        If SaveRecord(False, False, True, False) <> MsgBoxResult.Cancel Then Close(True)

    End Sub

    Private ReadOnly Property SelectedReviewItem() As DB_1_0.AttachmentReviewRow
        Get
            If gridAttachmentReview.ActiveRow Is Nothing Then Return Nothing
            ' The active grid row's AttachmentReviewID, with 0 passed to Util.Nz as the fallback,
            ' is looked up in the table. No match gives Nothing, which callers treat as no
            ' selection.
            Return dsMain.AttachmentReview.FindByAttachmentReviewID(Util.Nz(gridAttachmentReview.ActiveRow.Cells("AttachmentReviewID").Value, 0))
        End Get
    End Property

    Private Sub lnkSendEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSendEmail.LinkClicked

        ' Opens an email for the record with the subject "REVIEW ID: " plus ResolutionID, using
        ' the MustEdit send option.
        Main.App.CreateEmail(moRecord, "REVIEW ID: " & moRecord.ResolutionID, String.Empty, False, EmailSendOption.MustEdit)

    End Sub

#End Region

#Region " History "

    Public Sub RefreshHistoryGrid()
        ' Same re-sort as the review grid, applied to the history rows.
        gridHistory.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
    End Sub

#End Region

    Private Sub gridRevisions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridRevisions.InitializeRow
        ' Fills the display-only Size cell from FileSize using the "n2" format; a Null size leaves
        ' the cell as it is.
        Dim oDocRev As DB_1_0.DocRevisionRow = dsMain.DocRevision.FindByDocRevisionID(InfragisticsUtil.GridID(e.Row, Nothing))
        If oDocRev IsNot Nothing AndAlso (oDocRev.IsFileSizeNull = False) Then e.Row.Cells("Size").Value = Util.FileSizeString(oDocRev.FileSize, "n2")
    End Sub

    Private ReadOnly Property SelectedRevision As DB_1_0.DocRevisionRow
        Get
            ' Callers treat Nothing as no revision selected.
            Return dsMain.DocRevision.FindByDocRevisionID(InfragisticsUtil.GridID(gridRevisions.ActiveRow, Nothing))
        End Get
    End Property

    Private Sub RevisionSaveCopy()

        Try
            'Get Row
            Dim oDocRevision = SelectedRevision
            ' With no revision selected, no dialog is shown.
            If oDocRevision Is Nothing Then Exit Sub

            'Create Save File Dialog
            Dim oSFD As New SaveFileDialog()
            With oSFD
                ' The revision's FileFormat becomes the default extension, which is added to a
                ' name typed without one.
                .DefaultExt = oDocRevision.FileFormat
                .AddExtension = True
                .RestoreDirectory = True
                .Title = "Save Revision As Copy..."
                .OverwritePrompt = True
                If .ShowDialog = DialogResult.Cancel Then Exit Sub

                'Get Cached File
                Main.Data.DocRevisionGet(oDocRevision.DocRevisionID)

                'Copy file
                Dim sPathOriginal As String = Main.Data.GetCachedFilePath(DataFileType.DocRevision, oDocRevision.DocRevisionID, Nothing)
                ' DocRevisionGet runs before the cached path is read, so the file is present
                ' locally. Overwriting is allowed because OverwritePrompt has already asked the
                ' user.
                IO.File.Copy(sPathOriginal, oSFD.FileName, True)

            End With

            'User notification
            If MsgBox("Version " & oDocRevision.RevisionNum & " has been saved." & ControlChars.NewLine & "Do you want to Open this version now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Open Copy?") = MsgBoxResult.Ok Then Process.Start(oSFD.FileName)

        Catch ex As Exception
            ' A failure in any step (fetch, copy or launch) is reported here; a successful copy
            ' can be opened with its associated program.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Resources.Error_Copying_File)
        End Try

    End Sub

    Private Sub RevisionCompare()

        ' Declared outside Try so that Finally can close the document whether or not the compare
        ' succeeds.
        Dim oCompareDoc As Microsoft.Office.Interop.Word.Document = Nothing
        ' The current file is opened in Word and compared against a work copy of the stored
        ' revision.
        Try
            'Get Row
            Dim oDocRevision = SelectedRevision
            If oDocRevision Is Nothing Then Exit Sub

            'Copy file from cache to file -- to compare
            Main.Data.DocRevisionGet(oDocRevision.DocRevisionID)
            Dim sPathOriginal As String = Main.Data.GetCachedFilePath(DataFileType.DocRevision, oDocRevision.DocRevisionID, Nothing)
            ' The comparison uses a work copy made from the cached revision, not the cache file
            ' itself.
            sPathOriginal = Main.Data.CreateWorkFileFromCached(sPathOriginal, oDocRevision.FileFormat, "")

            'Open file -- to be compared against; indirectly the original file
            oCompareDoc = Main.App.WordOpenDocument(CurrentPath, moRecord.Title, False, True)

            'Compare
            oCompareDoc.Compare(sPathOriginal)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Comparing Files")
        Finally

            'Unlink and close compare document
            If oCompareDoc IsNot Nothing Then oCompareDoc.Close(False)

        End Try

    End Sub

    Private Sub gridRevisions_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridRevisions.MouseDown
        ' Passes mouse-downs to the shared grid helper with False as its last argument.
        InfragisticsUtil.Grid_MouseDown(gridRevisions, e, False)
    End Sub

    Private Sub lnkWatermark_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWatermark.LinkClicked

        'Launch watermark dialog
        Dim sFilePath As String = frmAttachmentWatermark.ShowForm(CurrentPath, moRecord)
        ' An empty path from the watermark dialog stops here, before the record is touched.
        If Util.Empty(sFilePath) Then Exit Sub

        Try
            'File Created
            CreateWorkFile(sFilePath)

            'Cannot convert PDF to PDF
            moRecord.AttachmentTypeID = FileType.PDF
            ' Once the watermarked file is the work file, the record is typed as PDF, and the
            ' type-dependent fields, headings, file info and links are refreshed to match.
            RefreshAttachmentTypeFields()

            'Update user indicators
            RefreshHeadings()
            RefreshFileInfo()
            RefreshConvertToPDFLink(False)
            RefreshWatermarkLink()

        Catch ex As Exception
            ExBox(ex, "Error applying watermark")
        End Try

    End Sub

    Private Sub gridSnapshots_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridSnapshots.ClickCellButton
        ' Under Option Compare Text this test ignores case, so only the button column keyed "File"
        ' (in any casing) opens a snapshot.
        If e.Cell.Column.Key <> "File" Then Exit Sub

        ' The usage row is searched among current rows only, so a deleted usage does nothing.
        Dim oSnapshotU = DirectCast(Util.FindRow(dsMain.SnapshotUsage, "SnapshotUsageID=" & e.Cell.Row.Cells("SnapshotUsageID").Value, Nothing, DataViewRowState.CurrentRows), DB_1_0.SnapshotUsageRow)
        If oSnapshotU IsNot Nothing Then

            'Assign pdfs
            Dim sPDFPath As String = Main.Data.GetCachedSnapshotPath(oSnapshotU.SnapshotID)
            ' The snapshot is downloaded only when it is missing from the cache; a work copy is
            ' then opened.
            If IO.File.Exists(sPDFPath) = False Then Main.Data.SnapshotGet(oSnapshotU.SnapshotID, 0, 0, Nothing, Nothing)

            'Launch pdf
            Process.Start(Main.Data.CreateWorkFileFromCached(sPDFPath, "pdf", ""))

        End If

    End Sub

    Private Sub gridSnapshots_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridSnapshots.FilterRow

        Dim oSnapshotU As SnapshotUsageRow = DirectCast(Util.FindRow(dsMain.SnapshotUsage, "SnapshotUsageID=" & e.Row.Cells("SnapshotUsageID").Value, Nothing, DataViewRowState.CurrentRows), DB_1_0.SnapshotUsageRow)
        ' Rows whose usage row is missing, or whose snapshot has no AttachmentID or a different
        ' one, are hidden; e.g. a snapshot for attachment 9 is hidden while moRecord is attachment
        ' 5.
        If oSnapshotU Is Nothing Then
            e.RowFilteredOut = True
        ElseIf (oSnapshotU.SnapshotRow.IsAttachmentIDNull = True) OrElse (oSnapshotU.SnapshotRow.AttachmentID <> moRecord.AttachmentID) Then
            e.RowFilteredOut = True
        End If

    End Sub

    Private Sub gridSnapshots_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridSnapshots.InitializeRow

        Dim oSnapshotU As SnapshotUsageRow = DirectCast(Util.FindRow(dsMain.SnapshotUsage, "SnapshotUsageID=" & e.Row.Cells("SnapshotUsageID").Value, Nothing, DataViewRowState.CurrentRows), DB_1_0.SnapshotUsageRow)
        If oSnapshotU IsNot Nothing Then
            Dim oMeeting As DB_1_0.MeetingRow = Main.Data.Cache.Util.GetSnapshotItemMeeting(oSnapshotU)
            ' "g" is the culture's short date with short time; the File cell reads Minutes when
            ' the usage has no agenda item, and Agenda otherwise.
            e.Row.Cells("Date").Value = oMeeting.MeetingDate.ToString("g")
            e.Row.Cells("Meeting").Value = Main.Data.Cache.Util.GetMeetingDescription(oMeeting.MeetingID, "{MeetingGroupName} {MeetingTypeName}", Nothing)
            e.Row.Cells("File").Value = IIf(oSnapshotU.IsAgendaItemIDNull, "Open Minutes Snapshot", "Open Agenda Snapshot")
        End If

    End Sub

    Private Sub gridHistory_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridHistory.FilterRow
        Dim oResLog = dsMain.ResLog.FindByResLogID(InfragisticsUtil.GridID(e.Row, "ResLogID"))
        ' (oResLog Is Nothing) = False means a row was found. Found rows are hidden when their
        ' AttachmentID is Null or differs; rows whose log entry is not found keep their current
        ' filter state.
        If oResLog Is Nothing = False Then e.RowFilteredOut = oResLog.IsAttachmentIDNull OrElse Not oResLog.AttachmentID = moRecord.AttachmentID
    End Sub

    Private Sub pbESignatureAdvertisement_Click(sender As Object, e As EventArgs) Handles pbESignatureAdvertisement.Click
        StandardUtil.LaunchURL(eSignatureAdvertisementURL)
    End Sub

End Class

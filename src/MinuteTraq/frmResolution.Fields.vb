Option Compare Text

Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

Partial Public Class frmResolution

    ''' <summary>
    ''' Copies the control values into moRecord, the reverse of LoadFields: the header fields, the
    ''' Other Info fields and the three editors (body, discussion, comments). An emptied editor
    ''' clears its data, format and update time (IsRichFieldDeleted looks for the cleared time, and
    ''' LoadFields starts a record without a format from an empty file).
    ''' </summary>
    Private Sub SaveFields()
        If moRecord Is Nothing Then Exit Sub

        If txtShortTitle.IsEmpty Then
            moRecord.SetShortTitleNull()
        Else
            moRecord.ShortTitle = txtShortTitle.Text.Trim
        End If
        If txtTitle.IsEmpty Then
            moRecord.SetTitleNull()
        Else
            moRecord.Title = txtTitle.Text.Trim
        End If
        If cboMeetingID.SelectedValue Is Nothing Then
            moRecord.SetMeetingIDNull()
        Else
            moRecord.MeetingID = cboMeetingID.SelectedValue
        End If
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        If cboResolutionCategoryID.SelectedValue Is Nothing Then
            moRecord.SetResolutionCategoryIDNull()
        Else
            moRecord.ResolutionCategoryID = cboResolutionCategoryID.SelectedValue
        End If
        If cboInitiatorUserID.SelectedValue Is Nothing Then
            moRecord.SetInitiatorUserIDNull()
        Else
            moRecord.InitiatorUserID = cboInitiatorUserID.SelectedValue
        End If

        'Budget Tab
        If txtFinImpDescription.IsEmpty Then
            moRecord.SetFinImpDescriptionNull()
        Else
            moRecord.FinImpDescription = txtFinImpDescription.Text.Trim
        End If
        moRecord.FinImpAffectsBudget = chkFinImpAffectsBudget.Checked

        'Other Info Tab
        If txtUserText1.IsEmpty Then
            moRecord.SetUserText1Null()
        Else
            moRecord.UserText1 = txtUserText1.Text.Trim
        End If
        If txtUserText2.IsEmpty Then
            moRecord.SetUserText2Null()
        Else
            moRecord.UserText2 = txtUserText2.Text.Trim
        End If
        If cboUserLookup1.SelectedValue Is Nothing Then
            moRecord.SetUserLookup1Null()
        Else
            moRecord.UserLookup1 = cboUserLookup1.SelectedValue
        End If
        If cboUserLookup2.SelectedValue Is Nothing Then
            moRecord.SetUserLookup2Null()
        Else
            moRecord.UserLookup2 = cboUserLookup2.SelectedValue
        End If
        If cboUserLookup3.SelectedValue Is Nothing Then
            moRecord.SetUserLookup3Null()
        Else
            moRecord.UserLookup3 = cboUserLookup3.SelectedValue
        End If
        If cboUserLookup4.SelectedValue Is Nothing Then
            moRecord.SetUserLookup4Null()
        Else
            moRecord.UserLookup4 = cboUserLookup4.SelectedValue
        End If
        If txtUserDate1.IsEmpty Then
            moRecord.SetUserDate1Null()
        Else
            moRecord.UserDate1 = txtUserDate1.ValueDateTime
        End If
        If txtUserDate2.IsEmpty Then
            moRecord.SetUserDate2Null()
        Else
            moRecord.UserDate2 = txtUserDate2.ValueDateTime
        End If
        If cboUserUser1.SelectedValue Is Nothing Then
            moRecord.SetUserUser1Null()
        Else
            moRecord.UserUser1 = cboUserUser1.SelectedValue
        End If
        If cboUserUser2.SelectedValue Is Nothing Then
            moRecord.SetUserUser2Null()
        Else
            moRecord.UserUser2 = cboUserUser2.SelectedValue
        End If
        If cboUserDept1.SelectedValue Is Nothing Then
            moRecord.SetUserDept1Null()
        Else
            moRecord.UserDept1 = cboUserDept1.SelectedValue
        End If
        If cboUserDept2.SelectedValue Is Nothing Then
            moRecord.SetUserDept2Null()
        Else
            moRecord.UserDept2 = cboUserDept2.SelectedValue
        End If

        moRecord.TrackChanges = GetCheckTool(tbForm, "ResolutionTrackChanges", False).Checked

        'Editors: only an editor with changes is written back (the body of a new file always, so its saved format and data agree;
        'an empty body keeps its format, which LoadFields gives a body that has none)
        If fragBody.HasChanges OrElse moRecord.RowState = DataRowState.Added Then
            If fragBody.IsEmpty Then
                moRecord.SetFileDataNull()
                moRecord.SetFileUpdatedNull()
            Else
                moRecord.FileData = fragBody.FileData
                moRecord.FileFormat = fragBody.FileFormat
                moRecord.FileUpdated = Now
            End If
        End If
        If fragDiscussion.HasChanges Then
            If fragDiscussion.IsEmpty Then
                moRecord.SetFileDataDiscussionNull()
                moRecord.SetFileFormatDiscussionNull()
                moRecord.SetFileUpdatedDiscussionNull()
            Else
                moRecord.FileDataDiscussion = fragDiscussion.FileData
                moRecord.FileFormatDiscussion = fragDiscussion.FileFormat
                moRecord.FileUpdatedDiscussion = Now
            End If
        End If
        If fragComments.HasChanges Then
            If fragComments.IsEmpty Then
                moRecord.SetFileDataCommentsNull()
                moRecord.SetFileFormatCommentsNull()
                moRecord.SetFileUpdatedCommentsNull()
            Else
                moRecord.FileDataComments = fragComments.FileData
                moRecord.FileFormatComments = fragComments.FileFormat
                moRecord.FileUpdatedComments = Now
            End If
        End If
    End Sub

    ''' <summary>
    ''' Approve/Reject (WorkItem False) records the current user's decision on the first work step
    ''' the user may update, asking for a comment through frmResolutionApproval. The work item tools
    ''' (WorkItem True) set the status of the selected work item.
    ''' </summary>
    Private Sub ApproveReject(ByVal Status As ResolutionApprovalStatus, ByVal WorkItem As Boolean)
        If WorkItem Then
            WorkItemStatusUpdate(Status, String.Empty)
            Exit Sub
        End If

        If ConfirmSaveChanges() = MsgBoxResult.Cancel Then Exit Sub

        Dim oStep As DB_1_0.ResolutionApprovalRow = M2Common.Main.Master.CurrentUser.GetFirstUpdatableWorkStep(moRecord, Status)
        If oStep Is Nothing Then
            MsgBox("You have no work item on this " & msFileType & " that you can update.", MsgBoxStyle.Information, msFileType)
            Exit Sub
        End If

        Try
            Dim oDialog As New frmResolutionApproval(moRecord.ResolutionID, oStep, Status, dsMain, False, Nothing)
            If oDialog.ShowDialog(Me) = DialogResult.OK Then
                dsMain.AcceptChanges()
                LoadFields()
            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Updating Work Item")
        End Try
    End Sub

    Private Sub WorkItemStatusUpdate(ByVal oWorkItem As DB_1_0.ResolutionApprovalRow, ByVal Status As ResolutionApprovalStatus, ByVal Comment As String)

        'Acquire Selected item
        If oWorkItem Is Nothing Then oWorkItem = SelectedWorkItem
        If oWorkItem Is Nothing Then Exit Sub

        'Save changes
        If ConfirmSaveChanges() = MsgBoxResult.Cancel Then Exit Sub

        'Confirm status update
        Dim sText As String
        Select Case Status
            Case ResolutionApprovalStatus.NotStarted : sText = "Reset"
            Case ResolutionApprovalStatus.Underway : sText = "Skip"
            Case ResolutionApprovalStatus.Rejected : sText = "Reject"
            Case ResolutionApprovalStatus.Approved : sText = "Complete"
            Case Else : sText = "Update"
        End Select
        If MsgBox("Are you sure you want to " & sText & " this work item?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, sText & " Work Item?") = MsgBoxResult.Cancel Then Exit Sub

        With oWorkItem
            'Update status
            .ResolutionApprovalStatusID = Status
            .StatusUpdated = Now
            .StatusUpdatedUserID = M2Common.Main.Master.CurrentUser.UserID
            If Not String.IsNullOrEmpty(Comment) Then .Comment = Comment
        End With

        'Save data
        SaveRecord(False)

    End Sub

    ''' <summary>
    ''' The text of a stored document (doc, rtf or txt) for the work item's vote tip; other formats
    ''' give Nothing. Big file data is read from the file it points to.
    ''' </summary>
    Private Function FileDataToString(ByVal FileData As Byte(), ByVal FileFormat As String) As String
        Select Case FileFormat.ToLower
            Case "doc", "rtf", "txt"
                Dim sPath As String = Main.Data.BigFileDataToPath(FileData)
                If sPath Is Nothing Then
                    Return AsposeUtil.OpenDocument(FileData).Range.Text
                ElseIf IO.File.Exists(sPath) Then
                    Return AsposeUtil.OpenDocument(sPath).Range.Text
                End If
        End Select
        Return Nothing
    End Function

End Class

Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Task row (Task in the data cache): opened from File > New and from the Task list
''' through Main.App.OpenTask, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmTask

    Private moRecord As TaskRow
    Private mfQuietClose As Boolean
    Private mfOnTheFly As Boolean

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' OK and Cancel pass True so OnClosing does not prompt a second time.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SaveRecord(False) <> MsgBoxResult.Cancel Then
            Close(True)
        Else
            ' The button sets DialogResult OK, which would end a modal form.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If SaveRecord(False) = MsgBoxResult.Yes Then
            OpenRecord(0)
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
        End Select
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboTaskStatusID, Main.Data.Cache.TaskStatus, "TaskStatusName", Nothing, "TaskStatusID")
        InfragisticsUtil.TableToValueList(cboTaskPriorityID, Main.Data.Cache.TaskPriority, "TaskPriorityName", Nothing, "TaskPriorityID")
        ' A task is assigned to the agency's active users.
        lstAssignedUsers.Items.Clear()
        lstAssignedUsers.Items.AddRange(Main.Data.Cache.UserAccount.Select("UserTypeID = " & CInt(M2Common.UserType.User) & " AND Inactive = False", "UserName"))
        lstAssignedUsers.DisplayMember = "UserName"
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtSubject.Value = If(moRecord.IsSubjectNull, String.Empty, moRecord.Subject)
        cboTaskStatusID.SelectedValue = If(moRecord.IsTaskStatusIDNull, Nothing, CObj(moRecord.TaskStatusID))
        cboTaskPriorityID.SelectedValue = If(moRecord.IsTaskPriorityIDNull, Nothing, CObj(moRecord.TaskPriorityID))
        If moRecord.IsPercentCompletedNull Then
            txtPercentCompleted.Value = String.Empty
        Else
            txtPercentCompleted.ValueByte = moRecord.PercentCompleted
        End If
        If moRecord.IsStartDateNull Then
            txtStartDate.Value = String.Empty
        Else
            txtStartDate.ValueDateTime = moRecord.StartDate
        End If
        If moRecord.IsDueDateNull Then
            txtDueDate.Value = String.Empty
        Else
            txtDueDate.ValueDateTime = moRecord.DueDate
        End If
        txtSummary.Value = If(moRecord.IsSummaryNull, String.Empty, moRecord.Summary)
        For i As Integer = 0 To lstAssignedUsers.Items.Count - 1
            lstAssignedUsers.SetItemChecked(i, dsMain.Util.IsTaskAssigned(moRecord.TaskID, CType(lstAssignedUsers.Items(i), UserAccountRow).UserID))
        Next

        ' Every user keeps tasks.
        Me.ReadOnly = False

        ' Save && New is offered only while a new record is being entered, and not in the
        ' dialog a list box opens.
        cmdNext.Visible = Not mfOnTheFly AndAlso moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal TaskID As Integer, Optional ByVal ResolutionID As Long = 0)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Task.Clear()
        dsMain.TaskAssignment.Clear()
        ' An ID of 0 means a new record.
        If TaskID <> 0 Then
            dsMain.Merge(Main.Data.TaskGet(TaskID))
            moRecord = dsMain.Task.FindByTaskID(TaskID)
            If moRecord Is Nothing Then
                MsgBox("The Task with ID " & TaskID & " could not be found." & vbNewLine & _
                    "It is possible that the Task was deleted.", MsgBoxStyle.Exclamation, "Task not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Task.NewTaskRow
            ' A task started from a legislative item belongs to it.
            If ResolutionID <> 0 Then moRecord.ResolutionID = ResolutionID
            dsMain.Task.AddTaskRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtPercentCompleted_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtPercentCompleted.Validate
        If Not txtPercentCompleted.IsEmpty AndAlso (txtPercentCompleted.ValueDecimal < 0 OrElse txtPercentCompleted.ValueDecimal > 100) Then
            e.SetError("The percent complete is a number from 0 to 100.")
        End If
    End Sub

    Private Sub txtDueDate_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtDueDate.Validate
        If txtDueDate.IsEmpty OrElse txtStartDate.IsEmpty Then Return
        If txtDueDate.ValueDateTime < txtStartDate.ValueDateTime Then
            e.SetError("The due date must not be before the start date.")
        End If
    End Sub


#End Region

    ''' <summary>
    ''' The task pane's details for the main window.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        If moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added Then
            Title = Text
            Info = String.Empty
        Else
            Main.App.SummarizeTask(moRecord, Title, Info)
        End If
    End Sub

#Region "Save"

    ''' <summary>
    ''' Saves the record through the data layer, which updates the data cache and tells the lists.
    ''' Yes when saved or unchanged, No when there is nothing to save, Cancel when the user
    ''' cancels or the record is not valid.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse Me.ReadOnly Then Return MsgBoxResult.No
        ' A new record left blank is not offered for saving when the form closes.
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtSubject.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtSubject.IsEmpty Then
            moRecord.SetSubjectNull()
        Else
            moRecord.Subject = txtSubject.Text.Trim
        End If
        If cboTaskStatusID.SelectedValue Is Nothing Then
            moRecord.SetTaskStatusIDNull()
        Else
            moRecord.TaskStatusID = cboTaskStatusID.SelectedValue
        End If
        If cboTaskPriorityID.SelectedValue Is Nothing Then
            moRecord.SetTaskPriorityIDNull()
        Else
            moRecord.TaskPriorityID = cboTaskPriorityID.SelectedValue
        End If
        If txtPercentCompleted.IsEmpty Then
            moRecord.SetPercentCompletedNull()
        Else
            moRecord.PercentCompleted = txtPercentCompleted.ValueByte
        End If
        If txtStartDate.IsEmpty Then
            moRecord.SetStartDateNull()
        Else
            moRecord.StartDate = txtStartDate.ValueDateTime
        End If
        If txtDueDate.IsEmpty Then
            moRecord.SetDueDateNull()
        Else
            moRecord.DueDate = txtDueDate.ValueDateTime
        End If
        If txtSummary.IsEmpty Then
            moRecord.SetSummaryNull()
        Else
            moRecord.Summary = txtSummary.Text.Trim
        End If

        ' The users checked are the task's assignments: a row for each one newly checked, none for those unchecked.
        For i As Integer = 0 To lstAssignedUsers.Items.Count - 1
            Dim iUserID As Integer = CType(lstAssignedUsers.Items(i), UserAccountRow).UserID
            Dim aAssigned As DataRow() = dsMain.TaskAssignment.Select("TaskID=" & moRecord.TaskID & " AND UserID=" & iUserID)
            If lstAssignedUsers.GetItemChecked(i) AndAlso aAssigned.Length = 0 Then
                dsMain.TaskAssignment.AddTaskAssignmentRow(moRecord, iUserID)
            ElseIf Not lstAssignedUsers.GetItemChecked(i) Then
                Array.ForEach(aAssigned, Sub(r) r.Delete())
            End If
        Next

        If Not M2Common.Util.HasChanges(dsMain.Task) AndAlso Not M2Common.Util.HasChanges(dsMain.TaskAssignment) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Task Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.TaskUpdate(CType(dsMain.GetChanges, M2Common.DB))
            ' The task is read again with all its assignments (a change of assignments alone sends no task row).
            Dim iTaskID As Integer = If(dsResult.Task.Count > 0, dsResult.Task(0).TaskID, moRecord.TaskID)
            dsMain.Task.Clear()
            dsMain.TaskAssignment.Clear()
            dsMain.Merge(Main.Data.TaskGet(iTaskID))

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Task(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Task")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class

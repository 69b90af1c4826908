' The tests open forms through Main.App or construct them, take the newly opened form from
' ClientSession.OpenedForm, fill its controls and click OK or a toolbar tool. Results are checked
' with a new data-layer request (TaskGet, TaskFind, CategoryWorkItemGet, ResolutionGet), not with
' the form's own data. Subjects and names carry a new Guid, so a filter by subject finds only this
' run's row. NewLegislativeItem saves the file a work item needs, through the data layer and
' without a form. The rule tests call SaveRecord(False) or click OK on invalid input and then
' confirm that the server holds no row.
Imports NUnit.Framework

''' <summary>
''' Tasks, work items and the workflow designer opened from the main window's commands, against the stand-in server
''' (ClientSession): New on the task list opens the task, OK saves it, and a fresh request to the server reads it
''' back; a work item from the work planner's meeting cell is saved with its file; the workflow designer saves a category's work items; then the rules they check. Needs a display (Xvfb)
''' and the stand-in server.
''' </summary>
<TestFixture>
Public Class TaskFormsTests
    Inherits ClientSessionFixture

    <SetUp>
    Public Sub WatchForMessages()
        ' NUnit runs this before each test in the fixture, so the message watch is started afresh
        ' for every test.
        ClientSession.StartMessageWatch()
    End Sub

    <Test>
    Public Sub NewTaskFromTheListIsSavedOnTheServer()
        Main.App.OpenTaskList()
        Dim frmList = ClientSession.OpenedForm(Of frmTaskList)()
        ' The tool is clicked by its key on the list's toolbar, and the task form it opens is
        ' fetched on the next line.
        ClientSession.ClickTool(frmList, frmList.tbForm, "TaskNew")
        Dim frm = ClientSession.OpenedForm(Of frmTask)()
        Dim sSubject = "Task " & Guid.NewGuid.ToString("N")
        frm.txtSubject.Text = sSubject
        ' Index 0 picks the first status and the first priority, so both combos hold a value when
        ' OK is clicked.
        frm.cboTaskStatusID.SelectedIndex = 0
        frm.cboTaskPriorityID.SelectedIndex = 0
        frm.txtDueDate.Value = Today.AddDays(3)
        frm.cmdOK.PerformClick()
        ' Lets the close and the list's refresh run before the asserts read them.
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the task.")
        ' Quote puts the subject into a DataTable filter expression as a string; the Guid in it
        ' makes exactly one match expected.
        Dim oListed = frmList.dsMain.Task.Select("Subject = " & M2Common.Util.Quote(sSubject))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved task.")
        Dim iID = CInt(oListed(0)("TaskID"))
        ' Read from a new TaskGet request and compared by date only, so a time part on the saved
        ' value does not matter; the expected date is Today plus 3 days.
        Assert.AreEqual(Today.AddDays(3), Main.Data.TaskGet(iID).Task.FindByTaskID(iID).DueDate.Date)
    End Sub

    ''' <summary>The dashboard lists the task checked for the user in the editor; the task assigned to nobody is hidden.</summary>
    <Test>
    Public Sub TaskAssignedInTheEditorIsSavedWithItsAssignmentAndShowsOnlyOnTheUsersDashboard()
        Main.App.OpenTaskList()
        Dim frmList = ClientSession.OpenedForm(Of frmTaskList)()
        ' The first task is assigned to admin and the second to nobody, so the dashboard must show
        ' one and hide the other.
        Dim aSubjects = {"Task " & Guid.NewGuid.ToString("N"), "Task " & Guid.NewGuid.ToString("N")}
        For Each sSubject In aSubjects
            ClientSession.ClickTool(frmList, frmList.tbForm, "TaskNew")
            Dim frm = ClientSession.OpenedForm(Of frmTask)()
            frm.txtSubject.Text = sSubject
            ' The admin entry is checked only for the first subject; FindStringExact gives its
            ' index in the list.
            frm.lstAssignedUsers.SetItemChecked(frm.lstAssignedUsers.FindStringExact("admin"), sSubject = aSubjects(0))
            frm.cmdOK.PerformClick()
        Next
        Dim iID = CInt(frmList.dsMain.Task.Select("Subject = " & M2Common.Util.Quote(aSubjects(0)))(0)("TaskID"))
        ' The array comparison requires exactly one assignment, and it must belong to the current
        ' user.
        Assert.AreEqual({M2Common.Main.Master.CurrentUser.UserID}, Main.Data.TaskGet(iID).TaskAssignment.Select(Function(a) a.UserID).ToArray, "The task is saved assigned to the user.")

        Main.App.OpenDashboard()
        Dim frmDash As frmDashboard = Main.App.Dashboard
        ClientSession.DoEvents()
        ' The DataGridView that gridTask holds as a child control carries the row visibility;
        ' Single fails unless there is exactly one.
        Dim oView = frmDash.gridTask.Controls.OfType(Of DataGridView).Single
        Dim oRows = frmDash.gridTask.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).ToList
        ' Finds a view row through the grid row of the same Index, so grid and view are expected
        ' to keep the same row order.
        Dim ViewRow = Function(sSubject As String) oView.Rows(oRows.Single(Function(r) CStr(r.Cells("Subject").Value) = sSubject).Index)
        Assert.IsTrue(ViewRow(aSubjects(0)).Visible AndAlso ViewRow(aSubjects(0)).Displayed, "The user's task shows.")
        Assert.IsFalse(ViewRow(aSubjects(1)).Visible, "The task assigned to nobody is hidden.")
        ' For every row, visibility in the view must equal the grid's own decision, Not
        ' HiddenResolved.
        Assert.IsTrue(oRows.All(Function(r) oView.Rows(r.Index).Visible = Not r.HiddenResolved), "Only the rows the dashboard keeps show.")
        frmDash.Close()
    End Sub

    <Test>
    Public Sub TaskMayNotBeDueBeforeItStarts()
        Main.App.OpenTask(0, 0)
        Dim frm = ClientSession.OpenedForm(Of frmTask)()
        Dim sSubject = "Task " & Guid.NewGuid.ToString("N")
        frm.txtSubject.Text = sSubject
        frm.cboTaskStatusID.SelectedIndex = 0
        frm.cboTaskPriorityID.SelectedIndex = 0
        frm.txtStartDate.Value = Today
        frm.txtDueDate.Value = Today.AddDays(-1)

        ' A due date one day before the start date makes SaveRecord return Cancel; TaskFind by the
        ' unique subject then confirms that no task reached the server.
        Assert.AreEqual(MsgBoxResult.Cancel, frm.SaveRecord(False))
        Assert.AreEqual(0, Main.Data.TaskFind(sSubject, Nothing, Nothing, "", "", "", 0).Task.Count)
    End Sub

    <Test>
    Public Sub WorkItemAddedToACategoryIsSavedOnTheServer()
        Dim iCategoryID = NewCategory()
        Main.App.OpenWorkflowDesigner()
        Dim frm = ClientSession.OpenedForm(Of frmWorkflowDesigner)()
        ' A new category has no work items yet, so the one Add creates is the only row to check.
        frm.cboResolutionCategoryID.SelectedValue = iCategoryID
        ClientSession.ClickTool(frm, frm.tbForm, "WorkItemAdd")
        ' The Added row state picks out just the row Add created, leaving any loaded rows aside.
        Dim oAdded = frm.dsMain.CategoryWorkItem.Select(Nothing, Nothing, DataViewRowState.Added)
        Assert.AreEqual(1, oAdded.Length, "Add puts a new work item in the list.")
        Dim iDepartmentID = Main.Data.Cache.Department(0).DepartmentID
        ' The department is set on the data row directly, as the grid would set it.
        oAdded(0)("DepartmentID") = iDepartmentID
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Dim oSaved = Main.Data.CategoryWorkItemGet().CategoryWorkItem.Select("ResolutionCategoryID = " & iCategoryID)
        Assert.AreEqual(1, oSaved.Length)
        Assert.AreEqual(iDepartmentID, CInt(oSaved(0)("DepartmentID")))
        Assert.AreEqual(1, CInt(oSaved(0)("StageNum")), "The first work item of a category is its first stage.")
    End Sub

    <Test>
    Public Sub WorkItemGoesToADepartmentOrAUser()
        Dim iCategoryID = NewCategory()
        Main.App.OpenWorkflowDesigner()
        Dim frm = ClientSession.OpenedForm(Of frmWorkflowDesigner)()
        frm.cboResolutionCategoryID.SelectedValue = iCategoryID
        ClientSession.ClickTool(frm, frm.tbForm, "WorkItemAdd")
        ' Registered before the save so the message box reporting the missing department or user
        ' is closed, and SaveRecord can return.
        ClientSession.OnMessageBox(Sub(f) f.Close())

        ' The added work item has neither a department nor a user, so saving is refused and the
        ' category keeps no work item on the server.
        Assert.AreEqual(MsgBoxResult.Cancel, frm.SaveRecord(False))
        Assert.AreEqual(0, Main.Data.CategoryWorkItemGet().CategoryWorkItem.Select("ResolutionCategoryID = " & iCategoryID).Length)
    End Sub

    <Test>
    Public Sub MeetingWorkItemFromThePlannerIsSavedOnTheServer()
        Dim iResolutionID = NewLegislativeItem()
        Dim oMeeting = Main.Data.Cache.Meeting(0)
        ' The work planner's meeting cell opens the work item of the file for that meeting.
        Dim frm As New frmWorkItem(iResolutionID, oMeeting.MeetingID)
        frm.Show()
        ClientSession.DoEvents()
        ' Both sides are converted to Integer, since SelectedValueLong and the enum value differ
        ' in type.
        Assert.AreEqual(CInt(M2Common.WorkItemType.Meeting), CInt(frm.cboWorkItemTypeID.SelectedValueLong), "A new work item from a meeting cell takes the file to that meeting.")
        frm.txtDescription.Text = "Council vote"
        frm.txtInstructions.Text = "Bring it to the vote"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the work item.")
        ' A saved meeting work item is read back as a ResolutionApproval row, found by both the
        ' file's and the meeting's IDs.
        Dim oSaved = Main.Data.ResolutionGet(iResolutionID).ResolutionApproval.Select("ResolutionID = " & iResolutionID & " AND MeetingID = " & oMeeting.MeetingID)
        Assert.AreEqual(1, oSaved.Length)
        Assert.AreEqual("Bring it to the vote", oSaved(0)("Instructions"))
    End Sub

    ''' <summary>The task list and the media event list of a new session show the rows the server holds, also when
    ''' the session has saved a task of its own before (the cache then holds only that one).</summary>
    <Test>
    Public Sub TaskAndMediaEventListsOfANewSessionShowTheServersRows()
        ' Saves a pending task with a unique subject through the data layer and returns the ID the
        ' server assigned.
        Dim NewTask = Function()
                          Dim dsTask As New M2Common.DB
                          Dim oTask = dsTask.Task.NewTaskRow
                          oTask.Subject = ClientSession.UniqueName("Task")
                          oTask.TaskStatusID = M2Common.TaskStatusID.Pending
                          dsTask.Task.AddTaskRow(oTask)
                          Return Main.Data.TaskUpdate(dsTask).Task(0).TaskID
                      End Function
        Dim iTask = NewTask()
        Dim ds As New M2Common.DB
        Dim oEvent = ds.MediaEvent.NewMediaEventRow
        oEvent.Title = ClientSession.UniqueName("Event")
        oEvent.EventDate = Now
        ds.MediaEvent.AddMediaEventRow(oEvent)
        Dim iEvent = Main.Data.MediaEventUpdate(ds).MediaEvent(0).MediaEventID
        ' Disconnecting and connecting again starts a new session, whose lists must load from the
        ' server.
        ClientSession.ClickMainTool("FileDisconnect")
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")
        ' A task saved in the new session leaves only that task in the cache, so the list must
        ' still fetch the earlier task from the server.
        NewTask()

        Main.App.OpenTaskList()
        Assert.IsNotNull(ClientSession.OpenedForm(Of frmTaskList)().dsMain.Task.FindByTaskID(iTask), "The task list shows the server's task.")
        ClientSession.ClickMainTool("ListsMediaEvents")
        Assert.IsNotNull(ClientSession.OpenedForm(Of frmMediaEventList)().dsMain.MediaEvent.FindByMediaEventID(iEvent), "The media event list shows the server's event.")
    End Sub

    <Test>
    Public Sub MeetingWorkItemNeedsItsMeeting()
        Dim iResolutionID = NewLegislativeItem()
        ' A cell of no meeting: the new meeting work item has no meeting yet.
        Dim frm As New frmWorkItem(iResolutionID, 0)
        frm.Show()
        ClientSession.DoEvents()
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsFalse(frm.IsDisposed, "The work item is not saved.")
        ' The error is set on cboMeetingID through the form's ErrorProvider; the text must match
        ' exactly.
        Assert.AreEqual("A meeting work item needs its meeting.", frm.ErrorProvider.GetError(frm.cboMeetingID))
        Assert.AreEqual(0, Main.Data.ResolutionGet(iResolutionID).ResolutionApproval.Select("ResolutionID = " & iResolutionID).Length)
    End Sub

    ''' <summary>
    ''' A legislative file saved on the server through the data layer, of a new file type and category, in the
    ''' first department (a work item belongs to one).
    ''' </summary>
    Private Shared Function NewLegislativeItem() As Integer
        ' Every Boolean column of the new row is given False, so none is left without a value when
        ' the row is added.
        Dim dsType As New M2Common.DB
        Dim oType = dsType.LegiFileType.NewLegiFileTypeRow
        For Each oColumn As DataColumn In dsType.LegiFileType.Columns
            If oColumn.DataType Is GetType(Boolean) Then oType(oColumn) = False
        Next
        ' A negative ID marks the row as new; the real ID is read from the row LegiFileTypeUpdate
        ' returns.
        oType.LegiFileTypeID = -1
        oType.LegiFileTypeName = "File type " & Guid.NewGuid.ToString("N")
        dsType.LegiFileType.AddLegiFileTypeRow(oType)
        Dim iTypeID = Main.Data.LegiFileTypeUpdate(dsType, False).LegiFileType(0).LegiFileTypeID

        Dim ds As New M2Common.DB
        Dim oItem = ds.Resolution.NewResolutionRow
        For Each oColumn As DataColumn In ds.Resolution.Columns
            If oColumn.DataType Is GetType(Boolean) Then oItem(oColumn) = False
        Next
        Dim iUserID = M2Common.Main.Master.CurrentUserAccount.UserID
        oItem.LegiFileTypeID = iTypeID
        oItem.Title = "File " & Guid.NewGuid.ToString("N")
        oItem.ShortTitle = oItem.Title
        oItem.MeetingGroupID = Main.Data.Cache.Department(0).DepartmentID
        oItem.DepartmentID = Main.Data.Cache.Department(0).DepartmentID
        ' Each file gets a category of its own, from NewCategory.
        oItem.ResolutionCategoryID = NewCategory()
        oItem.InitiatorUserID = iUserID
        oItem.PreparerUserID = iUserID
        oItem.UpdatedUserID = iUserID
        oItem.RevisionNum = 0
        oItem.ResolutionStatusID = M2Common.ResolutionStatus.Draft
        oItem.Created = Now
        ds.Resolution.AddResolutionRow(oItem)
        ' The ID comes from the row ResolutionUpdate returns, not from the row added locally.
        Return CInt(Main.Data.ResolutionUpdate(ds).Resolution(0).ResolutionID)
    End Function

End Class

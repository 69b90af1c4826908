Imports NUnit.Framework

''' <summary>
''' The work planner and the dashboard opened from the main window's commands (Main.App.OpenPlanner,
''' Main.App.OpenDashboard), and the agenda wizard's tree, against the stand-in server (ClientSession):
''' a file's meeting cell in the planner opens its work item, which is saved, and a new session's planner shows the
''' stored work item in its cell; the dashboard lists a file waiting for the user's approval and approves it, and each
''' click on a file's select box ticks or unticks it once; a right click on an agenda item in the tree selects it and the
''' task pane shows it; the agenda shows the speakers signed up for its meeting. Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class PlannerTests

    <OneTimeSetUp>
    Public Sub ConnectToTheServer()
        ClientSession.Connect()
    End Sub

    ''' <summary>A legislative file of the given title, on the server.</summary>
    Private Shared Function AddResolution(ByVal Title As String) As Long
        Dim ds As New M2Common.DB
        Dim oResolution = ds.Resolution.NewResolutionRow
        oResolution.Title = Title
        oResolution.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        oResolution.ResolutionStatusID = M2Common.ResolutionStatus.Submitted
        oResolution.Created = Now
        ds.Resolution.AddResolutionRow(oResolution)
        Return Main.Data.ResolutionUpdate(ds).Resolution.Cast(Of M2Common.DB_1_0.ResolutionRow).Single(Function(r) r.Title = Title).ResolutionID
    End Function

    ''' <summary>Clicks a control as the user does.</summary>
    Private Shared Sub ClickOn(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
        ClientSession.DoEvents()
    End Sub

    <Test>
    Public Sub PlannerMeetingCellOpensTheFilesWorkItemWhichIsSaved()
        Dim sTitle = "Planned " & Guid.NewGuid.ToString
        AddResolution(sTitle)
        AddResolution(sTitle)
        Dim iMeeting = ClientSession.AddMeeting(Today.AddDays(10).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 1400)))

        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        ' Every meeting group's files and meetings (the box emptied, as the user leaves it; it opens on the user's group).
        frm.cboMeetingGroups.Value = Nothing
        frm.cboMeetingGroups.ParseAndValidate()
        frm.txtText.Text = sTitle
        ClickOn(frm.cmdRefresh)
        Assert.AreEqual(2, frm.gridMain.Rows.Count, "The planner lists the files found.")
        Dim iResolution = CLng(frm.gridMain.Rows(1).Cells("ResolutionID").Value)

        Dim fMeeting As Boolean
        ClientSession.OnShown(Of frmWorkItem)(Sub(f)
                                                  fMeeting = f.cboMeetingID.SelectedValueLong = iMeeting
                                                  f.txtDescription.Text = "Council vote"
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ClientSession.ClickCell(frm.gridMain, 1, "MeetingID-" & iMeeting) ' the second file's cell: the click moves to another row

        Assert.IsTrue(fMeeting, "The work item takes the file to the cell's meeting.")
        Dim oSaved = Main.Data.ResolutionGet(iResolution).ResolutionApproval.Select("MeetingID=" & iMeeting)
        Assert.AreEqual(1, oSaved.Length)
        Assert.AreEqual("Council vote", oSaved(0)("Description"))
        frm.Close()
    End Sub

    ''' <summary>A new session's planner shows a file's stored work item in its meeting cell, the file not opened in the session.</summary>
    <Test>
    Public Sub NewSessionsPlannerShowsTheStoredWorkItemInItsMeetingCell()
        Dim sTitle = "Planned " & Guid.NewGuid.ToString
        Dim ds As New M2Common.DB
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = AddResolution(sTitle)
        oStep.MeetingID = ClientSession.AddMeeting(Today.AddDays(10).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 1400)))
        oStep.StageNum = 1
        oStep.Description = "Council vote"
        oStep.WorkItemTypeID = M2Common.WorkItemType.Meeting
        oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Main.Data.ResolutionUpdate(ds)
        Main.App.Disconnect()
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")

        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        frm.cboMeetingGroups.Value = Nothing
        frm.cboMeetingGroups.ParseAndValidate()
        frm.txtText.Text = sTitle
        ClickOn(frm.cmdRefresh)
        Assert.AreEqual("Council vote", frm.gridMain.Rows(0).Cells("MeetingID-" & oStep.MeetingID).Value)
        frm.Close()
    End Sub

    ''' <summary>A date typed into the planner's From box, the box not left, is searched with by the toolbar's Refresh List, files and meeting columns.</summary>
    <Test>
    Public Sub PlannerRefreshedFromTheToolbarSearchesWithTheDateTypedAndNotLeft()
        Dim sTitle = "Planned " & Guid.NewGuid.ToString
        AddResolution(sTitle)
        Dim iMeeting = ClientSession.AddMeeting(Today.AddDays(-1).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 1400)))
        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        frm.cboMeetingGroups.Value = Nothing
        frm.cboMeetingGroups.ParseAndValidate()
        frm.txtText.Text = sTitle
        ClientSession.ClickTool(frm.tbForm, "ResolutionRefreshList")
        Assert.AreEqual(1, frm.gridMain.Rows.Count, "The planner lists the file found.")
        frm.txtDateFrom.Text = Today.AddDays(1).ToString(frm.txtDateFrom.DateFormat)
        ClientSession.ClickTool(frm.tbForm, "ResolutionRefreshList")
        Assert.AreEqual(0, frm.gridMain.Rows.Count, "The file of today is not listed from tomorrow on.")
        Assert.IsFalse(frm.gridMain.DisplayLayout.Bands(0).Columns.Exists("MeetingID-" & iMeeting), "Yesterday's meeting has no column from tomorrow on.")
        frm.Close()
    End Sub

    ''' <summary>With five meetings in range the planner's meeting columns stand in date order, each header showing the group's initials and the date below.</summary>
    <Test>
    Public Sub PlannerShowsFiveMeetingColumnsInDateOrderWithTheirDates()
        Dim dFirst = Today.AddYears(200).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 30000))
        Dim aMeetings = Enumerable.Range(0, 5).Select(Function(i) ClientSession.AddMeeting(dFirst.AddDays(i * 15).AddHours(18))).ToArray()
        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        frm.cboMeetingGroups.Value = Nothing
        frm.cboMeetingGroups.ParseAndValidate()
        frm.txtDateFrom.Text = dFirst.ToString(frm.txtDateFrom.DateFormat)
        frm.txtDateTo.Text = dFirst.AddDays(70).ToString(frm.txtDateTo.DateFormat)
        ClientSession.ClickTool(frm.tbForm, "ResolutionRefreshList")
        Dim oView = frm.gridMain.Controls.OfType(Of DataGridView).Single
        Dim aShown = oView.Columns.Cast(Of DataGridViewColumn).Where(Function(c) aMeetings.Any(Function(i) c.Name = "MeetingID-" & i)).OrderBy(Function(c) c.DisplayIndex).ToArray()
        ' (other tests' meetings may fall in the same range: the test's own five are compared)
        CollectionAssert.AreEqual(aMeetings.Select(Function(i) "MeetingID-" & i), aShown.Select(Function(c) c.Name), "The meeting columns stand in date order.")
        Assert.Greater(oView.ColumnHeadersHeight, TextRenderer.MeasureText(aShown(0).HeaderText, oView.ColumnHeadersDefaultCellStyle.Font).Height, "The header row holds both lines of " & aShown(0).HeaderText)
        frm.Close()
    End Sub

    ''' <summary>A meeting in the evening of the planner's To date has its column: the To date is inclusive.</summary>
    <Test>
    Public Sub PlannerShowsAMeetingInTheEveningOfItsToDate()
        Dim dDay = Today.AddYears(200).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 30000))
        Dim iMeeting = ClientSession.AddMeeting(dDay.AddHours(18))
        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        frm.cboMeetingGroups.Value = Nothing
        frm.cboMeetingGroups.ParseAndValidate()
        frm.txtDateFrom.Text = dDay.AddDays(-3).ToString(frm.txtDateFrom.DateFormat)
        frm.txtDateTo.Text = dDay.ToString(frm.txtDateTo.DateFormat)
        ClientSession.ClickTool(frm.tbForm, "ResolutionRefreshList")
        Assert.IsTrue(frm.gridMain.DisplayLayout.Bands(0).Columns.Exists("MeetingID-" & iMeeting))
        frm.Close()
    End Sub

    ''' <summary>A saved view of the planner whose layout holds a caption with an accent opens with that caption as it was.</summary>
    <Test>
    Public Sub PlannerSavedViewKeepsACaptionWithAnAccent()
        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        Dim oColumn = frm.gridMain.DisplayLayout.Bands(0).Columns("Title")
        oColumn.Header.Caption = "Réunion"
        Dim ds As New M2Common.DB
        Dim oView = ds.SavedView.NewSavedViewRow
        oView.SavedViewName = "View " & Guid.NewGuid.ToString("N")
        oView.Layout = frm.GridLayout
        oView.Filters = frm.Filters
        ds.SavedView.AddSavedViewRow(oView)
        Main.Data.SavedViewUpdate(ds)
        oColumn.Header.Caption = "Title"
        frm.OpenSavedView(Main.Data.Cache.SavedView.Single(Function(r) r.SavedViewName = oView.SavedViewName).SavedViewID)
        Assert.AreEqual("Réunion", frm.gridMain.DisplayLayout.Bands(0).Columns("Title").Header.Caption)
        frm.Close()
    End Sub

    ''' <summary>A new file's review step waiting for the user's approval, on the server.</summary>
    Private Shared Function AddStepWaitingForTheUser() As M2Common.DB_1_0.ResolutionApprovalRow
        Dim ds As New M2Common.DB
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = AddResolution("Waiting " & Guid.NewGuid.ToString)
        oStep.StageNum = 1
        oStep.Description = "Legal review"
        oStep.WorkItemTypeID = M2Common.WorkItemType.Review
        oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
        oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Return Main.Data.ResolutionUpdate(ds).ResolutionApproval.Single
    End Function

    <Test>
    Public Sub DashboardListsTheFileWaitingForApprovalAndApprovesIt()
        Dim oWaiting = AddStepWaitingForTheUser()
        Dim iResolution = oWaiting.ResolutionID, iStep = oWaiting.ResolutionApprovalID

        Main.App.OpenDashboard()
        Dim frm As frmDashboard = Main.App.Dashboard
        ClientSession.DoEvents()
        Dim oRow = frm.gridRes.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) CLng(r.Cells("ResolutionID").Value) = iResolution)
        Assert.IsFalse(oRow.HiddenResolved, "The dashboard shows the file as waiting for the user's approval.")
        oRow.Cells("ResolutionSelect").Value = True

        ' The comment is left empty; the message that tells how many were approved follows.
        ClientSession.OnShown(Of frmTextEntry)(Sub(f)
                                                   ClientSession.OnShown(Of Form)(Sub(oBox) oBox.DialogResult = DialogResult.OK)
                                                   f.DialogResult = DialogResult.OK
                                               End Sub)
        ClickOn(frm.cmdApprove)

        Dim oOnServer = Main.Data.ResolutionGet(iResolution).ResolutionApproval.FindByResolutionApprovalID(iStep)
        Assert.AreEqual(M2Common.ResolutionApprovalStatus.Approved, CType(oOnServer.ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus))
        frm.Close()
    End Sub

    <Test>
    Public Sub DashboardShowsTheTaskAssignedToTheUser()
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oTask = ds.Task.NewTaskRow
        oTask.Subject = "Task " & Guid.NewGuid.ToString("N")
        oTask.TaskStatusID = M2Common.TaskStatusID.Pending
        oTask.DueDate = Today.AddDays(3)
        ds.Task.AddTaskRow(oTask)
        Dim oAssignment = ds.TaskAssignment.NewTaskAssignmentRow
        oAssignment.TaskID = oTask.TaskID
        oAssignment.UserID = M2Common.Main.Master.CurrentUser.UserID
        ds.TaskAssignment.AddTaskAssignmentRow(oAssignment)
        Main.Data.TaskUpdate(ds)

        Main.App.OpenDashboard()
        Dim frm As frmDashboard = Main.App.Dashboard
        ClientSession.DoEvents()
        Assert.IsTrue(frm.gridTask.Visible AndAlso frm.pnlTask.Visible, "The task list shows.")
        Assert.IsTrue(frm.gridTask.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Any(Function(r) CStr(r.Cells("Subject").Value) = oTask.Subject AndAlso Not r.HiddenResolved), "The user's task is listed.")
        frm.Close()
    End Sub

    <Test>
    Public Sub RightClickOnAnAgendaItemSelectsItAndTheTaskPaneShowsIt()
        Dim dsSaved = ClientSession.AddAgendaOfSections(ClientSession.AddMeeting(Today.AddYears(150).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 500000))), {"Call to order", "Public comment"})

        Main.App.OpenAgenda(dsSaved.Agenda(0).AgendaID, 0)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        Dim oSecond = dsSaved.AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Single(Function(i) i.Title = "Public comment")

        ' A right click on an item selects it; the main window's task pane then shows that item.
        frm.ActiveControl = frm.treeMain
        Dim oNode = frm.treeMain.GetNodeByKey(CStr(oSecond.AgendaItemID))
        Dim oAt = oNode.Bounds.Location + New Size(2, 2)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.treeMain, New Object() {New MouseEventArgs(MouseButtons.Right, 1, oAt.X, oAt.Y, 0)})
        ClientSession.DoEvents()
        Assert.IsTrue(oNode.Selected, "The item right-clicked is selected.")
        Dim oMain As frmMain = Main.App.MainForm
        StringAssert.Contains("Public comment", oMain.lblDetailTitle.Text & " " & oMain.lblDetailInfo.Text, "The task pane shows the selected item.")
        ' Closing the agenda, which the user did not change, asks nothing.
        ClientSession.StartMessageWatch()
        frm.Close()
        ClientSession.CloseOpenForms()
        Assert.IsTrue(frm.IsDisposed, "The unchanged agenda closes.")
    End Sub

    <Test>
    Public Sub AgendaShowsTheSpeakersSignedUpForItsMeeting()
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = ClientSession.AddMeeting(Today.AddYears(150).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 500000)))
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        ds.Agenda.AddAgendaRow(oAgenda)
        Dim dsSaved = Main.Data.AgendaUpdate(ds, False)
        Dim dsSpeaker As New M2Common.DB With {.EnforceConstraints = False}
        Dim oSpeaker = dsSpeaker.SpeakerSignup.NewSpeakerSignupRow
        oSpeaker.MeetingID = oAgenda.MeetingID
        oSpeaker.Name = "Speaker " & Guid.NewGuid.ToString("N")
        oSpeaker.Created = Now
        dsSpeaker.SpeakerSignup.AddSpeakerSignupRow(oSpeaker)
        Main.Data.SpeakerSignupUpdate(dsSpeaker)

        Main.App.OpenAgenda(dsSaved.Agenda(0).AgendaID, 0)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        Assert.AreEqual({oSpeaker.Name}, frm.gridSpeakers.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToArray(), "The speakers grid lists the meeting's speaker.")
        ClientSession.CloseOpenForms()
    End Sub

    ''' <summary>A click on a file's meeting cell opens its Work Item window, closed with Cancel; then a click on the second file's row and Up (real X input): Up takes the planner to the first file.</summary>
    <Test>
    Public Sub UpAfterAClickThatFollowsTheWorkItemWindowMovesInThePlanner()
        Dim sTitle = "Planned " & Guid.NewGuid.ToString
        AddResolution(sTitle)
        AddResolution(sTitle)
        Dim iMeeting = ClientSession.AddMeeting(Today.AddDays(10).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 1400)))
        Main.App.OpenPlanner(0)
        Dim frm As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        frm.cboMeetingGroups.Value = Nothing
        frm.cboMeetingGroups.ParseAndValidate()
        frm.txtText.Text = sTitle
        ClickOn(frm.cmdRefresh)
        Dim oView = frm.gridMain.Controls.OfType(Of DataGridView).Single
        ClientSession.OnShown(Of frmWorkItem)(Sub(f) f.cmdCancel.PerformClick())
        For Each oCell In {oView.GetCellDisplayRectangle(oView.Columns("MeetingID-" & iMeeting).Index, 0, False), oView.GetCellDisplayRectangle(oView.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).First.Index, 1, False)}
            ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 1000)
        Next
        ClientSession.PressKeys(1000, "Up")
        Assert.AreEqual(0, frm.gridMain.ActiveRow.Index, "Up moves to the first file.")
        frm.Close()
    End Sub

    ''' <summary>
    ''' The dashboard's select boxes of two waiting files clicked by real X input, the first, the second, the first again: each click ticks or
    ''' unticks the box clicked once, its value as drawn (the grid's click selects the row; the form's ClickCell ticks), and Approve takes the ticked file only.
    ''' </summary>
    <Test>
    Public Sub EachClickOnADashboardSelectBoxTicksOrUnticksItOnceAndApproveTakesTheTickedFile()
        Dim aSteps = {AddStepWaitingForTheUser(), AddStepWaitingForTheUser()}
        Main.App.OpenDashboard()
        Dim frm As frmDashboard = Main.App.Dashboard
        ClientSession.DoEvents()
        Dim oView = frm.gridRes.Controls.OfType(Of DataGridView).Single
        Dim iColumn = oView.Columns("ResolutionSelect").Index
        Dim aRows = aSteps.Select(Function(s) frm.gridRes.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) CLng(r.Cells("ResolutionID").Value) = s.ResolutionID)).ToArray
        For Each oClick In {Tuple.Create(0, "True/True False/False"), Tuple.Create(1, "True/True True/True"), Tuple.Create(0, "False/False True/True")}
            Dim oAt = oView.GetCellDisplayRectangle(iColumn, aRows(oClick.Item1).Index, False)
            ClientSession.ClickScreen(oView.PointToScreen(New Point(oAt.X + oAt.Width \ 2, oAt.Y + oAt.Height \ 2)), 1000)
            Assert.AreEqual(oClick.Item2, String.Join(" ", aRows.Select(Function(r) CStr(r.Cells("ResolutionSelect").Value) & "/" & CStr(oView(iColumn, r.Index).EditedFormattedValue))), "Each file's value and box after a click on file " & oClick.Item1)
        Next

        ClientSession.OnShown(Of frmTextEntry)(Sub(f)
                                                   ClientSession.OnShown(Of Form)(Sub(oBox) oBox.DialogResult = DialogResult.OK)
                                                   f.DialogResult = DialogResult.OK
                                               End Sub)
        ClickOn(frm.cmdApprove)
        CollectionAssert.AreEqual({M2Common.ResolutionApprovalStatus.Pending, M2Common.ResolutionApprovalStatus.Approved}, aSteps.Select(Function(s) CType(Main.Data.ResolutionGet(s.ResolutionID).ResolutionApproval.FindByResolutionApprovalID(s.ResolutionApprovalID).ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus)), "Approve takes the ticked file alone.")
        frm.Close()
    End Sub

End Class

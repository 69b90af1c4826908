Imports NUnit.Framework

''' <summary>
''' The dialogs that the agenda, minutes and resolution editors and the settings window open, each run
''' as its caller runs it against the stand-in server (ClientSession): the caller's inputs, ShowDialog
''' answered from a timer (ClientSession.OnShown), and what the caller reads back afterwards. Where the
''' caller is a whole agenda or minutes editor, the test gives the dialog what that editor gives it.
''' Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class EditorDialogsTests

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    ''' <summary>A budget source saved on the server, inactive when asked.</summary>
    Private Shared Function SaveBudgetSource(sName As String, fInactive As Boolean) As M2Common.DB_1_0.BudgetSourceRow
        Dim ds As New M2Common.DB
        Dim oNew = ds.BudgetSource.NewBudgetSourceRow
        oNew.BudgetSourceName = sName
        oNew.AccountNum = "100-200-300"
        oNew.Inactive = fInactive
        ds.BudgetSource.AddBudgetSourceRow(oNew)
        Return Main.Data.BudgetSourceUpdate(ds).BudgetSource(0)
    End Function

    <Test>
    Public Sub ListItemNotFoundAnswersSetUpOrTryAgain()
        ' The resolution editor's budget line: text that no budget source has is not found by the
        ' server, and the dialog asks whether to set it up.
        Dim sName = FormSteps.UniqueName("Budget Source")
        Assert.IsNull(Main.Data.VerifyMissing("BudgetSource", sName), "The server has no such budget source.")

        Dim sMessage As String = Nothing
        ClientSession.OnShown(Of frmListItemNotFound)(Sub(f)
                                                          sMessage = f.lblMessage.Text
                                                          f.cmdSetup.PerformClick()
                                                      End Sub)
        Assert.AreEqual(ListItemNotFoundResult.Setup, Main.App.OpenListItemNotFound("Budget Source", sName))
        StringAssert.Contains(sName, sMessage)

        ClientSession.OnShown(Of frmListItemNotFound)(Sub(f) f.cmdTryAgain.PerformClick())
        Assert.AreEqual(ListItemNotFoundResult.Cancel, Main.App.OpenListItemNotFound("Budget Source", sName))
    End Sub

    <Test>
    Public Sub InactiveItemFoundMakesTheItemActiveOnTheServer()
        ' The resolution editor's budget line: text of an inactive budget source is found by the
        ' server; Make Active makes it active there, Use Once leaves it inactive.
        Dim oRecord = SaveBudgetSource(FormSteps.UniqueName("Budget Source"), True)
        Dim dsFound = Main.Data.VerifyMissing("BudgetSource", oRecord.BudgetSourceName)
        Assert.IsNotNull(dsFound, "The server finds the inactive budget source.")
        Dim oFound = CType(dsFound, M2Common.DB_1_0).BudgetSource(0)

        ClientSession.OnShown(Of frmInactiveItemFound)(Sub(f) f.cmdUseOnce.PerformClick())
        Assert.AreEqual(InactiveItemFoundResult.UseOnce, Main.App.OpenInactiveItemFound("Budget Source", oRecord.BudgetSourceName))
        Assert.IsTrue(Main.Data.BudgetSourceGet(oFound.BudgetSourceID).BudgetSource(0).Inactive, "Use Once leaves it inactive.")

        ClientSession.OnShown(Of frmInactiveItemFound)(Sub(f) f.cmdMakeActive.PerformClick())
        Dim iResult = Main.App.OpenInactiveItemFound("Budget Source", oRecord.BudgetSourceName)
        Assert.AreEqual(InactiveItemFoundResult.MakeActive, iResult)
        Main.Data.MakeActive("BudgetSource", oFound.BudgetSourceID)
        Assert.IsFalse(Main.Data.BudgetSourceGet(oFound.BudgetSourceID).BudgetSource(0).Inactive, "Make Active makes it active on the server.")

        ClientSession.OnShown(Of frmInactiveItemFound)(Sub(f) f.cmdCancel.PerformClick())
        Assert.AreEqual(InactiveItemFoundResult.Cancel, Main.App.OpenInactiveItemFound("Budget Source", oRecord.BudgetSourceName))
    End Sub

    <Test>
    Public Sub DeleteItemsPriorToLiveDeletesTheMeetingsBeforeTheLiveDate()
        ' Settings, Delete Items Prior to Live: the meetings before the live date are listed and
        ' deleted on the server; a meeting on the live date stays.
        Dim dLive = Date.Today.AddYears(-30).AddDays((Guid.NewGuid.GetHashCode() And &H7FFFFFFF) Mod 3000)
        Dim iBefore = SaveMeeting(dLive.AddDays(-1).AddHours(19)).MeetingID
        Dim iOnTheDay = SaveMeeting(dLive.AddHours(9)).MeetingID

        ' The settings window (lnkDeletePriorToLive) opens it with the live date it shows.
        Dim iListed As Integer = -1
        Dim oMessages As New List(Of String)
        ClientSession.OnShown(Of frmDeleteItemsPriorToLive)(
            Sub(frm)
                iListed = frm.dsMain.Meeting.Select("MeetingID IN (" & iBefore & "," & iOnTheDay & ")").Length
                ' Only this test's meeting stays selected (others may be there from other runs).
                frm.gridMain.Selected.Rows.Clear()
                frm.gridMain.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridMain, "MeetingID", CStr(iBefore)))
                AnswerMessageBoxes(oMessages, Sub() frm.Close())
                frm.cmdDelete.PerformClick()
            End Sub)
        Dim oForm As New frmDeleteItemsPriorToLive(dLive)
        oForm.ShowDialog()

        Assert.AreEqual(1, iListed, "The list shows the meeting before the live date, not the one on it.")
        Assert.AreEqual(2, oMessages.Count, "Asked to confirm, then told the result: " & String.Join(" | ", oMessages))
        Assert.AreEqual(0, Main.Data.MeetingGet(iBefore, Nothing, Nothing, Nothing, 0).Meeting.Count, "The meeting before the live date is deleted on the server.")
        Assert.AreEqual(1, Main.Data.MeetingGet(iOnTheDay, Nothing, Nothing, Nothing, 0).Meeting.Count, "The meeting on the live date stays.")
    End Sub

    ''' <summary>
    ''' Answers OK to the next message boxes (modal forms other than the dialog under test), recording
    ''' their text, and runs the action when two have been answered.
    ''' </summary>
    Private Shared Sub AnswerMessageBoxes(oMessages As List(Of String), fnDone As Action)
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oBox = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                    If oBox Is Nothing OrElse oBox.GetType().Namespace = GetType(EditorDialogsTests).Namespace Then Exit Sub
                                    oMessages.Add(oBox.Controls.Cast(Of Control)().Select(Function(c) c.Text).FirstOrDefault(Function(t) t.Length > 20))
                                    oBox.DialogResult = DialogResult.OK
                                    If oMessages.Count = 2 Then
                                        oTimer.Stop()
                                        fnDone()
                                    End If
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>A meeting on the server at the time given.</summary>
    Private Shared Function SaveMeeting(dMeeting As Date) As M2Common.DB_1_0.MeetingRow
        Dim ds As New M2Common.DB
        Dim oNew = ds.Meeting.NewMeetingRow
        oNew.DepartmentID = CInt(Main.Data.Cache.Department.Select("MeetingGroup = True")(0)("DepartmentID"))
        oNew.MeetingTypeID = Main.Data.Cache.MeetingType(0).MeetingTypeID
        oNew.MeetingLocationID = Main.Data.Cache.MeetingLocation(0).MeetingLocationID
        oNew.MeetingStatusID = M2Common.MeetingStatus.Scheduled
        oNew.MeetingDate = dMeeting
        oNew.ResolutionDueDate = dMeeting.AddDays(-7)
        ds.Meeting.AddMeetingRow(oNew)
        Return Main.Data.MeetingUpdate(ds).Meeting(0)
    End Function

    <Test>
    Public Sub GPActionLogsListsTheSyncHistory()
        ' Settings, Tallerio Video, Sync Logs: the window loads the server's sync history when shown.
        ' The settings window (btnGPSyncLogs) opens it as it is.
        Dim iRows As Integer = -1
        Dim fMore As Boolean = True
        ClientSession.OnShown(Of frmGPActionLogs)(
            Sub(frm)
                ClientSession.DoEvents()
                iRows = frm.gridMain.Rows.Count
                fMore = frm.cmdMore.Enabled
                frm.cmdClose.PerformClick()
            End Sub)
        Using gpLogForm As New frmGPActionLogs
            gpLogForm.ShowDialog()
        End Using

        Assert.AreEqual(0, iRows, "The new agency has no sync history.")
        Assert.IsFalse(fMore, "There is no next page.")
    End Sub
End Class

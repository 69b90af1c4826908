Imports System.IO
Imports System.Text
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages
Imports NUnit.Framework

''' <summary>
''' The clerk's side of the digital boardroom as the Minutes Maker starts it (its Start button:
''' frmMinutes.StartEBoardroom, the boardroom server with the meeting, its members and their rights, the
''' meeting's documents offered, the clerk's own client signed in), and a board member's voter (frmEBVoter,
''' -Vote -ENABLEANNOTATIONS) that signs in to it, gets the meeting's agenda PDF the stand-in server holds and
''' votes. Needs a display (Xvfb) and the stand-in server, as CI gives.
''' </summary>
<TestFixture>
Public Class BoardroomClerkTests

    Private msLogin As String
    Private msPassword As String
    Private moServer As EBServer
    Private moClerk As EBClient
    Private moVoter As frmEBVoter
    Private mfUseFoxit As Boolean
    Private mfNoFullScreenMode As Boolean

    <SetUp>
    Public Sub Connect()
        ClientSession.Connect()
        ClientSession.StartMessageWatch()
        mfUseFoxit = PDFViewerRegistration.UseFoxit
        SetUseFoxit(True)
        mfNoFullScreenMode = Main.NoFullScreenMode
        Main.NoFullScreenMode = True
    End Sub

    <TearDown>
    Public Sub StopBoardroom()
        If moVoter IsNot Nothing AndAlso Not moVoter.IsDisposed Then moVoter.Close()
        If moClerk IsNot Nothing Then moClerk.Stop()
        If moServer IsNot Nothing Then moServer.Stop()
        SetUseFoxit(mfUseFoxit)
        Main.NoFullScreenMode = mfNoFullScreenMode
        ClientSession.CloseOpenForms()
    End Sub

    <Test>
    Public Sub ClerksBoardroomGivesTheVoterTheBoardAgenda()
        ' A board member who attends a meeting whose board agenda the server holds as a PDF; the
        ' clerk's machine has no copy of it yet.
        Dim iVoterID As Integer = SaveBoardMember()
        Dim iMeetingID As Integer = SaveMeeting()
        Dim iAgendaID As Integer = SaveBoardAgenda(iMeetingID)
        File.Delete(Main.Data.GetCachedFilePath(M2Common.DataFileType.AgendaBoard, iAgendaID))
        Dim dsMembers As New DB
        Dim oAttendance As DB_1_0.AttendanceRow = dsMembers.Attendance.NewAttendanceRow()
        oAttendance.MeetingID = iMeetingID
        oAttendance.UserID = iVoterID
        oAttendance.Voter = True
        dsMembers.Attendance.AddAttendanceRow(oAttendance)
        dsMembers.Merge(Main.Data.UserAccountGet(0))
        M2Common.Util.MergeRow(dsMembers, M2Common.Main.Master.CurrentAgency)

        ' The boardroom as StartEBoardroom starts it.
        Dim dsRights As New DB
        dsRights.Merge(Main.Data.UserAccountGet(0))
        dsRights.Merge(Main.Data.Cache.UserDepartment)
        dsRights.Merge(Main.Data.Cache.Department)
        dsRights.Merge(Main.Data.Cache.Meeting)
        dsRights.Merge(dsMembers.Attendance)
        Dim oSettings As New EBSettings()
        moServer = New EBServer(New MinuteTraq.EBoardroom.EBAuthenticationProvider(oSettings), oSettings, Nothing, New EBSpeakerQueueSyncHelper)
        moServer.FillBoardMemberInfo(dsMembers)
        moServer.LocatorDescription = "Council - " & msLogin
        moServer.AgencyServer = Main.Data.ConnectedServer
        moServer.AgencyName = Main.Data.ConnectedAgency
        moServer.MeetingInfo.MeetingID = iMeetingID
        moServer.MeetingInfo.AgencyID = M2Common.Main.Master.CurrentAgency.AgencyID
        moServer.RefreshCredentials(dsRights)
        moServer.Start()
        frmMinutes.EBAddMeetingFiles(moServer, iMeetingID, dsMembers)
        moClerk = New EBClient
        moClerk.Start("localhost", M2Common.Main.Master.CurrentUser.UserLogin, M2Common.Main.Master.CurrentUserAccount.Password)
        WaitUntil(Function() moClerk.ConnectionStatus = EBClientStatus.Authenticated, "The clerk's client signs in.")
        moClerk.SendMessage(Of VoteHistoryMessage)(EBMessageType.VoteHistoryUpdate, New EBVoteInfoCollection(), True, True)

        ' The member's voter finds the boardroom on this machine, signs in and opens the board agenda (none
        ' cached from an earlier run: the client takes a cached file of the same size as the one offered).
        File.Delete(moClerk.GetCachedFileResourcePath(EBStandardFiles.AgendaBoard))
        SignInVoter()

        Dim oViewer As FoxitPDFViewer = moVoter.pgeAgenda.Controls.OfType(Of FoxitPDFViewer)().Single()
        WaitUntil(Function() oViewer.Visible AndAlso oViewer.PageCount = 1, "The board agenda opens in the voter's viewer.")
        StringAssert.Contains("Board agenda of " & msLogin, oViewer.GetPageText(0))
        Assert.AreEqual(EBStandardFiles.AgendaBoard, moVoter.AgendaView)
    End Sub

    <Test>
    Public Sub StartButtonStartsTheBoardroomWhereTheClerkEndsTheVoteAndTheMembersVotesGoIntoTheMinutes()
        ' The default results of a motion, for a vote that passed and one that failed (when the agency has none yet),
        ' as Lists > Define Vote Results makes them.
        Main.App.OpenVoteResult()
        Dim frmResults = ClientSession.OpenedForm(Of frmVoteResults)()
        frmResults.UpdateSelectedValues(MinuteTraqMisc.Enums.MinutesItemType.Motion, 0)
        For Each fSuccessful In {True, False}
            If Main.Data.Cache.Util.GetDefaultVoteResult(MinutesItemType.Motion, 0, fSuccessful) IsNot Nothing Then Continue For
            ClientSession.ClickTool(frmResults, frmResults.tbForm, "VoteResultAdd")
            Dim oResult = CType(frmResults.dsMain.VoteResult.Select("VoteResultName = ''")(0), DB_1_0.VoteResultRow)
            oResult.VoteResultName = If(fSuccessful, "Carried", "Failed")
            oResult.Successful = fSuccessful
            oResult.DefaultResult = True
            oResult.RequireVoteInfo = True
        Next
        ClientSession.ClickTool(frmResults, frmResults.tbForm, "FileSave")
        frmResults.Close()
        Assert.IsNotNull(Main.Data.Cache.Util.GetDefaultVoteResult(MinutesItemType.Motion, 0, True), "A passed vote has its default result.")

        ' The meeting's minutes with a motion, and two members on the roll call as voters, present.
        Dim iSecondID As Integer = SaveBoardMember()
        Dim sSecondLogin As String = msLogin, sSecondPassword As String = msPassword
        Dim iVoterID As Integer = SaveBoardMember()
        Dim iMeetingID As Integer = SaveMeeting()
        File.Delete(Main.Data.BackupPath & "Minutes Backup " & iMeetingID & ".xml")
        Main.App.OpenMinutes(0, iMeetingID)
        Dim oMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        For Each iMember In {iVoterID, iSecondID}
            Dim oAttendance As DB_1_0.AttendanceRow = oMinutes.dsMain.Attendance.NewAttendanceRow()
            oAttendance.MeetingID = iMeetingID
            oAttendance.UserID = iMember
            oAttendance.FullName = If(iMember = iVoterID, msLogin, sSecondLogin)
            oAttendance.Voter = True
            oAttendance.AttendanceStatusID = CByte(AttendanceStatus.Present)
            oMinutes.dsMain.Attendance.AddAttendanceRow(oAttendance)
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesHome")

        ' Start (the clerk ends votes), then the members sign in to it: one with the voter.
        Dim oStart = CType(oMinutes.tbForm.Tools("MinutesEBStart"), Infragistics.Win.UltraWinToolbars.PopupMenuTool)
        ClientSession.OnShown(Of frmEBStart)(Sub(f)
                                                  f.chkAutoFinishVote.Checked = False
                                                  f.cmdStart.PerformClick()
                                              End Sub)
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesEBStart")
        Dim oServerField = GetType(frmMinutes).GetField("_moEBServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim oServer = CType(oServerField.GetValue(oMinutes), EBServer)
        Assert.IsTrue(oServer IsNot Nothing AndAlso oServer.IsRunning, "The boardroom runs.")
        Assert.IsTrue(oStart.Checked, "The Start button shows it.")
        SignInVoter()
        Dim oSecond As New EBClient
        Try
            oSecond.Start("127.0.0.1", sSecondLogin, sSecondPassword)

            ' The clerk starts the vote on the motion (once the boardroom has the roll call); the voter opens Results once
            ' it is offered (not before a first vote); the pane offers End Vote and Cancel Vote. The members vote Yes and
            ' No; the clerk ends the vote from the pane.
            Dim oClerk = CType(GetType(frmMinutes).GetField("_moEBClient", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oMinutes), EBClient)
            WaitUntil(Function() oClerk.Credentials.CanStartVote AndAlso oSecond.Credentials.IsVoter, "The clerk may start votes.")
            Dim oMotion = oMinutes.dsMain.MinutesItem.Cast(Of DB_1_0.MinutesItemRow).Single(Function(m) m.MinutesItemTypeID = MinutesItemType.Motion)
            oMinutes.treeMain.Nodes(oMinutes.treeMain.Nodes.Count - 1).Selected = True
            Dim oMain As frmMain = Main.App.MainForm
            Dim fnLink = Function(sCaption As String) oMain.pnlTaskPane.Controls.OfType(Of LinkLabel).FirstOrDefault(Function(l) l.Text = sCaption)
            WaitUntil(Function() fnLink("Start Vote") IsNot Nothing, "The task pane offers Start Vote.")
            ClientSession.ClickLink(fnLink("Start Vote"))
            WaitUntil(Function() moVoter.cmdVoteYes.Enabled AndAlso oSecond.IsVoting AndAlso moVoter.tbMain.Tools("Results").SharedProps.Enabled, "The vote reaches the members.")
            ClientSession.ClickTool(moVoter.tbMain, "Results")
            WaitUntil(Function() fnLink("End Vote") IsNot Nothing AndAlso fnLink("Cancel Vote") IsNot Nothing AndAlso fnLink("Start Vote") Is Nothing, "The task pane offers End Vote and Cancel Vote.")
            moVoter.cmdVoteYes.PerformClick()
            oSecond.VoteSend(EBVote.No)
            WaitUntil(Function() oServer.VoteInfo.GetUserVote(iVoterID) = EBVote.Yes AndAlso oServer.VoteInfo.GetUserVote(iSecondID) = EBVote.No, "The boardroom counts the members' votes.")
            ClientSession.ClickLink(fnLink("End Vote"))

            ' The minutes hold each member's vote, the mover and the result their pass rules give (one Yes of two
            ' present voters fails); the members see that result.
            Dim fnVote = Function(iUser As Integer) oMotion.GetMinutesItemVoteRows().SingleOrDefault(Function(v) v.UserID = iUser)
            WaitUntil(Function() Not oMotion.IsVoteResultIDNull, "The vote goes into the minutes.")
            Assert.AreEqual(CByte(MinuteTraqMisc.Enums.Vote.Yes), fnVote(iVoterID).VoteID)
            Assert.AreEqual(CByte(MinuteTraqMisc.Enums.Vote.No), fnVote(iSecondID).VoteID)
            Assert.AreEqual(CByte(VoterRole.Mover), fnVote(iVoterID).VoterRoleID, "The first Yes moved the motion.")
            Dim oFailed = Main.Data.Cache.Util.GetDefaultVoteResult(MinutesItemType.Motion, 0, False)
            Assert.AreEqual(oFailed.VoteResultID, oMotion.VoteResultID)
            WaitUntil(Function() fnLink("Start Vote") IsNot Nothing AndAlso fnLink("End Vote") Is Nothing, "The task pane offers Start Vote again.")
            WaitUntil(Function() moVoter.lblVoteBarResult.Visible AndAlso moVoter.lblVoteBarResult.Text = oFailed.VoteResultName, "The voter sees the result on the vote bar.")
            Assert.GreaterOrEqual(moVoter.lblVoteBarResult.Height, moVoter.lblVoteBarResult.Font.Height, "The label holds its line of text (Mono draws none that does not fit).")
            WaitUntil(Function() moVoter.lblVoteResult.Visible AndAlso moVoter.lblVoteResult.Text = oFailed.VoteResultName, "The open Results page shows the result.")

            ' Saved while the boardroom runs (no message), the server holds them.
            Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
            ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "FileSave")
            Dim dsSaved = Main.Data.MinutesGet(0, iMeetingID)
            Dim oSaved = dsSaved.MinutesItem.Cast(Of DB_1_0.MinutesItemRow).Single(Function(m) m.MinutesItemTypeID = MinutesItemType.Motion)
            Assert.AreEqual(oFailed.VoteResultID, oSaved.VoteResultID)
            CollectionAssert.AreEquivalent({CByte(MinuteTraqMisc.Enums.Vote.Yes), CByte(MinuteTraqMisc.Enums.Vote.No)}, oSaved.GetMinutesItemVoteRows().Select(Function(v) v.VoteID))
            WaitUntil(Function() Not oMinutes.dsMain.HasChanges(), "The minutes are saved.")
            CollectionAssert.IsEmpty(lMessages)

            ' The generated minutes tell the result, the mover and how each member voted.
            ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
            ClientSession.ClickTool(oMinutes.tbForm, "MinutesGenerate")
            Dim sText = New Aspose.Words.Document(Main.Data.GetWorkFilePath(M2Common.DataFileType.Minutes, oMinutes.dsMain.Minutes.Single().MinutesID, "doc")).GetText()
            StringAssert.Contains("RESULT:" & vbTab & oFailed.VoteResultName.ToUpper(), sText)
            StringAssert.Contains("MOVER:" & vbTab & "Board " & msLogin, sText)
            StringAssert.Contains("AYES:" & vbTab & "Board " & msLogin, sText)
            StringAssert.Contains("NAYS:" & vbTab & "Board " & sSecondLogin, sText)

            ' The clerk votes a second motion: the voter's open Results page goes to it from the first, and the last vote's Yes is not marked.
            ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
            ClientSession.ClickLink(fnLink("Start Vote"))
            Dim iNext = CLng(oMinutes.treeMain.SelectedNodes(0).Key)
            WaitUntil(Function() moVoter.SelectedMinutesItemID = iNext AndAlso moVoter.lblVoteResult.Text = "Voting...", "The open Results page follows the vote on the second motion.")
            Assert.AreNotEqual(Color.Gold, moVoter.cmdVoteYes.BackColor, "The last vote's Yes is not marked.")

            ' The clerk makes it the boardroom's current item from the outline's menu.
            Dim oMenu = oMinutes.treeMain.ContextMenuStrip
            oMenu.Show(oMinutes.treeMain, Point.Empty)
            oMenu.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Set as Current Item").PerformClick()
            oMenu.Close()
            WaitUntil(Function() oSecond.MinutesCurrentItemID = iNext, "The second motion is the members' current item.")
        Finally
            oSecond.Stop()
        End Try

        ' Start again (confirmed) stops it.
        ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesEBStart")
        Assert.IsNull(oServerField.GetValue(oMinutes), "The boardroom stopped.")
        Assert.IsFalse(oServer.IsRunning)
        Assert.IsFalse(oStart.Checked)
    End Sub

    ''' <summary>
    ''' The menu of the Minutes Maker's boardroom Start, the boardroom started with a member (a present voter) signed in: Update Vote
    ''' Results in Real Time reaches the member's meeting; Only Allow Clerks and Chairperson to Start Vote takes the member's right to
    ''' start a vote; Stop when Timer Reaches 0 ticked then unticked lets the speaker timer started next run over; Refresh User
    ''' Credentials lets a member whose account was made after Start sign in.
    ''' </summary>
    <Test>
    Public Sub TheBoardroomStartsMenuSetsItsRulesAndRefreshesTheCredentials()
        Dim oMember As New EBClient, oLate As New EBClient
        Try
            Dim oMinutes = BoardroomStartedWithAMember(oMember)
            WaitUntil(Function() oMember.Credentials.CanStartVote, "The member may start votes.")
            For Each sCommand In {"Update Vote Results in Real Time", "Only Allow Clerks and Chairperson to Start Vote", "Stop when Timer Reaches 0", "Stop when Timer Reaches 0"}
                ClientSession.ClickMenu(oMinutes, "Start ", sCommand)
            Next
            ClickTimerLink("Start Speaker Timer")
            WaitUntil(Function() oMember.MeetingInfo.ShowVoteResultsInRealTime AndAlso Not oMember.Credentials.CanStartVote AndAlso oMember.Timer.Active AndAlso Not oMember.Timer.AutoStop,
                      "The member gets the rules (real time results, no vote start, a timer that runs over).")
            SaveBoardMember(True)
            ClientSession.ClickMenu(oMinutes, "Start ", "Refresh User Credentials")
            oLate.Start("127.0.0.1", msLogin, msPassword)
            WaitUntil(Function() oLate.ConnectionStatus = EBClientStatus.Authenticated, "The member made after Start signs in.")
        Finally
            oMember.Stop()
            oLate.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The Start menu's Set Speaker Time and Custom Time's Set Time (mm:ss) box (Enter) set the length of the speaker timer started
    ''' next: 1 Minute runs the member's timer 60 seconds, 0:45 typed 45.
    ''' </summary>
    <Test>
    Public Sub SetSpeakerTimeAndCustomTimeSetTheLengthOfTheMembersTimer()
        Dim oMember As New EBClient
        Try
            Dim oMinutes = BoardroomStartedWithAMember(oMember)
            Dim fnSeconds = Function() If(oMember.Timer IsNot Nothing AndAlso oMember.Timer.Active, CInt((oMember.Timer.StopTimeClerk - oMember.Timer.CurrentTimeClerk).TotalSeconds), 0)
            ClientSession.ClickMenu(oMinutes, "Start ", "1 Minute")
            ClickTimerLink("Start Speaker Timer")
            WaitUntil(Function() fnSeconds() = 60, "The member's timer runs 1 minute: " & fnSeconds())
            ClickTimerLink("Stop Speaker Timer")
            WaitUntil(Function() fnSeconds() = 0, "The member's timer stops.")
            SetCustomTime(oMinutes, "0:45")
            ClickTimerLink("Start Speaker Timer")
            WaitUntil(Function() fnSeconds() = 45, "The member's timer runs 0:45: " & fnSeconds())
        Finally
            oMember.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A task pane link pressed and released as real X input while a boardroom message refreshes the pane between the two
    ''' (frmMain.RefreshEBoardroomPanel): the click is taken, Start Speaker Timer starting the member's timer.
    ''' </summary>
    <Test>
    Public Sub ATaskPaneLinkClickedAsTheBoardroomRefreshesThePaneIsTaken()
        Dim oMember As New EBClient
        Try
            BoardroomStartedWithAMember(oMember)
            Dim oMain As frmMain = Main.App.MainForm
            WaitUntil(Function() oMain.pnlTaskPane.Controls.OfType(Of LinkLabel).Any(Function(l) l.Text = "Start Speaker Timer"), "The task pane offers Start Speaker Timer.")
            Dim oLink = oMain.pnlTaskPane.Controls.OfType(Of LinkLabel).First(Function(l) l.Text = "Start Speaker Timer")
            Dim oAt = oLink.PointToScreen(New Point(oLink.PreferredWidth \ 2, oLink.Height \ 2))
            Using oRefresh As New Timer With {.Interval = 600}
                AddHandler oRefresh.Tick, Sub()
                                              oRefresh.Stop()
                                              oMain.RefreshEBoardroomPanel()
                                          End Sub
                oRefresh.Start()
                ClientSession.DragScreen(oAt, oAt, 1000)
            End Using
            WaitUntil(Function() oMember.Timer IsNot Nothing AndAlso oMember.Timer.Active, "The click starts the member's timer.")
        Finally
            oMember.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' File > Exit with the boardroom started from the Minutes Maker, clicked while the boardroom's refresh tick runs (ten a
    ''' second): the program ends, Main's Application.Run of the main window returns.
    ''' </summary>
    <Test>
    Public Sub FileExitWithTheBoardroomRunningEndsTheProgram()
        Dim oMinutes = MinutesMakerTests.OpenNewMinutes()
        ClientSession.OnShown(Of frmEBStart)(Sub(f) f.cmdStart.PerformClick())
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesEBStart")
        Dim oMain As frmMain = Main.App.MainForm
        Dim oToolClick = CType(GetType(Infragistics.Win.UltraWinToolbars.UltraToolbarsManager).GetField("ToolClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oMain.tbMain), [Delegate])
        ' The click waits in the queue while the tick runs (raised with no DoEvents after it, which would take the quit message).
        oMain.BeginInvoke(Sub()
                              oMain.BeginInvoke(Sub() oToolClick.DynamicInvoke(oMain.tbMain, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(oMain.tbMain.Tools("FileExit"), Nothing)))
                              GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oMinutes.timEBRefresh, {EventArgs.Empty})
                          End Sub)
        ' Run as Main runs the main window; one still running 30 s later is ended here.
        Dim oRun As New ApplicationContext(oMain)
        Dim fEnded = True
        Dim oGuard As New Timer With {.Interval = 30000}
        AddHandler oGuard.Tick, Sub()
                                    fEnded = False
                                    oGuard.Stop()
                                    oRun.MainForm = Nothing
                                    oRun.ExitThread()
                                End Sub
        oGuard.Start()
        ClientSession.AnswerMessageBoxes(DialogResult.No)
        Application.Run(oRun)
        oGuard.Dispose()
        Assert.IsTrue(fEnded, "The program ended.")
        Assert.IsFalse(Main.Data.Connected)
    End Sub

    ''' <summary>
    ''' The Minutes Maker of a new meeting whose roll call holds a new board member (a present voter), saved, its boardroom started from
    ''' the Start button, and the member signed in to it from the client given.
    ''' </summary>
    Private Function BoardroomStartedWithAMember(oMember As EBClient) As frmMinutes
        Dim iVoterID As Integer = SaveBoardMember()
        Dim iMeetingID As Integer = SaveMeeting()
        File.Delete(Main.Data.BackupPath & "Minutes Backup " & iMeetingID & ".xml")
        Main.App.OpenMinutes(0, iMeetingID)
        Dim oMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        Dim oAttendance As DB_1_0.AttendanceRow = oMinutes.dsMain.Attendance.NewAttendanceRow()
        oAttendance.MeetingID = iMeetingID
        oAttendance.UserID = iVoterID
        oAttendance.FullName = msLogin
        oAttendance.Voter = True
        oAttendance.AttendanceStatusID = CByte(AttendanceStatus.Present)
        oMinutes.dsMain.Attendance.AddAttendanceRow(oAttendance)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.OnShown(Of frmEBStart)(Sub(f) f.cmdStart.PerformClick())
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesEBStart")
        oMember.Start("127.0.0.1", msLogin, msPassword)
        Return oMinutes
    End Function

    ''' <summary>Clicks the main window's task pane link of the speaker timer given, once it is offered.</summary>
    Private Shared Sub ClickTimerLink(sCaption As String)
        Dim oMain As frmMain = Main.App.MainForm
        WaitUntil(Function() oMain.pnlTaskPane.Controls.OfType(Of LinkLabel).Any(Function(l) l.Text = sCaption), "The task pane offers " & sCaption & ".")
        ClientSession.ClickLink(oMain.pnlTaskPane.Controls.OfType(Of LinkLabel).First(Function(l) l.Text = sCaption))
    End Sub

    ''' <summary>The time given put into the Set Time (mm:ss) box of the Minutes Maker's Start menu's Custom Time and Return pressed, the Start button's arrow, Custom Time and the box clicked (real X input), the menus closed after.</summary>
    Private Shared Sub SetCustomTime(oMinutes As frmMinutes, sTime As String)
        Dim fnClick = Sub(oItem As ToolStripItem, iX As Integer) ClientSession.ClickScreen(oItem.Owner.PointToScreen(New Point(If(iX < 0, oItem.Bounds.Right + iX, oItem.Bounds.Left + iX), oItem.Bounds.Top + oItem.Bounds.Height \ 2)), 700)
        Dim oStart = ClientSession.ToolStripsOf(oMinutes).SelectMany(Function(t) t.Items.OfType(Of ToolStripDropDownItem)).First(Function(i) i.Text = "Start ")
        fnClick(oStart, -4)
        Dim oCustom = oStart.DropDownItems.OfType(Of ToolStripDropDownItem).First(Function(i) i.Text = "Custom Time")
        fnClick(oCustom, 40)
        Dim oBox = oCustom.DropDownItems.OfType(Of ToolStripTextBox).Single()
        fnClick(oBox, 10)
        oBox.Text = sTime
        ClientSession.PressKeys(300, "Return")
        oStart.HideDropDown()
        ClientSession.DoEvents()
    End Sub

    ''' <summary>The member's voter finds the boardroom on this machine and signs in.</summary>
    Private Sub SignInVoter()
        Main.App.UpdateEBServerIPFile("127.0.0.1")
        EBClient.ServerInfoProviders.Start()
        moVoter = New frmEBVoter
        moVoter.Show()
        WaitUntil(Function() moVoter.cboServer.Items.Cast(Of Infragistics.Win.ValueListItem)().Any(Function(i) "127.0.0.1".Equals(i.DataValue)), "The voter finds the boardroom.", 30)
        moVoter.cboServer.Value = "127.0.0.1"
        moVoter.cboUserName.Text = msLogin
        moVoter.txtPassword.Text = msPassword
        moVoter.cmdLogin.PerformClick()
        WaitUntil(Function() moVoter.pgeMainUI.Tab.Selected, "The voter signs in.")
    End Sub

    ''' <summary>
    ''' A user with a password and a voter seat in the meetings' group, saved as the account editor saves a seat
    ''' (its department and Voter; the boardroom reads its Clerk); fElsewhere: by the server's operation alone, as another
    ''' clerk's program saves it (this program's data layer tells its open windows of the accounts it saves).
    ''' </summary>
    Private Function SaveBoardMember(Optional fElsewhere As Boolean = False) As Integer
        msLogin = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        msPassword = "pw" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim ds As New DB
        Dim oUser As DB_1_0.UserAccountRow = ds.UserAccount.NewUserAccountRow()
        oUser.UserTypeID = CByte(UserType.NormalUser)
        oUser.UserLogin = msLogin
        oUser.UserName = msLogin
        oUser.FirstName = "Board"
        oUser.LastName = msLogin
        oUser.Password = msPassword
        ds.UserAccount.AddUserAccountRow(oUser)
        Dim oSeat As DB_1_0.UserDepartmentRow = ds.UserDepartment.NewUserDepartmentRow()
        oSeat.UserID = oUser.UserID
        oSeat.DepartmentID = ClientSession.MeetingGroupID()
        oSeat.Voter = True
        ds.UserDepartment.AddUserDepartmentRow(oSeat)
        Return CInt(If(fElsewhere, DirectCast(Main.Data, MinuteTraqService.Data_1_0).UserAccountUpdate(ds), Main.Data.UserAccountUpdate(ds)).UserAccount.Select("UserLogin='" & msLogin & "'")(0)("UserID"))
    End Function

    Private Shared Function SaveMeeting() As Integer
        Dim ds As New DB
        Dim oMeeting As DB_1_0.MeetingRow = ds.Meeting.NewMeetingRow()
        oMeeting.DepartmentID = CInt(Main.Data.Cache.Department.Select("MeetingGroup = True")(0)("DepartmentID"))
        oMeeting.MeetingTypeID = Main.Data.Cache.MeetingType(0).MeetingTypeID
        oMeeting.MeetingLocationID = Main.Data.Cache.MeetingLocation(0).MeetingLocationID
        oMeeting.MeetingStatusID = M2Common.MeetingStatus.Scheduled
        oMeeting.MeetingDate = Date.Today.AddYears(2).AddMinutes((Guid.NewGuid.GetHashCode() And &H7FFFFFFF) Mod 500000)
        oMeeting.ResolutionDueDate = oMeeting.MeetingDate.AddDays(-7)
        ds.Meeting.AddMeetingRow(oMeeting)
        Return Main.Data.MeetingUpdate(ds).Meeting(0).MeetingID
    End Function

    ''' <summary>The meeting's agenda, generated, with its board version as a one-page PDF.</summary>
    Private Function SaveBoardAgenda(ByVal iMeetingID As Integer) As Integer
        Dim ds As New DB
        Dim oAgenda As DB_1_0.AgendaRow = ds.Agenda.NewAgendaRow()
        oAgenda.MeetingID = iMeetingID
        oAgenda.Generated = Date.Now
        oAgenda.FileDataBoard = ClientSession.WritePdf("Board agenda of " & msLogin)
        oAgenda.FileFormatBoard = "pdf"
        oAgenda.FileUpdatedBoard = Date.Now
        ds.Agenda.AddAgendaRow(oAgenda)
        Return Main.Data.AgendaUpdate(ds, False).Agenda(0).AgendaID
    End Function

    ''' <summary>Main's -ENABLEANNOTATIONS switch, which PDFViewerRegistration reads once from the command line.</summary>
    Private Shared Sub SetUseFoxit(ByVal fValue As Boolean)
        GetType(frmEBVoter).Assembly.GetType("MinuteTraq.PDFViewerRegistration").GetField("mUseFoxit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, CType(fValue, Boolean?))
    End Sub

    Private Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), ByVal sWhat As String, Optional ByVal iSeconds As Integer = 15)
        Dim dEnd As Date = Date.Now.AddSeconds(iSeconds)
        Do Until condition()
            If Date.Now > dEnd Then Assert.Fail("Timed out: " & sWhat)
            ClientSession.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub
End Class

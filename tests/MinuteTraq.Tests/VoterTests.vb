Imports System.IO
Imports System.Text
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages
Imports NUnit.Framework

''' <summary>
''' The digital boardroom voter (Main's -Vote path: frmEBVoter, with the Foxit viewer that
''' -ENABLEANNOTATIONS chooses) against a boardroom server on this machine, built from its real
''' classes as the clerk's minutes start it (EBServer over 005 EBoardroom, the clerk's own EBClient),
''' with the meeting's members from the stand-in MinuteTraq server. The voter finds the server through
''' the saved server addresses (127.0.0.1), signs in as a board member, gets the meeting and the agenda
''' PDF, and votes. Needs a display (Xvfb) and the stand-in server, as CI gives.
''' </summary>
<TestFixture>
Public Class VoterTests

    Private Const ItemID As Long = 1001
    Private moServer As EBServer
    Private moSettings As EBSettings
    Private moClerk As EBClient
    Private moVoter As frmEBVoter
    Private msLogin As String
    Private msPassword As String
    Private miVoterID As Integer
    Private mfUseFoxit As Boolean
    Private mfNoFullScreenMode As Boolean

    <SetUp>
    Public Sub StartBoardroom()
        ClientSession.Connect()
        ' -ENABLEANNOTATIONS: the Foxit viewer (the ceTe one is ActiveX, which Mono cannot host).
        mfUseFoxit = PDFViewerRegistration.UseFoxit
        SetUseFoxit(True)
        mfNoFullScreenMode = Main.NoFullScreenMode
        Main.NoFullScreenMode = True

        ' A board member of the meeting, with a password, on the MinuteTraq server.
        msLogin = "voter" & Guid.NewGuid().ToString("N").Substring(0, 8)
        msPassword = "pw" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim dsUser As New DB
        Dim oUser As DB_1_0.UserAccountRow = dsUser.UserAccount.NewUserAccountRow()
        oUser.UserTypeID = CByte(UserType.NormalUser)
        oUser.UserLogin = msLogin
        oUser.UserName = msLogin
        oUser.FirstName = "Board"
        oUser.LastName = msLogin
        oUser.Password = msPassword
        dsUser.UserAccount.AddUserAccountRow(oUser)
        Dim dsSaved As DB = Main.Data.UserAccountUpdate(dsUser)
        miVoterID = CInt(dsSaved.UserAccount.Select("UserLogin='" & msLogin & "'")(0)("UserID"))

        ' The clerk's side, as frmMinutes.StartEBoardroom does: the meeting, its attendance (this
        ' member votes, present), the rights from the server's accounts, and the agenda PDF to hand out.
        Dim dsMeetings As DB = Main.Data.MeetingGet(0, Date.Today.AddYears(-1), Date.Today.AddYears(1), "", 0)
        Dim oMeeting As DB_1_0.MeetingRow = CType(dsMeetings.Meeting.Rows(0), DB_1_0.MeetingRow)
        Dim dsMembers As New DB
        dsMembers.Merge(Main.Data.UserAccountGet(0))
        dsMembers.Merge(Main.Data.Cache.UserDepartment)
        dsMembers.Merge(Main.Data.Cache.Department)
        dsMembers.Merge(dsMeetings.Meeting)
        Dim oAttendance As DB_1_0.AttendanceRow = dsMembers.Attendance.NewAttendanceRow()
        oAttendance.MeetingID = oMeeting.MeetingID
        oAttendance.UserID = miVoterID
        oAttendance.Voter = True
        oAttendance.AttendanceStatusID = CByte(AttendanceStatus.Present)
        dsMembers.Attendance.AddAttendanceRow(oAttendance)

        moSettings = New EBSettings()
        moServer = New EBServer(New MinuteTraq.EBoardroom.EBAuthenticationProvider(moSettings), moSettings, Nothing, New EBSpeakerQueueSyncHelper)
        moServer.FillBoardMemberInfo(dsMembers)
        moServer.LocatorDescription = "Council - " & msLogin
        moServer.AgencyServer = Main.Data.ConnectedServer
        moServer.AgencyName = Main.Data.ConnectedAgency
        moServer.MeetingInfo.MeetingID = oMeeting.MeetingID
        moServer.MeetingInfo.MeetingDate = oMeeting.MeetingDate
        moServer.MeetingInfo.MeetingDescription = "Meeting of " & msLogin
        moServer.MeetingInfo.AgencyID = M2Common.Main.Master.CurrentAgency.AgencyID
        moServer.MeetingInfo.AgencyName = M2Common.Main.Master.CurrentAgency.AgencyName
        moServer.RefreshCredentials(dsMembers)
        moServer.Start()
        moServer.AddFileResource(EBStandardFiles.AgendaBoard, WriteAgendaPdf(), "Board Agenda", EBFileResourcePermission.Public)

        moClerk = New EBClient
        moClerk.Start("127.0.0.1", "admin", "admin")
        WaitUntil(Function() moClerk.ConnectionStatus = EBClientStatus.Authenticated, "The clerk's client signs in.")
        moClerk.SendMessage(Of VoteHistoryMessage)(EBMessageType.VoteHistoryUpdate, New EBVoteInfoCollection(), True, True)

        ' The voter finds the server through the saved addresses; discovery runs while the sign-in
        ' page shows (a voter that signed in stopped it, as SignOut restarts it).
        Main.App.UpdateEBServerIPFile("127.0.0.1")
        EBClient.ServerInfoProviders.Start()
        moVoter = New frmEBVoter
        moVoter.Show()
    End Sub

    <TearDown>
    Public Sub StopBoardroom()
        If moVoter IsNot Nothing AndAlso Not moVoter.IsDisposed Then moVoter.Close()
        If moClerk IsNot Nothing Then moClerk.Stop()
        If moServer IsNot Nothing Then moServer.Stop()
        SetUseFoxit(mfUseFoxit)
        Main.NoFullScreenMode = mfNoFullScreenMode
        ClientSession.DoEvents()
    End Sub

    <Test>
    Public Sub VoterSignsInSeesTheAgendaAndVotesYes()
        SignIn()
        Dim oViewer As FoxitPDFViewer = moVoter.pgeAgenda.Controls.OfType(Of FoxitPDFViewer)().Single()
        WaitUntil(Function() oViewer.Visible AndAlso oViewer.PageCount = 1, "The board agenda opens in the viewer.")
        StringAssert.Contains("Agenda of voter", oViewer.GetPageText(0))
        StringAssert.Contains(msLogin, moVoter.Text)

        moClerk.VoteStart(New Long() {ItemID})
        WaitUntil(Function() moVoter.cmdVoteYes.Enabled, "The vote reaches the voter.")
        PressKey(Keys.Alt Or Keys.Y)

        WaitUntil(Function() moServer.VoteInfo.GetUserVote(miVoterID) = EBVote.Yes, "The server counts the voter's Yes.")
        Assert.AreEqual(1, moServer.VoteInfo.VoteSummary.Yes)
        WaitUntil(Function() moClerk.VoteInfo.GetUserVote(miVoterID) = EBVote.Yes, "The clerk sees the Yes.")
    End Sub

    <Test>
    Public Sub TheVoteButtonsDrawApart()
        SignIn()
        moClerk.VoteStart(New Long() {ItemID})
        WaitUntil(Function() moVoter.cmdVoteYes.Enabled, "The vote reaches the voter.")
        ' The buttons have no text: their pictures tell Yes, No and Abstain apart.
        Dim fnDrawn = Function(oButton As Control)
                          Dim oBitmap As New Bitmap(oButton.Width, oButton.Height)
                          oButton.DrawToBitmap(oBitmap, New Rectangle(Point.Empty, oButton.Size))
                          Return String.Join(",", From x In Enumerable.Range(0, oBitmap.Width) From y In Enumerable.Range(0, oBitmap.Height) Select oBitmap.GetPixel(x, y).ToArgb())
                      End Function
        Assert.AreEqual(3, {fnDrawn(moVoter.cmdVoteYes), fnDrawn(moVoter.cmdVoteNo), fnDrawn(moVoter.cmdVoteAbstain)}.Distinct().Count(), "Yes, No and Abstain draw alike.")
    End Sub

    <Test>
    Public Sub WhenTheVoteFinishesOnceEveryoneHasVotedTheLastPresentVoterEndsIt()
        ' The start dialog's "Finish the vote when everyone has voted".
        moSettings.AutoStopVote = True
        SignIn()
        moClerk.VoteStart(New Long() {ItemID})
        WaitUntil(Function() moVoter.cmdVoteYes.Enabled, "The vote reaches the voter.")
        PressKey(Keys.Alt Or Keys.Y)

        WaitUntil(Function() Not moServer.VoteInfo.IsVoting, "The only present voter's Yes ends the vote.")
        Assert.AreEqual(EBVote.Yes, moServer.VoteInfo.GetUserVote(miVoterID))
        WaitUntil(Function() moClerk.VoteInfo IsNot Nothing AndAlso Not moClerk.IsVoting AndAlso moClerk.VoteInfo.GetUserVote(miVoterID) = EBVote.Yes, "The clerk's minutes get the ended vote.")
    End Sub

    <Test>
    Public Sub VoteOutsideAVoteIsNotCounted()
        SignIn()
        Assert.IsFalse(moVoter.cmdVoteYes.Enabled, "No vote is in progress: the voter has no Yes to give.")
        PressKey(Keys.Alt Or Keys.Y)

        ' A member's own client that sends a Yes anyway is refused by the server.
        Dim oMember As New EBClient
        Try
            oMember.Start("127.0.0.1", msLogin, msPassword)
            WaitUntil(Function() oMember.ConnectionStatus = EBClientStatus.Authenticated, "The member's client signs in.")
            oMember.VoteSend(EBVote.Yes)
            Wait(TimeSpan.FromSeconds(1))
        Finally
            oMember.Stop()
        End Try
        Assert.IsFalse(moServer.VoteInfo.IsVoting)
        Assert.AreEqual(EBVote.NoVote, moServer.VoteInfo.GetUserVote(miVoterID))
        Assert.AreEqual(0, moServer.VoteInfo.VoteSummary.Yes)
    End Sub

    <Test>
    Public Sub ServerGoneLeavesTheVoterOffline()
        SignIn()
        moServer.Stop()
        moServer = Nothing
        WaitUntil(Function() moVoter.tbMain.Tools("CloseNotConnected").SharedProps.Visible, "The voter shows it is offline.", 30)
        Assert.IsFalse(moVoter.tbMain.Tools("CloseConnected").SharedProps.Visible)
        Assert.IsTrue(moVoter.pgeMainUI.Tab.Selected, "The voter stays signed in, waiting for the server.")
    End Sub

    ''' <summary>Picks the server the voter found, types the member's login and connects.</summary>
    Private Sub SignIn()
        WaitUntil(Function() moVoter.cboServer.Items.Cast(Of Infragistics.Win.ValueListItem)().Any(Function(i) "127.0.0.1".Equals(i.DataValue)),
                  "The voter finds the server on 127.0.0.1.", 30)
        moVoter.cboServer.Value = "127.0.0.1"
        StringAssert.Contains("Council - ", moVoter.lblServerDescription.Text)
        moVoter.cboUserName.Text = msLogin
        moVoter.txtPassword.Text = msPassword
        moVoter.cmdLogin.PerformClick()
        WaitUntil(Function() moVoter.pgeMainUI.Tab.Selected, "The voter signs in.")
    End Sub

    ''' <summary>A key released on the voter's window (the form previews the keys of its controls).</summary>
    Private Sub PressKey(ByVal iKeys As Keys)
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(moVoter, New Object() {New KeyEventArgs(iKeys)})
    End Sub

    ''' <summary>Main's -ENABLEANNOTATIONS switch, which PDFViewerRegistration reads once from the command line.</summary>
    Private Shared Sub SetUseFoxit(ByVal fValue As Boolean)
        GetType(frmEBVoter).Assembly.GetType("MinuteTraq.PDFViewerRegistration").GetField("mUseFoxit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, CType(fValue, Boolean?))
    End Sub

    ''' <summary>A one-page PDF whose text names this test's agenda.</summary>
    Private Function WriteAgendaPdf() As String
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "agenda-" & msLogin & ".pdf")
        File.WriteAllBytes(sPath, ClientSession.WritePdf("Agenda of " & msLogin))
        Return sPath
    End Function

    Private Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), ByVal sWhat As String, Optional ByVal iSeconds As Integer = 15)
        Dim dEnd As Date = Date.Now.AddSeconds(iSeconds)
        Do Until condition()
            If Date.Now > dEnd Then Assert.Fail("Timed out: " & sWhat)
            ClientSession.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Shared Sub Wait(ByVal oTime As TimeSpan)
        Dim dEnd As Date = Date.Now.Add(oTime)
        Do While Date.Now < dEnd
            ClientSession.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub
End Class

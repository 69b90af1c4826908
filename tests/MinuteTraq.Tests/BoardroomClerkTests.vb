Imports System.IO
Imports System.Text
Imports EBoardroom.Messages
Imports NUnit.Framework

''' <summary>
''' The clerk's side of the digital boardroom as the program starts it: the Minutes Maker opens a
''' meeting, fills it from the agenda and starts the e-Boardroom (the program's diagnostic script
''' "OpenMinutes 0,&lt;meeting&gt;;AutoFillFromAgenda;StartEB", which frmMinutes' GetEBStartScript gives),
''' and a board member's voter (frmEBVoter, -Vote -ENABLEANNOTATIONS) gets the meeting's agenda PDF
''' that the stand-in server holds. Needs a display (Xvfb) and the stand-in server, as CI gives.
''' </summary>
<TestFixture>
Public Class BoardroomClerkTests

    Private msLogin As String
    Private msPassword As String
    Private moVoter As frmEBVoter
    Private mfUseFoxit As Boolean
    Private mfNoFullScreenMode As Boolean

    <SetUp>
    Public Sub Connect()
        ClientSession.Connect()
        mfUseFoxit = PDFViewerRegistration.UseFoxit
        SetUseFoxit(True)
        mfNoFullScreenMode = Main.NoFullScreenMode
        Main.NoFullScreenMode = True
    End Sub

    <TearDown>
    Public Sub CloseBoardroom()
        If moVoter IsNot Nothing AndAlso Not moVoter.IsDisposed Then moVoter.Close()
        ' The Minutes Maker closes (its boardroom stops), its filled minutes not saved.
        FormSteps.CloseChildren()
        SetUseFoxit(mfUseFoxit)
        Main.NoFullScreenMode = mfNoFullScreenMode
        ClientSession.DoEvents()
    End Sub

    <Test>
    Public Sub MinutesMakerBoardroomGivesTheVoterTheBoardAgenda()
        ' A board member (a voter of the meeting group) and a meeting of that group whose board
        ' agenda the server holds as a PDF; the clerk's machine has no copy of it yet.
        Dim iGroupID As Integer = CInt(Main.Data.Cache.Department.Select("MeetingGroup = True")(0)("DepartmentID"))
        Dim iVoterID As Integer = SaveBoardMember(iGroupID)
        Dim iMeetingID As Integer = SaveMeeting(iGroupID)
        Dim iAgendaID As Integer = SaveBoardAgenda(iMeetingID)
        File.Delete(Main.Data.GetCachedFilePath(M2Common.DataFileType.AgendaBoard, iAgendaID))

        ClientSession.OnShown(Of frmEBStart)(Sub(f) f.cmdStart.PerformClick())
        DiagnosticScriptManager.ExecuteScript("OpenMinutes 0," & iMeetingID & ";AutoFillFromAgenda;StartEB")

        ' The member's voter finds the boardroom on this machine, signs in and opens the board agenda.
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

        Dim oViewer As FoxitPDFViewer = moVoter.pgeAgenda.Controls.OfType(Of FoxitPDFViewer)().Single()
        WaitUntil(Function() oViewer.Visible AndAlso oViewer.PageCount = 1, "The board agenda opens in the voter's viewer.")
        StringAssert.Contains("Board agenda of " & msLogin, oViewer.GetPageText(0))
        Assert.AreEqual(EBStandardFiles.AgendaBoard, moVoter.AgendaView)
    End Sub

    ''' <summary>A user with a password who votes in the meeting group.</summary>
    Private Function SaveBoardMember(ByVal iGroupID As Integer) As Integer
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
        Dim iUserID As Integer = CInt(Main.Data.UserAccountUpdate(ds).UserAccount.Select("UserLogin='" & msLogin & "'")(0)("UserID"))

        Dim dsMember As New DB
        Dim oMember As DB_1_0.UserDepartmentRow = dsMember.UserDepartment.NewUserDepartmentRow()
        oMember("UserID") = iUserID
        oMember("DepartmentID") = iGroupID
        oMember.Voter = True
        dsMember.UserDepartment.AddUserDepartmentRow(oMember)
        Main.Data.UserAccountUpdate(dsMember)
        Main.Data.UserAccountGet(0)
        Return iUserID
    End Function

    Private Shared Function SaveMeeting(ByVal iGroupID As Integer) As Integer
        Dim ds As New DB
        Dim oMeeting As DB_1_0.MeetingRow = ds.Meeting.NewMeetingRow()
        oMeeting.DepartmentID = iGroupID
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
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        oAgenda.Generated = Date.Now
        oAgenda.FileDataBoard = WritePdf("Board agenda of " & msLogin)
        oAgenda.FileFormatBoard = "pdf"
        oAgenda.FileUpdatedBoard = Date.Now
        ds.Agenda.AddAgendaRow(oAgenda)
        Return Main.Data.AgendaUpdate(ds, False).Agenda(0).AgendaID
    End Function

    ''' <summary>A one-page PDF with the given line of text.</summary>
    Private Shared Function WritePdf(ByVal sLine As String) As Byte()
        Dim sText As String = "BT /F1 24 Tf 72 700 Td (" & sLine & ") Tj ET"
        Dim aObjects As String() = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
            "<< /Length " & sText.Length & " >>" & vbLf & "stream" & vbLf & sText & vbLf & "endstream",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
        Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
        Dim aOffsets As New List(Of Integer)
        For i = 0 To aObjects.Length - 1
            aOffsets.Add(sb.Length)
            sb.Append(i + 1).Append(" 0 obj" & vbLf).Append(aObjects(i)).Append(vbLf & "endobj" & vbLf)
        Next
        Dim iXref As Integer = sb.Length
        sb.Append("xref" & vbLf & "0 " & (aObjects.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each iOffset In aOffsets
            sb.Append(iOffset.ToString("0000000000")).Append(" 00000 n " & vbLf)
        Next
        sb.Append("trailer" & vbLf & "<< /Size " & (aObjects.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & iXref & vbLf & "%%EOF")
        Return Encoding.ASCII.GetBytes(sb.ToString())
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

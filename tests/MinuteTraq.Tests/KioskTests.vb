Imports System.Net
Imports System.Net.Sockets
Imports NUnit.Framework

''' <summary>
''' The speaker sign-up kiosk as `MinuteTraq.exe -Kiosk` starts it (Main.StartEBoardroomKiosk: frmEBKiosk
''' in its own message loop), signed in as the kiosk's account of agency master on the stand-in server
''' (ClientSession's server), reached through a relay on this machine that the kiosk's settings file
''' names, so that a test can take the server away. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class KioskTests

    Private moRelay As Relay

    <OneTimeSetUp>
    Public Sub PointTheKioskAtTheServer()
        ClientSession.Connect()
        moRelay = New Relay(ClientSession.Server)
        Dim oSettings As New EBoardroom.KioskConfigurationSettings
        oSettings.Agency = "master"
        oSettings.SetValue("Server", "127.0.0.1:" & moRelay.Port, False)
        oSettings.SetValue("Secure", False, False)
    End Sub

    <OneTimeTearDown>
    Public Sub StopRelay()
        moRelay.Stop()
    End Sub

    ''' <summary>
    ''' Runs the kiosk as Main's -Kiosk switch does; each step runs from a timer of the kiosk's message loop
    ''' until it gives True, then the next; the kiosk closes after the last step or after 30 seconds.
    ''' </summary>
    Private Function RunKiosk(ParamArray steps As Func(Of frmEBKiosk, Boolean)()) As Integer
        ' The kiosk is a program of its own: the test's connection (Main.Data and the connection the server
        ' named, which every answer to the kiosk's data layer sets again) is put back after it.
        Dim oData = Main.Data
        Dim iConnection = M2Common.Main.Master.ConnectionInfo.ConnectionID
        Dim iStep As Integer = 0
        Dim dStart = Date.Now
        Dim oTimer As New Timer With {.Interval = 200}
        Dim oKiosk As frmEBKiosk = Nothing
        AddHandler oTimer.Tick, Sub()
                                    Dim frm = Application.OpenForms.OfType(Of frmEBKiosk)().FirstOrDefault()
                                    If frm Is Nothing Then Exit Sub
                                    oKiosk = frm
                                    If iStep < steps.Length AndAlso steps(iStep)(frm) Then iStep += 1
                                    If iStep >= steps.Length OrElse Date.Now > dStart.AddSeconds(30) Then
                                        oTimer.Stop()
                                        frm.Close()
                                    End If
                                End Sub
        oTimer.Start()
        Try
            Main.StartEBoardroomKiosk()
        Finally
            oTimer.Dispose()
            ' A fetch of the closed kiosk still running would set its own connection once answered:
            ' its gates are free once none runs.
            If oKiosk IsNot Nothing Then
                Dim aGates = {"mRequestGate", "mLiveRequestGate"}.Select(Function(s) CType(GetType(frmEBKiosk).GetField(s, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oKiosk), Threading.AutoResetEvent)).ToArray()
                For Each oGate In aGates
                    If oGate.WaitOne(15000) Then oGate.Set()
                Next
            End If
            Main.Data = oData
            M2Common.Main.Master.ConnectionInfo.ConnectionID = iConnection
        End Try
        Return iStep
    End Function

    ''' <summary>Clicks a cell of the grid's first column as the user does (the grid's DataGridView raises CellClick).</summary>
    Private Sub ClickRow(oGrid As Control, iRow As Integer)
        Dim oView = oGrid.Controls.OfType(Of DataGridView)().First()
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New DataGridViewCellEventArgs(0, iRow)})
    End Sub

    <Test>
    Public Sub SpeakerSignsUpAtTheKioskAndTheServerStoresIt()
        Dim sName = "Speaker " & Guid.NewGuid.ToString("N")
        Dim oMeeting As EBoardroom.MeetingsDisplayModel = Nothing
        Dim sMessage As String = Nothing
        Dim iDone = RunKiosk(
            Function(frm) frm.gridUpcomingMeetings.Rows.Count > 0,
            Function(frm)
                oMeeting = CType(frm.gridUpcomingMeetings.Rows(0).ListObject, EBoardroom.MeetingsDisplayModel)
                ClickRow(frm.gridUpcomingMeetings, 0)
                Return True
            End Function,
            Function(frm) frm.cmdSignup_NoItems.Enabled AndAlso frm.cmdSignup_NoItems.Visible,
            Function(frm)
                frm.txtName.Text = sName
                frm.txtEmail.Text = "speaker@mail.example"
                frm.txtPhone.Text = "555-0100"
                frm.txtAddress.Text = "1 Main Street"
                frm.txtComments.Text = "On the budget"
                frm.cmdSignup_NoItems.PerformClick()
                sMessage = frm.lblSignupMessage.Text
                Return True
            End Function)

        Assert.AreEqual(4, iDone, "The kiosk went through every step.")
        StringAssert.Contains(sName, sMessage, "The kiosk shows the server's answer.")
        Dim oSpeaker = Main.Data.SpeakerSignupGet(oMeeting.Id).SpeakerSignup.Single(Function(s) s.Name = sName)
        Assert.AreEqual("On the budget", oSpeaker.Comment)
        Assert.AreEqual("555-0100", oSpeaker.Phone)
    End Sub

    ''' <summary>
    ''' The kiosk offers the items of the meeting's agenda that take sign-ups (two of its three sections take them
    ''' on themselves); a speaker picks both, gives an e-mail and signs up. The Minutes Maker of the meeting, filled
    ''' from the agenda, lists the speaker with that e-mail and, under the speaker, the two items of its minutes.
    ''' </summary>
    <Test>
    Public Sub SpeakerSignsUpForAgendaItemsAndTheMinutesMakerShowsTheSpeakerUnderThem()
        Dim iMeeting = ClientSession.AddMeeting(Today.AddYears(100).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 500000)))
        Dim aTitles = {"Call to order", "Public comment", "Budget"}
        Dim dsAgenda As New M2Common.DB With {.EnforceConstraints = False}
        Dim oAgenda = dsAgenda.Agenda.NewAgendaRow
        oAgenda.MeetingID = iMeeting
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        dsAgenda.Agenda.AddAgendaRow(oAgenda)
        For i = 0 To aTitles.Length - 1
            Dim oItem = dsAgenda.AgendaItem.NewAgendaItemRow
            oItem.AgendaID = oAgenda.AgendaID
            oItem.MinutesItemTypeID = M2Common.MinutesItemType.Section
            oItem.Title = aTitles(i)
            oItem.ItemNum = CShort(i + 1)
            oItem.Sort = CShort(i + 1)
            dsAgenda.AgendaItem.AddAgendaItemRow(oItem)
            If i > 0 Then MinuteTraqMisc.FieldsWithoutSchema.SetSpeakerSignupPolicy(oItem, MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSignupOnSectionOnly)
        Next
        Main.Data.AgendaUpdate(dsAgenda, False)

        Dim sName = "Speaker " & Guid.NewGuid.ToString("N")
        Dim aOffered As String() = Nothing
        Dim sMessage As String = Nothing
        Dim fnMeetingRow = Function(frm As frmEBKiosk) frm.gridUpcomingMeetings.Rows.FirstOrDefault(Function(r) CType(r.ListObject, EBoardroom.MeetingsDisplayModel).Id = iMeeting)
        ' the speaker takes a few seconds over the form (dPicked), while the kiosk fetches the meeting's items again
        Dim dPicked As Date
        Dim iDone = RunKiosk(
            Function(frm) fnMeetingRow(frm) IsNot Nothing,
            Function(frm)
                ClickRow(frm.gridUpcomingMeetings, fnMeetingRow(frm).Index)
                dPicked = Date.Now
                Return True
            End Function,
            Function(frm) frm.cmdNext_Signup.Enabled AndAlso frm.cmdNext_Signup.Visible AndAlso Date.Now > dPicked.AddSeconds(3),
            Function(frm)
                frm.txtName.Text = sName
                frm.txtEmail.Text = "speaker@mail.example"
                frm.txtPhone.Text = "555-0100"
                frm.txtAddress.Text = "1 Main Street"
                frm.cmdNext_Signup.PerformClick()
                Return True
            End Function,
            Function(frm)
                aOffered = frm.gridItemSelection.Rows.Where(Function(r) Not r.IsFilteredOut).Select(Function(r) CStr(r.Cells("Title").Value)).ToArray()
                ClickRow(frm.gridItemSelection, 0)
                ClickRow(frm.gridItemSelection, 1)
                frm.cmdNext_ItemSelection.PerformClick()
                frm.cmdSignUp.PerformClick()
                sMessage = frm.lblSignupMessage.Text
                Return True
            End Function)

        Assert.AreEqual(5, iDone, "The kiosk went through every step.")
        Assert.AreEqual({"Public comment", "Budget"}, aOffered, "The kiosk offers the agenda's items that take sign-ups.")
        StringAssert.Contains(sName, sMessage, "The kiosk shows the server's answer.")

        Main.App.OpenMinutes(0, iMeeting)
        Dim frmMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        ClientSession.ClickTool(frmMinutes.tbForm, "MinutesAutoFillAgenda")
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Nothing
        For i = 1 To 50
            ClientSession.DoEvents()
            oRow = frmMinutes.gridSpeakers.Rows.FirstOrDefault(Function(r) CStr(r.Cells("Name").Value) = sName)
            If oRow IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.IsNotNull(oRow, "The Minutes Maker lists the speaker.")
        Assert.AreEqual("speaker@mail.example", oRow.Cells("Email").Value)
        Dim aItems = aTitles.Skip(1).Select(Function(t) frmMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Single(Function(m) m.Title = t).MinutesItemID).ToArray()
        Assert.AreEqual(aItems, oRow.ChildBands(0).Rows.Select(Function(r) CLng(r.Cells("ItemOrSection").Value)).ToArray(), "The speaker is under the two items.")

        ' Saved and opened again (the items under the server's keys), also after Refresh Speakers.
        ClientSession.ClickTool(frmMinutes.tbForm, "FileSave")
        frmMinutes.Close(True)
        Main.App.OpenMinutes(0, iMeeting)
        frmMinutes = Main.App.Minutes
        aItems = aTitles.Skip(1).Select(Function(t) frmMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Single(Function(m) m.Title = t).MinutesItemID).ToArray()
        For Each sTool In {Nothing, "PublicSpeakersRefreshList"}
            If sTool IsNot Nothing Then ClientSession.ClickTool(frmMinutes.tbForm, sTool)
            Dim aShown As Long() = Nothing
            For i = 1 To 50
                ClientSession.DoEvents()
                oRow = frmMinutes.gridSpeakers.Rows.FirstOrDefault(Function(r) CStr(r.Cells("Name").Value) = sName)
                If oRow IsNot Nothing Then aShown = oRow.ChildBands(0).Rows.Select(Function(r) CLng(r.Cells("ItemOrSection").Value)).ToArray()
                If aShown IsNot Nothing AndAlso aItems.SequenceEqual(aShown) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.AreEqual(aItems, aShown, "The reopened minutes show the speaker under the two items" & If(sTool Is Nothing, ".", " after " & sTool & "."))
        Next
        ClientSession.CloseOpenForms()
    End Sub

    ''' <summary>The kiosk's meeting list gives Title, its last shown column, the rest of the list's width (ExtendLastColumn): each meeting's whole title is shown.</summary>
    <Test>
    Public Sub KiosksMeetingListShowsEachWholeTitle()
        Dim iWidth, iWanted As Integer
        Dim iDone = RunKiosk(
            Function(frm) frm.gridUpcomingMeetings.Rows.Count > 0,
            Function(frm)
                Dim oView = frm.gridUpcomingMeetings.Controls.OfType(Of DataGridView)().First()
                iWidth = oView.Columns("Title").Width
                iWanted = oView.Rows.Cast(Of DataGridViewRow).Max(Function(r) r.Cells("Title").PreferredSize.Width)
                Return True
            End Function)

        Assert.AreEqual(2, iDone, "The kiosk lists the meetings.")
        Assert.GreaterOrEqual(iWidth, iWanted, "Title is as wide as its titles want.")
    End Sub

    <Test>
    Public Sub KioskWithoutItsServerShowsItIsNotConnectedAndOffersNoMeeting()
        moRelay.Gone = True
        Try
            Dim iMeetings As Integer = -1
            Dim iDone = RunKiosk(
                Function(frm) frm.lblConnected.Text = "Not connected",
                Function(frm)
                    iMeetings = frm.gridUpcomingMeetings.Rows.Count
                    Return True
                End Function)

            Assert.AreEqual(2, iDone, "The kiosk says it is not connected.")
            Assert.AreEqual(0, iMeetings)
        Finally
            moRelay.Gone = False
        End Try
    End Sub

    ''' <summary>
    ''' A speaker types the name, then the e-mail with pauses longer than the kiosk's 1-second refresh, which gives "Your Name"
    ''' the focus back when no field reports it (real X input): the keys stay in the e-mail, the name is kept.
    ''' </summary>
    <Test>
    Public Sub SpeakerTypingSlowlyKeepsTheFocusInTheEmail()
        Dim sName As String = Nothing, sEmail As String = Nothing
        Dim iDone = RunKiosk(
            Function(frm) frm.gridUpcomingMeetings.Rows.Count > 0,
            Function(frm)
                ClickRow(frm.gridUpcomingMeetings, 0)
                Return True
            End Function,
            Function(frm) frm.pgeSignup.Tab.Selected AndAlso frm.txtName.Visible,
            Function(frm)
                ClientSession.ClickScreen(frm.txtName.PointToScreen(New Point(20, frm.txtName.Height \ 2)), 300)
                ClientSession.PressKeys(300, "b", "o", "b")
                ClientSession.ClickScreen(frm.txtEmail.PointToScreen(New Point(20, frm.txtEmail.Height \ 2)), 300)
                For Each sKey In {"a", "d", "a"}
                    ClientSession.PressKeys(1600, sKey)
                Next
                sName = frm.txtName.Text
                sEmail = frm.txtEmail.Text
                Return True
            End Function)

        Assert.AreEqual(4, iDone, "The kiosk went through every step.")
        StringAssert.AreEqualIgnoringCase("bob", sName, "The name is kept.")
        StringAssert.AreEqualIgnoringCase("ada", sEmail, "The keys went into the e-mail.")
    End Sub

    ''' <summary>A relay of TCP connections to the server; while the server is gone, it drops every connection.</summary>
    Private Class Relay
        Private ReadOnly moListener As TcpListener
        Private ReadOnly msServer As String
        Private ReadOnly moOpen As New List(Of TcpClient)
        Private mfGone As Boolean

        Public Sub New(sServer As String)
            msServer = sServer
            moListener = New TcpListener(IPAddress.Loopback, 0)
            moListener.Start()
            moListener.BeginAcceptTcpClient(AddressOf Accepted, Nothing)
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(moListener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        ''' <summary>The server is gone (True: the open connections are dropped, new ones closed at once) or back.</summary>
        Public WriteOnly Property Gone As Boolean
            Set(value As Boolean)
                mfGone = value
                If value Then DropAll()
            End Set
        End Property

        Private Sub Accepted(ar As IAsyncResult)
            Dim oClient As TcpClient
            Try
                oClient = moListener.EndAcceptTcpClient(ar)
            Catch
                Exit Sub
            End Try
            moListener.BeginAcceptTcpClient(AddressOf Accepted, Nothing)
            If mfGone Then
                oClient.Close()
                Exit Sub
            End If
            Dim sParts = msServer.Split(":"c)
            Dim oServer As New TcpClient(sParts(0), CInt(sParts(1)))
            SyncLock moOpen
                moOpen.Add(oClient)
                moOpen.Add(oServer)
            End SyncLock
            oClient.GetStream().CopyToAsync(oServer.GetStream()).ContinueWith(Sub(t) oServer.Close())
            oServer.GetStream().CopyToAsync(oClient.GetStream()).ContinueWith(Sub(t) oClient.Close())
        End Sub

        Private Sub DropAll()
            SyncLock moOpen
                For Each c In moOpen
                    c.Close()
                Next
                moOpen.Clear()
            End SyncLock
        End Sub

        Public Sub [Stop]()
            moListener.Stop()
            DropAll()
        End Sub
    End Class

End Class

Imports NUnit.Framework

''' <summary>
''' The media encoder editor (Lists > Media Encoders > New or Edit, frmMediaEncoder) against the stand-in
''' server (ClientSession): opened as the list's command opens it, saved through the REST encoder
''' routes and read back from the server; then the rule it checks. Needs a display (Xvfb) and the
''' stand-in server.
''' </summary>
<TestFixture>
Public Class MediaEncoderTests
    Inherits ClientSessionFixture

    ''' <summary>The editor of a new encoder, opened by the list's New tool.</summary>
    Private Shared Function NewEncoderFromTheList() As frmMediaEncoder
        Main.App.OpenMediaEncoderList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEncoderList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEncoderNew")
        Return ClientSession.OpenedForm(Of frmMediaEncoder)()
    End Function

    <Test>
    Public Sub NewMediaEncoderFromTheListIsSavedAndListed()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = NewEncoderFromTheList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEncoderList)()
        Dim sName = "Chamber encoder " & Guid.NewGuid.ToString("N")
        ' What the new encoder's page asks for (the older encoders' network name is not on it).
        frm.txtMediaEncoderName.Text = sName
        frm.chkUsageReplicator.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Assert.AreEqual(1, frmList.dsMain.MediaEncoder.Select("MediaEncoderName = '" & sName & "'").Length, "The list shows the saved encoder at once.")
        Assert.IsTrue(Main.Data.StartupDataGet().MediaEncoder.Any(Function(r) r.MediaEncoderName = sName), "A new session's start-up data hold it.")
        Dim oSaved = Main.Data.MediaEncoderGet().MediaEncoder.Single(Function(r) r.MediaEncoderName = sName)
        Assert.IsTrue(oSaved.IsEncoder AndAlso oSaved.IsReplicator, "The usages are saved.")
    End Sub

    <Test>
    Public Sub MediaEncoderEditedFromTheListIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oEncoder = ds.MediaEncoder.NewMediaEncoderRow
        oEncoder.MediaEncoderName = "Lobby encoder " & Guid.NewGuid.ToString("N")
        ds.MediaEncoder.AddMediaEncoderRow(oEncoder)
        Dim iEncoderID = Main.Data.MediaEncoderUpdate(ds).MediaEncoder(0).MediaEncoderID
        Main.App.OpenMediaEncoderList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEncoderList)()
        frmList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frmList.gridMain, "MediaEncoderID", CStr(iEncoderID))
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEncoderEdit")
        Dim frm = ClientSession.OpenedForm(Of frmMediaEncoder)()
        Dim sName = "Lobby encoder " & Guid.NewGuid.ToString("N")
        frm.txtMediaEncoderName.Text = sName
        frm.txtNetworkName.Text = "Lobby"
        frm.txtBroadcastPort.Text = "9090"
        frm.chkUsageVault.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Assert.AreEqual(sName, frmList.dsMain.MediaEncoder.FindByMediaEncoderID(iEncoderID).MediaEncoderName, "The list shows the change at once.")
        Dim oSaved = Main.Data.MediaEncoderGet().MediaEncoder.Single(Function(r) r.MediaEncoderID = iEncoderID)
        Assert.AreEqual("Lobby", oSaved.NetworkName)
        Assert.AreEqual(9090, oSaved.BroadcastPort)
        Assert.IsTrue(oSaved.IsVault, "The usage is saved.")
    End Sub

    ''' <summary>An encoder with no port or devices opened in the editor left open on one with them (as the list's Edit opens the next) shows none of them.</summary>
    <Test>
    Public Sub AnEncoderWithoutAPortOrDevicesOpenedInTheSameEditorShowsNone()
        Dim ds As New M2Common.DB
        Dim oPorted = ds.MediaEncoder.NewMediaEncoderRow
        oPorted.MediaEncoderName = ClientSession.UniqueName("Ported encoder")
        oPorted.IsEncoder = True : oPorted.NetworkName = "Lobby" : oPorted.BroadcastPort = 9090 : oPorted.DefaultAudioDevice = "Lectern microphone" : oPorted.DefaultVideoDevice = "Dais camera"
        ds.MediaEncoder.AddMediaEncoderRow(oPorted)
        Main.App.OpenMediaEncoder(Main.Data.MediaEncoderUpdate(ds).MediaEncoder(0).MediaEncoderID)
        Main.App.OpenMediaEncoder(SavedEncoderID(ClientSession.UniqueName("Portless encoder")))
        Dim frm = ClientSession.OpenedForm(Of frmMediaEncoder)()
        Dim aShown = {frm.txtBroadcastPort.Text, frm.cboAudioDevice.Text, frm.cboVideoDevice.Text}
        frm.cmdCancel.PerformClick()
        Assert.AreEqual({"", "", ""}, aShown)
    End Sub

    <Test>
    Public Sub MediaEncoderNeedsAUsage()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = NewEncoderFromTheList()
        Dim sName = "Unused encoder " & Guid.NewGuid.ToString("N")
        frm.txtMediaEncoderName.Text = sName
        frm.txtNetworkName.Text = "Council chamber"
        frm.chkUsageEncoder.Checked = False
        frm.chkUsageReplicator.Checked = False
        frm.chkUsageVault.Checked = False
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Dim fOpen = Not frm.IsDisposed
        Dim sErrors = If(fOpen, ClientSession.Errors(frm), "")
        If fOpen Then frm.cmdCancel.PerformClick()

        Assert.IsTrue(fOpen, "The editor stays open.")
        StringAssert.Contains("You must select at least one usage", sErrors)
        Assert.IsFalse(Main.Data.MediaEncoderGet().MediaEncoder.Any(Function(r) r.MediaEncoderName = sName), "Nothing is saved. " & String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub ARouteTypedIntoTheRoutingGridsAddRowIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = NewEncoderFromTheList()
        Dim sName = "Routed encoder " & Guid.NewGuid.ToString("N")
        frm.txtMediaEncoderName.Text = sName
        frm.tabForm.SelectedTab = frm.tabForm.Tabs(1)
        ClientSession.DoEvents()
        Dim oView = frm.gridMediaRouting.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickCell(frm.gridMediaRouting, oView.NewRowIndex, "Subnet")
        ' As a user types each cell and tabs on, each cell shown on the page.
        For Each sText In {"10.1.0.0", "255.255.0.0", "http://127.0.0.1/live", Nothing, "1"}
            Dim oCell = frm.pgeSecurityAndRouting.RectangleToClient(oView.RectangleToScreen(oView.GetCellDisplayRectangle(oView.CurrentCell.ColumnIndex, oView.CurrentCell.RowIndex, False)))
            Assert.IsTrue(frm.pgeSecurityAndRouting.ClientRectangle.Contains(oCell), oView.CurrentCell.OwningColumn.Name & " is shown on the page, at " & oCell.ToString)
            If sText IsNot Nothing Then oView.BeginEdit(True) : oView.EditingControl.Text = sText
            GetType(Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(If(oView.EditingControl, oView), {Keys.Tab})
        Next
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Dim iEncoderID = Main.Data.MediaEncoderGet().MediaEncoder.Single(Function(r) r.MediaEncoderName = sName).MediaEncoderID
        Dim oRoute = Main.Data.MediaRoutingGet().MediaRouting.Single(Function(r) Not r.IsMediaEncoderIDNull AndAlso r.MediaEncoderID = iEncoderID)
        Assert.AreEqual({"10.1.0.0", "255.255.0.0", "http://127.0.0.1/live", "1"}, {oRoute.Subnet, oRoute.Mask, oRoute.MediaURL, CStr(oRoute.PrioritySort)})
    End Sub

    <Test>
    Public Sub PauseResumeAndStopOnTheEncoderPanelShowTheStatusEachCommandSets()
        ' The panel open and its status poll held: each button on the page of the status the encoder reports, then
        ' the status its command sets (PauseIntent, Starting, Stopping) on the panel, with its icon and page.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        Dim frm = Main.App.MainForm
        frm.ShowMediaControlPanel()
        Dim oHelper = DirectCast(Main.App.EncoderRemoteControl, EncoderRemoteControlHelper)
        Do
            oHelper.PauseTimer()
            Threading.Thread.Sleep(3000)
            ClientSession.DoEvents()
        Loop While oHelper.IsTimerRunning
        Dim oUI = DirectCast(GetType(frmMain).GetProperty("RemoteControlUI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), IEncoderRemoteControlUI)
        For Each oStep In {Tuple.Create(MinuteTraqMisc.Enums.MediaEncoderStatus.Recording, "Pause", "Pausing"),
                           Tuple.Create(MinuteTraqMisc.Enums.MediaEncoderStatus.Paused, "Resume", "Starting"),
                           Tuple.Create(MinuteTraqMisc.Enums.MediaEncoderStatus.Recording, "Stop", "Stopping")}
            oHelper.CurrentEncoder.Status = oStep.Item1
            oUI.RefreshDisplay()
            Dim oButton As Button = {frm.btnPause, frm.btnPauseG1, frm.btnResume, frm.btnStopEncoder}.Single(Function(b) b.Visible AndAlso b.Text = oStep.Item2)
            oButton.PerformClick()
            Assert.AreEqual(oStep.Item3, frm.lblEncoderStatus.Text, String.Join(" | ", oBoxes))
            Assert.IsTrue(frm.pgeTransitioning.Tab.Selected, oStep.Item3 & " shows the transition page.")
        Next
        Assert.AreEqual(1, oBoxes.Count, "Stop asks, and no command fails: " & String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub TheStartPopupAndTheEncoderEditorListTheProfilesByName()
        Dim aProfiles As String() = Nothing
        ClientSession.OnShown(Of frmMediaEncoderPopup)(Sub(f)
                                                         aProfiles = f.cboProfile.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText).ToArray
                                                         f.cmdCancel.PerformClick()
                                                     End Sub)
        frmMediaEncoderPopup.ShowForStart()
        Dim frm = NewEncoderFromTheList()
        Dim sPreset = frm.cboEncoderPreset.Text
        frm.cmdCancel.PerformClick()

        Assert.AreEqual({"Standard", "Compact"}, aProfiles, "The Start popup's profiles.")
        Assert.AreEqual("Standard", sPreset, "The editor's preset.")
    End Sub

    ''' <summary>An encoder of the stand-in server, whose plain device is connected and idle.</summary>
    Private Shared Function SavedEncoderID(sName As String) As Short
        Dim ds As New M2Common.DB
        Dim oEncoder = ds.MediaEncoder.NewMediaEncoderRow
        oEncoder.MediaEncoderName = sName
        oEncoder.IsEncoder = True
        ds.MediaEncoder.AddMediaEncoderRow(oEncoder)
        Return Main.Data.MediaEncoderUpdate(ds).MediaEncoder(0).MediaEncoderID
    End Function

    ''' <summary>A meeting of today (at a time of its own) on the server.</summary>
    Private Shared Function TodaysMeetingID() As Integer
        Return ClientSession.AddMeeting(Date.Today.AddHours(8).AddSeconds(New Random().Next(36000)))
    End Function

    ''' <summary>Lets the forms and the panel's server calls run until the condition holds (at most 20 seconds, or those given).</summary>
    Private Shared Function Within(fnDone As Func(Of Boolean), Optional iSeconds As Integer = 20) As Boolean
        Dim dEnd = Date.Now.AddSeconds(iSeconds)
        Do Until fnDone() OrElse Date.Now > dEnd
            ClientSession.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        Return fnDone()
    End Function

    ''' <summary>The main window's encoder panel shown with the encoder picked; its helper once the encoder is loaded.</summary>
    Private Shared Function PanelOf(iEncoderID As Integer) As EncoderRemoteControlHelper
        Main.App.LastSelectedMediaEncoderID = iEncoderID
        Main.App.MainForm.ShowMediaControlPanel()
        Dim oPanel = DirectCast(Main.App.EncoderRemoteControl, EncoderRemoteControlHelper)
        Assert.IsTrue(Within(Function() oPanel.CurrentEncoder.ID = iEncoderID), "The panel loads the encoder picked.")
        Return oPanel
    End Function

    ''' <summary>The panel recording the meeting on the encoder, started as the Start popup starts it.</summary>
    Private Shared Function RecordingPanel(iEncoderID As Integer, iMeetingID As Integer) As EncoderRemoteControlHelper
        Dim oPanel = PanelOf(iEncoderID)
        ' Started once the panel's reloads are in, as a user starts it: an encoder view that lands amid the Start (OnEncoderLoaded, the
        ' status then Starting) makes the encoder's last recorded meeting the current one in the very lookup the command is sending.
        Within(Function() oPanel.GetMeeting(iMeetingID) IsNot Nothing)
        Within(Function() False, 2)
        oPanel.StartMediaEncoder(New MinuteTraqMisc.LookupModels.TypedLookup(iMeetingID, MinuteTraqMisc.Enums.M2Table.Meeting), False, MinuteTraqMisc.Enums.MediaEncoderPreset.Standard)
        Assert.IsTrue(Within(Function() oPanel.CurrentEncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedRecording), "The encoder reports that it records: " & oPanel.CurrentEncoderStatus.ToString)
        Return oPanel
    End Function

    <Test>
    Public Sub TheMediaPanelShowsThePickedEncoderAndOffersTodaysMeetingAndEventToRecord()
        Dim sName = ClientSession.UniqueName("Chamber encoder")
        Dim iEncoderID = SavedEncoderID(sName)
        Dim iMeetingID = TodaysMeetingID()
        Dim ds As New M2Common.DB
        Dim oType = ds.MediaEventType.NewMediaEventTypeRow
        oType.MediaEventTypeID = -1
        oType.MediaEventTypeName = ClientSession.UniqueName("Town hall")
        ds.MediaEventType.AddMediaEventTypeRow(oType)
        Dim oEvent = ds.MediaEvent.NewMediaEventRow
        oEvent.MediaEventTypeID = Main.Data.MediaEventTypeUpdate(ds).MediaEventType(0).MediaEventTypeID
        oEvent.Title = ClientSession.UniqueName("Budget hearing")
        oEvent.EventDate = Date.Today.AddHours(19)
        ds.MediaEvent.AddMediaEventRow(oEvent)
        Dim iEventID = Main.Data.MediaEventUpdate(ds).MediaEvent.Single(Function(e) e.Title = oEvent.Title).MediaEventID

        Dim oPanel = PanelOf(iEncoderID)
        Assert.IsTrue(Within(Function() Main.App.MainForm.pnlTaskPane.Groups("MediatraqControl").Text = sName & " »"),
                      "The panel's header names the encoder picked: " & Main.App.MainForm.pnlTaskPane.Groups("MediatraqControl").Text)
        Assert.IsTrue(Within(Function() oPanel.GetMeeting(iMeetingID) IsNot Nothing AndAlso oPanel.GetMediaEvent(iEventID) IsNot Nothing), "The panel loads today's meeting and event.")
        Dim aMeetings As String() = Nothing, aEvents As String() = Nothing
        ClientSession.OnShown(Of frmMediaEncoderPopup)(Sub(f)
                                                          aMeetings = f.cboMeetingOrEvent.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) CStr(i.DataValue)).ToArray
                                                          f.optEvent.Checked = True
                                                          aEvents = f.cboMeetingOrEvent.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) CStr(i.DataValue)).ToArray
                                                          f.cmdCancel.PerformClick()
                                                      End Sub)
        Main.App.MainForm.btnEncoderStart.PerformClick()
        Main.App.MainForm.HideMediaControlPanel(False)

        CollectionAssert.Contains(aMeetings, "M" & iMeetingID, "The Start popup offers today's meeting.")
        CollectionAssert.Contains(aEvents, "E" & iEventID, "The Start popup offers today's media event.")
    End Sub

    <Test>
    Public Sub StartFromThePanelRecordsTheMeetingOnTheEncoder()
        Dim iEncoderID = SavedEncoderID(ClientSession.UniqueName("Annex encoder"))
        Dim iMeetingID = TodaysMeetingID()
        Dim oPanel = RecordingPanel(iEncoderID, iMeetingID)

        Dim oMedia = Main.Data.MediaGet(0, iMeetingID, 0, False).Media.Single()
        Assert.AreEqual(iEncoderID, oMedia.MediaEncoderID, "The server holds the meeting's media record, of the encoder.")
        Assert.AreEqual(CByte(MediaStatus.Recording), oMedia.MediaStatusID)
        oPanel.ReloadData()
        Assert.IsTrue(Within(Function() oPanel.GetRecentMedia().Any(Function(m) m.ID = oMedia.MediaID AndAlso m.Status = MinuteTraqMisc.Enums.MediaStatus.Recording)),
                      "The viewer's media menu lists the recording.")
        oPanel.StopMediaEncoder(New Date(1, 1, 2), New Date(1, 1, 2))
        Main.App.MainForm.HideMediaControlPanel(False)
    End Sub

    <Test>
    Public Sub PauseResumeAndStopFromThePanelFollowTheRecording()
        Dim iEncoderID = SavedEncoderID(ClientSession.UniqueName("Lobby encoder"))
        Dim iMeetingID = TodaysMeetingID()
        Dim oPanel = RecordingPanel(iEncoderID, iMeetingID)
        Dim fnMediaStatus = Function() CType(Main.Data.MediaGet(0, iMeetingID, 0, False).Media.Single().MediaStatusID, MediaStatus)

        ' The Pause button, then Resume (the pause and start toggle)
        oPanel.SetPauseType(MinuteTraqMisc.Enums.PauseType.Pause)
        oPanel.ChangeEncoderState()
        Assert.IsTrue(Within(Function() oPanel.CurrentEncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus.AutoPaused), "Pause pauses: " & oPanel.CurrentEncoderStatus.ToString)
        Assert.AreEqual(MediaStatus.Paused, fnMediaStatus())
        oPanel.ChangeEncoderState()
        Assert.IsTrue(Within(Function() oPanel.CurrentEncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedRecording), "Resume records again: " & oPanel.CurrentEncoderStatus.ToString)
        Assert.AreEqual(MediaStatus.Recording, fnMediaStatus())
        ' Stop, as the Stop button does once the user confirms it (frmMediaEncoderPopup.ShowForStop)
        oPanel.StopMediaEncoder(New Date(1, 1, 2), New Date(1, 1, 2))
        Assert.IsTrue(Within(Function() oPanel.CurrentEncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedInactive), "Stop ends the recording: " & oPanel.CurrentEncoderStatus.ToString)
        Main.App.MainForm.HideMediaControlPanel(False)
        Assert.AreEqual(MediaStatus.Stopped, fnMediaStatus())
    End Sub

    <Test>
    Public Sub APauseTheEncoderRefusesReachesThePanelsErrors()
        Dim oPanel = PanelOf(SavedEncoderID(ClientSession.UniqueName("Idle encoder")))
        oPanel.PauseMediaEncoder()
        Threading.Thread.Sleep(1000)
        oPanel.CheckServerForErrors()
        Main.App.MainForm.HideMediaControlPanel(False)

        Assert.IsTrue(Within(Function() oPanel.RecentEncoderErrors.Any(Function(e) e.Message.Contains("not recording"))), "The encoder's error is read back for the Errors button.")
    End Sub

    <Test>
    Public Sub ASecondEncoderPickedInThePanelsMenuShowsItsOwnStatus()
        Dim sSecond = ClientSession.UniqueName("Annex")
        Dim iSecond = SavedEncoderID(sSecond)
        Dim iFirst = SavedEncoderID(ClientSession.UniqueName("Dais"))
        Dim oPanel = RecordingPanel(iFirst, TodaysMeetingID())
        Dim frm = Main.App.MainForm
        frm.pnlTaskPane.AutoScrollPosition = New Point(0, frm.pnlTaskPane.DisplayRectangle.Height)
        ClientSession.DoEvents()
        Dim oHeader = frm.pnlTaskPane.Groups("MediatraqControl").UIElement.Rect
        ' The header (the task pane scrolled down to it) clicked beside its caption (the mouse moved there first); in the menu it opens (the other encoders, the
        ' items sharing its height) the second encoder's item is clicked. A menu still open after that is closed, so that the
        ' test fails rather than hangs.
        Dim iTick = 0
        Using oTimer As New Timer With {.Interval = 1000}
            AddHandler oTimer.Tick, Sub()
                                        Dim oMenu = DirectCast(GetType(EncoderRemoteControlHelper).GetField("mEncoderContextMenu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oPanel), ContextMenu)
                                        Dim oWnd = If(oMenu Is Nothing, Nothing, TryCast(GetType(Menu).GetField("Wnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oMenu), Control))
                                        If oWnd Is Nothing Then Exit Sub
                                        iTick += 1
                                        Dim iItem = oMenu.MenuItems.Cast(Of MenuItem).ToList().FindIndex(Function(m) m.Text = sSecond)
                                        If iTick = 1 Then ClientSession.ClickScreen(oWnd.PointToScreen(New Point(oWnd.Width \ 2, (2 * iItem + 1) * oWnd.Height \ (2 * oMenu.MenuItems.Count))), 0)
                                        If iTick = 4 Then oWnd.Hide()
                                    End Sub
            oTimer.Start()
            Dim oAt = frm.pnlTaskPane.PointToScreen(New Point(oHeader.Right - 40, oHeader.Y + oHeader.Height \ 2))
            Cursor.Position = oAt
            Within(Function() False, 1)
            ClientSession.ClickScreen(oAt, 1000)
        End Using
        Dim fLoaded = Within(Function() oPanel.CurrentEncoder.ID = iSecond AndAlso frm.lblEncoderStatus.Text = "Stopped", 5)
        Dim sShown = frm.pnlTaskPane.Groups("MediatraqControl").Text & " " & frm.lblEncoderStatus.Text
        PanelOf(iFirst).StopMediaEncoder(New Date(1, 1, 2), New Date(1, 1, 2))
        frm.HideMediaControlPanel(False)

        Assert.IsTrue(fLoaded, "The panel loads the second encoder, idle.")
        Assert.AreEqual(sSecond & " » Stopped", sShown)
    End Sub

    <Test>
    Public Sub ClosingTheMinutesOfTheMeetingBeingRecordedOffersToStopIt()
        Dim iMeetingID = TodaysMeetingID()
        Dim oPanel = RecordingPanel(SavedEncoderID(ClientSession.UniqueName("Gallery encoder")), iMeetingID)
        Dim oMinutes = MinutesMakerTests.OpenNewMinutes(iMeetingID)
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesSaveClose")
        Dim fStopped = Within(Function() oPanel.CurrentEncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedInactive)
        Main.App.MainForm.HideMediaControlPanel(False)

        StringAssert.Contains("Stop recording now?", String.Join(" | ", oBoxes), "Save & Close asks whether to stop the recording.")
        Assert.IsTrue(fStopped, "Yes stops it: " & oPanel.CurrentEncoderStatus.ToString)
    End Sub

    <Test>
    Public Sub TheMeetingsRecordingStartIsKeptForTheMinutes()
        Dim iMeetingID = TodaysMeetingID()
        Dim dStart = Date.Today.AddHours(9).AddMilliseconds(250)
        Main.App.EncoderRemoteControl.UpdateRecordingTimestampStart(iMeetingID, dStart, 1500)

        Dim oMeeting = Main.Data.MeetingGet(iMeetingID, Nothing, Nothing, Nothing, 0).Meeting.Single()
        Assert.AreEqual(dStart, oMeeting.TimestampStart)
        Assert.AreEqual(1500, oMeeting.TimestampStartDelta)
    End Sub

    ''' <summary>
    ''' In the session that records the meeting (the panel's Start), with no Lists > Refresh, the Minutes Maker's Time Dimensions give
    ''' its items media points from the recording: Live Meeting Mode's Timestamp while it records (the seconds recorded, as far as the
    ''' encoder has reported them), Sync to Media (All Blank) once it is stopped (the seconds from its start).
    ''' </summary>
    <Test>
    Public Sub TheTimeDimensionsGiveMediaPointsFromTheRecordingMadeInTheSession()
        Dim iMeetingID = TodaysMeetingID()
        Dim oPanel = RecordingPanel(SavedEncoderID(ClientSession.UniqueName("Dais encoder")), iMeetingID)
        Dim dStarted = DirectCast(Main.Data, MinuteTraqService.Data_1_0).MediaGet(0, iMeetingID, 0, False).Media.Single().Started
        Dim oMinutes = MinutesMakerTests.OpenNewMinutes(iMeetingID)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTimeMode")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTranscribing")
        Within(Function() False, 12)
        Dim dStamped = Date.Now
        ClientSession.ClickCell(oMinutes.gridTime, 0, "Timestamp")
        Dim fnPoint = Function(i As Integer) If(oMinutes.dsMain.MinutesItem(i).IsMediaPositionNull, -1D, oMinutes.dsMain.MinutesItem(i).MediaPosition)
        Dim nStamped = fnPoint(0)
        oPanel.StopMediaEncoder(New Date(1, 1, 2), New Date(1, 1, 2))
        Within(Function() oPanel.CurrentEncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedInactive)
        Main.App.MainForm.HideMediaControlPanel(False)
        oMinutes.dsMain.MinutesItem(1).Start = dStarted.AddSeconds(5)
        MinutesMakerTests.ClickTimeMenu(oMinutes, "Sync to Media (All Blank)")

        Assert.Greater(nStamped, 0D, "The Timestamp's point while it records. " & String.Join(" | ", lMessages))
        Assert.LessOrEqual(nStamped, CDec((dStamped - dStarted).TotalSeconds), "The Timestamp's point while it records.")
        Assert.AreEqual(5D, fnPoint(1), "Sync to Media's point once stopped.")
    End Sub

    ''' <summary>
    ''' Runs the test with the platform integration on (from behind the licence) against the media platform's stand-in on the
    ''' test server, handing it the platform's client, then turns the integration off again.
    ''' </summary>
    Private Shared Sub OnThePlatform(fnTest As Action(Of TallerioPlatformClient.GPDataClient))
        Using oClient As New Net.WebClient
            oClient.Headers("Authorization") = M2Common.Main.Master.ConnectionInfo.AuthorizationHeader
            oClient.Headers("Content-Type") = "application/json"
            oClient.UploadString("http://" & ClientSession.Server & "/api/Internal/TallerioIntegration/Settings/System", "PATCH",
                                 "{""TallerioPlatformHost"":""" & ClientSession.Server & """,""MemaPresharedKey"":""key"",""MemaPresharedKeyType"":""Bearer""}")
        End Using
        Dim oLicense = New ElteVia.RemoteClient.AgencyPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected).StartupData().LicenseInfo
        ' the host's .config names the caption endpoint the platform client reads (see AgendaWizardTests.SyncBehindTheLicence)
        Dim oChange = GetType(Configuration.ConfigurationManager).GetMethod("ChangeConfigurationSystem", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        Dim oWebConfig = oChange.Invoke(Nothing, {Activator.CreateInstance(GetType(Configuration.ConfigurationManager).Assembly.GetType("System.Configuration.ClientConfigurationSystem"), True)})
        Dim frm = Main.App.MainForm
        ' as on the program's own thread, the panel's background reloads end on this one (NUnit may leave it without)
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' The window fills the screen, as a user enlarges it to reach the panel (the task pane's last group) when the media viewer
        ' and the pane's links above it push it out of view.
        Dim oBounds = frm.Bounds
        frm.Bounds = Screen.PrimaryScreen.WorkingArea
        ' The classic panel's status poll stopped, as the platform's panel takes its place (the program turns the option on only at
        ' the start; the poll of the panel left behind would run on beside the next test's).
        Main.App.EncoderRemoteControl.DisableTimer()
        Try
            oLicense.TallerioPlatformIntegrationEnabled = True
            Main.App.LoadTallerioPlatformSettings(oLicense)
            fnTest(TallerioPlatformClient.GPDataClient.CreateAndConnect(ClientSession.Server, "key", "Bearer"))
        Finally
            oChange.Invoke(Nothing, {oWebConfig})
            frm.Bounds = oBounds
            frm.HideMediaControlPanel(False)
            frm.tmrEncoderUI.Enabled = False
            oLicense.TallerioPlatformIntegrationEnabled = False
            Main.App.LoadTallerioPlatformSettings(oLicense)
        End Try
    End Sub

    ''' <summary>A click on the middle of the control, as real X input.</summary>
    Private Shared Sub ClickOn(oButton As Control)
        ClientSession.ClickScreen(oButton.PointToScreen(New Point(oButton.Width \ 2, oButton.Height \ 2)), 500)
    End Sub

    ''' <summary>
    ''' The Minutes Maker's MediaTraq Encoder button shows and hides the main window's media control panel (as View > Media Encoder
    ''' Panel does); with the platform integration on (from behind the licence) it shows the platform's panel, whose Start offers the
    ''' meeting's event (the one the platform sync recorded for it).
    ''' </summary>
    <Test>
    Public Sub TheMinutesMakersEncoderButtonShowsThePanelWithTheMeetingsPlatformEvent()
        Dim frm = Main.App.MainForm
        frm.HideMediaControlPanel(False)
        Dim oMinutes = MinutesMakerTests.OpenNewMinutes()
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MediaEncoderTool")
        Dim fShown = frm.pnlTaskPane.Groups("MediatraqControl").Visible
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MediaEncoderTool")
        Assert.AreEqual({True, False}, {fShown, frm.pnlTaskPane.Groups("MediatraqControl").Visible}, "The button shows the panel, then hides it.")
        oMinutes.Close(True)
        Dim sOffered As String = Nothing
        OnThePlatform(Sub(oPlatform)
            Dim iMeetingID = TodaysMeetingID()
            Dim iEncoder = oPlatform.CreateEncoder(New Tallerio.MediaManager.SDK.CameraData With {.Name = ClientSession.UniqueName("Chamber")})
            Dim oEvent = oPlatform.GetEventByID(oPlatform.CreateEvent(New Tallerio.MediaManager.SDK.EventData With {.Name = ClientSession.UniqueName("Council"), .StartTime = Now, .MeetingTime = Now, .CameraID = iEncoder, .FolderID = oPlatform.CreateFolder("Council", Nothing)}))
            Dim oSync As New ElteVia.RemoteClient.TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            oSync.UpdateMeeting(New ElteVia.Models.PresentationModels.TallerioModels.MeetingSyncUpdateModel With {.MeetingID = iMeetingID, .GPEventRemoteID = oEvent.ID, .GUID = oEvent.UID})
            oMinutes = MinutesMakerTests.OpenNewMinutes(iMeetingID)
            Dim oUI = GetType(frmMain).GetProperty("RemoteControlUI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            Dim fnReloaded = Function() CType(GetType(GPEncoderRemoteControlUI).GetField("mLastCameraReloadTime", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oUI), Date?)
            Dim dBefore = Now
            ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MediaEncoderTool")
            Assert.IsTrue(Within(Function() fnReloaded() >= dBefore AndAlso frm.btnEncoderStart.Visible), "The platform's panel offers Start.")
            ClientSession.OnShown(Of frmGPMediaEncoderPopup)(Sub(f)
                                                                Within(Function() f.ControlBox AndAlso f.cboEvent.Items.Count > 0)
                                                                sOffered = CStr(f.cboEvent.SelectedValue)
                                                                f.Close()
                                                            End Sub)
            ClickOn(frm.btnEncoderStart)
            Within(Function() sOffered IsNot Nothing)
            Assert.AreEqual(oEvent.UID, sOffered, "Start offers the meeting's event.")
        End Sub)
    End Sub

    ''' <summary>
    ''' With the platform integration on (from behind the licence), the panel works on the media platform (the SDK
    ''' stand-in): the meeting an encoder records shows under the encoder's name, Pause and Resume clicked on the panel
    ''' reach the platform, and a second encoder picked from the header's menu shows its own state (it records nothing).
    ''' </summary>
    <Test>
    Public Sub PlatformRecordingIsPausedAndResumedFromThePanel()
        Dim frm = Main.App.MainForm
        OnThePlatform(Sub(oPlatform)
            Dim sEncoder = ClientSession.UniqueName("Chamber")
            Dim sSecond = ClientSession.UniqueName("Annex")
            Dim iEncoder = oPlatform.CreateEncoder(New Tallerio.MediaManager.SDK.CameraData With {.Name = sEncoder})
            oPlatform.CreateEncoder(New Tallerio.MediaManager.SDK.CameraData With {.Name = sSecond})
            Dim oEvent = oPlatform.GetEventByID(oPlatform.CreateEvent(New Tallerio.MediaManager.SDK.EventData With {.Name = ClientSession.UniqueName("Council"), .StartTime = Now, .MeetingTime = Now, .CameraID = iEncoder, .FolderID = oPlatform.CreateFolder("Council", Nothing)}))
            oPlatform.StartEventAPI(oEvent.UID)
            frm.ToggleMediaTraqControls(True)
            Dim oGroup = frm.pnlTaskPane.Groups("MediatraqControl")
            ' the reload's end opens the event's stream beside the panel, moving the panel down: Pause is clicked after that
            Within(Function() frm.lblEncoderStatus.Text = "Recording" AndAlso frm.pnlMediaArea.Visible)

            Assert.AreEqual({sEncoder & GPEncoderRemoteControlUI.CArrowChar, "Recording", oEvent.Name}, {oGroup.Text, frm.lblEncoderStatus.Text, frm.lblMediaDescription.Text})
            ClickOn(frm.btnPauseG1)
            Within(Function() frm.lblEncoderStatus.Text = "Paused")
            Assert.AreEqual({"Paused", "Paused"}, {oPlatform.GetEncoderStatusAPI(oEvent.UID).EncoderStatus.ToString, frm.lblEncoderStatus.Text})
            ' Stop asks first: its window offers Stop for the paused meeting (closed here unanswered).
            Dim aOffered As Boolean() = Nothing
            ClientSession.OnShown(Of frmGPMediaEncoderPopup)(Sub(f)
                                                                Within(Function() f.ControlBox AndAlso f.cboEvent.SelectedValue IsNot Nothing)
                                                                aOffered = {f.btnStop.Visible, f.btnStart.Visible}
                                                                f.Close()
                                                            End Sub)
            ClickOn(frm.btnStopEncoder)
            Within(Function() aOffered IsNot Nothing)
            Assert.AreEqual({True, False}, aOffered)
            ClickOn(frm.btnResume)
            Within(Function() frm.lblEncoderStatus.Text = "Recording")
            Assert.AreEqual({"Recording", "Recording"}, {oPlatform.GetEncoderStatusAPI(oEvent.UID).EncoderStatus.ToString, frm.lblEncoderStatus.Text})
            ' The header's menu (the other encoders, by name) is picked from as the user does.
            Dim oHeader = oGroup.UIElement.Rect
            Dim oPick As New Timer With {.Interval = 1000}
            AddHandler oPick.Tick, Sub()
                                       oPick.Stop()
                                       ClientSession.ClickScreen(frm.pnlTaskPane.PointToScreen(New Point(oHeader.X + 30, oHeader.Y + 33)), 0)
                                   End Sub
            oPick.Start()
            ClientSession.ClickScreen(frm.pnlTaskPane.PointToScreen(New Point(oHeader.X + 20, oHeader.Y + oHeader.Height \ 2)), 1500)
            Within(Function() frm.lblEncoderStatus.Text = "")
            Assert.AreEqual({sSecond & GPEncoderRemoteControlUI.CArrowChar, "", "", True}, {oGroup.Text, frm.lblEncoderStatus.Text, frm.lblMediaDescription.Text, frm.btnEncoderStart.Visible})
        End Sub)
    End Sub

    ''' <summary>
    ''' With the platform integration on, Start on the panel records the meeting whose event the platform sync made (the server's
    ''' sync record names it), and Stop, asked in its window, stops it: the server keeps the meeting's media record and clip.
    ''' </summary>
    <Test>
    Public Sub PlatformRecordingIsStartedAndStoppedFromThePanel()
        Dim frm = Main.App.MainForm
        Dim oSync As New ElteVia.RemoteClient.TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        Dim oMedia As New ElteVia.RemoteClient.MediaPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        Dim sError As String = Nothing
        OnThePlatform(Sub(oPlatform)
            For Each oRunning In oPlatform.GetAllEvents().Where(Function(e) e.Status = "Running")
                oPlatform.StopMeetingAPI(oRunning.UID) ' an earlier test's recording
            Next
            Dim iMeetingID = TodaysMeetingID()
            ClientSession.AddAgendaOfSections(iMeetingID, {"Call to order"})
            Dim iEncoder = oPlatform.CreateEncoder(New Tallerio.MediaManager.SDK.CameraData With {.Name = ClientSession.UniqueName("Chamber")})
            Dim oEvent = oPlatform.GetEventByID(oPlatform.CreateEvent(New Tallerio.MediaManager.SDK.EventData With {.Name = ClientSession.UniqueName("Council"), .StartTime = Now, .MeetingTime = Now, .CameraID = iEncoder, .FolderID = oPlatform.CreateFolder("Council", Nothing)}))
            ' the meeting's event, as the agenda's platform sync records it (012 OneWaySyncMeetingToEvent)
            oSync.UpdateMeeting(New ElteVia.Models.PresentationModels.TallerioModels.MeetingSyncUpdateModel With {.MeetingID = iMeetingID, .GPEventRemoteID = oEvent.ID})
            ' Start is clicked once the panel's encoder list has reloaded (a Start shown from an earlier test is clicked on no encoder) and
            ' that reload's end has shown it: its refresh starts the panel's poll (stopped here) again; until then the classic panel of the
            ' earlier tests, which follows the meeting just added, may show its own page there.
            Dim oUI = GetType(frmMain).GetProperty("RemoteControlUI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            Dim fnReloaded = Function() CType(GetType(GPEncoderRemoteControlUI).GetField("mLastCameraReloadTime", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oUI), Date?)
            Dim dBefore = Now
            frm.ToggleMediaTraqControls(True)
            frm.tmrEncoderUI.Enabled = False
            Assert.IsTrue(Within(Function() fnReloaded() >= dBefore AndAlso frm.tmrEncoderUI.Enabled AndAlso frm.btnEncoderStart.Visible), "The panel offers Start.")
            ClientSession.OnShown(Of frmGPMediaEncoderPopup)(Sub(f)
                                                                Within(Function() f.ControlBox AndAlso f.cboEvent.Items.Count > 0)
                                                                f.cboEvent.SelectedValue = oEvent.UID
                                                                ClickOn(f.btnStart)
                                                                Within(Function() Not f.Visible)
                                                                sError = f.lblMessage.Text
                                                                f.Close()
                                                            End Sub)
            ClickOn(frm.btnEncoderStart)
            Within(Function() frm.lblEncoderStatus.Text = "Recording")
            Assert.AreEqual({"Recording", oEvent.Name}, {frm.lblEncoderStatus.Text, frm.lblMediaDescription.Text}, sError)
            Dim oClip = oPlatform.SearchForClipByEventUID(oEvent.FolderID, oEvent.UID)
            Assert.AreEqual(oClip.UID, oSync.GetMeeting(iMeetingID).ClipSyncDetails?.RemoteClipUId)
            Assert.AreEqual(MinuteTraqMisc.Enums.MediaStatus.LiveStrmOK, oMedia.GetRecordingView(iMeetingID).Status)
            ClientSession.OnShown(Of frmGPMediaEncoderPopup)(Sub(f)
                                                                Within(Function() f.ControlBox AndAlso f.btnStop.Visible AndAlso f.cboEvent.SelectedValue IsNot Nothing)
                                                                ClickOn(f.btnStop)
                                                                Within(Function() Not f.Visible)
                                                                sError = f.lblMessage.Text
                                                                f.Close()
                                                            End Sub)
            ClickOn(frm.btnStopEncoder)
            Within(Function() frm.lblEncoderStatus.Text = "Stopped")
            Assert.AreEqual({"Stopped", oClip.ID.ToString, oClip.UID}, {frm.lblEncoderStatus.Text, oSync.GetMeeting(iMeetingID).ClipSyncDetails.GPRemoteID.ToString, oSync.GetMeeting(iMeetingID).ClipSyncDetails.RemoteClipUId}, sError)
            Assert.AreEqual(MinuteTraqMisc.Enums.MediaStatus.PublishMsg, oMedia.GetRecordingView(iMeetingID).Status)
        End Sub)
    End Sub

End Class

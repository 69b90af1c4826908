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

    ''' <summary>
    ''' With the platform integration on (from behind the licence), the panel works on the media platform (the SDK
    ''' stand-in): the meeting an encoder records shows under the encoder's name, Pause and Resume clicked on the panel
    ''' reach the platform, and a second encoder picked from the header's menu shows its own state (it records nothing).
    ''' </summary>
    <Test>
    Public Sub PlatformRecordingIsPausedAndResumedFromThePanel()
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
        Dim fnWait = Sub(fnDone As Func(Of Boolean))
                         Dim dEnd = Now.AddSeconds(10)
                         Do Until fnDone() OrElse Now > dEnd
                             ClientSession.DoEvents()
                             Threading.Thread.Sleep(50)
                         Loop
                     End Sub
        Dim fnClick = Sub(oButton As Control) ClientSession.ClickScreen(oButton.PointToScreen(New Point(oButton.Width \ 2, oButton.Height \ 2)), 500)
        Try
            oLicense.TallerioPlatformIntegrationEnabled = True
            Main.App.LoadTallerioPlatformSettings(oLicense)
            Dim oPlatform = TallerioPlatformClient.GPDataClient.CreateAndConnect(ClientSession.Server, "key", "Bearer")
            Dim sEncoder = ClientSession.UniqueName("Chamber")
            Dim sSecond = ClientSession.UniqueName("Annex")
            Dim iEncoder = oPlatform.CreateEncoder(New Tallerio.MediaManager.SDK.CameraData With {.Name = sEncoder})
            oPlatform.CreateEncoder(New Tallerio.MediaManager.SDK.CameraData With {.Name = sSecond})
            Dim oEvent = oPlatform.GetEventByID(oPlatform.CreateEvent(New Tallerio.MediaManager.SDK.EventData With {.Name = ClientSession.UniqueName("Council"), .StartTime = Now, .MeetingTime = Now, .CameraID = iEncoder, .FolderID = oPlatform.CreateFolder("Council", Nothing)}))
            oPlatform.StartEventAPI(oEvent.UID)
            frm.ToggleMediaTraqControls(True)
            Dim oGroup = frm.pnlTaskPane.Groups("MediatraqControl")
            fnWait(Function() frm.lblEncoderStatus.Text = "Recording")

            Assert.AreEqual({sEncoder & GPEncoderRemoteControlUI.CArrowChar, "Recording", oEvent.Name}, {oGroup.Text, frm.lblEncoderStatus.Text, frm.lblMediaDescription.Text})
            fnClick(frm.btnPauseG1)
            Assert.AreEqual({"Paused", "Paused"}, {oPlatform.GetEncoderStatusAPI(oEvent.UID).EncoderStatus.ToString, frm.lblEncoderStatus.Text})
            ' Stop asks first: its window offers Stop for the paused meeting (closed here unanswered).
            Dim aOffered As Boolean() = Nothing
            ClientSession.OnShown(Of frmGPMediaEncoderPopup)(Sub(f)
                                                                fnWait(Function() f.ControlBox AndAlso f.cboEvent.SelectedValue IsNot Nothing)
                                                                aOffered = {f.btnStop.Visible, f.btnStart.Visible}
                                                                f.Close()
                                                            End Sub)
            fnClick(frm.btnStopEncoder)
            Assert.AreEqual({True, False}, aOffered)
            fnClick(frm.btnResume)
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
            fnWait(Function() frm.lblEncoderStatus.Text = "")
            Assert.AreEqual({sSecond & GPEncoderRemoteControlUI.CArrowChar, "", "", True}, {oGroup.Text, frm.lblEncoderStatus.Text, frm.lblMediaDescription.Text, frm.btnEncoderStart.Visible})
        Finally
            oChange.Invoke(Nothing, {oWebConfig})
            frm.HideMediaControlPanel(False)
            frm.tmrEncoderUI.Enabled = False
            oLicense.TallerioPlatformIntegrationEnabled = False
            Main.App.LoadTallerioPlatformSettings(oLicense)
        End Try
    End Sub

End Class

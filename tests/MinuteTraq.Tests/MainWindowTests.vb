Imports NUnit.Framework

''' <summary>
''' The main window's task pane and View menu against the stand-in server (ClientSession): each quick link
''' lists the legislative files it names (the search sends its filters as ranges and "My..." forms); View >
''' My Shortcuts and View > Resolution Explorer hide and show their panes; a window's tab shows its title. Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class MainWindowTests
    Inherits ClientSessionFixture

    ''' <summary>A legislative file of the user's prime department in the status given, on the server.</summary>
    Private Shared Function AddFile(ByVal Status As M2Common.ResolutionStatus) As Long
        Dim ds As New M2Common.DB
        Dim oRow = ds.Resolution.NewResolutionRow
        oRow.Title = ClientSession.UniqueName("Quick link file")
        oRow.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        oRow.ResolutionStatusID = Status
        oRow.Created = Now
        ds.Resolution.AddResolutionRow(oRow)
        Return Main.Data.ResolutionUpdate(ds).Resolution.Single(Function(r) r.Title = oRow.Title).ResolutionID
    End Function

    ''' <summary>A review work item of the file for the user, in the status given.</summary>
    Private Shared Sub AddWorkItem(ByVal iFile As Long, ByVal Status As M2Common.ResolutionApprovalStatus)
        Dim ds As New M2Common.DB
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = iFile
        oStep.StageNum = 1
        oStep.Description = "Legal review"
        oStep.WorkItemTypeID = M2Common.WorkItemType.Review
        oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
        oStep.ResolutionApprovalStatusID = Status
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Main.Data.ResolutionUpdate(ds)
    End Sub

    ''' <summary>Clicks the task pane's quick link; gives the files the legislative file list then holds.</summary>
    Private Shared Function QuickLinkFiles(ByVal sLink As String) As Long()
        Dim oMain As frmMain = Main.App.MainForm
        ClientSession.ClickLink(oMain.pnlTaskPane.Controls.OfType(Of LinkLabel).Single(Function(l) l.Text = sLink))
        Return ClientSession.OpenedForm(Of frmResolutionList)().dsMain.Resolution.Select(Function(r) r.ResolutionID).ToArray
    End Function

    <Test>
    Public Sub MyActiveFilesListsTheUsersDepartmentsFilesThatAreNotFinal()
        Dim iDraft = AddFile(M2Common.ResolutionStatus.Draft)
        Dim iAdopted = AddFile(M2Common.ResolutionStatus.Adopted)
        Dim aFound = QuickLinkFiles("My Active Files")
        CollectionAssert.Contains(aFound, iDraft, "The draft file is active.")
        CollectionAssert.DoesNotContain(aFound, iAdopted, "The adopted file is final.")
    End Sub

    <Test>
    Public Sub WaitingForMyApprovalListsTheFilesWithTheUsersOpenWorkItem()
        Dim iWaiting = AddFile(M2Common.ResolutionStatus.Submitted)
        AddWorkItem(iWaiting, M2Common.ResolutionApprovalStatus.Pending)
        Dim iDone = AddFile(M2Common.ResolutionStatus.Submitted)
        AddWorkItem(iDone, M2Common.ResolutionApprovalStatus.Completed)
        Dim aFound = QuickLinkFiles("Waiting for My Approval")
        CollectionAssert.Contains(aFound, iWaiting)
        CollectionAssert.DoesNotContain(aFound, iDone, "Its work item is completed.")
    End Sub

    ''' <summary>The Minutes Maker takes the quick links out of the task pane; closed, it gives them back.</summary>
    <Test>
    Public Sub ClosingTheMinutesMakerBringsTheQuickLinksBack()
        Dim oMain As frmMain = Main.App.MainForm
        Main.App.OpenMinutes(0, ClientSession.AddMeeting(Today.AddYears(300).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 500000))))
        ClientSession.DoEvents()
        Assert.IsFalse(oMain.pnlTaskPane.Groups("QuickLinks").Visible, "The Minutes Maker hides them.")
        ClientSession.CloseOpenForms()
        Assert.IsTrue(oMain.pnlTaskPane.Groups("QuickLinks").Visible)
    End Sub

    ''' <summary>File > Exit with unsaved minutes, their save question answered Cancel: the Minutes Maker stays open and the session connected.</summary>
    <Test>
    Public Sub FileExitCancelledInTheMinutesMakerKeepsTheSessionConnected()
        Dim oMinutes = MinutesMakerTests.OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        ClientSession.ClickMainTool("FileExit")
        Assert.IsFalse(oMinutes.IsDisposed, "The Minutes Maker stays open.")
        Assert.IsTrue(Main.Data.Connected, "The session stays connected. " & String.Join(" | ", lMessages))
    End Sub

    ''' <summary>The recent documents are kept on the server at File > Disconnect: the next session lists them.</summary>
    <Test>
    Public Sub RecentDocumentsOpenedInASessionAreListedInTheNext()
        Dim iFile = LegislativeFileTests.AddFile("Recent file")
        ClientSession.AnswerMessageBoxes(DialogResult.OK) ' the file has no document to show
        Main.App.OpenResolution(iFile, 0, True, Nothing)
        ClientSession.ClickMainTool("FileDisconnect")
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")
        Dim oMain As frmMain = Main.App.MainForm
        CollectionAssert.Contains(oMain.pnlTaskPane.Groups("RecentDocuments").Items.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem).Select(Function(i) i.Key).ToList, "R-" & iFile)
    End Sub

    ''' <summary>An agenda opened in the wizard and a document opened in its editor are listed in the next session.</summary>
    <Test>
    Public Sub RecentAgendaAndDocumentOpenedInASessionAreListedInTheNext()
        Dim ds As New M2Common.DB
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = ClientSession.AddMeeting(Today.AddYears(300).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 500000)))
        ds.Agenda.AddAgendaRow(oAgenda)
        Dim iAgenda = Main.Data.AgendaUpdate(ds, False).Agenda(0).AgendaID
        Dim dsType As New M2Common.DB
        Dim oType = dsType.DocumentType.NewDocumentTypeRow
        oType.DocumentTypeName = ClientSession.UniqueName("Recent type")
        oType.PluralName = oType.DocumentTypeName
        dsType.DocumentType.AddDocumentTypeRow(oType)
        ds = New M2Common.DB
        Dim oDocument = ds.Document.NewDocumentRow
        oDocument.DocumentTypeID = Main.Data.DocumentTypeUpdate(dsType).DocumentType(0).DocumentTypeID
        oDocument.Title = "Recent document"
        ds.Document.AddDocumentRow(oDocument)
        Dim iDocument = Main.Data.DocumentUpdate(ds).Document(0).DocumentID

        Main.App.OpenAgenda(iAgenda, 0)
        Main.App.OpenDocument(iDocument)
        ClientSession.ClickMainTool("FileDisconnect")
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")
        Dim oMain As frmMain = Main.App.MainForm
        Dim aKeys = oMain.pnlTaskPane.Groups("RecentDocuments").Items.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem).Select(Function(i) i.Key).ToList
        CollectionAssert.IsSubsetOf({"A-" & iAgenda, "D-" & iDocument}, aKeys)
    End Sub

    ''' <summary>Search > Resolutions, a saved file opened (Edit): its window tab shows its short title.</summary>
    <Test>
    Public Sub FileOpenedFromSearchShowsItsShortTitleOnItsTab()
        ClientSession.AnswerMessageBoxes(DialogResult.OK) ' the file has no document to show
        Dim sTitle = ClientSession.UniqueName("Tab file")
        Dim iFile = LegislativeFileTests.AddFile(sTitle)
        ClientSession.ClickMainTool("SearchResolutions")
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        oList.txtText.Text = sTitle
        oList.cmdRefresh.PerformClick()
        ClientSession.SelectRow(oList.gridMain, "ResolutionID", CInt(iFile))
        ClientSession.ClickTool(oList.tbForm, "ResolutionEdit")
        ClientSession.OpenedForm(Of frmResolution)()
        Dim oMain As frmMain = Main.App.MainForm
        Dim aTabs = oMain.Controls.OfType(Of ToolStrip).SelectMany(Function(s) s.Items.OfType(Of ToolStripButton)).Where(Function(b) b.Checked).Select(Function(b) b.Text)
        CollectionAssert.Contains(aTabs.ToList, sTitle)
    End Sub

    <Test>
    Public Sub ViewMenuHidesAndShowsMyShortcutsAndTheResolutionExplorer()
        ClientSession.StartMessageWatch()
        Dim oMain As frmMain = Main.App.MainForm
        For Each aPane In {({"My Shortcuts", "Shortcuts"}), ({"Resolution Explorer", "Explorer"})}
            ClientSession.ClickMenu(oMain, "View", aPane(0))
            Assert.IsTrue(oMain.dockMain.PaneFromKey(aPane(1)).Closed, aPane(0) & " hides its pane.")
            ClientSession.ClickMenu(oMain, "View", aPane(0))
            Assert.IsFalse(oMain.dockMain.PaneFromKey(aPane(1)).Closed, aPane(0) & " shows it again.")
        Next
    End Sub

    ''' <summary>View > Media Encoder Panel, as a user who may make minutes clicks it: the task pane shows the media control panel; clicked again, hides it.</summary>
    <Test>
    Public Sub ViewMenuShowsAndHidesTheMediaEncoderPanel()
        ClientSession.StartMessageWatch()
        Dim oMain As frmMain = Main.App.MainForm
        oMain.HideMediaControlPanel(False) ' as an earlier test may have left it
        ClientSession.ClickMenu(oMain, "View", "Media Encoder Panel")
        Assert.IsTrue(oMain.pnlTaskPane.Groups("MediatraqControl").Visible, "The panel shows.")
        ClientSession.ClickMenu(oMain, "View", "Media Encoder Panel")
        Assert.IsFalse(oMain.pnlTaskPane.Groups("MediatraqControl").Visible, "The panel hides.")
    End Sub

    ''' <summary>The panel's page for each status the encoder reports: the status atop it, and every control it shows inside it, on no other.</summary>
    <Test>
    Public Sub MediaEncoderPanelPagesShowTheirControlsApart()
        Dim oMain As frmMain = Main.App.MainForm
        oMain.HideMediaControlPanel(False)
        ClientSession.ClickMenu(oMain, "View", "Media Encoder Panel")
        Dim oHelper = DirectCast(Main.App.EncoderRemoteControl, EncoderRemoteControlHelper)
        Do
            oHelper.PauseTimer()
            Threading.Thread.Sleep(1000)
            ClientSession.DoEvents()
        Loop While oHelper.IsTimerRunning
        ' The encoder as the server reports it (its polling paused).
        Dim oEncoder As New ElteVia.PresentationModels.MediaEncoderModels.EncoderRemoteControlView With {.ID = 1, .Name = "Chamber", .IsG2Encoder = True}
        Dim oField = GetType(EncoderRemoteControlHelper).GetField("mEncoder", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim oLoaded = oField.GetValue(oHelper)
        oField.SetValue(oHelper, oEncoder)
        Dim oTabs = oMain.tabEncoderPanel
        Try
            Assert.IsFalse(Enumerable.Range(0, oTabs.TabCount).Any(Function(i) oTabs.GetTabRect(i).Width > 0 AndAlso oTabs.TabPages(i).Text = ""), "No tab shows without a caption.")
            For Each iStatus In {MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedInactive, MinuteTraqMisc.Enums.MediaEncoderStatus.ConnectedRecording, MinuteTraqMisc.Enums.MediaEncoderStatus.AutoPaused, MinuteTraqMisc.Enums.MediaEncoderStatus.Active24x7, MinuteTraqMisc.Enums.MediaEncoderStatus.ErrorWarning}
                oEncoder.Status = iStatus
                oMain.RefreshControls()
                Dim oPage As Control = oMain.tabEncoderPanel.SelectedTab.TabPage
                Dim aShown = oPage.Controls.Cast(Of Control).Where(Function(c) c.Visible).SelectMany(Function(c) If(c Is oMain.pnlPause, c.Controls.Cast(Of Control).Where(Function(b) b.Visible), {c})).ToList
                Dim fnAt = Function(c As Control) oPage.RectangleToClient(c.RectangleToScreen(c.ClientRectangle))
                Assert.AreEqual(oPage, oMain.lblEncoderStatus.Parent, iStatus.ToString & ": the status shows on its page.")
                For Each c In aShown
                    Assert.IsTrue(oPage.ClientRectangle.Contains(fnAt(c)), iStatus.ToString & ": " & c.Text & " lies inside the page.")
                    Assert.IsFalse(aShown.Any(Function(o) o IsNot c AndAlso fnAt(o).IntersectsWith(fnAt(c))), iStatus.ToString & ": " & c.Text & " lies on no other control.")
                Next
            Next
        Finally
            oField.SetValue(oHelper, oLoaded)
            ClientSession.ClickMenu(oMain, "View", "Media Encoder Panel")
        End Try
    End Sub
    ''' <summary>
    ''' The status bar's meeting group button shows the session's group; clicked (real X input), it lists the meeting groups, and
    ''' another one picked with the keys is the session's group: File > New > Minutes then opens the minutes of that group's meeting.
    ''' </summary>
    <Test>
    Public Sub TheMeetingGroupButtonListsTheGroupsAndAGroupPickedThereIsTheOneNewMinutesOpen()
        Dim oMain As frmMain = Main.App.MainForm
        Dim iGroup = M2Common.Main.Master.CurrentMeetingGroupID
        Assert.AreEqual(Main.Data.Cache.Util.GetDepartmentName(iGroup, "Unknown"), oMain.cmdMeetingGroup.Text, "The button shows the session's group.")
        Dim aGroups = Main.Data.Cache.Department.Select("MeetingGroup = True AND Inactive = False", "DepartmentName").Cast(Of M2Common.DB_1_0.DepartmentRow).ToList()
        Dim oList = CType(oMain.tbMain.Tools("MeetingGroupList"), Infragistics.Win.UltraWinToolbars.ListTool)
        CollectionAssert.AreEqual(aGroups.Select(Function(g) g.DepartmentName), oList.ListToolItems.Cast(Of Infragistics.Win.UltraWinToolbars.ListToolItem).Select(Function(i) i.Text))
        Assert.AreEqual(oMain.cmdMeetingGroup.Text, oList.SelectedItem.Text, "The list's selected group is the session's.")
        Dim oOther = aGroups.First(Function(g) g.DepartmentID <> iGroup)
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.No)
        Try
            ClientSession.ClickScreen(oMain.cmdMeetingGroup.PointToScreen(New Point(oMain.cmdMeetingGroup.Width \ 2, oMain.cmdMeetingGroup.Height \ 2)), 1000)
            ClientSession.PressKeys(Function() oMain.cmdMeetingGroup.Text = oOther.DepartmentName, Enumerable.Repeat("Down", aGroups.IndexOf(oOther) + 1).Concat({"Return"}).ToArray())
            Assert.AreEqual(oOther.DepartmentID, M2Common.Main.Master.CurrentMeetingGroupID, "The group picked is the session's.")
            Assert.AreEqual(oOther.DepartmentName, oMain.cmdMeetingGroup.Text)
            Main.App.MinutesMakerLastMeeting = 0
            ClientSession.ClickMainTool("FileNewMinutes")
            Dim oMinutes = ClientSession.OpenedForm(Of frmMinutes)()
            Assert.AreEqual(oOther.DepartmentID, Main.Data.Cache.Meeting.FindByMeetingID(oMinutes.dsMain.Minutes.Single().MeetingID).DepartmentID, String.Join(" | ", lMessages))
        Finally
            M2Common.Main.Master.CurrentMeetingGroupID = iGroup
        End Try
    End Sub
End Class

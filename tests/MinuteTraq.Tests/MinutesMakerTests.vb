Imports NUnit.Framework

''' <summary>
''' The Minutes Maker as the main window opens it (File > New > Minutes, the Minutes Maker command) and
''' closes it, and its Save, against the stand-in server (MINUTETRAQ_SERVER, else 127.0.0.1:8002).
''' Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class MinutesMakerTests
    Inherits ClientSessionFixture

    ''' <summary>The Minutes Maker opened on the new minutes of a new meeting far ahead (or of the meeting given), with no earlier run's auto-backup of them.</summary>
    Friend Shared Function OpenNewMinutes(Optional iMeeting As Integer = 0) As frmMinutes
        If iMeeting = 0 Then iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        IO.File.Delete(Main.Data.BackupPath & "Minutes Backup " & iMeeting & ".xml")
        Main.App.OpenMinutes(0, iMeeting)
        ClientSession.DoEvents()
        Return Main.App.Minutes
    End Function

    ''' <summary>The toolbar's Generate with the dialog's choices (a first build: the Word document and, unless fPdf is False, its PDF;
    ''' fClickWord: the Word box clicked first, by real X input); gives the Word document's text.</summary>
    Friend Shared Function GenerateText(oMinutes As frmMinutes, Optional fPdf As Boolean = True, Optional fClickWord As Boolean = False) As String
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f)
                                                            f.chkBuildPDF.Checked = fPdf
                                                            If fClickWord Then ClientSession.ClickScreen(f.chkBuildWord.PointToScreen(New Point(8, f.chkBuildWord.Height \ 2)), 300)
                                                            f.cmdOK.PerformClick()
                                                        End Sub)
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesGenerate2")
        Assert.IsTrue(lMessages.Any(Function(m) m.StartsWith("Minutes Generated")), String.Join(" | ", lMessages))
        Return New Aspose.Words.Document(Main.Data.GetWorkFilePath(M2Common.DataFileType.Minutes, oMinutes.dsMain.Minutes.Single().MinutesID, "doc")).GetText()
    End Function

    ''' <summary>A template set whose minutes take the templates given (by type, its text), each a template of the user's as the set editor files it; gives its ID.</summary>
    Private Shared Function NewTemplateSet(oTemplates As Dictionary(Of M2Common.TemplateType, String)) As Integer
        Dim ds As New M2Common.DB
        Dim oSet = ds.TemplateSet.NewTemplateSetRow
        oSet.TemplateSetName = ClientSession.UniqueName("Set")
        ds.TemplateSet.AddTemplateSetRow(oSet)
        For Each kv In oTemplates
            Dim sTemplate = ClientSession.SavedTemplateName(kv.Key, ClientSession.WriteDocx(kv.Value))
            Dim oItem = ds.TemplateSetItem.NewTemplateSetItemRow
            oItem.TemplateSetID = oSet.TemplateSetID
            oItem.TemplateSetDocTypeID = CByte(M2Common.TemplateSetDocType.Minutes)
            oItem.TemplateTypeID = CByte(kv.Key)
            oItem.TemplateID = Main.Data.TemplateGet(0, Nothing).Template.Single(Function(t) Not t.IsTemplateNameNull AndAlso t.TemplateName = sTemplate).TemplateID
            ds.TemplateSetItem.AddTemplateSetItemRow(oItem)
        Next
        Return Main.Data.TemplateSetUpdate(ds).TemplateSet.Single(Function(t) t.TemplateSetName = oSet.TemplateSetName).TemplateSetID
    End Function

    <Test>
    Public Sub FileNewMinutesOpensTheMinutesMakerOnAMeetingOfTheGroup()
        ' No last meeting: the Minutes Maker takes a meeting of the user's meeting group whose minutes are pending.
        Main.App.MinutesMakerLastMeeting = 0
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.No)
        ClientSession.ClickMainTool("FileNewMinutes")

        Dim oMinutes = ClientSession.OpenedForm(Of frmMinutes)()
        Assert.IsFalse(lMessages.Any(Function(m) m.StartsWith("Error")), String.Join(" | ", lMessages))
        Dim oMeeting = Main.Data.Cache.Meeting.FindByMeetingID(oMinutes.dsMain.Minutes.Single().MeetingID)
        Assert.IsNotNull(oMeeting, "The minutes are those of a meeting.")
        Assert.AreEqual(M2Common.Main.Master.CurrentMeetingGroupID, oMeeting.DepartmentID)
        Assert.AreNotEqual(0, oMeeting.DepartmentID, "The user's meeting group is known.")
    End Sub

    <Test>
    Public Sub MinutesWithRollCallStatementAndMotionSaveOnceCloseAndOpenAgainAsSaved()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        IO.File.Delete(Main.Data.BackupPath & "Minutes Backup " & iMeeting & ".xml")
        ClientSession.StartMessageWatch()
        Main.App.OpenMinutes(0, iMeeting)
        Dim oMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")

        ' The items are held once, under the keys the server gave them.
        Dim aSaved = Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Select(Function(i) i.MinutesItemID).OrderBy(Function(i) i).ToArray()
        Assert.AreEqual(3, aSaved.Length)
        CollectionAssert.AreEqual(aSaved, oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Select(Function(i) i.MinutesItemID).OrderBy(Function(i) i).ToArray())

        ' Closed as the user closes it: no error, nothing left to save.
        oMinutes.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(oMinutes.IsDisposed, "The Minutes Maker closed.")
        Main.App.OpenMinutes(0, iMeeting)
        oMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        CollectionAssert.AreEqual(aSaved, oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Select(Function(i) i.MinutesItemID).OrderBy(Function(i) i).ToArray())
        Assert.IsFalse(oMinutes.HasChanges, "The minutes open as saved.")
    End Sub

    ''' <summary>Closed as the user closes it (the close box) with an item added and not saved, the Minutes Maker asks to save: Cancel keeps it open, Yes saves the item.</summary>
    <Test>
    Public Sub ClosedWithAnUnsavedItemTheMinutesMakerAsksToSave()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        oMinutes.Close()
        ClientSession.DoEvents()
        Assert.IsFalse(oMinutes.IsDisposed, "Cancel keeps it open. " & String.Join(" | ", lMessages))
        ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        oMinutes.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(oMinutes.IsDisposed, "Yes saves and closes.")
        Assert.AreEqual(1, Main.Data.MinutesGet(0, iMeeting).MinutesItem.Count, "The item was saved.")
    End Sub

    ''' <summary>A saved item with no Start picked in the tree, then the Minutes Maker closed: nothing is asked and no Start is stored.</summary>
    <Test>
    Public Sub ClosedAfterAPickTheMinutesMakerAsksNothingAndStoresNoStart()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.treeMain.Focus()
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.DoEvents()
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        oMinutes.Close()
        ClientSession.DoEvents()
        CollectionAssert.IsEmpty(lMessages, "Nothing is asked.")
        Assert.IsTrue(Main.Data.MinutesGet(0, iMeeting).MinutesItem.Single().IsStartNull, "No Start is stored.")
    End Sub

    ''' <summary>A motion's vote result that asks for the vote (its ID).</summary>
    Private Shared Function NewVoteResultAskingForVotes() As Short
        Dim ds As New M2Common.DB
        Dim oResult = ds.VoteResult.NewVoteResultRow
        oResult.VoteResultID = -1
        oResult.MinutesItemTypeID = CByte(M2Common.MinutesItemType.Motion)
        oResult.VoteResultName = ClientSession.UniqueName("Carried")
        oResult.MotionName = String.Empty ' as the vote results' editor makes a row
        oResult.VoteResultRoutingID = M2Common.VoteResultRouting.NoRerouting
        oResult.RequireVoteInfo = True
        ds.VoteResult.AddVoteResultRow(oResult)
        Return Main.Data.VoteResultUpdate(ds).VoteResult.Single().VoteResultID
    End Function

    ''' <summary>A meeting of a new group of four voters (its ID).</summary>
    Private Shared Function MeetingOfFourVoters(Optional iTemplateSetID As Integer = 0) As Integer
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup(iTemplateSetID)
        For i = 1 To 4
            AddVoter(iMeeting)
        Next
        Return iMeeting
    End Function

    ''' <summary>A new voter of the meeting's group, at the roll call's place given if any (its login, the last name of its attendance's name).</summary>
    Private Shared Function AddVoter(iMeeting As Integer, Optional iRollCallSort As Short = 0) As String
        Dim ds As New M2Common.DB
        Dim oUser = ds.UserAccount.NewUserAccountRow
        oUser.UserLogin = ClientSession.UniqueName("voter")
        oUser.UserName = oUser.UserLogin
        oUser.FirstName = "Member"
        oUser.LastName = oUser.UserLogin
        ds.UserAccount.AddUserAccountRow(oUser)
        Dim oMember = ds.UserDepartment.NewUserDepartmentRow
        oMember.UserID = oUser.UserID
        oMember.DepartmentID = Main.Data.Cache.Meeting.FindByMeetingID(iMeeting).DepartmentID
        oMember.Voter = True
        If iRollCallSort > 0 Then oMember.RollCallSort = iRollCallSort
        ds.UserDepartment.AddUserDepartmentRow(oMember)
        Main.Data.UserAccountUpdate(ds)
        Return oUser.UserLogin
    End Function

    ''' <summary>A motion with votes and no vote result (one asking for the vote picked, then none): its editor reads "No vote result", and the save is refused with it.</summary>
    <Test>
    Public Sub AMotionWithVotesAndNoVoteResultShowsTheErrorAndIsNotSaved()
        Dim iResult = NewVoteResultAskingForVotes()
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup()
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesFillAttendance")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeAllPresent")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        oMinutes.treeMain.Nodes(1).Selected = True
        ClientSession.DoEvents()
        oMinutes.cboVoteResultID.Value = iResult
        ClientSession.DoEvents()
        oMinutes.cboVoteResultID.Value = Nothing
        ClientSession.DoEvents()
        Assert.AreEqual(1, oMinutes.dsMain.MinutesItemVote.Count, "The motion has its vote.")
        Assert.AreEqual("No vote result", oMinutes.lblDetailError.Text)
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        StringAssert.Contains("Motion: No vote result", String.Join(" | ", lMessages))
        Assert.AreEqual(0, Main.Data.MinutesGet(0, iMeeting).MinutesItem.Count, "Nothing is saved.")
    End Sub

    ''' <summary>Clicks the control's point as the mouse does: the control that its form shows there gets the button's press and release.</summary>
    Private Shared Sub ClickAt(oControl As Control, oPoint As Drawing.Point)
        Dim oAt = oControl.PointToScreen(oPoint)
        Dim oHit As Control = oControl.FindForm()
        Do
            Dim oChild = oHit.GetChildAtPoint(oHit.PointToClient(oAt), GetChildAtPointSkip.Invisible)
            If oChild Is Nothing Then Exit Do
            oHit = oChild
        Loop
        Dim oLocal = oHit.PointToClient(oAt)
        For Each iMessage In {&H201, &H202} ' WM_LBUTTONDOWN, WM_LBUTTONUP
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oHit, {Message.Create(oHit.Handle, iMessage, New IntPtr(If(iMessage = &H201, 1, 0)), New IntPtr(oLocal.Y << 16 Or oLocal.X))})
        Next
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Clicks the node as the mouse does.</summary>
    Private Shared Sub ClickNode(oNode As TreeNode)
        ClickAt(oNode.TreeView, New Drawing.Point(oNode.Bounds.X + 4, oNode.Bounds.Y + oNode.Bounds.Height \ 2))
    End Sub

    ''' <summary>A new user's first Minutes Maker and Letter Factory (no split size stored yet) show the outline tree, and a click on a node picks it.</summary>
    <Test>
    Public Sub ANewUsersFirstMinutesMakerAndLetterFactoryPickTheNodeClickedInTheTree()
        ' what a new user's options give
        Main.App.MinutesMakerSplitWidth = 0
        Main.App.MinutesMakerSplitHeight = 0
        Main.App.LetterWizardSplitWidth = 0
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClickNode(oMinutes.treeMain.Nodes(0))
        Assert.AreEqual("Statement", oMinutes.txtTitle.Text, "The click picks the statement.")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Main.App.OpenLetters(oMinutes.dsMain.Minutes.Single().MinutesID, 0)
        Dim oLetters As frmLetters = Main.App.Letters
        ClientSession.DoEvents()
        Dim oNode = oLetters.treeMain.Nodes(2)
        ClickNode(oNode)
        Assert.AreSame(oNode, oLetters.treeMain.ActiveNode, "The click picks the node.")
    End Sub

    ''' <summary>
    ''' A file item's work item added through its Edit Work Items link and saved: once the minutes are opened again, the
    ''' link finds it (Edit Work Items, the item opened), and its OK keeps it the file's only one.
    ''' </summary>
    <Test>
    Public Sub AFileItemsWorkItemIsFoundByItsLinkWhenTheMinutesAreOpenedAgain()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iType = ClientSession.NewLegiFileType()
        NumberingVoteResult(iType) ' a vote result of the file's type shows the item's vote and its link
        Dim iFile = LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)
        Dim oMinutes = OpenNewMinutes(iMeeting)
        oMinutes.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridResolutions, "ResolutionID", CStr(iFile)))
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddResolution")
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.DoEvents()
        ClientSession.OnShown(Of frmWorkItem)(Sub(f)
                                                  f.cboUserID.SelectedValue = M2Common.Main.Master.CurrentUser.UserID
                                                  f.txtDescription.Text = "Review the levy"
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ClickAt(oMinutes.lnkEditWorkItems, New Drawing.Point(8, 8))
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.Close()
        ClientSession.DoEvents()

        oMinutes = OpenNewMinutes(iMeeting)
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.DoEvents()
        Assert.AreEqual("Edit Work Items", oMinutes.lnkEditWorkItems.Text)
        Dim sOpened As String = Nothing
        ClientSession.OnShown(Of frmWorkItem)(Sub(f)
                                                  sOpened = f.txtDescription.Text
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ClickAt(oMinutes.lnkEditWorkItems, New Drawing.Point(8, 8))
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual("Review the levy", sOpened, "The link opens the stored work item.")
        Assert.AreEqual(1, Main.Data.ResolutionGet(iFile).ResolutionApproval.Count, "The file has its one work item.")
    End Sub

    ''' <summary>A Start typed into the Time Dimensions grid and committed (Enter, which moves to the next item) is the item's Start on the meeting's day, and is saved.</summary>
    <Test>
    Public Sub AStartTypedInTheTimeDimensionsGridIsStoredAndSaved()
        Dim dMeeting = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oMinutes = OpenNewMinutes(ClientSession.AddMeeting(dMeeting))
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        Dim oView = oMinutes.gridTime.Controls.OfType(Of DataGridView).Single
        oView.CurrentCell = oView("Start", 0)
        oView.BeginEdit(True)
        oView.EditingControl.Text = "7:12 PM"
        GetType(Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView.EditingControl, {Keys.Enter})
        ClientSession.DoEvents()
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual(dMeeting.Date.AddHours(19).AddMinutes(12), Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem.Single(Function(i) Not i.IsStartNull).Start)
    End Sub

    ''' <summary>
    ''' A Start that does not parse typed into the Time Dimensions grid (real X keys), then Save: the Start is refused as the
    ''' Minutes Maker refuses it (no message, the cell keeping its value) and Save goes on; a time typed then is saved. A Save that hangs
    ''' (the grid waiting for the Start's edit to end) is ended by a guard after 20 seconds and fails the test.
    ''' </summary>
    <Test>
    Public Sub AStartThatDoesNotParseIsRefusedAndSaveGoesOn()
        Dim dMeeting = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oMinutes = OpenNewMinutes(ClientSession.AddMeeting(dMeeting))
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        ClientSession.ClickCell(oMinutes.gridTime, 0, "Start")
        ClientSession.PressKeys(500, "7", "period", "3", "o", "space", "P", "M")
        Dim oView = oMinutes.gridTime.Controls.OfType(Of DataGridView).Single, fHung As Boolean
        Using oGuard As New Threading.Timer(Sub() oView.BeginInvoke(Sub()
                                                                         fHung = True
                                                                         oView.CancelEdit()
                                                                     End Sub), Nothing, 20000, Threading.Timeout.Infinite)
            ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "FileSave")
        End Using
        Assert.IsFalse(fHung, "Save went on past the Start typed.")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        ClientSession.ClickCell(oMinutes.gridTime, 0, "Start")
        ClientSession.PressKeys(500, "7", "space", "P", "M", "Tab")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "FileSave")
        Assert.AreEqual(dMeeting.Date.AddHours(19), Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem.Single().Start)
    End Sub

    ''' <summary>
    ''' The Minutes Maker of a new meeting at the time given that an encoder recorded from its start (its media record, at the
    ''' URL given; fElsewhere: stored by the server's operation alone, as the encoder or another program stores it, then the
    ''' main window's Lists > Refresh), holding two statements that start 1 and 2 minutes in (with those media points unless
    ''' fBlank), saved.
    ''' </summary>
    Friend Shared Function RecordedMinutes(dMeeting As Date, Optional fBlank As Boolean = False, Optional sURL As String = Nothing, Optional fElsewhere As Boolean = False) As frmMinutes
        Dim iMeeting = ClientSession.AddMeeting(dMeeting)
        Dim ds As New M2Common.DB, dsMedia As New M2Common.DB
        Dim oEncoder = ds.MediaEncoder.NewMediaEncoderRow
        oEncoder.MediaEncoderName = ClientSession.UniqueName("Chamber")
        oEncoder.IsEncoder = True
        ds.MediaEncoder.AddMediaEncoderRow(oEncoder)
        Dim oMedia = dsMedia.Media.NewMediaRow
        oMedia.MeetingID = iMeeting
        oMedia.MediaEncoderID = Main.Data.MediaEncoderUpdate(ds).MediaEncoder(0).MediaEncoderID
        oMedia.MediaStatusID = CByte(M2Common.MediaStatus.Recorded)
        oMedia.Created = dMeeting
        oMedia.Started = dMeeting
        If sURL IsNot Nothing Then oMedia.MediaURL = sURL : oMedia.FileFormat = "mp4"
        dsMedia.Media.AddMediaRow(oMedia)
        If fElsewhere Then DirectCast(Main.Data, MinuteTraqService.Data_1_0).MediaUpdate(dsMedia) : ClientSession.ClickMainTool("ListsRefreshStartup") Else Main.Data.MediaUpdate(dsMedia)
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        For i = 0 To 1
            oMinutes.dsMain.MinutesItem(i).Start = dMeeting.AddMinutes(i + 1)
            If Not fBlank Then oMinutes.dsMain.MinutesItem(i).MediaPosition = 60 * (i + 1)
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Return oMinutes
    End Function

    ''' <summary>Clicks the command of the Time Dimensions grid's right-click menu, answering the input box it asks with the text given.</summary>
    Friend Shared Sub ClickTimeMenu(oMinutes As frmMinutes, sCaption As String, Optional sAnswer As String = Nothing)
        If sAnswer IsNot Nothing Then ClientSession.OnDialog("Form", Sub(f)
                                                                       f.Controls.OfType(Of TextBox).Single().Text = sAnswer
                                                                       f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                                                   End Sub)
        Dim oMenu = oMinutes.gridTime.ContextMenuStrip
        oMenu.Show(oMinutes.gridTime, Point.Empty)
        ClientSession.DoEvents()
        oMenu.Items.OfType(Of ToolStripItem).Single(Function(i) i.Text = sCaption).PerformClick()
        oMenu.Close()
        ClientSession.DoEvents()
    End Sub

    ''' <summary>
    ''' The Time Dimensions grid's menu moves the starts (of items with a media point): Add Seconds to All Times (15) and Subtract
    ''' Seconds from All Times (5) every item's, Add Seconds to Time (3) and Subtract Seconds from Time (4) the start of the row
    ''' clicked; the minutes are saved with them.
    ''' </summary>
    <Test>
    Public Sub TheTimeGridsMenuMovesEveryStartOrTheStartOfTheRowClicked()
        Dim dMeeting = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oMinutes = RecordedMinutes(dMeeting)
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        ClickTimeMenu(oMinutes, "Add Seconds to All Times", "15")
        ClickTimeMenu(oMinutes, "Subtract Seconds from All Times", "5")
        ClientSession.ClickCell(oMinutes.gridTime, 0, "Title")
        ClickTimeMenu(oMinutes, "Add Seconds to Time", "3")
        ClientSession.ClickCell(oMinutes.gridTime, 1, "Title")
        ClickTimeMenu(oMinutes, "Subtract Seconds from Time", "4")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "FileSave")
        CollectionAssert.AreEqual({dMeeting.AddSeconds(73), dMeeting.AddSeconds(126)}, Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).OrderBy(Function(i) i.ItemNum).Select(Function(i) i.Start).ToArray())
    End Sub

    ''' <summary>
    ''' The Time Dimensions grid's menu keeps the media points: Sync to Media (All Blank) fills each item's from its start (the
    ''' seconds since the recording began); with the first item's point put later, Re-Sync to Media (Starting Here) clicked on it
    ''' (and confirmed) syncs the items after it from it; Clear All Media Points empties them.
    ''' </summary>
    <Test>
    Public Sub TheTimeGridsMenuSyncsTheMediaPointsAndClearsThem()
        Dim dMeeting = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oMinutes = RecordedMinutes(dMeeting, True)
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        Dim fnPoints = Function() oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Select(Function(i) If(i.IsMediaPositionNull, -1D, i.MediaPosition)).ToArray()
        ClickTimeMenu(oMinutes, "Sync to Media (All Blank)")
        Dim aSynced = fnPoints()
        oMinutes.dsMain.MinutesItem(0).MediaPosition = 90
        ClientSession.ClickCell(oMinutes.gridTime, 0, "Title")
        Dim lAsked = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClickTimeMenu(oMinutes, "Re-Sync to Media (Starting at 6:01:00 PM)")
        Dim aResynced = fnPoints()
        ClickTimeMenu(oMinutes, "Clear All Media Points")
        CollectionAssert.AreEqual({60D, 120D}, aSynced)
        CollectionAssert.AreEqual({90D, 150D}, aResynced, String.Join(" | ", lAsked))
        CollectionAssert.AreEqual({-1D, -1D}, fnPoints())
    End Sub

    ''' <summary>A Start typed into the Time Dimensions grid of a recorded meeting moves the item's media point with it.</summary>
    <Test>
    Public Sub TheTimeGridsStartTypedMovesTheMediaPoint()
        Dim dMeeting = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oMinutes = RecordedMinutes(dMeeting)
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        Dim oView = oMinutes.gridTime.Controls.OfType(Of DataGridView).Single
        oView.CurrentCell = oView("Start", 0)
        oView.BeginEdit(True)
        oView.EditingControl.Text = "6:01:30 PM"
        GetType(Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView.EditingControl, {Keys.Enter})
        ClientSession.DoEvents()
        Assert.AreEqual(90D, oMinutes.dsMain.MinutesItem(0).MediaPosition)
    End Sub

    ''' <summary>Add Seconds to All Times with a fractional number of seconds (15.4) moves every start by the whole seconds (15).</summary>
    <Test>
    Public Sub TheTimeGridsTimesShiftByAFractionalNumberOfSeconds()
        Dim dMeeting = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oMinutes = RecordedMinutes(dMeeting)
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        ClickTimeMenu(oMinutes, "Add Seconds to All Times", "15.4")
        CollectionAssert.AreEqual({dMeeting.AddSeconds(75), dMeeting.AddSeconds(135)}, oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Select(Function(i) i.Start).ToArray())
    End Sub


    ''' <summary>
    ''' Sync to Media (All Blank) finds a recording this program did not store (the encoder's, another program's) once the lists are
    ''' refreshed (Lists > Refresh), with Lists > Media never opened: each item's media point from its start.
    ''' </summary>
    <Test>
    Public Sub SyncToMediaFindsARecordingStoredElsewhereOnceTheListsAreRefreshed()
        Dim oMinutes = RecordedMinutes(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18), True, Nothing, True)
        ClientSession.StartMessageWatch()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTimeMode")
        ClickTimeMenu(oMinutes, "Sync to Media (All Blank)")
        CollectionAssert.AreEqual({60D, 120D}, oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Select(Function(i) If(i.IsMediaPositionNull, -1D, i.MediaPosition)).ToArray())
    End Sub

    ''' <summary>The Time Dimensions grid shows its own columns, none of the designer's relations, and each item's whole title in Item Title.</summary>
    <Test>
    Public Sub TheTimeGridShowsEachItemsWholeTitle()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTimeMode")
        Dim oView = oMinutes.gridTime.Controls.OfType(Of DataGridView).Single
        CollectionAssert.AreEqual({"Outline #", "Item Title", "Start", "Duration", "Media Point"}, oView.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText).ToArray())
        Assert.GreaterOrEqual(oView.Columns("Title").Width, oView.Rows(0).Cells("Title").PreferredSize.Width, "Item Title holds the item's title.")
    End Sub

    ''' <summary>
    ''' Grids whose columns share the grid's width (ResizeAllColumns): the Time grid's Timestamp column shown as Live Meeting Mode shows it
    ''' (TimeGridHelper.RefreshLiveModeOptions) and hidden again leaves Item Title across the rest of the grid; Search > Resolutions opens
    ''' with its columns sized by their widths, each within its MaxWidth (Doc #, 85 and at most 110, narrower than Status, 127).
    ''' </summary>
    <Test>
    Public Sub ColumnsSharingTheGridsWidthKeepTheirShareWithinTheirMaxWidth()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTimeMode")
        Dim oView = oMinutes.gridTime.Controls.OfType(Of DataGridView).Single
        For Each fLive In {True, False}
            oMinutes.gridTime.DisplayLayout.Bands(0).Columns("Timestamp").Hidden = Not fLive
            ClientSession.DoEvents()
            Assert.AreEqual(fLive, oView.Columns("Timestamp").Visible)
            Assert.GreaterOrEqual(oView.Columns("Title").Width, oView.Rows(0).Cells("Title").PreferredSize.Width, "Item Title holds the item's title, Live Meeting Mode " & fLive)
            Assert.AreEqual(oView.ClientSize.Width, oView.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Sum(Function(c) c.Width), 4, "The columns fill the grid.")
        Next
        Main.App.OpenResolutionList(0)
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        ClientSession.DoEvents()
        Dim oColumns = oList.gridMain.Controls.OfType(Of DataGridView).Single.Columns
        Assert.LessOrEqual(oColumns("ResolutionNumFormatted").Width, 110)
        Assert.Less(oColumns("ResolutionNumFormatted").Width, oColumns("ResolutionStatusID").Width, "Doc # (85) is narrower than Status (127).")
    End Sub

    ''' <summary>
    ''' The Time Dimensions' other ticks: Live Meeting Mode ticked with no recording running is refused (its message) and unticked;
    ''' Show Dates (the grid's menu) shows the starts with their dates; Time Dimensions unticked closes the grid.
    ''' </summary>
    <Test>
    Public Sub LiveMeetingModeShowDatesAndTimeDimensionsUntickedDoWhatTheirTicksSay()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTimeMode")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTranscribing")
        StringAssert.Contains("A Live Meeting Recording must be started prior to selecting 'Live Meeting Mode'.", String.Join(" | ", lMessages))
        Assert.IsFalse(MTCUtil.InfragisticsUtil.GetCheckTool(oMinutes.tbForm, "MinutesTranscribing", False).Checked, "Live Meeting Mode is unticked.")
        ClickTimeMenu(oMinutes, "Show Dates")
        Assert.AreEqual("MM/dd/yy hh:mm:ss tt", oMinutes.gridTime.DisplayLayout.Bands(0).Columns("Start").Format)
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesTimeMode")
        Assert.IsFalse(oMinutes.pgeTime.Tab.Selected, "Time Dimensions closed.")
    End Sub

    ''' <summary>
    ''' The meeting's recording (a file the server keeps): Actions > View Media plays it in the main window's viewer (of a meeting
    ''' with none, it tells so), Actions > Download Media for Faster Response plays a copy of it on this machine; the outline's Go To
    ''' Media plays it from the selected item's media point, and Actions > Link Media to Item (Ctrl+L) sets the selected item's media
    ''' point to where it plays.
    ''' </summary>
    <Test>
    Public Sub MediaCommandsPlayTheMeetingsRecordingAndLinkTheSelectedItemToIt()
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim oNone = OpenNewMinutes()
        ClientSession.ClickMenu(oNone, "Actions", "View Media")
        StringAssert.Contains("This media is not yet ready to be streamed.", String.Join(" | ", lMessages))
        oNone.Close(True)
        Dim sURL = "http://" & ClientSession.Server & "/s3/media/meeting/" & Guid.NewGuid.ToString("N") & ".mp4"
        Dim aFile = Text.Encoding.ASCII.GetBytes("video " & sURL)
        Using oClient As New Net.WebClient
            oClient.UploadData(sURL, "PUT", aFile)
        End Using
        Dim oMinutes = RecordedMinutes(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18), False, sURL)
        ClientSession.StartMessageWatch()
        ClientSession.ClickMenu(oMinutes, "Actions", "View Media")
        Dim oViewer = Main.App.MainForm.moMediaViewer
        Assert.IsTrue(oViewer IsNot Nothing AndAlso oViewer.IsPlayingOrPaused AndAlso oViewer.moPlayer.URL = sURL, "View Media plays the recording.")
        ClientSession.ClickMenu(oMinutes, "Actions", "Download Media for Faster Response")
        Assert.IsTrue(IO.File.Exists(oViewer.moPlayer.URL) AndAlso oViewer.IsPlayingOrPaused, "Download plays a copy: " & oViewer.moPlayer.URL)
        CollectionAssert.AreEqual(aFile, IO.File.ReadAllBytes(oViewer.moPlayer.URL))
        oMinutes.treeMain.Nodes(1).Selected = True
        ClickContextMenu(oMinutes.treeMain, "Go To Media")
        Assert.AreEqual(120, oViewer.CurrentPosition, 5, "Go To Media plays from the item's media point.")
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.ClickMenu(oMinutes, "Actions", "Link Media to Item")
        Assert.AreEqual(120, oMinutes.dsMain.MinutesItem(0).MediaPosition, 5, "The first item's media point is where the recording plays.")
    End Sub

    ''' <summary>
    ''' Saved minutes of a statement, a speaker signed up for it (as the kiosk signs up), opened again once the Speakers list shows the speaker;
    ''' fFromTheAgenda: minutes filled from the agenda (Actions > Auto Fill From Agenda) of a section taking sign-ups, the speaker signed up for the agenda's section.
    ''' </summary>
    Private Shared Function MinutesWithASignedUpSpeaker(Optional fFromTheAgenda As Boolean = False) As frmMinutes
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        Dim oItem As New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemDetail
        If fFromTheAgenda Then
            Dim dsAgenda = ClientSession.AddAgendaOfSections(iMeeting, {"Public comment"})
            MinuteTraqMisc.FieldsWithoutSchema.SetSpeakerSignupPolicy(dsAgenda.AgendaItem(0), MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSignupOnSectionOnly)
            Main.Data.AgendaUpdate(dsAgenda, False)
            oItem.AgendaItem = New MinuteTraqMisc.LookupModels.Lookup(dsAgenda.AgendaItem(0).AgendaItemID)
            ClientSession.ClickMenu(oMinutes, "Actions", "Auto Fill From Agenda")
        Else
            ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        End If
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        If Not fFromTheAgenda Then oItem.MinutesItem = New MinuteTraqMisc.LookupModels.Lookup(oMinutes.dsMain.MinutesItem(0).MinutesItemID)
        Dim oSignup As New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupCreateModel With {.Meeting = New MinuteTraqMisc.LookupModels.Lookup(iMeeting)}
        oSignup.ContactInfo.Name = ClientSession.UniqueName("Speaker")
        oSignup.Items = {oItem}
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        Assert.IsTrue(oService.SignupToSpeak(oSignup).Success)
        oMinutes.Close()
        ClientSession.DoEvents()

        oMinutes = OpenNewMinutes(iMeeting)
        For i = 1 To 50
            ClientSession.DoEvents()
            If oMinutes.gridSpeakers.Rows.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.AreEqual(1, oMinutes.gridSpeakers.Rows.Count, "The Minutes Maker lists the speaker.")
        Return oMinutes
    End Function

    ''' <summary>The names of the meeting's speakers as the server lists them to the Speakers pages.</summary>
    Friend Shared Function SavedSpeakers(iMeeting As Integer) As String()
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        Return oService.GetSpeakers(iMeeting).Select(Function(s) s.ContactInfo.Name).ToArray()
    End Function

    ''' <summary>On the Speakers page the kiosk's speaker deleted and one added (New, the name typed) are kept by Save: the meeting's speakers read anew are the one added.</summary>
    <Test>
    Public Sub SpeakersAddedAndDeletedOnTheSpeakersPageAreSaved()
        Dim oMinutes = MinutesWithASignedUpSpeaker()
        oMinutes.tabDetails.Tabs("Speakers").Selected = True
        oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0)
        ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        ClickContextMenu(oMinutes.gridSpeakers, "Delete Public Speaker")
        ClickContextMenu(oMinutes.gridSpeakers, "New")
        ClientSession.PressKeys(500, "a", "d", "a", "Return")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        CollectionAssert.AreEqual({"ada"}, SavedSpeakers(oMinutes.dsMain.Minutes.Single().MeetingID))
    End Sub

    ''' <summary>A speaker typed in and saved beside the kiosk's, Auto-Fill Public Speaker on the first, then Auto-Fill All (the agency's Speaker Signup autofill By Default Section): the save keeps both in the default speakers' section, and no other item.</summary>
    <Test>
    Public Sub AutoFillPutsTheSpeakersIntoTheSpeakersSectionWhichTheSaveKeeps()
        Dim oMinutes = MinutesWithASpeakerTypedBesideTheKiosks()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0)
        ClickContextMenu(oMinutes.gridSpeakers, "Auto-Fill Public Speaker")
        ClickContextMenu(oMinutes.gridSpeakers, "Auto-Fill All")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aItems = Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).ToArray()
        Dim oSection = aItems.Single(Function(i) MinuteTraqMisc.FieldsWithoutSchema.GetIsSpeakerSignupDefault(i))
        Assert.AreEqual("Public Speakers", oSection.Title, "The section keeps the name Auto Fill gives it.")
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        CollectionAssert.AreEquivalent(oService.GetSpeakers(iMeeting).Select(Function(s) s.ID), aItems.Where(Function(i) Not i.IsParentItemIDNull AndAlso i.ParentItemID = oSection.MinutesItemID).Select(Function(i) i.SpeakerSignupID))
        Assert.AreEqual(2, aItems.Count(Function(i) i.IsParentItemIDNull), "The statement and the speakers' section stand alone at the top.")
    End Sub

    ''' <summary>On minutes with no speakers' section yet, Auto-Fill All alone (By Default Section) puts the kiosk's speaker and one typed in into one "Public Speakers" section, which the save keeps.</summary>
    <Test>
    Public Sub AutoFillAllPutsEverySpeakerIntoTheOneSpeakersSectionItMakes()
        Dim oMinutes = MinutesWithASpeakerTypedBesideTheKiosks()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClickContextMenu(oMinutes.gridSpeakers, "Auto-Fill All")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aItems = Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).ToArray()
        Dim oSection = aItems.Single(Function(i) i.Title = "Public Speakers")
        Assert.AreEqual(2, aItems.Count(Function(i) Not i.IsParentItemIDNull AndAlso i.ParentItemID = oSection.MinutesItemID), "Both speakers stand in the one section.")
    End Sub

    ''' <summary>Auto-Fill All saved, the node of the speaker typed in (no phone or address) clicked in the outline: Save reloads the minutes without a box.</summary>
    <Test>
    Public Sub SaveWithTheNodeOfASpeakerWithNoPhoneClickedReloadsWithoutABox()
        Dim oMinutes = MinutesWithASpeakerTypedBesideTheKiosks()
        ClickContextMenu(oMinutes.gridSpeakers, "Auto-Fill All")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim oSection = oMinutes.treeMain.Nodes(1)
        oSection.Expand()
        ClientSession.ClickNode(oSection.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.EndsWith("ada")), 500)
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.IsEmpty(lMessages)
    End Sub

    ''' <summary>Minutes with the kiosk's speaker and one typed in beside it on the Speakers page ("ada"), saved.</summary>
    Private Shared Function MinutesWithASpeakerTypedBesideTheKiosks() As frmMinutes
        ClientSession.StartMessageWatch()
        Dim oMinutes = MinutesWithASignedUpSpeaker()
        oMinutes.tabDetails.Tabs("Speakers").Selected = True
        oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0)
        ClickContextMenu(oMinutes.gridSpeakers, "New")
        ClientSession.PressKeys(500, "a", "d", "a", "Return")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Return oMinutes
    End Function

    ''' <summary>With the agency's Speaker Signup autofill By Item, minutes holding a kiosk sign-up for their statement open with the speaker listed and under the statement, and save so.</summary>
    <Test>
    Public Sub MinutesWithAKioskSignUpOpenByItemWithTheSpeakerUnderItsItem()
        Dim iSetting = M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault
        M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = MinuteTraqMisc.Enums.SpeakerSignupAutofillDefault.ByItem
        Try
            ClientSession.StartMessageWatch()
            Dim oMinutes = MinutesWithASignedUpSpeaker()
            CollectionAssert.AreEqual({CStr(oMinutes.gridSpeakers.Rows(0).Cells("Name").Value)}, oMinutes.treeMain.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
            CollectionAssert.AreEqual({CStr(oMinutes.gridSpeakers.Rows(0).Cells("Name").Value)}, oMinutes.treeMain.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray(), "Saved without a word, the speaker stays under the statement.")
        Finally
            M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = iSetting
        End Try
    End Sub

    ''' <summary>The Speakers page draws a speaker's items under the speaker: the kiosk's item, and the one its New Item adds, whose item (the saved speakers' section) picked from the drop-down by clicks is saved.</summary>
    <Test>
    Public Sub ASpeakersItemsAreShownAndTheItemPickedForANewOneIsSaved()
        ClientSession.StartMessageWatch()
        Dim oMinutes = MinutesWithASignedUpSpeaker()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        MinuteTraqMisc.FieldsWithoutSchema.SetIsSpeakerSignupDefault(oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Single(Function(i) i.Title = "New Section"), True)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.tabDetails.Tabs("Speakers").Selected = True
        ClientSession.DoEvents()
        Dim oView = oMinutes.gridSpeakers.Controls.OfType(Of DataGridView).Single
        Dim fnShownItems = Function() oView.Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid).Where(Function(g) g.Visible).SelectMany(Function(g) g.Controls.OfType(Of DataGridView).Single.Rows.Cast(Of DataGridViewRow)).ToArray()
        Assert.AreEqual(1, fnShownItems().Length, "The kiosk's item is shown.")
        oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0)
        ClickContextMenu(oMinutes.gridSpeakers, "New Item")
        Assert.AreEqual(2, fnShownItems().Length, "The new item is shown.")
        Dim oCombo = fnShownItems().Last.DataGridView.EditingControl
        ClientSession.ClickScreen(oCombo.PointToScreen(New Point(oCombo.Width - 8, oCombo.Height \ 2)), 500)
        ClientSession.ClickScreen(oCombo.PointToScreen(New Point(20, oCombo.Height + DirectCast(oCombo, ComboBox).ItemHeight * 3 \ 2)), 500)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        CollectionAssert.AreEqual({oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).First(Function(i) i.MinutesItemTypeID = M2Common.MinutesItemType.Statement).Title, "New Section"}, oService.GetSpeakers(iMeeting).Single().Items.Select(Function(i) i.Details.MinutesItem.Name).ToArray())
    End Sub

    ''' <summary>New Item on a speaker typed in, who has no items, gives an item row whose section picked from the drop-down by clicks is saved.</summary>
    <Test>
    Public Sub NewItemOnASpeakerWithNoItemsTakesTheSectionPickedFromItsDropDown()
        ClientSession.StartMessageWatch()
        Dim oMinutes = OpenNewMinutes()
        oMinutes.WindowState = FormWindowState.Maximized ' its Speakers grid on the screen
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        MinuteTraqMisc.FieldsWithoutSchema.SetIsSpeakerSignupDefault(oMinutes.dsMain.MinutesItem(0), True)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.tabDetails.Tabs("Speakers").Selected = True
        ClickContextMenu(oMinutes.gridSpeakers, "New")
        ClientSession.PressKeys(500, "a", "d", "a", "Return")
        oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0)
        ClickContextMenu(oMinutes.gridSpeakers, "New Item")
        Dim oCombo = oMinutes.gridSpeakers.Controls.OfType(Of DataGridView).Single.Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid).Single.Controls.OfType(Of DataGridView).Single.EditingControl
        ClientSession.ClickScreen(oCombo.PointToScreen(New Point(oCombo.Width - 8, oCombo.Height \ 2)), 500)
        ClientSession.ClickScreen(oCombo.PointToScreen(New Point(20, oCombo.Height + DirectCast(oCombo, ComboBox).ItemHeight * 3 \ 2)), 500)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        CollectionAssert.AreEqual({"New Section"}, oService.GetSpeakers(oMinutes.dsMain.Minutes.Single().MeetingID).Single().Items.Select(Function(i) i.Details.MinutesItem.Name).ToArray())
    End Sub

    ''' <summary>Runs the steps with the agency's Speaker Signup autofill By Item, put back after.</summary>
    Friend Shared Sub ByItem(fnSteps As Action)
        Dim iSetting = M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault
        M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = MinuteTraqMisc.Enums.SpeakerSignupAutofillDefault.ByItem
        Try
            fnSteps()
        Finally
            M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = iSetting
        End Try
    End Sub

    ''' <summary>By Item, the kiosk speaker's node under the statement clicked opens the editor on the speaker, with no error, and the untouched minutes close without asking; the clerk's comments typed there and saved are there when the minutes open again.</summary>
    <Test>
    Public Sub ByItemASpeakersNodeUnderItsItemOpensTheEditorOnTheSpeaker()
        ByItem(Sub()
                   ClientSession.StartMessageWatch()
                   Dim oMinutes = MinutesWithASignedUpSpeaker()
                   ClientSession.ClickNode(oMinutes.treeMain.Nodes(0).Nodes(0), 500)
                   Assert.AreEqual({"Public Speaker", CStr(oMinutes.gridSpeakers.Rows(0).Cells("Name").Value)}, {oMinutes.lblDetailsTitle.Text, oMinutes.lblDetailsSubject.Text})
                   Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
                   For Each sComments In {"", "ada"} ' untouched, the minutes close without a word; then comments typed and saved
                       If sComments <> "" Then
                           ClientSession.ClickScreen(oMinutes.fragComments.PointToScreen(New Point(20, 10)), 300)
                           ClientSession.PressKeys(500, "a", "d", "a")
                           ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
                       End If
                       oMinutes.Close()
                       ClientSession.DoEvents()
                       oMinutes = OpenNewMinutes(iMeeting)
                       ClientSession.ClickNode(oMinutes.treeMain.Nodes(0).Nodes(0), 500)
                       Assert.AreEqual(sComments, oMinutes.fragComments.Text.Trim(), "The comments typed on the speaker are kept.")
                   Next
               End Sub)
    End Sub

    ''' <summary>By Item, the kiosk speaker's item deleted on the Speakers page (Delete This Item, Yes) takes the speaker's node from under the statement at once, and the save asks nothing more.</summary>
    <Test>
    Public Sub ByItemASpeakersItemDeletedLeavesNoNodeAndTheSaveNoBox()
        ByItem(Sub()
                   Dim oMinutes = MinutesWithASignedUpSpeaker()
                   oMinutes.tabDetails.Tabs("Speakers").Selected = True
                   oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0).ChildBands(0).Rows(0)
                   Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
                   ClickContextMenu(oMinutes.gridSpeakers, "Delete This Item")
                   Assert.AreEqual(0, oMinutes.treeMain.Nodes(0).Nodes.Count, "No node is left under the statement.")
                   ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
                   Assert.AreEqual(1, lMessages.Count, "Only the delete is asked: " & String.Join(" | ", lMessages))
               End Sub)
    End Sub

    ''' <summary>By Item, a speaker signed up at the kiosk for the agenda's section after the minutes were filled from the agenda stands under the minutes' section at their first opening.</summary>
    <Test>
    Public Sub ByItemAKioskSignUpForAnAgendaSectionStandsUnderItAtTheFirstOpening()
        ByItem(Sub()
                   Dim oMinutes = MinutesWithASignedUpSpeaker(True)
                   CollectionAssert.AreEqual({CStr(oMinutes.gridSpeakers.Rows(0).Cells("Name").Value)}, oMinutes.treeMain.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
               End Sub)
    End Sub

    ''' <summary>Minutes filled from the agenda take its section's speaker sign-up policy: the Speakers page shows the kiosk speaker's item by the section's title.</summary>
    <Test>
    Public Sub MinutesFilledFromTheAgendaShowTheKioskSpeakersItemByItsTitle()
        Dim oMinutes = MinutesWithASignedUpSpeaker(True)
        StringAssert.EndsWith("Public comment", oMinutes.gridSpeakers.Rows(0).ChildBands(0).Rows(0).Cells("ItemOrSection").Text)
    End Sub

    ''' <summary>Minutes holding a speaker signed up (as the kiosk signs up) for their item close unchanged without asking.</summary>
    <Test>
    Public Sub MinutesWithASignedUpSpeakerCloseUnchangedWithoutAsking()
        Dim oMinutes = MinutesWithASignedUpSpeaker()
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        oMinutes.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(oMinutes.IsDisposed, "The unchanged minutes close. " & String.Join(" | ", lMessages))
        CollectionAssert.IsEmpty(lMessages, "Nothing is asked.")
    End Sub

    <Test>
    Public Sub SaveWithTheRollCallSelectedReloadsTheOutlineAndKeepsTheRollCallSelected()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.DoEvents()

        ' Saving reloads the outline; clearing it selects no other item, so the items are not put back meanwhile.
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        CollectionAssert.AreEqual({"1. Roll Call", "2. Statement", "3. Motion"}, oMinutes.treeMain.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Select(Function(n) n.Text).ToArray())
        Assert.AreEqual("1. Roll Call", oMinutes.treeMain.SelectedNodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Single().Text, "The roll call is still the selected item.")
    End Sub

    <Test>
    Public Sub LeavingAnItemsTitleKeepsTheItemSelectedAndTheItemsInOrder()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        Dim oNode = oMinutes.treeMain.Nodes(1)
        oNode.Selected = True
        ClientSession.DoEvents()
        oMinutes.txtTitle.Focus()
        oMinutes.txtTitle.Text = "Second reading"
        oMinutes.treeMain.Focus() ' leaving the title puts it into the item
        ClientSession.DoEvents()

        CollectionAssert.AreEqual({"1. Statement", "2. Second reading", "3. Statement"}, oMinutes.treeMain.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Select(Function(n) n.Text).ToArray())
        Assert.AreSame(oNode, oMinutes.treeMain.SelectedNodes(0), "The item stays the selected one.")
        Assert.AreEqual("Second reading", oMinutes.txtTitle.Text)
    End Sub

    ''' <summary>Tree > Move of the item the editor shows into another section (minutes filled from an agenda whose first section holds it): it moves once and stays the edited item, and the save numbers it there.</summary>
    <Test>
    Public Sub MoveWithTheEditorOnMovesTheItemOnceAndSavesItInTheOtherSection()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = iMeeting
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        ds.Agenda.AddAgendaRow(oAgenda)
        For Each sTitle In {"Old business", "New business", "Budget"}
            Dim oItem = ds.AgendaItem.NewAgendaItemRow
            oItem.AgendaID = oAgenda.AgendaID
            oItem.MinutesItemTypeID = If(sTitle = "Budget", M2Common.MinutesItemType.Statement, M2Common.MinutesItemType.Section)
            oItem.Title = sTitle
            oItem.ItemNum = CShort(If(sTitle = "New business", 2, 1))
            If sTitle = "Budget" Then oItem.ParentItemID = ds.AgendaItem(0).AgendaItemID
            ds.AgendaItem.AddAgendaItemRow(oItem)
        Next
        Main.Data.AgendaUpdate(ds, False)
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAutoFillAgenda")
        oMinutes.treeMain.Nodes(0).Nodes(0).Selected = True
        ClientSession.DoEvents()

        ClientSession.OnShown(Of frmMinutesMakerMoveItem)(Sub(f)
                                                             f.cboSectionID.SelectedIndex = 0
                                                             f.cmdOK.PerformClick()
                                                         End Sub)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeMove")
        Dim oSection = oMinutes.treeMain.Nodes(1)
        CollectionAssert.AreEqual({"1. Budget"}, oSection.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Select(Function(n) n.Text).ToArray(), "The item is moved once.")
        Assert.AreSame(oSection.Nodes(0), oMinutes.treeMain.SelectedNodes(0), "The moved item stays the selected one.")
        Assert.AreEqual("Budget", oMinutes.txtTitle.Text, "The editor stays on the moved item.")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aSaved = Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).OrderBy(Function(i) i.Sort).ToArray()
        CollectionAssert.AreEqual({1, 2, 3, 4}, aSaved.Select(Function(i) CInt(i.Sort)).ToArray())
        Assert.AreEqual("Budget", aSaved(3).Title, "The item is saved in the other section.")
    End Sub

    ''' <summary>Tree > Move of a motion added from the toolbar (at the top level) into a section: it moves there once, its placeholder stays at the top level, and the save stores both.</summary>
    <Test>
    Public Sub MoveOfATopLevelItemIntoASectionSavesItThereAndItsPlaceholderAtTheTopLevel()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmMinutesMakerMoveItem)(Sub(f)
                                                             f.cboSectionID.SelectedIndex = 0
                                                             f.cmdOK.PerformClick()
                                                         End Sub)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeMove")
        Assert.IsEmpty(lMessages)
        CollectionAssert.AreEqual({"1. Motion"}, oMinutes.treeMain.Nodes(0).Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Select(Function(n) n.Text).ToArray(), "The item is moved once.")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aSaved = Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).ToArray()
        Assert.AreEqual(aSaved.Single(Function(i) i.Title = "New Section").MinutesItemID, aSaved.Single(Function(i) i.Title = "Motion").ParentItemID, "The item is saved in the section.")
        Assert.IsTrue(aSaved.Single(Function(i) i.Title = "Motion (moved to New Section)").IsParentItemIDNull, "Its placeholder is saved at the top level.")
    End Sub

    ''' <summary>An item renamed by the outline's menu (Rename, the title typed, Return): the editor shows the new title and the save stores it;
    ''' renamed again once numbered, the edit box holds the title alone (End, words typed, Return: the outline shows them after the number, which stays out of the title).</summary>
    <Test>
    Public Sub AnItemRenamedInTheOutlineKeepsTheTitleTyped()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClickContextMenu(oMinutes.treeMain, "Rename")
        ClientSession.PressKeys(500, "b", "u", "d", "g", "e", "t", "Return")
        Assert.AreEqual("budget", oMinutes.txtTitle.Text)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual("budget", Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem(0).Title)
        StringAssert.EndsWith(". budget", oMinutes.treeMain.Nodes(0).Text, "The saved item is numbered.")
        ClientSession.ClickNode(oMinutes.treeMain.Nodes(0), 500)
        ClickContextMenu(oMinutes.treeMain, "Rename")
        ClientSession.PressKeys(500, "End", "space", "t", "w", "o", "Return")
        StringAssert.EndsWith(". budget two", oMinutes.treeMain.Nodes(0).Text, "The outline shows the new title after its number.")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual("budget two", Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem(0).Title)
        ' Renamed, then another item clicked instead of Return: the title is kept, the item clicked is the one shown, and the tree lets the mouse go.
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickNode(oMinutes.treeMain.Nodes(0), 500)
        ClickContextMenu(oMinutes.treeMain, "Rename")
        ClientSession.PressKeys(500, "End", "space", "x")
        ClientSession.ClickNode(oMinutes.treeMain.Nodes(1), 500)
        StringAssert.EndsWith(". budget two x", oMinutes.treeMain.Nodes(0).Text)
        Assert.AreSame(oMinutes.treeMain.Nodes(1), oMinutes.treeMain.ActiveNode, "The item clicked is the active one.")
        Assert.AreEqual("Statement", oMinutes.txtTitle.Text)
        Assert.IsFalse(oMinutes.treeMain.Capture, "The tree lets the mouse go.")
        ' Renamed, then a tab clicked instead: the title is kept, the tab shown, and the tab lets the mouse go (else it takes the next click).
        ClickContextMenu(oMinutes.treeMain, "Rename")
        ClientSession.PressKeys(500, "End", "space", "y")
        ClientSession.ClickScreen(oMinutes.tabDetails.PointToScreen(oMinutes.tabDetails.GetTabRect(0).Location + New Size(8, 8)), 500)
        StringAssert.EndsWith(". Statement y", oMinutes.treeMain.Nodes(1).Text)
        Assert.AreEqual("Minutes Information", oMinutes.tabDetails.SelectedTab.Text)
        Assert.IsFalse(oMinutes.tabDetails.Capture, "The tab lets the mouse go.")
        ' Renamed, then a combo box's arrow clicked instead: the combo box has the keyboard (else its list's Down and Return went to the outline, moving it).
        ClickContextMenu(oMinutes.treeMain, "Rename")
        ClientSession.PressKeys(500, "End", "space", "z")
        ClientSession.ClickScreen(oMinutes.cboOpenedUserID.PointToScreen(New Point(oMinutes.cboOpenedUserID.Width - 8, oMinutes.cboOpenedUserID.Height \ 2)), 500)
        StringAssert.EndsWith(". Statement y z", oMinutes.treeMain.Nodes(1).Text)
        Assert.IsTrue(oMinutes.cboOpenedUserID.ContainsFocus, "The combo box takes the keyboard.")
    End Sub

    <Test>
    Public Sub TheOutlinesContextMenuOpensAndItsToolsRunOnTheSelectedItem()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")

        ' Each section in turn: a right-click shows the tree's menu (as Control does on WM_CONTEXTMENU), whose
        ' "Allow Speaker Sign Up" shows that section's own state; its "Sign up for Items Only" sets it.
        For Each oNode In oMinutes.treeMain.Nodes
            oNode.Selected = True
            ClientSession.DoEvents()
            Dim oMenu = oMinutes.treeMain.ContextMenuStrip
            oMenu.Show(oMinutes.treeMain, oNode.Bounds.Location)
            ClientSession.DoEvents()
            Dim oSignUp = oMenu.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Allow Speaker Sign Up")
            oSignUp.ShowDropDown()
            oSignUp.DropDownItems.OfType(Of ToolStripItem).Single(Function(i) i.Text = "Sign up for Items Only").PerformClick()
            oMenu.Close()
            ClientSession.DoEvents()
        Next
        For Each oItem As M2Common.DB_1_0.MinutesItemRow In oMinutes.dsMain.MinutesItem
            Assert.AreEqual(MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSpeaker, MinuteTraqMisc.FieldsWithoutSchema.GetSpeakerSignupPolicy(oItem), "The tool ran on the section.")
        Next
    End Sub

    ''' <summary>The Minutes Maker of the meeting, given the file's item with a publish date ten days on (which makes its notice), saved.</summary>
    Private Shared Function SaveMinutesWithTheFilesNotice(iFile As Long, iMeeting As Integer) As frmMinutes
        Main.App.OpenMinutes(0, iMeeting)
        Dim oMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        oMinutes.gridResolutions.Selected.Rows.AddRange(oMinutes.gridResolutions.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Where(Function(r) CLng(r.Cells("ResolutionID").Value) = iFile).ToArray)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddResolution")
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.DoEvents()
        oMinutes.txtLegalNoticePublish.Value = Today.AddDays(10)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Return oMinutes
    End Function

    ''' <summary>A legislative file's item given a publish date makes its legal notice (Pending), saved with the minutes; the notice then opens in its editor with its status.</summary>
    <Test>
    Public Sub LegalNoticeMadeForAFileItemIsSavedAndOpensWithItsStatus()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iFile = LegislativeFileTests.AddFile("Zoning change", iMeeting, ClientSession.NewCategory(0, LegislationFormsTests.NewLegalNoticeType()))
        Dim dsFile = Main.Data.ResolutionGet(iFile) ' its document, which the notice copies
        dsFile.Resolution.FindByResolutionID(iFile).FileData = System.Text.Encoding.ASCII.GetBytes("{\rtf1 Zoning change}")
        dsFile.Resolution.FindByResolutionID(iFile).FileUpdated = Now
        Main.Data.ResolutionUpdate(CType(dsFile.GetChanges, M2Common.DB))
        Dim oMinutes = SaveMinutesWithTheFilesNotice(iFile, iMeeting)
        Dim iNotice = oMinutes.dsMain.LegalNotice.Cast(Of M2Common.DB_1_0.LegalNoticeRow).Single().LegalNoticeID
        Assert.AreEqual(CByte(M2Common.LegalNoticeStatus.Pending), Main.Data.LegalNoticeGet(CLng(iNotice)).LegalNotice.FindByLegalNoticeID(iNotice).LegalNoticeStatusID, String.Join(" | ", oBoxes))

        Main.App.OpenLegalNotice(iNotice)
        Dim frm = ClientSession.OpenedForm(Of frmLegalNotice)()
        Assert.AreEqual("Ready", frm.cboLegalNoticeStatusID.Text, "The notice shows its status. " & String.Join(" | ", oBoxes))
        Assert.AreEqual(Today.AddDays(10), frm.txtPublish.ValueDateTime)
    End Sub

    ''' <summary>A file saved with an untouched body (its format kept, no document stored) gets its notice too; the notice closes untouched without asking.</summary>
    <Test>
    Public Sub LegalNoticeMadeForAFileItemWithNoBodyIsSavedAndClosesUntouchedWithoutAsking()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iFile = LegislativeFileTests.AddFile("Zoning change", iMeeting, ClientSession.NewCategory(0, LegislationFormsTests.NewLegalNoticeType()))
        Dim oMinutes = SaveMinutesWithTheFilesNotice(iFile, iMeeting)
        Assert.AreEqual(1, oMinutes.dsMain.LegalNotice.Count, "The notice is made. " & String.Join(" | ", oBoxes))

        Main.App.OpenLegalNotice(oMinutes.dsMain.LegalNotice(0).LegalNoticeID)
        Dim frm = ClientSession.OpenedForm(Of frmLegalNotice)()
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, "The untouched notice closes without asking. " & String.Join(" | ", oBoxes))

        ' reopened, the Minutes Maker shows the item's notice (setting the date again would make a second one)
        Dim iMinutes = oMinutes.dsMain.Minutes(0).MinutesID
        oMinutes.Close()
        ClientSession.DoEvents()
        Main.App.OpenMinutes(iMinutes, iMeeting)
        ClientSession.DoEvents()
        Assert.AreEqual(1, Main.App.Minutes.dsMain.LegalNotice.Count, "The reopened minutes hold the notice.")
    End Sub

    ''' <summary>The Minutes tab offers earlier meetings' minutes to accept: for the earliest meeting its filters leave out every row, the minutes being made too, and none shows.</summary>
    <Test>
    Public Sub MinutesTabOfTheEarliestMeetingShowsNoMinutes()
        Dim oMinutes = OpenNewMinutes(ClientSession.AddMeeting(New Date(1900, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 3000)).AddHours(18)))
        oMinutes.pgeMinutes.Tab.Selected = True
        ClientSession.DoEvents()
        Dim oView = oMinutes.gridMinutes.Controls.OfType(Of DataGridView).Single
        Assert.IsTrue(oMinutes.gridMinutes.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).All(Function(r) r.HiddenResolved), "The filters leave out every row.")
        Assert.AreNotEqual(0, oView.RowCount)
        Assert.IsFalse(oView.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Visible), "No minutes show.")
    End Sub

    <Test>
    Public Sub AnItemFlaggedRedShowsTheFlagIconInTheTreeAndKeepsItWhenReopened()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FlagRed")
        ' The tree's flag icons are 6 to 11; a red flag is FlagStatus.Failure's, 8.
        Assert.AreEqual(8, oMinutes.treeMain.Nodes(0).LeftImages(0), "The flagged item shows its flag.")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.Close()
        ClientSession.DoEvents()

        Main.App.OpenMinutes(0, iMeeting)
        oMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        Assert.AreEqual(CByte(FlagStatus.Red), oMinutes.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Single().FlagStatusID)
        Assert.AreEqual(8, oMinutes.treeMain.Nodes(0).LeftImages(0), "The reopened item shows its flag.")
    End Sub

    <Test>
    Public Sub GenerateBuildsTheMinutesDocumentAndPdfWithTheItems()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim iMinutesID = oMinutes.dsMain.Minutes.Single().MinutesID

        ' Generated from the supplied templates, the Word box clicked to ask for the PDF alone: minutes with no document yet keep it ticked (greyed), the PDF is made from it.
        Dim sText = GenerateText(oMinutes, fClickWord:=True)
        For Each sTitle In {"Roll Call", "Statement", "Motion"}
            StringAssert.Contains(sTitle, sText, "The minutes document holds the " & sTitle & ".")
        Next
        Dim aPdf = IO.File.ReadAllBytes(Main.Data.GetWorkFilePath(M2Common.DataFileType.Minutes, iMinutesID, "pdf"))
        Assert.AreEqual("%PDF", Text.Encoding.ASCII.GetString(aPdf, 0, 4), "The PDF version is built.")

        ' Saved, it is the document the server keeps, which a second user opens with the minutes.
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.Close(True)
        ClientSession.RemoveLocalFiles()
        Main.App.OpenMinutes(0, iMeeting)
        ClientSession.DoEvents()
        Dim sWork = CStr(GetType(frmMinutes).GetProperty("WorkPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main.App.Minutes))
        CollectionAssert.AreEqual(aPdf, IO.File.ReadAllBytes(sWork), "The server keeps the minutes.")
    End Sub

    ''' <summary>Generate again once the minutes are a PDF: the Word document is built anew from the items, so it holds the section added since.</summary>
    <Test>
    Public Sub GenerateAgainBuildsTheMinutesFromTheItemsAddedSince()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        GenerateText(oMinutes)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        oMinutes.treeMain.Nodes(1).EndEdit(False)
        StringAssert.Contains("New Section", GenerateText(oMinutes), "The second build holds the section.")
    End Sub

    <Test>
    Public Sub GenerateStartsFromTheMinutesHeaderOfTheMeetingTypesTemplateSet()
        ' A meeting type using a template set whose minutes header is a template of the user's.
        Dim sKey = Guid.NewGuid.ToString("N")
        Dim oMinutes = OpenNewMinutes(EditorFormsTests.AddMeetingOfNewGroup(NewTemplateSet(New Dictionary(Of M2Common.TemplateType, String) From {{M2Common.TemplateType.HeaderMinutes, "Proceedings " & sKey}})))
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        StringAssert.Contains("Proceedings " & sKey, GenerateText(oMinutes), "The minutes start from the set's header.")
    End Sub

    ''' <summary>The roll call in the agency's format, the code's default (6: the names of those present, then of those absent).</summary>
    <Test>
    Public Sub GeneratedMinutesHoldTheRollCallsAttendance()
        Dim oMinutes = OpenNewMinutes(EditorFormsTests.AddMeetingOfNewGroup(NewTemplateSet(New Dictionary(Of M2Common.TemplateType, String) From {{M2Common.TemplateType.RollCall, "{RollCall}"}})))
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesFillAttendance")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeAllPresent")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        StringAssert.Contains("PRESENT:" & vbTab & oMinutes.dsMain.Attendance.Single().FullName & vbCr & "ABSENT:", GenerateText(oMinutes))
    End Sub

    ''' <summary>Roll call: Enter on the last attendee moves into the add row, whose new row AfterRowInsert numbers, and Save leaves it: no blank attendee is kept and the minutes save.</summary>
    <Test>
    Public Sub EnterOnTheLastAttendeeLeavesNoBlankAttendeeAndTheMinutesSave()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup()
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesFillAttendance")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeAllPresent")
        Dim oView = oMinutes.gridAttendance.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickCell(oMinutes.gridAttendance, oView.NewRowIndex - 1, "FullName")
        GetType(DataGridView).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New KeyEventArgs(Keys.Enter)})
        ClientSession.DoEvents()
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")

        Assert.AreEqual(1, Main.Data.MinutesGet_Wizard(0, iMeeting, String.Empty, MinuteTraqService.MeetingFilter.ItemsOnly).Attendance.Select("MeetingID=" & iMeeting).Length, "The member's attendance alone is saved. " & String.Join(" | ", oBoxes) & ClientSession.Errors(oMinutes))
    End Sub

    ''' <summary>
    ''' Roll call, an empty attendance grid: a guest typed into the add row, then a second guest typed into the add row below, clicked
    ''' (real X clicks and keys): each is a row of its own, and Save stores both.
    ''' </summary>
    <Test>
    Public Sub TwoGuestsTypedIntoAnEmptyRollCallAreBothSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup()
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddRollCall")
        ClientSession.ClickNode(oMinutes.treeMain.Nodes(0), 500)
        Dim oView = oMinutes.gridAttendance.Controls.OfType(Of DataGridView).Single
        Dim fnClick = Sub(iRow As Integer, sColumn As String)
                          Dim oAt = oView.GetCellDisplayRectangle(oView.Columns(sColumn).Index, iRow, False)
                          ClientSession.ClickScreen(oView.PointToScreen(New Point(oAt.X + oAt.Width \ 2, oAt.Y + oAt.Height \ 2)), 1000)
                      End Sub
        Dim fnType = Sub(sText As String) ClientSession.PressKeys(1000, sText.Select(Function(c) If(c = " "c, "space", c.ToString)).ToArray)
        fnClick(0, "FullName")
        fnType("ann guest")
        fnClick(oView.RowCount - 1, "FullName")
        fnType("bob guest")
        fnClick(0, "Title")
        For Each oRow In oMinutes.dsMain.Attendance
            oRow.AttendanceStatusID = CByte(AttendanceStatus.Present)
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aSaved = Main.Data.MinutesGet_Wizard(0, iMeeting, String.Empty, MinuteTraqService.MeetingFilter.ItemsOnly).Attendance.Select("MeetingID=" & iMeeting).Cast(Of DB_1_0.AttendanceRow).Select(Function(r) r.FullName).ToArray
        CollectionAssert.AreEquivalent({"ann guest", "bob guest"}, aSaved, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>A vote result that numbers the files of the type given (and asks for the vote); gives its ID.</summary>
    Private Shared Function NumberingVoteResult(iType As Short) As Integer
        Dim ds As New M2Common.DB
        Dim oResult = ds.VoteResult.NewVoteResultRow
        oResult.VoteResultID = -1
        oResult.MinutesItemTypeID = CByte(M2Common.MinutesItemType.Resolution)
        oResult.LegiFileTypeID = iType
        oResult.VoteResultName = "Adopted"
        oResult.MotionName = "Motion to adopt"
        oResult.VoteResultRoutingID = M2Common.VoteResultRouting.NoRerouting
        oResult.RequireVoteInfo = True
        oResult.AssignNumber = True
        oResult.Successful = True
        oResult.Sort = 1
        ds.VoteResult.AddVoteResultRow(oResult)
        Return Main.Data.VoteResultUpdate(ds).VoteResult.Single().VoteResultID
    End Function

    ''' <summary>
    ''' A vote result that numbers its files, picked for two legislative file items of a new file type: each file takes
    ''' the next number of its type, its vote lists the voting member, and the generated minutes show each number and result.
    ''' </summary>
    <Test>
    Public Sub AVoteResultThatNumbersPickedForTwoFileItemsNumbersBothAndFillsTheirVotes()
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup(NewTemplateSet(New Dictionary(Of M2Common.TemplateType, String) From {{M2Common.TemplateType.Resolution, "{ResNumFull} {MotionResultName}"}}))
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted), LegislativeFileTests.AddFile("Road repair", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)}
        Dim iResult = NumberingVoteResult(iType)
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesFillAttendance")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeAllPresent")
        For Each iFile In aFiles
            oMinutes.gridResolutions.Selected.Rows.Clear()
            oMinutes.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridResolutions, "ResolutionID", CStr(iFile)))
            ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddResolution")
        Next
        ' The result picked in each item's editor.
        For Each oNode In oMinutes.treeMain.Nodes
            oNode.Selected = True
            ClientSession.DoEvents()
            oMinutes.cboVoteResultID.Value = iResult
            ClientSession.DoEvents()
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")

        Dim iYear = Main.Data.Cache.Meeting.FindByMeetingID(iMeeting).MeetingDate.Year
        Dim aNumbers = aFiles.Select(Function(i) Main.Data.ResolutionGet(i).Resolution.FindByResolutionID(i).ResolutionNumFormatted).ToArray()
        CollectionAssert.AreEquivalent({iYear & "-1", iYear & "-2"}, aNumbers)
        Assert.AreEqual(2, Main.Data.MinutesGet(0, iMeeting).MinutesItemVote.Count, "Each file's vote lists the voting member.")
        Dim sText = GenerateText(oMinutes)
        For Each sNumber In aNumbers
            StringAssert.Contains(sNumber & " Adopted", sText)
        Next
    End Sub

    ''' <summary>New minutes: a file numbered by its vote result before the first save, and another after it, take the next numbers of their type.</summary>
    <Test>
    Public Sub AFileNumberedAfterTheFirstSaveOfNewMinutesTakesTheNextNumber()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted), LegislativeFileTests.AddFile("Road repair", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)}
        Dim iResult = NumberingVoteResult(iType)
        Dim oMinutes = OpenNewMinutes(iMeeting)
        AddFileItemsSavingEach(oMinutes, aFiles, iResult)
        Dim iYear = Main.Data.Cache.Meeting.FindByMeetingID(iMeeting).MeetingDate.Year
        CollectionAssert.AreEqual({iYear & "-1", iYear & "-2"}, aFiles.Select(Function(i) Main.Data.ResolutionGet(i).Resolution.FindByResolutionID(i).ResolutionNumFormatted).ToArray())
    End Sub

    ''' <summary>Each file made an item of the minutes, its vote result picked in the item's editor, then saved (bActivateVote: the item's vote row made the active row before the save).</summary>
    Private Shared Sub AddFileItemsSavingEach(oMinutes As frmMinutes, aFiles As Long(), iResult As Integer, Optional bActivateVote As Boolean = False)
        For Each iFile In aFiles
            oMinutes.gridResolutions.Selected.Rows.Clear()
            oMinutes.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridResolutions, "ResolutionID", CStr(iFile)))
            ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddResolution")
            oMinutes.treeMain.Nodes(oMinutes.treeMain.Nodes.Count - 1).Selected = True
            ClientSession.DoEvents()
            oMinutes.cboVoteResultID.Value = iResult
            ClientSession.DoEvents()
            If bActivateVote Then oMinutes.gridMinutesItemVote.ActiveRow = oMinutes.gridMinutesItemVote.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) Not r.HiddenResolved)
            ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Next
    End Sub

    ''' <summary>
    ''' Closed after the active vote row of a second item was saved new (the first item's row, filtered out, stands
    ''' before it), the Minutes Maker closes without an error, and Search > Minutes > Edit opens the minutes again.
    ''' </summary>
    <Test>
    Public Sub ClosedAfterANewActiveVoteRowWasSavedTheMinutesOpenAgainFromTheSearch()
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup()
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted), LegislativeFileTests.AddFile("Road repair", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)}
        Dim iResult = NumberingVoteResult(iType)
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesFillAttendance")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeAllPresent")
        AddFileItemsSavingEach(oMinutes, aFiles, iResult, True)
        Dim iMinutes = oMinutes.dsMain.Minutes.Single().MinutesID
        oMinutes.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(oMinutes.IsDisposed, "The Minutes Maker closed.")

        ClientSession.ClickMainTool("SearchMinutes")
        Dim oList = ClientSession.OpenedForm(Of frmMinutesList)()
        ClientSession.SelectRow(oList.gridMain, "MinutesID", iMinutes)
        ClientSession.ClickTool(oList.tbForm, "MinutesEdit")
        Assert.AreEqual(iMinutes, ClientSession.OpenedForm(Of frmMinutes)().dsMain.Minutes.Single().MinutesID, "Edit opens the minutes.")
    End Sub

    ''' <summary>Open > Full Minutes opens the generated Word document in the document window, whose Save keeps the items' pages.</summary>
    <Test>
    Public Sub OpenFullMinutesShowsTheGeneratedDocument()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        GenerateText(oMinutes, False)
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim sDocument = ClientSession.OpenedDocument(oMinutes.tbForm, "MinutesOpenFull")
        Assert.AreEqual(Main.Data.GetWorkFilePath(M2Common.DataFileType.Minutes, oMinutes.dsMain.Minutes.Single().MinutesID, "doc"), sDocument(0))
        Assert.AreEqual(oMinutes.Text & " (Full)", sDocument(1))
        CollectionAssert.IsEmpty(lMessages)
    End Sub

    ''' <summary>Actions > Platform Sync of published minutes (from behind the licence) runs the sync their Save runs.</summary>
    <Test>
    Public Sub PlatformSyncOfPublishedMinutesMakesTheMeetingsClipOnThePlatform()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.Close()
        ' published (only published minutes are synced)
        Dim ds = Main.Data.MinutesGet(0, iMeeting)
        ds.Minutes(0).WebUpload = Now.AddMinutes(-1)
        Main.Data.MinutesUpdate(ds)
        AgendaWizardTests.SyncBehindTheLicence(Sub() ClientSession.ClickMenu(OpenNewMinutes(iMeeting), "Actions", "Platform Sync"),
                                               Sub(oPlatform, oSynced, sMessages)
                                                   Assert.IsNotNull(oSynced.ClipSyncDetails, "The meeting's clip is recorded. " & sMessages)
                                                   Assert.IsNotNull(oPlatform.GetClipByID(CInt(oSynced.ClipSyncDetails.GPRemoteID)), "The clip is on the platform the settings name.")
                                               End Sub, iMeeting)
    End Sub

    ''' <summary>Two motions of a group of five voters voted in turn in the vote grid: the first's last voter, then Down into its add row; the second's first voter shows below the header, takes its vote, and both votes are saved.</summary>
    <Test>
    Public Sub EachMotionsVoterCanBeVotedAfterDownIntoTheVoteGridsAddRow()
        Dim iResult = NewVoteResultAskingForVotes()
        Dim iMeeting = MeetingOfFourVoters()
        Dim oMinutes = OpenNewMinutes(iMeeting)
        For Each sTool In {"MinutesAddRollCall", "MinutesFillAttendance", "MinutesTreeAllPresent", "MinutesAddMotion", "MinutesAddMotion"}
            ClientSession.ClickTool(oMinutes.tbForm, sTool)
        Next
        Dim oGrid = oMinutes.gridMinutesItemVote
        Dim oView = oGrid.Controls.OfType(Of DataGridView).Single
        Dim oVote = Main.Data.Cache.Vote(0)
        For Each iNode In {1, 2}
            oMinutes.treeMain.Nodes(iNode).Selected = True
            ClientSession.DoEvents()
            oMinutes.cboVoteResultID.Value = iResult
            ClientSession.DoEvents()
            Dim aVoters = oGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Where(Function(r) Not r.HiddenResolved).Select(Function(r) r.Index).ToArray()
            Dim iVoter = If(iNode = 1, aVoters.Last, aVoters.First)
            Assert.Greater(oView.GetCellDisplayRectangle(oView.Columns("VoteID").Index, iVoter, False).Height, 0, "The voter's row shows (motion " & iNode & ").")
            ClientSession.ClickCell(oGrid, iVoter, "VoteID")
            oView.EditingControl.Text = oVote.VoteName
            GetType(DataGridView).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New KeyEventArgs(Keys.Down)})
            ClientSession.DoEvents()
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")

        Assert.AreEqual(2, Main.Data.MinutesGet(0, iMeeting).MinutesItemVote.Cast(Of M2Common.DB_1_0.MinutesItemVoteRow).Count(Function(v) Not v.IsVoteIDNull AndAlso v.VoteID = oVote.VoteID))
    End Sub

    ''' <summary>
    ''' Files dragged from the Legislative Files list onto the outline (real X input, AgendaWizardTests.DragFileOntoTree): onto a
    ''' section's row the first goes into it, onto that file's upper part the second above it; the first dragged again onto the
    ''' empty space is not added twice; a hearing and a communication dragged onto the section go in after them. The saved minutes
    ''' hold them so, and Generate numbers them under the section, the files' printouts and the hearing's and the communication's titles.
    ''' </summary>
    <Test>
    Public Sub FilesDraggedOntoTheOutlineGoIntoASectionAndAboveAFile()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {"Parks levy", "Road repair"}.Select(Function(s) LegislativeFileTests.AddFile(s, iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)).ToArray()
        Dim sTitle = Guid.NewGuid.ToString("N"), dsHearing As New M2Common.DB, dsLetter As New M2Common.DB
        Dim oHearing = dsHearing.PublicHearing.NewPublicHearingRow, oLetter = dsLetter.Communication.NewCommunicationRow
        oHearing.ShortTitle = "Zoning" : oHearing.Title = "Hearing " & sTitle : oHearing.MeetingID = iMeeting
        oHearing.PublicHearingStatusID = Main.Data.Cache.PublicHearingStatus(0).PublicHearingStatusID
        oLetter.Subject = "Letter " & sTitle : oLetter.MeetingID = iMeeting : oLetter.Received = Now : oLetter.CommunicationTypeID = DocumentFormsTests.NewCommunicationType()
        dsHearing.PublicHearing.AddPublicHearingRow(oHearing) : dsLetter.Communication.AddCommunicationRow(oLetter)
        Dim iHearing = Main.Data.PublicHearingUpdate(dsHearing).PublicHearing(0).PublicHearingID, iLetter = Main.Data.CommunicationUpdate(dsLetter).Communication(0).CommunicationID
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        oMinutes.treeMain.Nodes(0).EndEdit(False)
        oMinutes.tabDetails.Tabs("Resolutions").Selected = True
        AgendaWizardTests.DragFileOntoTree(oMinutes.gridResolutions, aFiles(0), oMinutes.treeMain, oMinutes.treeMain.Nodes(0), 8)
        oMinutes.treeMain.Nodes(0).Expanded = True
        AgendaWizardTests.DragFileOntoTree(oMinutes.gridResolutions, aFiles(1), oMinutes.treeMain, oMinutes.treeMain.Nodes(0).Nodes(0), 2)
        AgendaWizardTests.DragFileOntoTree(oMinutes.gridResolutions, aFiles(0), oMinutes.treeMain, Nothing)
        oMinutes.tabDetails.Tabs("PublicHearings").Selected = True
        AgendaWizardTests.DragFileOntoTree(oMinutes.gridPublicHearings, iHearing, oMinutes.treeMain, oMinutes.treeMain.Nodes(0), 8, "PublicHearingID")
        oMinutes.tabDetails.Tabs("Communications").Selected = True
        AgendaWizardTests.DragFileOntoTree(oMinutes.gridCommunications, iLetter, oMinutes.treeMain, oMinutes.treeMain.Nodes(0), 8, "CommunicationID")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aSaved = Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).OrderBy(Function(i) i.ItemNum).ToArray()
        Assert.AreEqual(1, aSaved.Count(Function(i) i.IsParentItemIDNull), "The section alone at the top.")
        CollectionAssert.AreEqual({aFiles(1), aFiles(0), iHearing, iLetter}, aSaved.Where(Function(i) Not i.IsParentItemIDNull).Select(Function(i) If(i.IsResolutionIDNull, If(i.IsPublicHearingIDNull, i.CommunicationID, i.PublicHearingID), i.ResolutionID)).ToArray())
        ' Generate merges the hearing with its history (MinutesGetItemHistory)
        Dim sText = GenerateText(oMinutes, False)
        StringAssert.IsMatch("\r1\r[^\r]+\rRoad repair [\s\S]*\r2\r[^\r]+\rParks levy ", sText) ' each file's printout with its number
        StringAssert.Contains("3 Hearing " & sTitle, sText)
        StringAssert.Contains("4 Letter " & sTitle, sText)
    End Sub

    ''' <summary>The first of two voted motions, the second's votes hidden below its voters: a click on its last voter's Vote, Down into the vote grid's add row (that voter still shows), then Up once a voter (real X keys): Up goes back over every voter to the first, which shows.</summary>
    <Test>
    Public Sub UpFromTheVoteGridsAddRowGoesBackOverEveryVoterOfTheMotion()
        Dim iResult = NewVoteResultAskingForVotes()
        Dim oMinutes = OpenNewMinutes(MeetingOfFourVoters())
        oMinutes.WindowState = FormWindowState.Maximized ' its vote grid on the screen
        For Each sTool In {"MinutesAddRollCall", "MinutesFillAttendance", "MinutesTreeAllPresent", "MinutesAddMotion", "MinutesAddMotion"}
            ClientSession.ClickTool(oMinutes.tbForm, sTool)
        Next
        For Each iNode In {1, 2, 1}
            oMinutes.treeMain.Nodes(iNode).Selected = True
            ClientSession.DoEvents()
            oMinutes.cboVoteResultID.Value = iResult
            ClientSession.DoEvents()
        Next
        Dim oGrid = oMinutes.gridMinutesItemVote
        Dim oView = oGrid.Controls.OfType(Of DataGridView).Single
        Dim aVoters = oGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Where(Function(r) Not r.HiddenResolved).Select(Function(r) r.Index).ToArray()
        Dim oCell = oView.GetCellDisplayRectangle(oView.Columns("VoteID").Index, aVoters.Last, False)
        ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
        ClientSession.PressKeys(500, "Down")
        Assert.Greater(oView.GetCellDisplayRectangle(oView.Columns("VoteID").Index, aVoters.Last, False).Height, 0, "The last voter shows above the add row.")
        ClientSession.PressKeys(Function() oGrid.ActiveRow IsNot Nothing AndAlso oGrid.ActiveRow.Index = aVoters.First, aVoters.Select(Function(i) "Up").ToArray())

        Assert.AreEqual(aVoters.First, oGrid.ActiveRow.Index, "Up goes back to the first voter.")
        Assert.Greater(oView.GetCellDisplayRectangle(oView.Columns("VoteID").Index, aVoters.First, False).Height, 0, "The first voter shows.")
    End Sub

    ''' <summary>A motion of five voters, voted, generated with its PDF and saved: the PDF the server keeps, as a second user opens it, holds every voter's row of the vote table.</summary>
    <Test>
    Public Sub TheKeptMinutesPdfHoldsEveryVotersRow()
        Dim iResult = NewVoteResultAskingForVotes()
        Dim oMinutes = OpenNewMinutes(MeetingOfFourVoters(NewTemplateSet(New Dictionary(Of M2Common.TemplateType, String) From {{M2Common.TemplateType.InsertMotion, "{MotionTable}"}})))
        For Each sTool In {"MinutesAddRollCall", "MinutesFillAttendance", "MinutesTreeAllPresent", "MinutesAddMotion"}
            ClientSession.ClickTool(oMinutes.tbForm, sTool)
        Next
        oMinutes.treeMain.Nodes(1).Selected = True
        ClientSession.DoEvents()
        oMinutes.cboVoteResultID.Value = iResult
        ClientSession.DoEvents()
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim aVoters = oMinutes.dsMain.Attendance.Select(Function(a) a.FullName).ToArray()
        GenerateText(oMinutes)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        oMinutes.Close(True)
        ClientSession.RemoveLocalFiles()
        Main.App.OpenMinutes(0, iMeeting)
        ClientSession.DoEvents()
        Dim sText = ""
        Using oPdf = PdfSharp.Pdf.IO.PdfReader.Open(CStr(GetType(frmMinutes).GetProperty("WorkPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main.App.Minutes)), PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
            For Each oPage As PdfSharp.Pdf.PdfPage In oPdf.Pages
                sText &= String.Concat(PdfSharp.Pdf.Content.ContentReader.ReadContent(oPage).OfType(Of PdfSharp.Pdf.Content.Objects.COperator)().SelectMany(Function(o) o.Operands.OfType(Of PdfSharp.Pdf.Content.Objects.CString)).Select(Function(c) c.Value & " "))
            Next
        End Using
        Assert.AreEqual(5, aVoters.Length, "Five voters attend.")
        For Each sVoter In aVoters
            StringAssert.Contains(sVoter, sText, "The PDF holds the voter's row.")
        Next
    End Sub

    ''' <summary>Files' rows in the Legislative Files list dragged onto the outline's section (real X input), the first clicked before it is pressed, the second pressed with Ctrl held down: both go into the section, and the saved minutes hold them.</summary>
    <Test>
    Public Sub FileRowsClickedOrPressedWithCtrlThenDraggedGoIntoTheSection()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {"Parks levy", "Road repair"}.Select(Function(s) LegislativeFileTests.AddFile(s, iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)).ToArray()
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        oMinutes.treeMain.Nodes(0).EndEdit(False)
        oMinutes.tabDetails.Tabs("Resolutions").Selected = True
        Dim oView = oMinutes.gridResolutions.Controls.OfType(Of DataGridView).Single
        For Each iFile In aFiles
            Dim oRow = oView.GetRowDisplayRectangle(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridResolutions, "ResolutionID", CStr(iFile)).Index, True)
            Dim oFrom = oView.PointToScreen(New Point(oRow.X + 40, oRow.Y + oRow.Height \ 2)), oNode = oMinutes.treeMain.Nodes(0).Bounds
            If iFile = aFiles(0) Then ClientSession.ClickScreen(oFrom, 300)
            ClientSession.DragScreen(oFrom, oMinutes.treeMain.PointToScreen(New Point(oNode.X + 10, oNode.Y + 8)), 500, iFile = aFiles(1))
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        CollectionAssert.AreEquivalent(aFiles, Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Where(Function(i) Not i.IsParentItemIDNull).Select(Function(i) i.ResolutionID).ToArray())
    End Sub

    ''' <summary>A hearing's row in the Public Hearings list clicked twice, the second click on its current cell, then pressed and dragged onto the outline's section (real X input): the click opens no editor to take the press, the hearing goes into the section, and the saved minutes hold it.</summary>
    <Test>
    Public Sub AHearingRowClickedOnItsCurrentCellThenDraggedGoesIntoTheSection()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim ds As New M2Common.DB, oHearing = ds.PublicHearing.NewPublicHearingRow
        oHearing.ShortTitle = "Zoning" : oHearing.Title = "Hearing " & Guid.NewGuid.ToString("N") : oHearing.MeetingID = iMeeting
        oHearing.PublicHearingStatusID = Main.Data.Cache.PublicHearingStatus(0).PublicHearingStatusID
        ds.PublicHearing.AddPublicHearingRow(oHearing)
        Dim iHearing = Main.Data.PublicHearingUpdate(ds).PublicHearing(0).PublicHearingID
        Dim oMinutes = OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        oMinutes.treeMain.Nodes(0).EndEdit(False)
        oMinutes.tabDetails.Tabs("PublicHearings").Selected = True
        Dim oView = oMinutes.gridPublicHearings.Controls.OfType(Of DataGridView).Single
        Dim oRow = oView.GetRowDisplayRectangle(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridPublicHearings, "PublicHearingID", CStr(iHearing)).Index, True)
        Dim oFrom = oView.PointToScreen(New Point(oRow.X + 40, oRow.Y + oRow.Height \ 2)), oNode = oMinutes.treeMain.Nodes(0).Bounds
        ClientSession.ClickScreen(oFrom, 1000)
        ClientSession.ClickScreen(oFrom, 1000)
        ClientSession.DragScreen(oFrom, oMinutes.treeMain.PointToScreen(New Point(oNode.X + 10, oNode.Y + 8)), 500)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        CollectionAssert.AreEqual({iHearing}, Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Where(Function(i) Not i.IsParentItemIDNull).Select(Function(i) i.PublicHearingID).ToArray())
    End Sub

    ''' <summary>Right-clicks the control (its menu shown there, as a right-click shows it) and clicks the menu's item of that caption (its second with fSecond); gives the captions the menu shows.</summary>
    Friend Shared Function ClickContextMenu(oControl As Control, sCaption As String, Optional fSecond As Boolean = False) As String()
        Dim oMenu = oControl.ContextMenuStrip
        oMenu.Show(oControl, New Drawing.Point(8, 8))
        ClientSession.DoEvents()
        Dim aShown = oMenu.Items.OfType(Of ToolStripItem).Where(Function(i) i.Available).ToArray()
        Dim oItem = aShown.Where(Function(i) i.Text = sCaption).Skip(If(fSecond, 1, 0)).FirstOrDefault()
        Assert.IsTrue(oItem IsNot Nothing OrElse sCaption Is Nothing, "The menu shows " & sCaption & ": " & String.Join(", ", aShown.Select(Function(i) i.Text)))
        If oItem IsNot Nothing Then oItem.PerformClick()
        oMenu.Close()
        ClientSession.DoEvents()
        Return aShown.Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Actions > Delete Minutes asks first: Cancel keeps the saved minutes, OK deletes them on the server and closes the Minutes Maker.</summary>
    <Test>
    Public Sub DeleteMinutesAsksThenDeletesTheMinutesOrKeepsThem()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        ClientSession.ClickMenu(oMinutes, "Actions", "Delete Minutes")
        StringAssert.Contains("Are you sure you want to delete this Minutes?", String.Join(" | ", lMessages))
        Assert.IsFalse(oMinutes.IsDisposed, "Cancel keeps the Minutes Maker open.")
        Assert.AreEqual(1, Main.Data.MinutesGet(0, iMeeting).Minutes.Count, "Cancel keeps the minutes.")
        lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickMenu(oMinutes, "Actions", "Delete Minutes")
        Assert.IsTrue(oMinutes.IsDisposed, "The Minutes Maker closes. " & String.Join(" | ", lMessages))
        Assert.AreEqual(0, Main.Data.MinutesGet(0, iMeeting).Minutes.Count, "OK deletes the minutes.")
    End Sub

    ''' <summary>Actions > Cancel Meeting... opens the cancel window on the meeting; its Cancel Meeting marks the meeting cancelled, which the save stores.</summary>
    <Test>
    Public Sub CancelMeetingMarksTheMeetingCancelledAndTheSaveStoresIt()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickMenu(oMinutes, "Actions", "Cancel Meeting...")
        Dim oCancel = ClientSession.OpenedForm(Of frmMeetingCancel)()
        oCancel.cmdCancelMeeting.PerformClick()
        ClientSession.DoEvents()
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual(CByte(M2Common.MeetingStatus.Cancelled), Main.Data.MeetingGet(iMeeting, Nothing, Nothing, Nothing, 0).Meeting.FindByMeetingID(iMeeting).MeetingStatusID)
    End Sub

    ''' <summary>Actions > View History opens the History window on the saved minutes' history.</summary>
    <Test>
    Public Sub ViewHistoryShowsTheMinutesHistory()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}, oRow = ds.History.NewHistoryRow
        oRow.MinutesID = oMinutes.dsMain.Minutes.Single().MinutesID
        oRow.RecordTypeID = M2Common.RecordType.Minutes
        oRow.Comment = ClientSession.UniqueName("Minutes generated")
        oRow.Created = Now
        oRow.CreatedUserID = M2Common.Main.Master.CurrentUser.UserID
        ds.History.AddHistoryRow(oRow)
        Main.Data.MinutesUpdate(ds)
        ClientSession.ClickMenu(oMinutes, "Actions", "View History")
        Dim oHistory = ClientSession.OpenedForm(Of frmHistory)()
        Assert.AreEqual("History of the Minutes", oHistory.Text)
        CollectionAssert.AreEqual({oRow.Comment}, oHistory.dsMain.History.Select(Function(r) r.Comment).ToArray)
    End Sub

    ''' <summary>Actions > Number Documents numbers the minutes' file (its dialog's OK), and the save keeps the number.</summary>
    <Test>
    Public Sub NumberDocumentsNumbersTheMinutesFile()
        Dim aIDs = MeetingWithAFile(), iFile = aIDs(1)
        Dim oMinutes = MinutesWithTheFile(aIDs)
        ClientSession.OnShown(Of frmNumberResolutions)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickMenu(oMinutes, "Actions", "Number Documents")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        StringAssert.EndsWith("-1", Main.Data.ResolutionGet(iFile).Resolution.FindByResolutionID(iFile).ResolutionNumFormatted)
    End Sub

    ''' <summary>Actions > Automatically Lock Added Items (new minutes lock them) ticked, then unticked, is kept unticked with the saved minutes.</summary>
    <Test>
    Public Sub AutomaticallyLockAddedItemsIsSavedWithTheMinutes()
        Dim oMinutes = OpenNewMinutes()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        ClientSession.ClickMenu(oMinutes, "Actions", "Automatically Lock Added Items")
        ClientSession.ClickMenu(oMinutes, "Actions", "Automatically Lock Added Items")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.IsFalse(Main.Data.MinutesGet(0, iMeeting).Minutes.Single().AutoLockAddedDocuments)
    End Sub

    ''' <summary>With the agency's extra backup folder set, Actions > Open Network Backup loads the autosave's copy there, with no error: the saved file and its attachment it kept, not the motion added after it.</summary>
    <Test>
    Public Sub OpenNetworkBackupLoadsTheAutosavesCopyInTheExtraFolder()
        Dim sFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName
        Dim sKept = Main.Data.AgencySettings.MinutesExtraBackupFolder
        Main.Data.AgencySettings.MinutesExtraBackupFolder = sFolder
        Try
            Dim oMinutes = MinutesFilledFromTheAgenda(MeetingWithAFile())
            ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
            ClientSession.StartMessageWatch()
            GetType(frmMinutes).GetMethod("timAutoSave_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oMinutes, {Nothing, EventArgs.Empty})
            ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
            ClientSession.ClickMenu(oMinutes, "Actions", "Open Network Backup")
            CollectionAssert.AreEqual({M2Common.MinutesItemType.Resolution, M2Common.MinutesItemType.Attachment}, oMinutes.dsMain.MinutesItem.Select(Function(i) CType(i.MinutesItemTypeID, M2Common.MinutesItemType)).ToArray(), "The outline is the copy's, without the motion added after it.")
        Finally
            Main.Data.AgencySettings.MinutesExtraBackupFolder = sKept
        End Try
    End Sub

    ''' <summary>A meeting far ahead with a submitted file of a new type (its title "Parks levy ..."), and the file's attachment (included); gives the meeting's, the file's and the attachment's IDs.</summary>
    Private Shared Function MeetingWithAFile() As Long()
        Dim iMeeting = ClientSession.AddMeeting(New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18))
        Dim iFile = LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, ClientSession.NewLegiFileType(), M2Common.ResolutionStatus.Submitted)
        Dim ds = Main.Data.ResolutionGet(iFile) ' of the meeting's group, as the file window makes it
        ds.Resolution.FindByResolutionID(iFile).MeetingGroupID = Main.Data.Cache.Meeting.FindByMeetingID(iMeeting).DepartmentID
        Main.Data.ResolutionUpdate(CType(ds.GetChanges, M2Common.DB))
        Return {iMeeting, iFile, LegislativeFileTests.AddAttachment(iFile)}
    End Function

    ''' <summary>The Minutes Maker of the meeting with the file made an item of it (its row picked in the Legislative Files list, Add > Legislative File).</summary>
    Private Shared Function MinutesWithTheFile(aIDs As Long()) As frmMinutes
        Dim oMinutes = OpenNewMinutes(CInt(aIDs(0)))
        oMinutes.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridResolutions, "ResolutionID", CStr(aIDs(1))))
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddResolution")
        Return oMinutes
    End Function

    ''' <summary>The Minutes Maker of the meeting (MeetingWithAFile) whose agenda, saved through the data layer, holds the file and its attachment below it, filled from it by Actions > Auto Fill From Agenda.</summary>
    Private Shared Function MinutesFilledFromTheAgenda(aIDs As Long()) As frmMinutes
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}, oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = CInt(aIDs(0))
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        ds.Agenda.AddAgendaRow(oAgenda)
        For Each iType In {M2Common.MinutesItemType.Resolution, M2Common.MinutesItemType.Attachment}
            Dim oItem = ds.AgendaItem.NewAgendaItemRow
            oItem.AgendaID = oAgenda.AgendaID
            oItem.MinutesItemTypeID = CByte(iType)
            oItem.ItemNum = 1
            If iType = M2Common.MinutesItemType.Resolution Then oItem.ResolutionID = aIDs(1) Else oItem.AttachmentID = aIDs(2) : oItem.ParentItemID = ds.AgendaItem(0).AgendaItemID
            ds.AgendaItem.AddAgendaItemRow(oItem)
        Next
        Main.Data.AgendaUpdate(ds, False)
        Dim oMinutes = OpenNewMinutes(CInt(aIDs(0)))
        ClientSession.ClickMenu(oMinutes, "Actions", "Auto Fill From Agenda")
        Return oMinutes
    End Function

    ''' <summary>
    ''' The outline's menu: Consent Agenda on a section makes it a consent agenda; Link Attachment on it (no attachment) does
    ''' nothing; on the file's attachment (put in from the agenda by Actions > Auto Fill From Agenda) Link Attachment includes it as a link,
    ''' and the checked Link Attachment includes the whole of it, as the server keeps it.
    ''' </summary>
    <Test>
    Public Sub ConsentAgendaAndLinkAttachmentFromTheOutlinesMenu()
        Dim aIDs = MeetingWithAFile()
        Dim oMinutes = MinutesFilledFromTheAgenda(aIDs)
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        Dim oSection = oMinutes.treeMain.Nodes(1)
        oSection.EndEdit(False)
        oSection.Selected = True
        ClickContextMenu(oMinutes.treeMain, "Consent Agenda")
        ClickContextMenu(oMinutes.treeMain, "Link Attachment")
        Assert.AreEqual(CByte(M2Common.MinutesItemType.ConsentAgenda), oMinutes.dsMain.MinutesItem.Single(Function(i) i.IsResolutionIDNull AndAlso i.IsAttachmentIDNull).MinutesItemTypeID)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Dim oAttachment = oMinutes.treeMain.GetNodeByKey(CStr(oMinutes.dsMain.MinutesItem.Single(Function(i) Not i.IsAttachmentIDNull).MinutesItemID))
        oAttachment.Selected = True
        ClickContextMenu(oMinutes.treeMain, "Link Attachment")
        Assert.AreEqual(CByte(M2Common.AttachmentIncludeOption.IncludeLink), Main.Data.AttachmentGet(aIDs(2)).Attachment.Single().IncludeAgendaID)
        ClickContextMenu(oMinutes.treeMain, "Link Attachment", True)
        Assert.AreEqual(CByte(M2Common.AttachmentIncludeOption.CheckAllDocument), Main.Data.AttachmentGet(aIDs(2)).Attachment.Single().IncludeAgendaID)
        Assert.IsFalse(lMessages.Any(Function(m) m.Contains("rror")), String.Join(" | ", lMessages))
    End Sub

    ''' <summary>Link Attachment on the attachment while an item is not saved yet: the attachment's updates store no item, so the save stores it once.</summary>
    <Test>
    Public Sub LinkAttachmentStoresNoUnsavedItemAgain()
        Dim aIDs = MeetingWithAFile()
        Dim oMinutes = MinutesFilledFromTheAgenda(aIDs)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        oMinutes.treeMain.GetNodeByKey(CStr(oMinutes.dsMain.MinutesItem.Single(Function(i) Not i.IsAttachmentIDNull).MinutesItemID)).Selected = True
        ClickContextMenu(oMinutes.treeMain, "Link Attachment")
        ClickContextMenu(oMinutes.treeMain, "Link Attachment", True)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual(3, Main.Data.MinutesGet(0, CInt(aIDs(0))).MinutesItem.Count, "The file, its attachment and the statement, each once.")
    End Sub

    ''' <summary>The outline's menu shows the selected item's own state: Consent Agenda is offered for a section, ticked for a consent agenda, and not for a file's item.</summary>
    <Test>
    Public Sub TheOutlinesMenuOffersConsentAgendaForASectionTickedAsTheItemIs()
        Dim oMinutes = MinutesWithTheFile(MeetingWithAFile())
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeNewSection")
        ClickContextMenu(oMinutes.treeMain, "Consent Agenda") ' on the second section, just added
        Dim oTool = CType(oMinutes.tbForm.Tools("MinutesTreeConsentAgenda"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
        For i = 0 To 2
            oMinutes.treeMain.Nodes(i).Selected = True
            ClickContextMenu(oMinutes.treeMain, Nothing)
            CollectionAssert.AreEqual({i > 0, i = 2}, {oTool.SharedProps.Enabled, oTool.Checked}, "Offered, ticked: " & oMinutes.treeMain.Nodes(i).Text)
        Next
    End Sub

    ''' <summary>The Delete key on an item asks as the outline menu's Delete does (real X input: the item clicked, Delete): No keeps it, Yes deletes it, and the save stores that.</summary>
    <Test>
    Public Sub TheDeleteKeyAsksThenDeletesTheItemAndTheSaveStoresIt()
        Dim oMinutes = OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        For Each iAnswer In {DialogResult.No, DialogResult.Yes}
            ClientSession.ClickNode(oMinutes.treeMain.Nodes(0), 500)
            ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f) f.DialogResult = iAnswer)
            ClientSession.PressKeys(1500, "Delete")
            Assert.AreEqual(If(iAnswer = DialogResult.No, 2, 1), oMinutes.treeMain.Nodes.Count, "Asked, answered " & iAnswer.ToString())
        Next
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        CollectionAssert.AreEqual({"Motion"}, Main.Data.MinutesGet(oMinutes.dsMain.Minutes.Single().MinutesID, 0).MinutesItem.Select(Function(i) i.Title).ToArray())
    End Sub

    ''' <summary>
    ''' The Minutes Maker closed with View > Full Title and Wrap Titles on reopens with both on: ticked in the View menu, the file's
    ''' item drawn with its full title, wrapped.
    ''' </summary>
    <Test>
    Public Sub FullTitleAndWrapTitlesLeftOnAreOnWhenTheMinutesMakerReopens()
        Dim aIDs = MeetingWithAFile()
        Dim oMinutes = MinutesWithTheFile(aIDs)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ClientSession.ClickMenu(oMinutes, "View", "Full Title")
        ClientSession.ClickMenu(oMinutes, "View", "Wrap Titles")
        ClientSession.CloseOpenForms()
        oMinutes = OpenNewMinutes(CInt(aIDs(0)))
        For Each sTool In {"MinutesViewFullTitle", "MinutesViewWrapTitle"}
            Assert.IsTrue(MTCUtil.InfragisticsUtil.GetCheckTool(oMinutes.tbForm, sTool, False).Checked, sTool & " is ticked.")
        Next
        StringAssert.Contains(Main.Data.ResolutionGet(aIDs(1)).Resolution.Single().Title, oMinutes.treeMain.Nodes(0).Text)
        Assert.AreEqual(Infragistics.Win.DefaultableBoolean.True, oMinutes.treeMain.Nodes(0).Override.Multiline)
    End Sub

    ''' <summary>After each test: the windows closed and View > Full Title and Wrap Titles, which the Minutes Maker keeps as it closes, put off again.</summary>
    <TearDown>
    Public Sub PutViewTitlesOff()
        ClientSession.CloseOpenForms()
        Main.App.MinutesMakerViewFullTitle = False
        Main.App.MinutesMakerViewWrapTitle = False
        Main.App.SaveUserOptions()
    End Sub

    ''' <summary>
    ''' View > Full Title shows the file item's full title in the outline and View > Wrap Titles wraps the titles; the toolbar's
    ''' Changes shows the items changed (the file just added) and, clicked again, the item's editor.
    ''' </summary>
    <Test>
    Public Sub ViewFullTitleWrapTitlesAndChanges()
        Dim aIDs = MeetingWithAFile()
        Dim oMinutes = MinutesWithTheFile(aIDs)
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.ClickMenu(oMinutes, "View", "Full Title")
        StringAssert.Contains(Main.Data.ResolutionGet(aIDs(1)).Resolution.Single().Title, oMinutes.treeMain.Nodes(0).Text)
        Dim iLine = oMinutes.treeMain.Nodes(0).Bounds.Height
        ClientSession.ClickMenu(oMinutes, "View", "Wrap Titles")
        Assert.AreEqual(Infragistics.Win.DefaultableBoolean.True, oMinutes.treeMain.Nodes(0).Override.Multiline)
        Assert.Greater(oMinutes.treeMain.Nodes(0).Bounds.Height, iLine, "The full title is drawn wrapped, on more lines than one.")
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesViewChanges")
        Assert.IsTrue(oMinutes.tabDetails.Tabs("Changes").Selected, "Changes shows the changed items.")
        CollectionAssert.AreEqual({aIDs(1)}, oMinutes.gridChanges.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Where(Function(r) Not r.HiddenResolved).Select(Function(r) CLng(r.Cells("ResolutionID").Value)).ToArray())
        ClientSession.ClickTool(oMinutes, oMinutes.tbForm, "MinutesViewChanges")
        Assert.IsTrue(oMinutes.tabDetails.Tabs("MinutesItem").Selected, "Changes again shows the item.")
    End Sub

    ''' <summary>
    ''' Add > Public Speakers shows the Speakers page; an earlier meeting's generated minutes, picked in the Minutes list (its menu's Refresh List), open in
    ''' the document window from its menu's View Minutes (Full); the Legislative Files list's Choose Columns hides a column unticked.
    ''' </summary>
    <Test>
    Public Sub AddSpeakersViewFullMinutesAndChooseColumns()
        Dim dEarlier = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim oEarlier = OpenNewMinutes(ClientSession.AddMeeting(dEarlier))
        ClientSession.ClickTool(oEarlier.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oEarlier.tbForm, "FileSave")
        GenerateText(oEarlier, False)
        ClientSession.ClickTool(oEarlier.tbForm, "FileSave")
        Dim iEarlier = oEarlier.dsMain.Minutes.Single().MinutesID
        ClientSession.CloseOpenForms() ' and the message boxes no more answered
        ClientSession.StartMessageWatch()
        Dim ds = Main.Data.MinutesGet(iEarlier, 0) ' finalized (the Minutes list offers minutes of statuses 20 to 109)
        ds.Minutes.FindByMinutesID(iEarlier).MinutesStatusID = M2Common.MinutesStatus.Finalized
        Main.Data.MinutesUpdate(CType(ds.GetChanges, M2Common.DB))
        Dim oMinutes = OpenNewMinutes(ClientSession.AddMeeting(dEarlier.AddDays(7)))
        ClientSession.ClickMenu(oMinutes, "Add", "Public Speakers")
        Assert.IsTrue(oMinutes.tabDetails.Tabs("Speakers").Selected, "The Speakers page shows.")
        oMinutes.tabDetails.Tabs("Minutes").Selected = True
        ClickContextMenu(oMinutes.gridMinutes, "Refresh List")
        oMinutes.gridMinutes.Selected.Rows.Clear()
        oMinutes.gridMinutes.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(oMinutes.gridMinutes, "MinutesID", CStr(iEarlier)))
        Dim sOpened As String = Nothing
        ClientSession.OnShown(Of frmEditWordDocument)(Sub(f)
                                                          sOpened = f.OriginalPath
                                                          f.cmdOK.PerformClick()
                                                      End Sub)
        ClickContextMenu(oMinutes.gridMinutes, "View Minutes (Full)")
        Assert.AreEqual(Main.Data.GetCachedFilePath(M2Common.DataFileType.Minutes, iEarlier, Nothing), sOpened)
        oMinutes.tabDetails.Tabs("Resolutions").Selected = True
        Dim sUnticked As String = Nothing
        ClientSession.OnDialog("Form", Sub(f)
                                           Dim oList = f.Controls.OfType(Of CheckedListBox).Single()
                                           sUnticked = CStr(oList.Items(0))
                                           oList.SetItemChecked(0, False)
                                           f.Close()
                                       End Sub)
        ClickContextMenu(oMinutes.gridResolutions, "Choose Columns")
        Assert.IsTrue(oMinutes.gridResolutions.DisplayLayout.Bands(0).Columns.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridColumn).First(Function(c) If(c.Header.Caption, c.Key) = sUnticked).Hidden, "The column unticked is hidden.")
    End Sub

    ''' <summary>
    ''' Generate > a report of a template meant for the minutes' reports builds that report; the heading's menu lists the group's
    ''' completed meetings, and the one picked opens in the Minutes Maker.
    ''' </summary>
    <Test>
    Public Sub GenerateBuildsAReportAndTheHeadingsMeetingsOpenAnother()
        Dim dDay = New Date(2300, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim iDone = ClientSession.AddMeeting(dDay)
        Dim ds = Main.Data.MeetingGet(iDone, Nothing, Nothing, Nothing, 0)
        ds.Meeting(0).MeetingStatusID = M2Common.MeetingStatus.Complete
        Main.Data.MeetingUpdate(ds)
        Dim sReport = ClientSession.UniqueName("Report")
        ds = New M2Common.DB
        Dim oTemplate = ds.Template.NewTemplateRow, oUsage = ds.TemplateUsage.NewTemplateUsageRow
        oTemplate.TemplateName = sReport : oTemplate.TemplateTypeID = CByte(M2Common.TemplateType.Minutes) : oTemplate.FileFormat = "docx"
        oTemplate.FileData = ClientSession.WriteDocx(sReport) : oTemplate.Inactive = False : oTemplate.Created = Now
        ds.Template.AddTemplateRow(oTemplate)
        oUsage.TemplateID = oTemplate.TemplateID : oUsage.TemplateTypeID = CByte(M2Common.TemplateType.Minutes) : oUsage.ReportName = sReport
        ds.TemplateUsage.AddTemplateUsageRow(oUsage)
        Main.Data.TemplateUpdate(ds)
        Dim oMinutes = OpenNewMinutes(ClientSession.AddMeeting(dDay.AddDays(7)))
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickMenu(oMinutes, "Generate", sReport)
        StringAssert.Contains(sReport, New Aspose.Words.Document(Main.Data.GetWorkFilePath(M2Common.DataFileType.Minutes, oMinutes.dsMain.Minutes.Single().MinutesID, "doc")).GetText(), String.Join(" | ", lMessages))
        ClientSession.AnswerMessageBoxes(DialogResult.No)
        Dim oDone = Main.Data.Cache.Meeting.FindByMeetingID(iDone)
        ClickContextMenu(oMinutes.lblHeading, oDone.MeetingDate.ToString("MM/dd/yyyy hh:mm tt (ddd)") & " - " & oDone.MeetingTypeRow.MeetingTypeName)
        Assert.AreEqual(iDone, Main.App.Minutes.dsMain.Minutes.Single().MeetingID)
    End Sub

    ''' <summary>The Speakers list's menu is made for the row picked: with the speaker picked it offers Edit Speaker and Delete Public Speaker, with none neither.</summary>
    <Test>
    Public Sub TheSpeakersMenuOffersTheCommandsOfThePickedSpeaker()
        Dim oMinutes = MinutesWithASignedUpSpeaker()
        oMinutes.tabDetails.Tabs("Speakers").Selected = True
        oMinutes.gridSpeakers.ActiveRow = Nothing
        CollectionAssert.IsNotSupersetOf(ClickContextMenu(oMinutes.gridSpeakers, Nothing), {"Edit"}, "Nothing picked, nothing to edit.")
        oMinutes.gridSpeakers.ActiveRow = oMinutes.gridSpeakers.Rows(0)
        CollectionAssert.IsSupersetOf(ClickContextMenu(oMinutes.gridSpeakers, Nothing), {"Edit Speaker", "Delete Public Speaker"})
    End Sub

    ''' <summary>A speaker's item's Position, clicked and edited, offers its list (-, Against, For); For, then - (no position), picked from the drop-down by clicks, is what Save stores.</summary>
    <Test>
    Public Sub ASpeakersItemsPositionIsPickedFromItsListAndSaved()
        Dim oMinutes = MinutesWithASignedUpSpeaker()
        Dim iMeeting = oMinutes.dsMain.Minutes.Single().MeetingID
        oMinutes.WindowState = FormWindowState.Maximized ' the item's Position in the main window, however many windows opened before it
        oMinutes.tabDetails.Tabs("Speakers").Selected = True
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        For Each oPick In {(2, CType(True, Boolean?)), (0, CType(Nothing, Boolean?))}
            ClientSession.DoEvents()
            Dim oView = oMinutes.gridSpeakers.Controls.OfType(Of DataGridView).Single.Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid).Single(Function(g) g.Visible).Controls.OfType(Of DataGridView).Single
            Dim oCell = oView.GetCellDisplayRectangle(oView.Columns("Position").Index, 0, False)
            ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
            ClientSession.ClickTool(oMinutes.tbForm, "SpeakerSignupEdit")
            Assert.IsInstanceOf(Of ComboBox)(oView.EditingControl, "Position is edited in a drop-down.")
            Dim oCombo = DirectCast(oView.EditingControl, ComboBox)
            CollectionAssert.AreEqual({"-", "Against", "For"}, oCombo.Items)
            ClientSession.ClickScreen(oCombo.PointToScreen(New Point(oCombo.Width - 8, oCombo.Height \ 2)), 500)
            ClientSession.ClickScreen(oCombo.PointToScreen(New Point(20, oCombo.Height + oCombo.ItemHeight * (2 * oPick.Item1 + 1) \ 2)), 500)
            ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
            Assert.AreEqual(oPick.Item2, oService.GetSpeakers(iMeeting).Single().Items.Single().Details.SpeakerApproves, oCombo.Items(oPick.Item1).ToString())
        Next
    End Sub

    ''' <summary>Down through the outline from its first node (real X keys): each node's editor page, selected by code, leaves the keyboard in the outline, and Down reaches the last node.</summary>
    <Test>
    Public Sub DownWalksTheWholeOutlineThroughItsEditorPages()
        Dim oMinutes = OpenNewMinutes()
        For Each sTool In {"MinutesAddRollCall", "MinutesAddStatement", "MinutesAddMotion"}
            ClientSession.ClickTool(oMinutes.tbForm, sTool)
        Next
        ClientSession.ClickNode(oMinutes.treeMain.Nodes(0), 500)
        ClientSession.PressKeys(Function() oMinutes.treeMain.ActiveNode Is oMinutes.treeMain.Nodes(2), "Down", "Down")
        Assert.AreSame(oMinutes.treeMain.Nodes(2), oMinutes.treeMain.ActiveNode)
    End Sub

    ''' <summary>
    ''' Roll call: a member's status picked from its drop-down, then another member's title typed (real X clicks and keys), each left in edit (no Tab)
    ''' as Actions > Auto Fill adds a new member who stands above them: Save stores each value on its own member, none on a new one.
    ''' </summary>
    <Test>
    Public Sub AnAttendanceValueLeftInEditAsAutoFillAddsAMemberIsStoredOnItsOwnMember()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iMeeting = EditorFormsTests.AddMeetingOfNewGroup()
        Dim aMembers As New List(Of String) From {AddVoter(iMeeting, 5), AddVoter(iMeeting, 6)}
        Dim oMinutes = OpenNewMinutes(iMeeting)
        oMinutes.WindowState = FormWindowState.Maximized ' the roll call's Status in the main window
        For Each sTool In {"MinutesAddRollCall", "MinutesFillAttendance", "MinutesTreeAllPresent"}
            ClientSession.ClickTool(oMinutes.tbForm, sTool)
        Next
        ClientSession.ClickNode(oMinutes.treeMain.Nodes(0), 500)
        Dim oView = oMinutes.gridAttendance.Controls.OfType(Of DataGridView).Single
        Dim fnClick = Sub(sMember As String, sColumn As String)
                          Dim oAt = oView.GetCellDisplayRectangle(oView.Columns(sColumn).Index, oView.Rows.Cast(Of DataGridViewRow).Single(Function(r) Convert.ToString(r.Cells("FullName").Value).EndsWith(sMember)).Index, False)
                          ClientSession.ClickScreen(oView.PointToScreen(New Point(oAt.X + oAt.Width \ 2, oAt.Y + oAt.Height \ 2)), 500)
                      End Sub
        fnClick(aMembers(0), "AttendanceStatusID")
        Dim oCombo = DirectCast(oView.EditingControl, ComboBox)
        ClientSession.ClickScreen(oCombo.PointToScreen(New Point(oCombo.Width - 8, oCombo.Height \ 2)), 500)
        ClientSession.ClickScreen(oCombo.PointToScreen(New Point(20, oCombo.Height + oCombo.ItemHeight * (2 * oCombo.FindStringExact("Excused") + 1) \ 2)), 500)
        aMembers.Add(AddVoter(iMeeting, 1))
        ClientSession.ClickMenu(oMinutes, "Actions", "Auto Fill")
        fnClick(aMembers(1), "Title")
        ClientSession.PressKeys(500, "v", "i", "c", "e")
        aMembers.Add(AddVoter(iMeeting, 2))
        ClientSession.ClickMenu(oMinutes, "Actions", "Auto Fill")
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesTreeMarkRemainingAbsent")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")

        Dim aSaved = Main.Data.MinutesGet_Wizard(0, iMeeting, String.Empty, MinuteTraqService.MeetingFilter.ItemsOnly).Attendance.Select("MeetingID=" & iMeeting).Cast(Of DB_1_0.AttendanceRow).ToList
        Assert.AreEqual("Excused/ Present/vice Absent/ Absent/", String.Join(" ", aMembers.Select(Function(s) aSaved.Where(Function(r) r.FullName.EndsWith(s)).Select(Function(r) CType(r.AttendanceStatusID, AttendanceStatus).ToString & "/" & If(r.IsTitleNull, "", r.Title)).Single)), "Each member's status and title as saved. " & String.Join(" | ", oBoxes))
    End Sub

End Class

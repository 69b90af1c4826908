Imports NUnit.Framework

''' <summary>
''' The agenda wizard of a new meeting (Main.App.OpenAgenda(0, MeetingID), as its command opens it) and its own tools,
''' against the stand-in server (ClientSession): the tools add two sections and an item of each kind, which Save keeps
''' through closing and reopening; Next/Previous Meeting open the neighbouring meetings of the group; Generate builds the
''' agenda document (011, from the supplied default templates) holding the items, Publish keeps the date and versions
''' set, and the agenda reopened with its documents closes without asking; one generated after another agenda was opened
''' numbers only its own items; an agenda's legislative files show, reopen and
''' are numbered (those of a new agenda too, a type that never resets counting on from agenda to agenda). Needs a
''' display (Xvfb).
''' </summary>
<TestFixture>
Public Class AgendaWizardTests
    Inherits ClientSessionFixture

    ''' <summary>A day no other test's meetings use.</summary>
    Private Shared Function UniqueDay() As Date
        Return Today.AddYears(300).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
    End Function

    ''' <summary>
    ''' The new meeting's agenda in the wizard, with a consent agenda, a roll call, two sections, a statement and a motion
    ''' added by their tools (a message box that nobody answers fails the test in CloseOpenForms).
    ''' </summary>
    Private Shared Function NewAgendaWithItems(iMeeting As Integer) As frmAgenda
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        For Each sTool In {"AgendaAddConsentAgenda", "AgendaAddRollCall", "AgendaTreeNewSection", "AgendaTreeNewSection", "AgendaAddStatementBlank", "AgendaAddMotionBlank"}
            ClientSession.ClickTool(frm.tbForm, sTool)
        Next
        Return frm
    End Function

    ''' <summary>The new meeting's agenda with its items, the item editor open on the item at that place of the outline.</summary>
    Private Shared Function NewAgendaWithTheEditorOn(iMeeting As Integer, iNode As Integer) As frmAgenda
        Dim frm = NewAgendaWithItems(iMeeting)
        frm.treeMain.Nodes(iNode).Selected = True
        ClientSession.ClickTool(frm.tbForm, "AgendaEditMode")
        Return frm
    End Function

    <Test>
    Public Sub NewAgendaKeepsItsItemsThroughSaveCloseAndReopen()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithItems(iMeeting)
        Assert.AreEqual(6, frm.treeMain.Nodes.Count, "The tree shows an item of each kind.")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, "The saved agenda closes.")

        Main.App.OpenAgenda(0, iMeeting)
        ClientSession.DoEvents()
        CollectionAssert.AreEqual({"I. Consent Agenda", "II. Roll Call", "III. New Section", "IV. New Section", "V. Statement", "VI. Motion"}, Main.App.Agenda.treeMain.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Select(Function(n) n.Text).ToArray())
        ' No message box came up (one the watch closed fails the test here).
        ClientSession.CloseOpenForms()
        Assert.AreEqual(6, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Count, "The server holds each item once.")
    End Sub

    ''' <summary>A new agenda's first save with the tree focused on a section just added, a file listed beside it: no error, the tree keeps the section, and the agenda is then generated (the section's node under its temporary key no longer selected).</summary>
    <Test>
    Public Sub FirstSaveWithTheTreeOnANewSectionKeepsTheTreeAndGenerates()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, ClientSession.NewLegiFileType(), M2Common.ResolutionStatus.Submitted)
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeNewSection")
        frm.treeMain.Nodes(0).EndEdit(False)
        frm.treeMain.Nodes(0).Selected = True
        frm.treeMain.Focus()
        ClientSession.ClickTool(frm.tbForm, "FileSave")

        CollectionAssert.IsEmpty(oMessages)
        Assert.AreEqual(1, frm.treeMain.Nodes.Count, "The tree shows the saved section.")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Count)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        StringAssert.StartsWith("Agenda Generated", oMessages.Single())
    End Sub

    ''' <summary>A new section's title typed and left in its edit box, then the toolbar's Save: no edit box stays over the outline and a click on it gives no error; another section renamed with Return is saved.</summary>
    <Test>
    Public Sub ATitleLeftInEditAndSavedLeavesNoEditBoxAndTheOutlineGoesOn()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeNewSection")
        ClientSession.PressKeys(500, "o", "p", "e", "n")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.IsFalse(frm.treeMain.Controls.OfType(Of TextBox).Any(Function(c) c.Visible), "No edit box stays over the outline.")
        ClientSession.ClickNode(frm.treeMain.Nodes(0), 500) ' an error here fails the test as it ends
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeNewSection")
        ClientSession.PressKeys(500, "b", "u", "d", "g", "e", "t", "Return")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ClientSession.ClickNode(frm.treeMain.Nodes(1), 500)
        CollectionAssert.AreEqual({"New Section", "budget"}, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("", "ItemNum").Select(Function(r) r("Title")))
    End Sub

    ''' <summary>Save while the item editor shows a newly added item: the editor goes on with the saved item, whose title typed then is saved on closing.</summary>
    <Test>
    Public Sub SaveWithTheEditorOnANewItemGoesOnWithTheSavedItem()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithTheEditorOn(iMeeting, 0)
        ClientSession.ClickTool(frm.tbForm, "AgendaAddStatementBlank")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        frm.txtTitle.Text = "Budget hearing"
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, "The saved agenda closes. " & String.Join(" | ", oMessages))
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Title = 'Budget hearing'").Length)
    End Sub

    ''' <summary>A title typed into the item editor and saved by the toolbar's Save while the box has the focus is kept.</summary>
    <Test>
    Public Sub ATitleTypedInTheEditorIsSavedByTheToolbarsSave()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithTheEditorOn(iMeeting, 4)
        frm.txtTitle.Text = "Budget hearing"
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Title = 'Budget hearing'").Length)
    End Sub

    ''' <summary>A duration typed into the Time grid and saved by the toolbar's Save while the cell is in edit mode is kept, before and after the new agenda's first save.</summary>
    <Test>
    Public Sub ADurationTypedInTheTimeGridIsSavedByTheToolbarsSave()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "AgendaTimeMode")
        frm.gridTime.Controls.OfType(Of DataGridView).Single.EditingControl.Text = "15"
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Duration = 900").Length)
        ' The first save gave the new agenda its key: the grid still lists its items, and a second duration is kept too.
        MTCUtil.InfragisticsUtil.Grid_EditCell(frm.gridTime, 1, "DurationMin")
        frm.gridTime.Controls.OfType(Of DataGridView).Single.EditingControl.Text = "20"
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Duration = 1200").Length)
    End Sub

    ''' <summary>
    ''' A duration typed into the Time grid for the item the editor shows is kept by the toolbar's Save, with the editor shown
    ''' again before it or not, and by closing: the editor's old duration is not written over it.
    ''' </summary>
    <Test>
    Public Sub ADurationTypedInTheTimeGridForTheEditorsItemIsSavedByTheToolbarsSave()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithTheEditorOn(iMeeting, 4)
        Dim fnType = Sub(sMinutes As String)
                         ClientSession.ClickTool(frm.tbForm, "AgendaTimeMode")
                         Dim oRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridTime, "AgendaItemID", CStr(DirectCast(frm, IFormWithOutline).CurrentItem.ID))
                         MTCUtil.InfragisticsUtil.Grid_EditCell(frm.gridTime, oRow.Index, "DurationMin")
                         frm.gridTime.Controls.OfType(Of DataGridView).Single.EditingControl.Text = sMinutes
                     End Sub
        fnType("15")
        ClientSession.ClickTool(frm.tbForm, "AgendaEditMode")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Duration = 900").Length, "Typed, then the editor shown.")
        fnType("20")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        frm.Close()
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Duration = 1200").Length, "Typed and saved from the grid, then closed.")
    End Sub

    ''' <summary>Next Meeting while the item editor shows an item: the wizard then closes.</summary>
    <Test>
    Public Sub NextMeetingWithTheEditorOnAnItemLetsTheWizardClose()
        Dim dDay = UniqueDay()
        ClientSession.AddMeeting(dDay.AddDays(1))
        Dim frm = NewAgendaWithTheEditorOn(ClientSession.AddMeeting(dDay), 4)
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.No)
        frm.cmdNextMeeting.PerformClick()
        ClientSession.DoEvents()
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, "The wizard closes. " & String.Join(" | ", oMessages))
    End Sub

    ''' <summary>
    ''' View > Full Title and Wrap Titles redraw the wizard's outline at once, on and off: the file's item shows its full title,
    ''' then wrapped on more lines than one, then its short title on one line again; the menu's ticks follow.
    ''' </summary>
    <Test>
    Public Sub FullTitleAndWrapTitlesRedrawTheOutlineAtOnceOnAndOff()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim iFile = LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, ClientSession.NewLegiFileType(), M2Common.ResolutionStatus.Submitted)
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        frm.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridResolutions, "ResolutionID", CStr(iFile)))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.gridResolutions, {EventArgs.Empty})
        ClientSession.DoEvents()
        Dim iLine = frm.treeMain.Nodes(0).Bounds.Height
        ClientSession.ClickMenu(frm, "View", "Full Title")
        StringAssert.Contains(Main.Data.ResolutionGet(iFile).Resolution.Single().Title, frm.treeMain.Nodes(0).Text)
        ClientSession.ClickMenu(frm, "View", "Wrap Titles")
        Assert.Greater(frm.treeMain.Nodes(0).Bounds.Height, iLine, "The full title is drawn wrapped.")
        ClientSession.ClickMenu(frm, "View", "Full Title")
        StringAssert.EndsWith(": Parks levy", frm.treeMain.Nodes(0).Text)
        Assert.AreEqual(iLine, frm.treeMain.Nodes(0).Bounds.Height, "The short title, wrapped, takes one line.")
        ClientSession.ClickMenu(frm, "View", "Wrap Titles")
        Assert.AreEqual(Infragistics.Win.DefaultableBoolean.False, frm.treeMain.Nodes(0).Override.Multiline)
        For Each sTool In {"AgendaViewFullTitle", "AgendaViewWrapTitle"}
            Assert.IsFalse(MTCUtil.InfragisticsUtil.GetCheckTool(frm.tbForm, sTool, False).Checked, sTool & " is unticked.")
        Next
    End Sub

    ''' <summary>
    ''' Agenda Tree > Sort > By Title on the motion and a legislative file, clicked and Ctrl+clicked while the item editor is
    ''' open: the file moves above the motion, each shown once, and the saved agenda holds that order numbered without a gap.
    ''' </summary>
    <Test>
    Public Sub SortByTitleWithTheEditorOnMovesTheSelectedItemsAndSavesTheirOrder()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim iFile = LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, ClientSession.NewLegiFileType(), M2Common.ResolutionStatus.Submitted)
        Dim frm = NewAgendaWithTheEditorOn(iMeeting, 5)
        frm.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridResolutions, "ResolutionID", CStr(iFile)))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.gridResolutions, {EventArgs.Empty})
        ClientSession.DoEvents()
        ' A statement below the file, for the tree to select in the file's place while the file moves.
        ClientSession.ClickTool(frm.tbForm, "AgendaAddStatementBlank")
        ' The motion clicked, then the file with Ctrl held (which Mono reads from its X keyboard's key state).
        frm.treeMain.Nodes(5).Selected = True
        Dim oKeyboard = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        Dim aKeys = DirectCast(oKeyboard.GetType().GetField("key_state_table", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(oKeyboard), Byte())
        aKeys(Keys.ControlKey) = &H80
        frm.treeMain.ActiveNode = frm.treeMain.Nodes(6)
        aKeys(Keys.ControlKey) = 0
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeSortTitle")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        CollectionAssert.AreEqual({"V. Statement", "VI. " & iFile & " : Parks levy", "VII. Motion", "VIII. Statement"}, frm.treeMain.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Skip(4).Select(Function(n) n.Text).ToArray())
        Dim aSaved = Main.Data.AgendaGet(0, iMeeting).AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).OrderBy(Function(i) i.Sort).ToArray()
        CollectionAssert.AreEqual({1, 2, 3, 4, 5, 6, 7, 8}, aSaved.Select(Function(i) CInt(i.Sort)).ToArray())
        Assert.AreEqual(iFile, aSaved(5).ResolutionID, "The file is saved above the motion.")
    End Sub

    ''' <summary>The main window's Save saves the wizard's agenda.</summary>
    <Test>
    Public Sub TheMainWindowsSaveSavesTheAgenda()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        NewAgendaWithItems(iMeeting)
        ClientSession.ClickMainTool("FileSave")
        Assert.AreEqual(6, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Count)
    End Sub

    <Test>
    Public Sub NextAndPreviousMeetingOpenTheNeighbouringMeetingsOfTheGroup()
        Dim dDay = UniqueDay()
        Dim iBefore = ClientSession.AddMeeting(dDay), iMeeting = ClientSession.AddMeeting(dDay.AddDays(2)), iAfter = ClientSession.AddMeeting(dDay.AddDays(4))
        ' A meeting of another group between them is passed over.
        Dim iGroup = Main.Data.Cache.Meeting.FindByMeetingID(iMeeting).DepartmentID
        Dim ds As New M2Common.DB
        Dim oOther = ds.Meeting.NewMeetingRow
        oOther.DepartmentID = CInt(Main.Data.Cache.Department.Select("MeetingGroup = True AND DepartmentID <> " & iGroup)(0)("DepartmentID"))
        oOther.MeetingTypeID = Main.Data.Cache.MeetingType(0).MeetingTypeID
        oOther.MeetingStatusID = M2Common.MeetingStatus.Scheduled
        oOther.MeetingDate = dDay.AddDays(3)
        ds.Meeting.AddMeetingRow(oOther)
        Main.Data.MeetingUpdate(ds)

        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.No) ' the untouched new agendas are left without asking
        Dim fnTitle = Function(iID As Integer) Main.Data.Cache.Util.GetMeetingDate(iID, "Unknown", "M/d/yyyy h:mm tt") & " Agenda"
        frm.cmdNextMeeting.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual(fnTitle(iAfter), frm.Text, "Next Meeting opens the group's next meeting.")
        frm.cmdPreviousMeeting.PerformClick()
        frm.cmdPreviousMeeting.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual(fnTitle(iBefore), frm.Text, "Previous Meeting opens the group's meeting before.")
        Assert.AreEqual(0, oMessages.Count, String.Join(" | ", oMessages))
    End Sub

    <Test>
    Public Sub GenerateBuildsTheAgendaDocumentHoldingItsItemsAndPublishKeepsTheDateAndVersionsSet()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ' As for a new user, no template is cached yet: the supplied ones come from the server.
        IO.Directory.Delete(IO.Path.GetDirectoryName(Main.Data.GetCachedTemplatePath(0)), True)
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ' Publish & Distribute: the date and versions set in the dialog are kept on the server.
        ClientSession.OnShown(Of frmPublish)(Sub(f)
                                                  f.txtPublish.Value = Today.AddDays(3)
                                                  f.cboWebUploadVersions.SelectedValue = CLng(M2Common.WebUploadVersions.Public)
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ClientSession.ClickTool(frm.tbForm, "AgendaPublish")
        ' Reopened with its documents, the unchanged agenda closes without asking.
        frm.Close()
        Main.App.OpenAgenda(0, iMeeting)
        ClientSession.DoEvents()
        Main.App.Agenda.Close()
        ClientSession.DoEvents()
        Assert.AreEqual(1, oMessages.Count, String.Join(" | ", oMessages))
        StringAssert.StartsWith("Agenda Generated", oMessages(0))

        ' The document the server keeps for the agenda is the PDF the dialog's "Build the PDF document" asked for
        ' (converted from the Word build), and it holds the items.
        Dim oAgenda = Main.Data.AgendaGet(0, iMeeting).Agenda(0), iAgenda = oAgenda.AgendaID
        With oAgenda
            Assert.AreEqual(Today.AddDays(3), .WebUpload, "The publish date set is kept.")
            Assert.AreEqual(CByte(M2Common.WebUploadVersions.Public), .WebUploadVersions, "The versions set are kept.")
        End With
        Dim sText = StoredAgendaText(iAgenda)
        For Each sTitle In {"Consent Agenda", "Roll Call", "New Section", "Statement", "Motion"}
            StringAssert.Contains(sTitle, sText)
        Next
    End Sub

    ''' <summary>A speaker signed up as the kiosk signs up, put into the speakers' section by Auto Fill All (the agency's autofill By Default Section): Generate builds the agenda, which holds the speaker.</summary>
    <Test>
    Public Sub GenerateBuildsTheAgendaHoldingTheSpeakersThatAutoFillPutIn()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim oSignup As New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupCreateModel With {.Meeting = New MinuteTraqMisc.LookupModels.Lookup(iMeeting)}
        oSignup.ContactInfo.Name = ClientSession.UniqueName("Speaker")
        Assert.IsTrue(New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected).SignupToSpeak(oSignup).Success)
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "AgendaAddSpeaker")
        MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "Auto Fill All")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        StringAssert.StartsWith("Agenda Generated", oMessages.Single())
        StringAssert.Contains(oSignup.ContactInfo.Name, StoredAgendaText(frm.dsMain.Agenda.Single().AgendaID))
    End Sub

    ''' <summary>A speaker signed up for the meeting as the kiosk signs up (for the agenda's item of that ID, else for none); its name.</summary>
    Private Shared Function SignUpToSpeak(iMeeting As Integer, Optional iAgendaItem As Long = 0) As String
        Dim oSignup As New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupCreateModel With {.Meeting = New MinuteTraqMisc.LookupModels.Lookup(iMeeting)}
        oSignup.ContactInfo.Name = ClientSession.UniqueName("Speaker")
        If iAgendaItem <> 0 Then oSignup.Items = {New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemDetail With {.AgendaItem = New MinuteTraqMisc.LookupModels.Lookup(iAgendaItem)}}
        Assert.IsTrue(New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected).SignupToSpeak(oSignup).Success)
        Return oSignup.ContactInfo.Name
    End Function

    ''' <summary>In a new agenda saved once, the speaker that Auto Fill All then puts into the speakers' section (By Default Section) is saved in the agenda, under that section.</summary>
    <Test>
    Public Sub AutoFillAllAfterANewAgendasFirstSaveStoresTheSpeakersInTheAgenda()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim sName = SignUpToSpeak(iMeeting)
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ClientSession.ClickTool(frm.tbForm, "AgendaAddSpeaker")
        MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "Auto Fill All")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim aItems = Main.Data.AgendaGet(0, iMeeting).AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).ToArray()
        Dim oSection = aItems.Single(Function(i) i.Title = "Public Speakers")
        CollectionAssert.AreEqual({sName}, aItems.Where(Function(i) Not i.IsParentItemIDNull AndAlso i.ParentItemID = oSection.AgendaItemID).Select(Function(i) i.Title).ToArray())
    End Sub

    ''' <summary>A section added in the session, taking sign-ups for itself, is offered in a speaker's new item's drop-down at once; picked there by clicks and saved, it is the item's, shown by its title after the Save and offered again.</summary>
    <Test>
    Public Sub ASectionAddedInTheSessionIsOfferedInASpeakersItemDropDown()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        SignUpToSpeak(iMeeting)
        Dim frm = NewAgendaWithItems(iMeeting)
        frm.WindowState = FormWindowState.Maximized ' its speakers grid on the screen
        MinuteTraqMisc.FieldsWithoutSchema.SetSpeakerSignupPolicy(frm.dsMain.AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).First(Function(i) i.Title = "New Section"), MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSignupOnSectionOnly)
        ClientSession.ClickTool(frm.tbForm, "AgendaAddSpeaker")
        Dim fnNewItemsList = Function() As ComboBox
                                 frm.gridSpeakers.ActiveRow = frm.gridSpeakers.Rows(0)
                                 MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "New Item")
                                 Dim oCombo = DirectCast(frm.gridSpeakers.Controls.OfType(Of DataGridView).Single.Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid).Single.Controls.OfType(Of DataGridView).Single.EditingControl, ComboBox)
                                 CollectionAssert.AreEqual({"-", "III New Section"}, oCombo.Items.Cast(Of Object).Select(Function(i) oCombo.GetItemText(i)).ToArray(), "The drop-down offers the section.")
                                 Return oCombo
                             End Function
        Dim oList = fnNewItemsList()
        ClientSession.ClickScreen(oList.PointToScreen(New Point(oList.Width - 8, oList.Height \ 2)), 500)
        ClientSession.ClickScreen(oList.PointToScreen(New Point(20, oList.Height + oList.ItemHeight * 3 \ 2)), 500)
        Dim oView = frm.gridSpeakers.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickScreen(oView.PointToScreen(oView.GetCellDisplayRectangle(oView.Columns("Name").Index, 0, False).Location + New Size(20, 5)), 500) ' the speaker's name: the item's cell left
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim oService As New ElteVia.RemoteClient.SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() Main.Data.Connected)
        CollectionAssert.AreEqual({"New Section"}, oService.GetSpeakers(iMeeting).Single().Items.Select(Function(i) i.Details.AgendaItem.Name).ToArray())
        Assert.AreEqual("III New Section", frm.gridSpeakers.Rows(0).ChildBands(0).Rows(0).Cells("ItemOrSection").Text, "The saved item shows its section's title.")
        fnNewItemsList()
    End Sub

    ''' <summary>A new meeting's agenda whose two sections take sign-ups, saved, a kiosk sign-up for each section, the wizard opened again (frm). Gives the speakers' names.</summary>
    Private Shared Function AgendaWithASpeakerSignedUpForEachSection(ByRef frm As frmAgenda) As String()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        frm = NewAgendaWithItems(iMeeting)
        For Each oSection In frm.dsMain.AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Where(Function(i) i.Title = "New Section")
            MinuteTraqMisc.FieldsWithoutSchema.SetSpeakerSignupPolicy(oSection, MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSignupOnSectionOnly)
        Next
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        frm.Close()
        Dim aNames = Main.Data.AgendaGet(0, iMeeting).AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Where(Function(i) i.Title = "New Section").OrderBy(Function(i) i.ItemNum).Select(Function(i) SignUpToSpeak(iMeeting, i.AgendaItemID)).ToArray()
        Main.App.OpenAgenda(0, iMeeting)
        frm = Main.App.Agenda
        frm.WindowState = FormWindowState.Maximized ' its tree and speakers grid on the screen
        ClientSession.DoEvents()
        Return aNames
    End Function

    ''' <summary>
    ''' By Item (the agency's Speaker Signup autofill), kiosk sign-ups for the two sections of a saved agenda: the wizard's outline
    ''' shows each speaker under its section, and a click on one gives no error; an item added and saved, Generate makes the agenda;
    ''' a speaker's new item picked by clicks and not yet saved, a section added leaves the grid's menu and the Save without error,
    ''' and the item Auto-Filled stands under its section after the speaker already there.
    ''' </summary>
    <Test>
    Public Sub ByItemTheSpeakersStandUnderTheirItemsAndTheWizardGoesOnAfterASaveAndASectionAdded()
        MinutesMakerTests.ByItem(
            Sub()
                Dim frm As frmAgenda = Nothing
                Dim aNames = AgendaWithASpeakerSignedUpForEachSection(frm)
                Dim fnUnder = Function(iSection As Integer) frm.treeMain.Nodes(2 + iSection).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
                CollectionAssert.AreEqual({aNames(0)}, fnUnder(0), "The first section's speaker stands under it.")
                CollectionAssert.AreEqual({aNames(1)}, fnUnder(1), "The second section's speaker stands under it.")
                Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
                ClientSession.ClickNode(frm.treeMain.Nodes(2).Nodes(0), 500)
                ClientSession.ClickTool(frm.tbForm, "AgendaAddStatementBlank")
                ClientSession.ClickTool(frm.tbForm, "FileSave")
                ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
                ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
                StringAssert.StartsWith("Agenda Generated", String.Join(" | ", oMessages))

                ClientSession.ClickTool(frm.tbForm, "AgendaAddSpeaker")
                Dim oSpeaker = frm.gridSpeakers.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("Name").Value) = aNames(0))
                frm.gridSpeakers.ActiveRow = oSpeaker
                MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "New Item")
                Dim oList = DirectCast(frm.gridSpeakers.Controls.OfType(Of DataGridView).Single.Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid).First(Function(g) g.Controls.OfType(Of DataGridView).Single.EditingControl IsNot Nothing).Controls.OfType(Of DataGridView).Single.EditingControl, ComboBox)
                ClientSession.ClickScreen(oList.PointToScreen(New Point(oList.Width - 8, oList.Height \ 2)), 500)
                ClientSession.ClickScreen(oList.PointToScreen(New Point(20, oList.Height + oList.ItemHeight * 5 \ 2)), 500)
                Dim oView = frm.gridSpeakers.Controls.OfType(Of DataGridView).Single
                ClientSession.ClickScreen(oView.PointToScreen(oView.GetCellDisplayRectangle(oView.Columns("Name").Index, oSpeaker.Index, False).Location + New Size(20, 5)), 500) ' the speaker's name: the item's cell left
                ClientSession.ClickTool(frm.tbForm, "AgendaTreeNewSection")
                frm.gridSpeakers.ActiveRow = oSpeaker.ChildBands(0).Rows(1)
                MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "Auto-Fill This Item")
                CollectionAssert.AreEqual({aNames(1), aNames(0)}, fnUnder(1), "The speaker's item Auto-Filled stands after the section's first speaker.")
                ClientSession.ClickTool(frm.tbForm, "FileSave")
                Assert.AreEqual(1, oMessages.Count, String.Join(" | ", oMessages))
            End Sub)
    End Sub

    ''' <summary>By Item, with the item editor open, a click on a speaker's node under its section opens the editor on the speaker with no error, and the editor follows the next node clicked.</summary>
    <Test>
    Public Sub ByItemASpeakersNodeClickedWithTheEditorOpenOpensTheEditorOnTheSpeaker()
        MinutesMakerTests.ByItem(
            Sub()
                Dim frm As frmAgenda = Nothing
                Dim sName = AgendaWithASpeakerSignedUpForEachSection(frm)(0)
                ClientSession.ClickNode(frm.treeMain.Nodes(2), 500)
                ClientSession.ClickTool(frm.tbForm, "AgendaEditMode")
                ClientSession.ClickNode(frm.treeMain.Nodes(2).Nodes(0), 500)
                Assert.AreEqual(sName, frm.txtTitle.Text, "The editor shows the speaker.")
                Assert.AreSame(frm.treeMain.Nodes(2).Nodes(0), frm.treeMain.SelectedNode, "The speaker's node stays selected.")
                ClientSession.ClickNode(frm.treeMain.Nodes(3), 500)
                Assert.AreEqual("New Section", frm.txtTitle.Text, "The editor follows the next node.")
            End Sub)
    End Sub

    ''' <summary>A meeting at a location saved in its window with only a name generates its minutes and its agenda.</summary>
    <Test>
    Public Sub AMeetingAtALocationWithOnlyANameGeneratesItsMinutesAndAgenda()
        Dim sLocation = ClientSession.UniqueName("Annex")
        Main.App.OpenMeetingLocation()
        Dim frmLocation = ClientSession.OpenedForm(Of frmMeetingLocation)()
        frmLocation.txtMeetingLocationName.Text = sLocation
        frmLocation.cmdOK.PerformClick()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim dsMeeting = Main.Data.MeetingGet(iMeeting, Nothing, Nothing, Nothing, 0)
        dsMeeting.Meeting(0).MeetingLocationID = CInt(Main.Data.Cache.MeetingLocation.Select("MeetingLocationName = " & M2Common.Util.SQLStr(sLocation))(0)("MeetingLocationID"))
        Main.Data.MeetingUpdate(dsMeeting)

        Dim oMinutes = MinutesMakerTests.OpenNewMinutes(iMeeting)
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddStatement")
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        StringAssert.Contains("Statement", MinutesMakerTests.GenerateText(oMinutes, False))
        oMinutes.Close(True)
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        StringAssert.StartsWith("Agenda Generated", oMessages.Single())
    End Sub

    ''' <summary>The text of the agenda's document that the server keeps, as a second user reads it (no local files).</summary>
    Private Shared Function StoredAgendaText(iAgenda As Integer) As String
        ClientSession.RemoveLocalFiles()
        Main.Data.AgendaGet(iAgenda, 0, #1/2/0001#, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData)
        Dim sText As String = ""
        Using oPdf = PdfSharp.Pdf.IO.PdfReader.Open(Main.Data.GetCachedFilePath(M2Common.DataFileType.Agenda, iAgenda, Nothing), PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
            For Each oPage As PdfSharp.Pdf.PdfPage In oPdf.Pages
                For Each oOp In PdfSharp.Pdf.Content.ContentReader.ReadContent(oPage).OfType(Of PdfSharp.Pdf.Content.Objects.COperator)()
                    sText &= String.Concat(oOp.Operands.OfType(Of PdfSharp.Pdf.Content.Objects.CString).Select(Function(c) c.Value)) & " "
                Next
            Next
        End Using
        Return sText
    End Function

    ''' <summary>An agenda generated after another agenda was opened in the session numbers its own items only.</summary>
    <Test>
    Public Sub AnAgendaGeneratedAfterAnotherWasOpenedNumbersItsItemsFromOne()
        Dim frmOther = NewAgendaWithItems(ClientSession.AddMeeting(UniqueDay()))
        ClientSession.ClickTool(frmOther.tbForm, "FileSave")
        frmOther.Close()
        Dim frm = NewAgendaWithItems(ClientSession.AddMeeting(UniqueDay()))
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim sText = StoredAgendaText(frm.dsMain.Agenda.Single().AgendaID)
        Dim aNumbers = Text.RegularExpressions.Regex.Matches(sText, "(\d+) +(Consent Agenda|Roll Call|New Section|Statement|Motion)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value)
        CollectionAssert.AreEqual({"1", "2", "3", "4", "5", "6"}, aNumbers, sText)
    End Sub

    ''' <summary>Open > Full Agenda opens the generated Word document in the document window, whose Save keeps the items' pages.</summary>
    <Test>
    Public Sub OpenFullAgendaShowsTheGeneratedDocument()
        Dim frm = NewAgendaWithItems(ClientSession.AddMeeting(UniqueDay()))
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f)
                                                            f.chkBuildPDF.Checked = Not f.chkBuildWord.Checked ' the Word build (where none is offered, the PDF one)
                                                            f.cmdOK.PerformClick()
                                                        End Sub)
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        Dim sDocument = ClientSession.OpenedDocument(frm.tbForm, "AgendaOpenFull")
        Assert.AreEqual(Main.Data.GetWorkFilePath(M2Common.DataFileType.Agenda, frm.dsMain.Agenda.Single().AgendaID, "doc"), sDocument(0))
        Assert.AreEqual(frm.Text & " (Full)", sDocument(1))
        Assert.AreEqual(1, lMessages.Count, String.Join(" | ", lMessages))
        StringAssert.StartsWith("Agenda Generated", lMessages(0))
    End Sub

    ''' <summary>The toolbar's Generate, a button with a menu and no arrow, generates the agenda as it is clicked, then drops its menu down.</summary>
    <Test>
    Public Sub GenerateOnTheToolbarBuildsTheAgendaThenDropsItsMenuDown()
        Dim frm = NewAgendaWithItems(ClientSession.AddMeeting(UniqueDay()))
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim lMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        Dim oGenerate = DirectCast(ClientSession.ClickTool(frm, frm.tbForm, "AgendaGenerate2"), ToolStripDropDownItem)
        StringAssert.StartsWith("Agenda Generated", lMessages.Single())
        Assert.IsTrue(oGenerate.DropDown.Visible, "The menu (its reports) drops down.")
        ClientSession.PressKeys(500, "Escape", "Escape") ' the menu closed, then its toolbar left, as a user does (Mono's toolbar keeps the keyboard once the window is gone)
    End Sub

    <Test>
    Public Sub AgendaSyncRunsWithThePlatformSettingsOnceTheLicenceHasTheOption()
        ' The server grants no licence: connected, the platform option is off and no settings are loaded.
        Assert.IsFalse(Main.App.TallerioPlatformIntegrationEnabled)
        Assert.IsNull(Main.App.TallerioSystemSettings)
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaGenerate")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        frm.Close()
        ' published (only a published agenda is synced), and synced as a second user (without the generated files)
        Dim ds = Main.Data.AgendaGet(0, iMeeting)
        ds.Agenda(0).WebUpload = Now.AddMinutes(-1)
        Main.Data.AgendaUpdate(ds)
        ClientSession.RemoveLocalFiles()
        SyncBehindTheLicence(Sub()
                                 Main.App.OpenAgenda(0, iMeeting)
                                 ClientSession.DoEvents()
                                 ClientSession.ClickMenu(Main.App.Agenda, "Actions", "Platform Sync")
                             End Sub,
                             Sub(oPlatform, oSynced, sMessages)
                                 Assert.IsNotNull(oSynced.EventSyncDetails, "The meeting's event is recorded. " & sMessages)
                                 Assert.IsNotNull(oPlatform.GetEventByID(CInt(oSynced.EventSyncDetails.GPRemoteID)).AgendaFile, "The event on the platform the settings name has the agenda's document.")
                             End Sub, iMeeting)
        StringAssert.StartsWith("Agenda Generated", oMessages.Single())
    End Sub

    ''' <summary>
    ''' Runs a platform command (oSync) from behind the licence check: the agency's platform settings on the server (the
    ''' stand-in server as the platform host) and the licence info with the option, as the server would give it. oCheck gets
    ''' the platform, the meeting's sync record and the sync's messages (its progress window closes itself when the sync is
    ''' done, and stays open with an error).
    ''' </summary>
    Friend Shared Sub SyncBehindTheLicence(oSync As Action, oCheck As Action(Of TallerioPlatformClient.GPDataClient, ElteVia.Models.PresentationModels.TallerioModels.MeetingSyncReadModel, String), iMeeting As Integer)
        Using oClient As New Net.WebClient
            oClient.Headers("Authorization") = M2Common.Main.Master.ConnectionInfo.AuthorizationHeader
            oClient.Headers("Content-Type") = "application/json"
            oClient.UploadString("http://" & ClientSession.Server & "/api/Internal/TallerioIntegration/Settings/System", "PATCH",
                                 "{""TallerioPlatformHost"":""" & ClientSession.Server & """,""MemaPresharedKey"":""key"",""MemaPresharedKeyType"":""Bearer""}")
        End Using
        Dim oLicense = New ElteVia.RemoteClient.AgencyPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected).StartupData().LicenseInfo
        Dim sMessages As String = Nothing
        Try
            oLicense.TallerioPlatformIntegrationEnabled = True
            Main.App.LoadTallerioPlatformSettings(oLicense)
            Assert.AreEqual(ClientSession.Server, Main.App.TallerioSystemSettings.TallerioPlatformHost)
            ClientSession.OnShown(Of frmGPProgress)(Sub(f)
                                                        Dim oPoll As New Timer With {.Interval = 100}
                                                        AddHandler oPoll.Tick, Sub()
                                                                                   If Not f.cmdClose.Enabled Then Exit Sub
                                                                                   oPoll.Stop()
                                                                                   sMessages = f.txtMessages.Text
                                                                                   If Not f.IsDisposed Then f.cmdClose.PerformClick()
                                                                               End Sub
                                                        oPoll.Start()
                                                    End Sub)
            ' The test host has no entry assembly, so System.Web took over the configuration once the server was connected
            ' and the host's .config (the caption service's endpoint, as the program's) is no longer read: it is for the sync.
            Dim oChange = GetType(Configuration.ConfigurationManager).GetMethod("ChangeConfigurationSystem", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
            Dim oWebConfig = oChange.Invoke(Nothing, {Activator.CreateInstance(GetType(Configuration.ConfigurationManager).Assembly.GetType("System.Configuration.ClientConfigurationSystem"), True)})
            Try
                oSync()
                oCheck(TallerioPlatformClient.GPDataClient.CreateAndConnect(ClientSession.Server, "key", "Bearer"),
                       New ElteVia.RemoteClient.TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected).GetMeeting(iMeeting), sMessages)
            Finally
                oChange.Invoke(Nothing, {oWebConfig})
            End Try
        Finally
            oLicense.TallerioPlatformIntegrationEnabled = False
            Main.App.LoadTallerioPlatformSettings(oLicense)
        End Try
    End Sub

    <Test>
    Public Sub AnAgendaWithLegislativeFilesReopensWithThemAndNumbersThemInAgendaOrder()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted), LegislativeFileTests.AddFile("Road repair", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)}
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ' The submitted files, double-clicked in the list, become items showing their number (none yet: the ID) and title.
        For Each iFile In aFiles
            frm.gridResolutions.Selected.Rows.Clear()
            frm.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridResolutions, "ResolutionID", CStr(iFile)))
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.gridResolutions, {EventArgs.Empty})
            ClientSession.DoEvents()
        Next
        Dim fnTexts = Function() Main.App.Agenda.treeMain.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).Select(Function(n) n.Text).ToArray()
        CollectionAssert.AreEqual({"I. " & aFiles(0) & " : Parks levy", "II. " & aFiles(1) & " : Road repair"}, fnTexts())
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        frm.Close()
        ClientSession.DoEvents()

        ' Reopened, Number Documents gives the files the next numbers of their type in agenda order, kept on the server.
        Main.App.OpenAgenda(0, iMeeting)
        frm = Main.App.Agenda
        ClientSession.DoEvents()
        CollectionAssert.AreEqual({"I. " & aFiles(0) & " : Parks levy", "II. " & aFiles(1) & " : Road repair"}, fnTexts())
        ClientSession.OnShown(Of frmNumberResolutions)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaNumberResolutionsNew")
        ' Set Document # on the numbered second file: 7 (asked for in an input box).
        frm.treeMain.ActiveNode = frm.treeMain.Nodes(1)
        frm.treeMain.Nodes(1).Selected = True
        ClientSession.OnDialog("Form", Sub(f)
                                           f.Controls.OfType(Of TextBox).Single().Text = "7"
                                           f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                       End Sub)
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeSetResolutionNum")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim iYear = Main.Data.Cache.Meeting.FindByMeetingID(iMeeting).MeetingDate.Year
        CollectionAssert.AreEqual({iYear & "-1", iYear & "-7"}, aFiles.Select(Function(i) Main.Data.ResolutionGet(i).Resolution.FindByResolutionID(i).ResolutionNumFormatted).ToArray())
        CollectionAssert.AreEqual({"I. " & iYear & "-1 : Parks levy", "II. " & iYear & "-7 : Road repair"}, fnTexts())
    End Sub

    ''' <summary>
    ''' A new file of the type given, submitted for a new meeting, double-clicked into that meeting's new agenda, numbered
    ''' by Number Documents and saved: its number as the server keeps it.
    ''' </summary>
    Private Shared Function NumberedOnNewAgenda(iType As Short) As String
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim iFile = LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        frm.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridResolutions, "ResolutionID", CStr(iFile)))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.gridResolutions, {EventArgs.Empty})
        ClientSession.DoEvents()
        ClientSession.OnShown(Of frmNumberResolutions)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaNumberResolutionsNew")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ClientSession.CloseOpenForms()
        Return Main.Data.ResolutionGet(iFile).Resolution.FindByResolutionID(iFile).ResolutionNumFormatted
    End Function

    <Test>
    Public Sub NumberDocumentsNumbersTheFilesOfANewAgenda()
        StringAssert.EndsWith("-1", NumberedOnNewAgenda(ClientSession.NewLegiFileType()))
    End Sub

    <Test>
    Public Sub AFileTypeThatNeverResetsCountsOnFromAgendaToAgenda()
        Dim iType = ClientSession.NewLegiFileType(iPolicy:=M2Common.FormalNumberResetPolicyX.None)
        StringAssert.EndsWith("-1", NumberedOnNewAgenda(iType))
        StringAssert.EndsWith("-2", NumberedOnNewAgenda(iType), "The number stored on the first agenda is counted.")
    End Sub

    <Test>
    Public Sub AnUntouchedNewAgendaClosesWithoutAsking()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        ClientSession.DoEvents()
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        Dim frm As frmAgenda = Main.App.Agenda
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, "The untouched new agenda closes.")
        Assert.AreEqual(0, oMessages.Count, String.Join(" | ", oMessages))
    End Sub

    ''' <summary>A speaker added on the wizard's Public Speakers page (New, the name typed) is kept by Save: the meeting's speakers read anew list it. Another's e-mail
    ''' left in edit, then the toolbar's Save: the wizard goes on (it hung), the speaker is stored as the save has it (it commits no speaker's cell) and the cell's edit is ended;
    ''' Save's shortcut, Ctrl+S, typed with a cell in edit saves too (the grid kept it from the form).</summary>
    <Test>
    Public Sub ASpeakerAddedOnThePublicSpeakersPageIsSavedAlsoWithACellLeftInEdit()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ClientSession.ClickTool(frm.tbForm, "AgendaAddSpeaker")
        MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "New")
        ClientSession.PressKeys(500, "m", "a", "r", "y", "Return")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        CollectionAssert.AreEqual({"mary"}, MinutesMakerTests.SavedSpeakers(iMeeting))
        MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "New")
        ClientSession.PressKeys(500, "a", "n", "n", "Tab", "a")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        CollectionAssert.AreEquivalent({"mary", "ann"}, MinutesMakerTests.SavedSpeakers(iMeeting))
        Assert.IsFalse(frm.gridSpeakers.Controls.OfType(Of DataGridView).Single.IsCurrentCellInEditMode, "The grid's cell left its edit.")
        MinutesMakerTests.ClickContextMenu(frm.gridSpeakers, "New")
        ClientSession.PressKeys(500, "b", "o", "Tab", "b", "Control_L+s")
        CollectionAssert.AreEquivalent({"mary", "ann", "bo"}, MinutesMakerTests.SavedSpeakers(iMeeting), "Ctrl+S saves with a cell in edit too.")
    End Sub

    ''' <summary>Changes of an agenda never generated nor uploaded lists its items changed since two weeks ago, the date its box then shows: the file just put on it, not the statement (no log, no change date).</summary>
    <Test>
    Public Sub ChangesListsTheItemsChangedSinceTwoWeeksAgo()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim iFile = LegislativeFileTests.AddFile("Parks levy", iMeeting, 0, ClientSession.NewLegiFileType(), M2Common.ResolutionStatus.Submitted)
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        frm.gridResolutions.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridResolutions, "ResolutionID", CStr(iFile)))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.gridResolutions, {EventArgs.Empty})
        ClientSession.ClickTool(frm.tbForm, "AgendaAddStatementBlank")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        ClientSession.ClickTool(frm.tbForm, "AgendaViewChanges")
        Assert.AreEqual(Today.AddDays(-14), frm.dtAgendaChanges.ValueDateTime.Date)
        CollectionAssert.AreEqual({iFile}, frm.gridChanges.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Where(Function(r) Not r.HiddenResolved).Select(Function(r) CLng(DirectCast(r.ListObject, DataRowView)("ResolutionID"))).ToArray())
    End Sub

    ''' <summary>Letters typed as a duration in the Time grid are refused with a message, and the save keeps the duration stored.</summary>
    <Test>
    Public Sub LettersTypedAsADurationAreRefusedAndTheSavedDurationIsKept()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "AgendaTimeMode")
        MTCUtil.InfragisticsUtil.Grid_EditCell(frm.gridTime, 0, "DurationMin")
        frm.gridTime.Controls.OfType(Of DataGridView).Single.EditingControl.Text = "15"
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        MTCUtil.InfragisticsUtil.Grid_EditCell(frm.gridTime, 0, "DurationMin")
        frm.gridTime.Controls.OfType(Of DataGridView).Single.EditingControl.Text = "abc"
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        StringAssert.Contains("abc", String.Join(" | ", oMessages), "The letters are refused with a message.")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Duration = 900").Length, "The duration saved before is kept.")
    End Sub

    ''' <summary>
    ''' An agenda whose items were added out of order: the Time grid lists them in the outline's order, and a duration
    ''' typed in its first row is saved on the outline's first item.
    ''' </summary>
    <Test>
    Public Sub TheTimeGridListsTheItemsInTheOutlinesOrder()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        ClientSession.AddAgendaOfSections(iMeeting, {"Call to order", "Public comment"}, True)

        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ClientSession.ClickTool(frm.tbForm, "AgendaTimeMode")
        CollectionAssert.AreEqual({"Call to order", "Public comment"}, frm.gridTime.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("ItemTitle").Value).Trim()).ToArray())
        MTCUtil.InfragisticsUtil.Grid_EditCell(frm.gridTime, 0, "DurationMin")
        frm.gridTime.Controls.OfType(Of DataGridView).Single.EditingControl.Text = "15"
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Title = 'Call to order' AND Duration = 900").Length)
    End Sub

    ''' <summary>An item's stored duration of 150 seconds, shown in the item editor as 2 minutes and left so, is kept by the toolbar's Save.</summary>
    <Test>
    Public Sub AnUnchangedDurationInSecondsIsKeptByTheEditorsSave()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim ds = ClientSession.AddAgendaOfSections(iMeeting, {"Call to order", "Public comment"})
        ds.AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Single(Function(r) r.Title = "Call to order").Duration = 150
        Main.Data.AgendaUpdate(ds, False)
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        frm.treeMain.Nodes(0).Selected = True
        ClientSession.ClickTool(frm.tbForm, "AgendaEditMode")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Assert.AreEqual(1, Main.Data.AgendaGet(0, iMeeting).AgendaItem.Select("Title = 'Call to order' AND Duration = 150").Length)
    End Sub

    ''' <summary>
    ''' A file row (or another record's row, found by its key column sKey) dragged from its list onto the outline with the mouse
    ''' (real X input) at a point of a node's row (iAt: 0 to 15 down it), or with no node onto the empty space below the nodes.
    ''' </summary>
    Friend Shared Sub DragFileOntoTree(oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, iFile As Long, oTree As Infragistics.Win.UltraWinTree.UltraTree, oNode As Infragistics.Win.UltraWinTree.UltraTreeNode, Optional iAt As Integer = 0, Optional sKey As String = "ResolutionID")
        Dim oView = oGrid.Controls.OfType(Of DataGridView).Single
        Dim iRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oGrid, sKey, CStr(iFile)).Index
        Dim oRow = oView.GetRowDisplayRectangle(iRow, True)
        Dim oTo = If(oNode Is Nothing, New Point(40, oTree.ClientSize.Height - 20), New Point(oNode.Bounds.X + 10, oNode.Bounds.Y + iAt))
        ' Made again when the press went to a tooltip that Mono showed under the pointer during the drag before (the drag takes
        ' the moves that would hide it) and leaves over the list for its 5 seconds.
        For iTry = 1 To 2
            ClientSession.DragScreen(oView.PointToScreen(New Point(oRow.X + 40, oRow.Y + oRow.Height \ 2)), oTree.PointToScreen(oTo), 500)
            If oView.CurrentCellAddress.Y = iRow Then Return
            Dim dGone = Date.Now.AddSeconds(6)
            Do While Date.Now < dGone
                ClientSession.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Files dragged from the list onto the outline: onto a section's row they go into it, onto a node's lower or upper part below
    ''' or above it, onto the empty space at the end; one dragged again is not added twice. The saved agenda holds them so.
    ''' </summary>
    <Test>
    Public Sub FilesDraggedOntoTheOutlineGoIntoASectionBesideANodeOrAtTheEnd()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim iType = ClientSession.NewLegiFileType()
        Dim aFiles = {"Parks levy", "Road repair", "Library hours", "Bus lanes"}.Select(Function(s) LegislativeFileTests.AddFile(s, iMeeting, 0, iType, M2Common.ResolutionStatus.Submitted)).ToArray()
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        frm.WindowState = FormWindowState.Maximized ' the outline's end in the main window, however many windows opened before it
        ClientSession.DoEvents()
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeNewSection")
        frm.treeMain.Nodes(0).EndEdit(False)
        DragFileOntoTree(frm.gridResolutions, aFiles(0), frm.treeMain, frm.treeMain.Nodes(0), 8)
        frm.treeMain.Nodes(0).Expanded = True
        DragFileOntoTree(frm.gridResolutions, aFiles(1), frm.treeMain, frm.treeMain.Nodes(0).Nodes(0), 13)
        DragFileOntoTree(frm.gridResolutions, aFiles(2), frm.treeMain, frm.treeMain.Nodes(0).Nodes(0), 2)
        DragFileOntoTree(frm.gridResolutions, aFiles(3), frm.treeMain, Nothing)
        DragFileOntoTree(frm.gridResolutions, aFiles(0), frm.treeMain, Nothing)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim aSaved = Main.Data.AgendaGet(0, iMeeting).AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).OrderBy(Function(i) i.ItemNum).ToArray()
        Dim fnFiles = Function(fnIn As Func(Of M2Common.DB_1_0.AgendaItemRow, Boolean)) aSaved.Where(fnIn).Select(Function(i) If(i.IsResolutionIDNull, 0L, i.ResolutionID)).ToArray()
        CollectionAssert.AreEqual({aFiles(2), aFiles(0), aFiles(1)}, fnFiles(Function(i) Not i.IsParentItemIDNull), "In the section: the file dropped above, the one dropped on it, the one dropped below.")
        CollectionAssert.AreEqual({0L, aFiles(3)}, fnFiles(Function(i) i.IsParentItemIDNull), "At the top: the section, the file dropped at the end (the file dropped again is not added twice).")
    End Sub

    ''' <summary>A saved item deleted by the tree's Delete > Yes: no error, and the saved agenda holds it no more.</summary>
    <Test>
    Public Sub ASavedItemDeletedFromTheTreeIsGoneOnceTheAgendaIsSaved()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim frm = NewAgendaWithItems(iMeeting)
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        frm.treeMain.Nodes(4).Selected = True
        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f) f.cmdYes.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeDelete")
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        CollectionAssert.IsEmpty(oMessages)
        Dim oSaved = Main.Data.AgendaGet(0, iMeeting).AgendaItem
        Assert.AreEqual(5, oSaved.Count)
        Assert.AreEqual(0, oSaved.Select("Title = 'Statement'").Length)
    End Sub

    ''' <summary>
    ''' The node before an expanded section holding an item deleted by the tree's Delete > Yes: the section stands once, still
    ''' expanded, and the saved agenda holds it no more. The tree is hidden and held in an update meanwhile, so that a node
    ''' standing twice fails the test rather than looping in the tree's painting and EndUpdate.
    ''' </summary>
    <Test>
    Public Sub TheNodeBeforeAnExpandedSectionDeletedLeavesTheSectionOnceAndIsGoneOnceSaved()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        Dim ds = ClientSession.AddAgendaOfSections(iMeeting, {"Call to order", "Public comment", "Adjourn"})
        Dim oSection = ds.AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Single(Function(r) r.Title = "Public comment")
        Dim oItem = ds.AgendaItem.NewAgendaItemRow
        oItem.AgendaID = oSection.AgendaID
        oItem.ParentItemID = oSection.AgendaItemID
        oItem.MinutesItemTypeID = M2Common.MinutesItemType.Statement
        oItem.Title = "Speaker"
        oItem.ItemNum = 1
        ds.AgendaItem.AddAgendaItemRow(oItem)
        Main.Data.AgendaUpdate(ds, False)
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        Dim aNodes = {frm.treeMain.Nodes(1), frm.treeMain.Nodes(2)}
        aNodes(0).Expanded = True
        frm.treeMain.Nodes(0).Selected = True
        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f) f.cmdYes.PerformClick())
        frm.treeMain.Hide()
        frm.treeMain.BeginUpdate()
        ClientSession.ClickTool(frm.tbForm, "AgendaTreeDelete")
        CollectionAssert.AreEqual(aNodes, frm.treeMain.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode)().ToArray())
        Assert.IsTrue(aNodes(0).Expanded, "The section stays expanded.")
        frm.treeMain.EndUpdate()
        frm.treeMain.Show()
        ClientSession.ClickTool(frm.tbForm, "FileSave")
        Dim oSaved = Main.Data.AgendaGet(0, iMeeting).AgendaItem
        Assert.AreEqual(3, oSaved.Count)
        Assert.AreEqual(0, oSaved.Select("Title = 'Call to order'").Length)
    End Sub

    ''' <summary>The outline after the Delete key's question answered No (real X input: a node clicked, Delete, No clicked): a click on a node, then Down moves to the next node, and Delete asks again, whose Yes removes it.</summary>
    <Test>
    Public Sub TheOutlineTakesItsKeysOnAClickAfterTheDeleteKeysQuestion()
        Dim frm = NewAgendaWithItems(ClientSession.AddMeeting(UniqueDay()))
        Dim ClickNode = Sub(i As Integer) ClientSession.ClickNode(frm.treeMain.Nodes(i), 500)
        Dim Answer = Sub(fYes As Boolean) ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f)
                                                                                                 Dim oButton = If(fYes, f.cmdYes, f.cmdNo)
                                                                                                 ClientSession.ClickScreen(oButton.PointToScreen(New Point(oButton.Width \ 2, oButton.Height \ 2)), 300)
                                                                                             End Sub)
        ClickNode(4)
        Answer(False)
        ClientSession.PressKeys(1500, "Delete")
        ClickNode(0)
        ClientSession.PressKeys(500, "Down")
        Assert.AreSame(frm.treeMain.Nodes(1), frm.treeMain.ActiveNode, "Down moves to the next node.")
        Answer(True)
        ClientSession.PressKeys(1500, "Delete")
        Assert.AreEqual(5, frm.treeMain.Nodes.Count, "Delete asks again, and Yes removes the node.")
    End Sub

    ''' <summary>The outline after the Delete key's question answered by a key (real X input: a node clicked, Delete, Escape): Down moves to the next node, and Delete asks again, whose Return removes it.</summary>
    <Test>
    Public Sub TheOutlineTakesItsKeysAfterTheDeleteKeysQuestionAnsweredByAKey()
        Dim frm = NewAgendaWithItems(ClientSession.AddMeeting(UniqueDay()))
        ClientSession.ClickNode(frm.treeMain.Nodes(0), 500)
        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f) ClientSession.PressKeys(300, "Escape"))
        ClientSession.PressKeys(1500, "Delete")
        ClientSession.PressKeys(500, "Down")
        Assert.AreSame(frm.treeMain.Nodes(1), frm.treeMain.ActiveNode, "Down moves to the next node.")
        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f) ClientSession.PressKeys(300, "Return"))
        ClientSession.PressKeys(1500, "Delete")
        Assert.AreEqual(5, frm.treeMain.Nodes.Count, "Delete asks again, and Return removes the node.")
    End Sub

    ''' <summary>
    ''' An outline longer than the tree with View > Wrap Titles (real X input: the first node clicked, then Down to the last): each
    ''' node Down moves to is scrolled into the view, its wrapped text whole beside the scroll bar.
    ''' </summary>
    <Test>
    Public Sub DownThroughALongWrappedOutlineShowsEachItemWhole()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay())
        ClientSession.AddAgendaOfSections(iMeeting, Enumerable.Range(1, 12).Select(Function(i) "Report " & i & " of the committees on the works and the budget of the coming year").ToArray())
        ClientSession.StartMessageWatch()
        Main.App.OpenAgenda(0, iMeeting)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ClientSession.ClickMenu(frm, "View", "Wrap Titles")
        Dim oFirst = frm.treeMain.Nodes(0)
        ClientSession.ClickScreen(frm.treeMain.PointToScreen(New Point(oFirst.Bounds.X + oFirst.Bounds.Width \ 2, oFirst.Bounds.Y + oFirst.Bounds.Height \ 2)), 500)
        Dim oView = New Rectangle(0, 0, frm.treeMain.ClientSize.Width - SystemInformation.VerticalScrollBarWidth, frm.treeMain.ClientSize.Height)
        For Each oNode As Infragistics.Win.UltraWinTree.UltraTreeNode In frm.treeMain.Nodes
            If oNode.Index > 0 Then ClientSession.PressKeys(Function() frm.treeMain.ActiveNode Is oNode AndAlso oView.Contains(oNode.Bounds), "Down")
            Assert.AreSame(oNode, frm.treeMain.ActiveNode)
            Assert.IsTrue(oView.Contains(oNode.Bounds), oNode.Text & " " & oNode.Bounds.ToString() & " lies in the view " & oView.ToString())
        Next
    End Sub

End Class

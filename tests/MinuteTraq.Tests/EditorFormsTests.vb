Imports NUnit.Framework

''' <summary>
''' The editor forms' jobs as the main window's commands open them, against the stand-in server
''' (MINUTETRAQ_SERVER, else 127.0.0.1:8002): the agenda wizard's meeting navigator and outline, an
''' attachment's comments, e-signature tagging and sending, the Minutes Maker's attendance and toolbar,
''' the resolution search, the work planner and the dashboard. Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class EditorFormsTests

    <OneTimeSetUp>
    Public Sub ConnectToTheServer()
        ClientSession.Connect()
    End Sub

    ''' <summary>
    ''' The windows a test opened go with it (disposed, which lets their data listeners go; closing would
    ''' first validate them and ask about their changes), so that the next tests start from the main window alone.
    ''' </summary>
    <TearDown>
    Public Sub DisposeOpenForms()
        For Each oForm In Application.OpenForms.OfType(Of Form)().Where(Function(f) TypeOf f IsNot frmMain).ToList()
            ' The Minutes Maker's auto-backup goes, as when it closes.
            If TypeOf oForm Is frmMinutes Then DirectCast(oForm, frmMinutes).DeleteAutoBackup()
            ' The main window's commands let it go, as when it closes (the next test opens a new one).
            GetType(MinuteTraqApp).GetMethod("Form_Closed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main.App, New Object() {oForm, EventArgs.Empty})
            oForm.Dispose()
        Next
        ClientSession.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds a meeting group of its own (so the test's members don't join another test's roll call)
    ''' with one voting member, and a meeting of it (its type generating with the template set given); gives the meeting's ID.
    ''' </summary>
    Friend Shared Function AddMeetingOfNewGroup(Optional iTemplateSetID As Integer = 0) As Integer
        Dim sName = "Board " & Guid.NewGuid.ToString
        Dim ds As New M2Common.DB
        Dim oGroup = ds.Department.NewDepartmentRow
        oGroup.DepartmentName = sName
        oGroup.MeetingGroup = True
        ds.Department.AddDepartmentRow(oGroup)
        Dim iGroup = Main.Data.DepartmentUpdate(ds).Department.Cast(Of M2Common.DB_1_0.DepartmentRow).Single(Function(d) d.DepartmentName = sName).DepartmentID

        ds = New M2Common.DB
        Dim oType = ds.MeetingType.NewMeetingTypeRow
        oType.MeetingTypeName = sName
        oType.MeetingGroupID = iGroup
        If iTemplateSetID <> 0 Then oType.TemplateSetID = iTemplateSetID
        ds.MeetingType.AddMeetingTypeRow(oType)
        Dim iType = Main.Data.MeetingTypeUpdate(ds).MeetingType.Cast(Of M2Common.DB_1_0.MeetingTypeRow).Single(Function(t) t.MeetingTypeName = sName).MeetingTypeID

        ds = New M2Common.DB
        Dim oUser = ds.UserAccount.NewUserAccountRow
        oUser.UserName = sName
        oUser.UserLogin = sName
        oUser.FirstName = "Member"
        oUser.LastName = sName
        ds.UserAccount.AddUserAccountRow(oUser)
        Dim oMember = ds.UserDepartment.NewUserDepartmentRow
        oMember.UserID = oUser.UserID
        oMember.DepartmentID = iGroup
        oMember.Voter = True
        ds.UserDepartment.AddUserDepartmentRow(oMember)
        Main.Data.UserAccountUpdate(ds)

        ds = New M2Common.DB
        Dim oMeeting = ds.Meeting.NewMeetingRow
        oMeeting.MeetingDate = UniqueDay().AddHours(18)
        oMeeting.DepartmentID = iGroup
        oMeeting.MeetingTypeID = iType
        oMeeting.MeetingStatusID = MeetingStatus.Scheduled
        ds.Meeting.AddMeetingRow(oMeeting)
        Return Main.Data.MeetingUpdate(ds).Meeting.Cast(Of M2Common.DB_1_0.MeetingRow).Single(Function(m) m.DepartmentID = iGroup).MeetingID
    End Function

    ''' <summary>Meeting times of one test: a day of their own far ahead, so no other test's meeting falls between.</summary>
    Private Shared Function UniqueDay() As Date
        Return New Date(2200, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000))
    End Function

    ''' <summary>Clicks a control as the user does (also one that its panel keeps out of view).</summary>
    Private Shared Sub ClickOn(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Clicks a tool of a form's toolbar, as its menu item or button does.</summary>
    Private Shared Sub ClickTool(ByVal Toolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager, ByVal Key As String)
        Toolbar.GetType.GetMethod("RaiseToolClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Toolbar, New Object() {Toolbar.Tools(Key), Nothing})
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Types the text into the next input box (InputBox) and presses OK.</summary>
    Private Shared Sub AnswerInputBox(ByVal Text As String)
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oBox = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                    If oBox Is Nothing Then Exit Sub
                                    oTimer.Dispose()
                                    TextBoxOf(oBox).Text = Text
                                    ButtonOf(oBox, "OK").PerformClick()
                                End Sub
        oTimer.Start()
    End Sub

    Private Shared Function TextBoxOf(ByVal Parent As Control) As TextBox
        For Each oControl As Control In Parent.Controls
            If TypeOf oControl Is TextBox Then Return DirectCast(oControl, TextBox)
            Dim oFound = TextBoxOf(oControl)
            If oFound IsNot Nothing Then Return oFound
        Next
        Return Nothing
    End Function

    ''' <summary>Adds a legislative file with the given title, on the server.</summary>
    Private Shared Function AddResolution(ByVal Title As String) As Long
        Dim ds As New M2Common.DB
        Dim oResolution = ds.Resolution.NewResolutionRow
        oResolution.Title = Title
        ds.Resolution.AddResolutionRow(oResolution)
        Return Main.Data.ResolutionUpdate(ds).Resolution.Cast(Of M2Common.DB_1_0.ResolutionRow).Single(Function(r) r.Title = Title).ResolutionID
    End Function

    ''' <summary>Answers the next message box with the button of the given text; Shown gets its title.</summary>
    Private Shared Sub AnswerMessageBox(ByVal Button As String, Optional ByVal Shown As Action(Of String) = Nothing)
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oBox = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name = "MessageBoxForm")
                                    If oBox Is Nothing Then Exit Sub
                                    oTimer.Dispose()
                                    If Shown IsNot Nothing Then Shown(oBox.Text)
                                    ButtonOf(oBox, Button).PerformClick()
                                End Sub
        oTimer.Start()
    End Sub

    Private Shared Function ButtonOf(ByVal Parent As Control, ByVal Text As String) As Button
        For Each oControl As Control In Parent.Controls
            If TypeOf oControl Is Button AndAlso oControl.Text.Replace("&", "") = Text Then Return DirectCast(oControl, Button)
            Dim oFound = ButtonOf(oControl, Text)
            If oFound IsNot Nothing Then Return oFound
        Next
        Return Nothing
    End Function

    <Test>
    Public Sub MinutesMakerFillsTheRollCallAndSavesIt()
        Dim iMeeting = AddMeetingOfNewGroup()

        ' No auto-backup of an earlier run's meeting with this ID (the Minutes Maker would offer to load it).
        IO.File.Delete(Main.Data.BackupPath & "Minutes Backup " & iMeeting & ".xml")
        Main.App.OpenMinutes(0, iMeeting)
        Dim oMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        ClickTool(oMinutes.tbForm, "MinutesFillAttendance")
        Assert.Greater(oMinutes.dsMain.Attendance.Select("MeetingID=" & iMeeting).Length, 0, "The meeting group's members are on the roll call.")

        ' Saved once every member has a status: until then Save shows why at the roll call, and sends nothing.
        Dim sRefusal As String = Nothing
        AnswerMessageBox("OK", Sub(sText) sRefusal = sText)
        ClickTool(oMinutes.tbForm, "FileSave")
        Assert.AreEqual("Error or Invalid Field", sRefusal, "The roll call's error is told.")
        ClientSession.AssertRefused(oMinutes, oMinutes.gridAttendance, "All Attendance records must have a status.")
        Assert.AreEqual(0, Main.Data.MinutesGet_Wizard(0, iMeeting, String.Empty, MinuteTraqService.MeetingFilter.ItemsOnly).Minutes.Count, "Nothing was saved.")
        ClickTool(oMinutes.tbForm, "MinutesTreeAllPresent")
        ClickTool(oMinutes.tbForm, "FileSave")
        Assert.Greater(Main.Data.MinutesGet_Wizard(0, iMeeting, String.Empty, MinuteTraqService.MeetingFilter.ItemsOnly).Attendance.Select("MeetingID=" & iMeeting).Length, 0, "The roll call was saved.")

        ' A guest on the roll call (no user account) cannot be made a voter (the cell is hidden) nor chair (the user is told why); a member can.
        Dim oGuest = oMinutes.dsMain.Attendance.NewAttendanceRow
        oGuest.MeetingID = iMeeting
        oGuest.FullName = "Guest " & Guid.NewGuid.ToString
        oGuest.Sort = 99
        oMinutes.dsMain.Attendance.AddAttendanceRow(oGuest)
        ClientSession.DoEvents()

        Dim sMessage As String = Nothing
        AnswerMessageBox("OK", Sub(sText) sMessage = sText)
        Dim oGrid = oMinutes.gridAttendance
        oGrid.ActiveCell = oGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) Object.Equals(r.Cells("FullName").Value, oGuest.FullName)).Cells("Voter")
        Assert.IsFalse(oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode), "The guest's Voter cell does not open for editing.")
        oGrid.ActiveCell = oGrid.ActiveCell.Row.Cells("Chairperson")
        Assert.IsFalse(oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode), "The guest's Chair cell does not open for editing.")
        ClientSession.DoEvents()
        Assert.AreEqual("Invalid Option", sMessage, "The user is told why.")

        oGrid.ActiveCell = oGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) M2Common.Util.NzI(r.Cells("UserID").Value, 0) > 0).Cells("Voter")
        Assert.IsTrue(oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode), "A member's Voter cell opens.")
        oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.UndoCell)
        oGuest.Delete()
    End Sub

    <Test>
    Public Sub ResolutionSearchFindsTheFileByItsTitle()
        Dim sTitle = "Search " & Guid.NewGuid.ToString
        Dim iResolution = AddResolution(sTitle)

        Main.App.OpenResolutionList(0)
        Main.App.ResolutionList.RunQuery(String.Empty, sTitle, String.Empty, String.Empty, String.Empty, String.Empty, Nothing, False)
        ClientSession.DoEvents()

        Assert.AreEqual(1, Main.App.ResolutionList.gridMain.Rows.Count)
        Assert.AreEqual(iResolution, CLng(Main.App.ResolutionList.gridMain.Rows(0).Cells("ResolutionID").Value))
    End Sub

    ''' <summary>Stores an attachment of the file given (in the current user's primary department, which the editor requires); gives its ID.</summary>
    Private Shared Function NewAttachment(iResolution As Long) As Long
        Dim ds As New M2Common.DB
        Dim oAttachment = ds.Attachment.NewAttachmentRow
        oAttachment.ResolutionID = iResolution
        oAttachment.Title = "Attachment " & Guid.NewGuid.ToString
        oAttachment.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        ds.Attachment.AddAttachmentRow(oAttachment)
        Return Main.Data.AttachmentUpdate(ds).Attachment.Cast(Of M2Common.DB_1_0.AttachmentRow).Single(Function(a) a.Title = oAttachment.Title).AttachmentID
    End Function

    <Test>
    Public Sub AttachmentTakesACommentThatIsSavedWithIt()
        Dim iResolution = AddResolution("Commented " & Guid.NewGuid.ToString)
        Dim iAttachment = NewAttachment(iResolution)

        Main.App.OpenAttachment(iAttachment)
        Dim oForm As frmAttachment = DirectCast(Main.App.Attachments(iAttachment), frmAttachment)
        ClientSession.DoEvents()
        Dim sComment = "Comment " & Guid.NewGuid.ToString
        AnswerInputBox(sComment)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oForm.lnkAddComment, New Object() {New LinkLabelLinkClickedEventArgs(Nothing)})
        ClientSession.DoEvents()
        Assert.AreEqual(1, oForm.dsMain.ResLog.Select("Comment=" & M2Common.Util.SQLStr(sComment)).Length, "The comment stands in the log.")
        ClickTool(oForm.tbForm, "FileSave")

        Assert.AreEqual(1, Main.Data.ResolutionGet(iResolution).ResLog.Select("AttachmentID=" & iAttachment & " AND Comment=" & M2Common.Util.SQLStr(sComment)).Length, "The comment was saved in the file's log.")
    End Sub

    ''' <summary>A department put on an attachment's review list with Expand ticked: its approver takes its place.</summary>
    <Test>
    Public Sub AReviewGroupExpandsIntoItsApprovers()
        Dim sName = "Reviewers " & Guid.NewGuid.ToString
        Dim ds As New M2Common.DB
        Dim oDepartment = ds.Department.NewDepartmentRow
        oDepartment.DepartmentName = sName
        ds.Department.AddDepartmentRow(oDepartment)
        Dim iDepartment = Main.Data.DepartmentUpdate(ds).Department.Cast(Of M2Common.DB_1_0.DepartmentRow).Single(Function(d) d.DepartmentName = sName).DepartmentID
        ds = New M2Common.DB
        Dim oUser = ds.UserAccount.NewUserAccountRow
        oUser.UserName = sName
        oUser.UserLogin = sName
        oUser.FirstName = "Approver"
        oUser.LastName = sName
        ds.UserAccount.AddUserAccountRow(oUser)
        Dim oApprover = ds.UserDepartment.NewUserDepartmentRow
        oApprover.UserID = oUser.UserID
        oApprover.DepartmentID = iDepartment
        oApprover.Approver = True
        ds.UserDepartment.AddUserDepartmentRow(oApprover)
        Dim iUser = Main.Data.UserAccountUpdate(ds).UserAccount.Cast(Of M2Common.DB_1_0.UserAccountRow).Single(Function(u) u.UserLogin = sName).UserID
        Dim iAttachment = NewAttachment(AddResolution("Reviewed " & Guid.NewGuid.ToString))

        ClientSession.StartMessageWatch()
        Main.App.OpenAttachment(iAttachment)
        Dim oForm As frmAttachment = DirectCast(Main.App.Attachments(iAttachment), frmAttachment)
        ClientSession.DoEvents()
        oForm.cboReviewer.Value = "D" & iDepartment
        oForm.chkReviewExpand.Checked = True
        ClickOn(oForm.cmdReviewUpdate)
        CollectionAssert.AreEqual({iUser}, oForm.dsMain.AttachmentReview.Select().Select(Function(r) r("UserID")))
        ClientSession.CloseOpenForms()
    End Sub

    ''' <summary>Each Security and Agendas option of an attachment's Options tab lies within its set, and the ones clicked are saved.</summary>
    <Test>
    Public Sub AttachmentSecurityAndAgendaOptionsCanEachBePickedAndAreSaved()
        Dim iResolution = AddResolution("Options " & Guid.NewGuid.ToString)
        Dim iAttachment = NewAttachment(iResolution)

        Main.App.OpenAttachment(iAttachment)
        Dim oForm As frmAttachment = DirectCast(Main.App.Attachments(iAttachment), frmAttachment)
        oForm.tabMain.Tabs(4).Selected = True
        ClientSession.DoEvents()
        For Each oSet In {oForm.optSecurity, oForm.optIncludeAgenda}
            For Each oItem In oSet.Controls.OfType(Of RadioButton)()
                Assert.IsTrue(oSet.ClientRectangle.Contains(oItem.Bounds), oItem.Text & " lies within its set.")
            Next
        Next
        ClickOn(oForm.optSecurity.Controls.OfType(Of RadioButton).Single(Function(r) r.Text = "Public"))
        ClickOn(oForm.optIncludeAgenda.Controls.OfType(Of RadioButton).Single(Function(r) r.Text = "Linked"))
        ClickTool(oForm.tbForm, "FileSave")

        Dim oSaved = Main.Data.ResolutionGet(iResolution).Attachment.FindByAttachmentID(iAttachment)
        Assert.AreEqual(80, oSaved.AttachmentVisibilityID)
        Assert.AreEqual(20, oSaved.IncludeAgendaID)
    End Sub

    <Test>
    Public Sub AgendaItemEditedInTheEditorIsSavedWithTheAgenda()
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = ClientSession.AddMeeting(UniqueDay().AddHours(18))
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        ds.Agenda.AddAgendaRow(oAgenda)
        Dim oItem = ds.AgendaItem.NewAgendaItemRow
        oItem.AgendaID = oAgenda.AgendaID
        oItem.MinutesItemTypeID = M2Common.MinutesItemType.Section
        oItem.Title = "Call to order"
        oItem.ItemNum = 1
        ds.AgendaItem.AddAgendaItemRow(oItem)
        Dim dsSaved = Main.Data.AgendaUpdate(ds, False)
        Dim iAgenda = dsSaved.Agenda(0).AgendaID
        Dim iItem = dsSaved.AgendaItem(0).AgendaItemID

        Main.App.OpenAgenda(iAgenda, 0)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        frm.treeMain.GetNodeByKey(CStr(iItem)).Selected = True
        ClickTool(frm.tbForm, "AgendaTreeEdit")
        Dim sTitle = "Opening " & Guid.NewGuid.ToString
        Dim sComments = "Comments " & Guid.NewGuid.ToString
        frm.txtTitle.Text = sTitle
        frm.txtDuration.Text = "5"
        frm.fragComments.Text = sComments

        ' The editor is left (its pending edits go into the item), then the agenda is saved.
        ClickTool(frm.tbForm, "AgendaEditMode")
        ClickTool(frm.tbForm, "FileSave")

        Dim oSaved = Main.Data.AgendaGet(iAgenda, 0).AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Single(Function(i) i.AgendaItemID = iItem)
        Assert.AreEqual(sTitle, oSaved.Title)
        Assert.AreEqual(300, oSaved.Duration, "The duration in minutes is kept in seconds.")
        StringAssert.Contains(sComments, System.Text.Encoding.ASCII.GetString(oSaved.FileData), "The clerk's comments are kept.")
    End Sub

    <Test>
    Public Sub MinutesItemCommentsWrittenInTheEditorAreSavedWithTheMinutes()
        ' The minutes are made and saved once by the Minutes Maker, then opened again (their grids filter
        ' the rows once the minutes are loaded, no error message).
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay().AddHours(18))
        ClientSession.StartMessageWatch()
        Main.App.OpenMinutes(0, iMeeting)
        ClientSession.DoEvents()
        ClickTool(Main.App.Minutes.tbForm, "MinutesAddStatement")
        ClickTool(Main.App.Minutes.tbForm, "FileSave")
        DisposeOpenForms()
        Main.App.OpenMinutes(0, iMeeting)
        Dim frm As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()

        Dim iItem = frm.dsMain.MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Single(Function(i) i.MinutesItemTypeID = M2Common.MinutesItemType.Statement).MinutesItemID
        frm.treeMain.GetNodeByKey(CStr(iItem)).Selected = True
        ClientSession.DoEvents()
        Dim sComments = "Comments " & Guid.NewGuid.ToString
        frm.fragComments.Focus()
        frm.fragComments.Text = sComments
        ' Leaving the editor (focus moves to the outline) puts the comments into the item.
        frm.treeMain.Focus()
        ClientSession.DoEvents()
        ClickTool(frm.tbForm, "FileSave")
        DisposeOpenForms()
        ' No message box came up meanwhile (one the watch closed fails the test here).
        ClientSession.CloseOpenForms()

        Dim oSaved = Main.Data.MinutesGet(0, iMeeting).MinutesItem.Cast(Of M2Common.DB_1_0.MinutesItemRow).Single(Function(i) i.MinutesItemID = iItem)
        StringAssert.Contains(sComments, System.Text.Encoding.ASCII.GetString(oSaved.FileData), "The clerk's comments are kept.")
    End Sub

    <Test>
    Public Sub AgendaWizardsNewSectionBlankStatementAndBlankMotionAddTheirItems()
        ' An agenda the server has (with its outline format).
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = ClientSession.AddMeeting(UniqueDay().AddHours(18))
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        ds.Agenda.AddAgendaRow(oAgenda)
        Dim iAgenda = Main.Data.AgendaUpdate(ds, False).Agenda(0).AgendaID

        Main.App.OpenAgenda(iAgenda, 0)
        Dim frm As frmAgenda = Main.App.Agenda
        ClientSession.DoEvents()
        ClickTool(frm.tbForm, "AgendaTreeNewSection")
        ClickTool(frm.tbForm, "AgendaAddStatementBlank")
        ClickTool(frm.tbForm, "AgendaAddMotionBlank")
        Assert.AreEqual(3, frm.treeMain.Nodes.Count, "The outline shows the three items.")
        ClickTool(frm.tbForm, "FileSave")

        Dim oTypes = Main.Data.AgendaGet(iAgenda, 0).AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).Select(Function(i) CType(i.MinutesItemTypeID, M2Common.MinutesItemType))
        CollectionAssert.AreEquivalent({M2Common.MinutesItemType.Section, M2Common.MinutesItemType.Statement, M2Common.MinutesItemType.Motion}, oTypes, "A section, a statement and a motion were saved.")
    End Sub

    <Test>
    Public Sub MinutesMakersRollCallItemOpensTheAttendanceGrid()
        Dim iMeeting = ClientSession.AddMeeting(UniqueDay().AddHours(18))
        ClientSession.StartMessageWatch()
        Main.App.OpenMinutes(0, iMeeting)
        Dim frm As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()
        ClickTool(frm.tbForm, "MinutesAddRollCall")
        ClickTool(frm.tbForm, "MinutesRollCall")
        Dim sTitle = frm.lblDetailsTitle.Text
        Dim fGrid = frm.tabItemDetails.Visible AndAlso frm.pgeAttendance.Tab.Selected
        DisposeOpenForms()
        ' No message box came up (an invalid item type would say so).
        ClientSession.CloseOpenForms()
        Assert.AreEqual("Roll Call", sTitle, "The editor shows the roll call item.")
        Assert.IsTrue(fGrid, "The roll call item shows the attendance grid.")
    End Sub

    ''' <summary>A new attachment of a PDF with Agendas None is saved Private, another Departmental: the hidden Letters option no longer counts it as included.</summary>
    <Test>
    Public Sub ANewPdfAttachmentWithAgendasNoneIsSavedPrivateOrDepartmental()
        Dim iResolution = AddResolution("Private " & Guid.NewGuid.ToString)
        Dim sPdf = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".pdf")
        IO.File.WriteAllBytes(sPdf, ClientSession.WritePdf("Private"))
        ClientSession.StartMessageWatch()
        For Each sSecurity In {"Private", "Departmental"}
            Main.App.OpenAttachment(0, Main.Data.ResolutionGet(iResolution).Resolution(0), AttachmentType.File, sPdf, sSecurity)
            Dim oForm = ClientSession.OpenedForm(Of frmAttachment)()
            oForm.cboDepartmentID.SelectedValue = M2Common.Main.Master.CurrentUserPrimeDepartmentID() ' the editor requires one
            oForm.tabMain.Tabs(4).Selected = True
            ClickOn(oForm.optIncludeAgenda.Controls.OfType(Of RadioButton).Single(Function(r) r.Text = "None"))
            ClickOn(oForm.optSecurity.Controls.OfType(Of RadioButton).Single(Function(r) r.Text = sSecurity))
            oForm.cmdOK.PerformClick()
            ClientSession.DoEvents()
        Next
        ' No "Security Conflict" came up (one the watch closed fails the test here).
        ClientSession.CloseOpenForms()

        Dim oSaved = Main.Data.ResolutionGet(iResolution).Attachment
        Assert.AreEqual(20, oSaved.Single(Function(a) a.Title = "Private").AttachmentVisibilityID)
        Assert.AreEqual(40, oSaved.Single(Function(a) a.Title = "Departmental").AttachmentVisibilityID)
        Assert.IsTrue(oSaved.All(Function(a) a.IncludeAgendaID = 10), "Agendas None is kept.")
    End Sub

    ''' <summary>A plain-text document with accented letters keeps them when saved and loaded again.</summary>
    <Test>
    Public Sub APlainTextDocumentKeepsItsAccentedLetters()
        Dim sText = "Café naïve, Müller"
        Dim sPath = IO.Path.GetTempFileName()
        Dim oEditor As New GarnoDor.Controls.FragmentEditor
        oEditor.LoadFile(sPath, "txt", True)
        oEditor.Text = sText
        IO.File.WriteAllBytes(sPath, oEditor.FileData)
        Dim oReloaded As New GarnoDor.Controls.FragmentEditor
        oReloaded.LoadFile(sPath, "txt", False)
        StringAssert.StartsWith(sText, oReloaded.Text)
    End Sub

End Class

' Drives the people forms of the client as a user would, through the main window's tools, the
' editors' buttons and, in the later tests, real X mouse and key input, then reads the outcome
' back from the server through Main.Data. Each test inherits a signed-in ClientSession from
' ClientSessionFixture. The rows a test starts from are written straight through the data layer by
' NewRecipient, NewUser or DepartmentsGrid, with Guid-based names so each run's rows can be told
' apart from rows left by earlier runs. Modal dialogs are answered by handlers set up with
' OnShown, OnMessageBox or AnswerMessageBoxes before the click that opens them. Tests that sign in
' as another user or change a saved option put back the admin session or the option in a Finally
' block.
Imports NUnit.Framework

''' <summary>
''' The people forms as the main window opens them (recipients, distribution lists and the recipient
''' picker, the user manager, the user's settings, the password change), against the stand-in server:
''' a record made in the form is read back from the server; then the rules the forms check.
''' Needs a display (Xvfb) and the stand-in server (MINUTETRAQ_SERVER, else 127.0.0.1:8002).
''' </summary>
<TestFixture>
Public Class PeopleFormsTests
    Inherits ClientSessionFixture

    ''' <summary>
    ''' Lists &gt; Recipients &gt; New: a recipient typed into the editor and saved by OK is looked
    ''' up on the server by its unique name. The list form must show it too.
    ''' </summary>
    <Test>
    Public Sub RecipientListNewSavesTheRecipient()
        ' Guid "N" format is 32 hex digits without hyphens, so the name is "Resident " plus 32
        ' characters. Single below can then match only this run's recipient.
        Dim sName As String = "Resident " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("ListsRecipients")
        Dim oList = ClientSession.OpenedForm(Of frmRecipientList)()
        ClientSession.ClickTool(oList.tbForm, "RecipientNew")
        Dim oEditor = ClientSession.OpenedForm(Of frmRecipient)()
        oEditor.txtRecipientName.Text = sName
        oEditor.txtEmail.Text = "resident@example.org"
        oEditor.cmdOK.PerformClick()
        ' Lets the form's close and the list's refresh finish before IsDisposed and the list's
        ' dataset are read.
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        ' Single throws if the save made no row or more than one row with this name, so it checks
        ' the count as well as finding the row.
        Dim oSaved = Main.Data.RecipientGet().Recipient.Single(Function(r) r.RecipientName = sName)
        Assert.AreEqual("resident@example.org", oSaved.Email)
        Assert.IsTrue(oList.dsMain.Recipient.Any(Function(r) r.RecipientID = oSaved.RecipientID), "The list shows the new recipient.")
    End Sub

    ''' <summary>
    ''' The recipient is made through the data layer, then deleted from the list form. Both the
    ''' server and the list's dataset must lose it.
    ''' </summary>
    <Test>
    Public Sub RecipientListDeletesTheRecipient()
        Dim iRecipientID As Integer = NewRecipient()
        ClientSession.ClickMainTool("ListsRecipients")
        Dim oList = ClientSession.OpenedForm(Of frmRecipientList)()
        ' Refresh loads the recipient made just before the list opened, so Grid_FindRow can find
        ' its row.
        ClientSession.ClickTool(oList.tbForm, "RecipientRefresh")
        ' The row is found by its RecipientID column, compared as text, and made active, because
        ' Delete acts on the active row.
        oList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oList.gridMain, "RecipientID", CStr(iRecipientID))
        ' Registered before the Delete click so the confirmation box that Delete shows is accepted
        ' when it appears.
        ClientSession.OnMessageBox(Sub(m) m.AcceptButton.PerformClick())
        ClientSession.ClickTool(oList.tbForm, "RecipientDelete")

        Assert.IsFalse(Main.Data.RecipientGet().Recipient.Any(Function(r) r.RecipientID = iRecipientID), "The server no longer has the recipient.")
        Assert.IsFalse(oList.dsMain.Recipient.Any(Function(r) r.RecipientID = iRecipientID), "The list no longer shows it.")
    End Sub

    ''' <summary>
    ''' Two refusals in one editor. First, Send by e-mail ticked with an empty address. Then an
    ''' address with no @. After each, the editor must stay open.
    ''' </summary>
    <Test>
    Public Sub RecipientEmailIsAnAddressAndNeededToSendByEmail()
        Dim sName As String = "Resident " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("FileNewRecipient")
        Dim oEditor = ClientSession.OpenedForm(Of frmRecipient)()
        oEditor.txtRecipientName.Text = sName
        oEditor.chkSendEmail.Checked = True
        oEditor.txtEmail.Text = String.Empty
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(oEditor.IsDisposed, "Sending by e-mail without an address is not saved.")

        oEditor.txtEmail.Text = "resident at example.org"
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(oEditor.IsDisposed, "An address without @ is not saved.")
        ' After both refusals no row of this name reaches the server. Count 0 also rules out a
        ' partial save from either attempt.
        Assert.AreEqual(0, Main.Data.RecipientGet().Recipient.Where(Function(r) r.RecipientName = sName).Count)
    End Sub

    ''' <summary>
    ''' A new distribution list gets one recipient through Select Recipients. The server must hold
    ''' exactly that recipient ID under the new list.
    ''' </summary>
    <Test>
    Public Sub DistributionListSavesTheRecipientsPicked()
        Dim sName As String = "Neighbors " & Guid.NewGuid.ToString("N")
        Dim iRecipientID As Integer = NewRecipient()
        ClientSession.ClickMainTool("ListsDistributionLists")
        Dim oList = ClientSession.OpenedForm(Of frmDistributionListList)()
        ClientSession.ClickTool(oList.tbForm, "DistributionListNew")
        Dim oEditor = ClientSession.OpenedForm(Of frmDistributionList)()
        oEditor.txtDistributionListName.Text = sName
        ' The handler runs once the picker is shown. It finds the recipient by the name cached for
        ' its ID, selects the first row of the results and confirms. The unique name makes row 0
        ' the only match.
        ClientSession.OnShown(Of frmSelectRecipients)(Sub(f)
                                                          f.txtFind.Text = Main.Data.Cache.Recipient.FindByRecipientID(iRecipientID).RecipientName
                                                          f.cmdFind.PerformClick()
                                                          f.gridMain.Rows(0).Selected = True
                                                          f.cmdOK.PerformClick()
                                                      End Sub)
        ' Opens the picker modally. The handler above has already been set up, so this click
        ' returns once that handler has pressed OK.
        oEditor.cmdAddRecipients.PerformClick()
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        Dim iListID As Integer = Main.Data.DistributionListGet().DistributionList.Single(Function(r) r.DistributionListName = sName).DistributionListID
        Dim oSaved = Main.Data.DistributionListGet(iListID)
        ' Filtering by DistributionListID keeps only this list's rows in the result. Comparing
        ' with a one-element array means no extra or missing recipient passes.
        Assert.AreEqual(New Integer() {iRecipientID}, oSaved.DistributionListRecipient.Where(Function(r) r.DistributionListID = iListID).Select(Function(r) r.RecipientID).ToArray)
        Assert.IsTrue(oList.dsMain.DistributionList.Any(Function(r) r.DistributionListID = iListID), "The list shows the new distribution list.")
    End Sub

    ''' <summary>
    ''' The same name is saved twice. The first OK must close the editor. The second must leave it
    ''' open, and the server must hold one list of that name.
    ''' </summary>
    <Test>
    Public Sub DistributionListNeedsAUniqueName()
        Dim sName As String = "Neighbors " & Guid.NewGuid.ToString("N")
        For i = 1 To 2
            ClientSession.ClickMainTool("FileNewDistributionList")
            Dim oEditor = ClientSession.OpenedForm(Of frmDistributionList)()
            oEditor.txtDistributionListName.Text = sName
            oEditor.cmdOK.PerformClick()
            ClientSession.DoEvents()
            ' The expected value is i = 1. On pass 1 it is True, so the editor must be disposed.
            ' On pass 2 it is False, so the editor must still be open.
            Assert.AreEqual(i = 1, oEditor.IsDisposed, If(i = 1, "The first list of the name is saved.", "A second list of the same name is not saved."))
        Next
        Assert.AreEqual(1, Main.Data.DistributionListGet().DistributionList.Where(Function(r) r.DistributionListName = sName).Count)
    End Sub

    ''' <summary>
    ''' Tools &gt; User Manager lists a fresh account. Edit on its row opens the editor with that
    ''' login.
    ''' </summary>
    <Test>
    Public Sub UserManagerListsTheAccountsAndOpensOne()
        ' NewUser takes the password and makes its own login, which it returns. The Guid text here
        ' is only the password.
        Dim sLogin As String = NewUser("Start-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        ClientSession.ClickMainTool("ToolsUserManager")
        Dim oList = ClientSession.OpenedForm(Of frmUserAccountList)()
        ClientSession.ClickTool(oList.tbForm, "UserAccountRefresh")
        Dim oRow = oList.dsMain.UserAccount.Single(Function(r) r.UserLogin = sLogin)

        ' The active row decides which account Edit opens. It is found by its UserID column value
        ' as text.
        oList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oList.gridMain, "UserID", CStr(oRow.UserID))
        ClientSession.ClickTool(oList.tbForm, "UserAccountEdit")
        Assert.AreEqual(sLogin, ClientSession.OpenedForm(Of frmUserAccount)().txtUserLogin.Text, "The account opens in its editor.")
    End Sub

    ''' <summary>The boardroom's seeded system accounts (display station, kiosk) open in the user account editor.</summary>
    <Test>
    Public Sub SeededSystemAccountsOpenInTheUserAccountEditor()
        ' Every message box that appears is answered with OK and collected in oBoxes. The
        ' collection doubles as each assert's failure message and must end empty.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' Both logins must already exist on the server. Single throws if either is missing or
        ' duplicated.
        For Each sLogin In {"display_station", "MIBEVEL_EBKiosk"}
            Main.App.OpenUserAccount(Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID)
            Assert.AreEqual(sLogin, ClientSession.OpenedForm(Of frmUserAccount)().txtUserLogin.Text, String.Join(" | ", oBoxes))
        Next
        ' Any box raised while the two editors opened, an error or a warning, fails the test here
        ' even if both logins showed.
        CollectionAssert.IsEmpty(oBoxes)
    End Sub

    ''' <summary>
    ''' A new account is made in the editor, reopened through the User Manager and edited. Then the
    ''' session signs in with the account's password.
    ''' </summary>
    <Test>
    Public Sub NewUserAccountLogsInWithItsPasswordAndAnEditIsKept()
        ' "clerk" plus the first 12 hex digits of a Guid gives a 17-character login, the same
        ' shape NewUser makes.
        Dim sLogin As String = "clerk" & Guid.NewGuid.ToString("N").Substring(0, 12)
        ClientSession.ClickMainTool("FileNewUserAccount")
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        oEditor.txtUserName.Text = "Dana Reyes"
        oEditor.txtFirstName.Text = "Dana"
        oEditor.txtLastName.Text = "Reyes"
        oEditor.txtUserLogin.Text = sLogin
        oEditor.txtEmail.Text = sLogin & "@mail.example"
        oEditor.txtPassword.Text = "Start-9q"
        oEditor.txtPasswordConfirm.Text = "Start-9q"
        ' No meeting group ("None"), which the editor shows by its name once the account reopens.
        oEditor.cboMeetingGroupID.SelectedValue = 0
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        ' The editor's errors are read only while it is still open, so the failure message shows
        ' why the save was refused.
        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes. " & If(oEditor.IsDisposed, "", ClientSession.Errors(oEditor)))
        Dim oSaved = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin)
        Assert.AreEqual(sLogin & "@mail.example", oSaved.Email)

        ' Tools > User Manager > Edit: a change made there is kept.
        ClientSession.ClickMainTool("ToolsUserManager")
        Dim oList = ClientSession.OpenedForm(Of frmUserAccountList)()
        ClientSession.ClickTool(oList.tbForm, "UserAccountRefresh")
        ' Selects the saved account's row by UserID before Edit, as Edit opens the selected
        ' account.
        ClientSession.SelectRow(oList.gridMain, "UserID", oSaved.UserID)
        ClientSession.ClickTool(oList.tbForm, "UserAccountEdit")
        oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        Assert.AreEqual("None", oEditor.cboMeetingGroupID.Text, "The meeting group chosen shows.")
        oEditor.txtPhone.Text = "555-0142"
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes. " & If(oEditor.IsDisposed, "", ClientSession.Errors(oEditor)))
        ' The phone is read back for this one account by its ID. This shows that the second OK
        ' stored the edit on the existing row and did not only close the form.
        Assert.AreEqual("555-0142", Main.Data.UserAccountGet(oSaved.UserID).UserAccount.FindByUserID(oSaved.UserID).Phone)

        ' Signing in as the new account replaces the admin session. Finally signs back in as admin
        ' even when an assert fails, so the tests after this one still run as admin.
        Try
            SignIn(sLogin, "Start-9q")
            Assert.IsTrue(Main.Data.Connected)
            ' Connected alone would not show who is signed in. The current account's login proves
            ' the new password opened this account.
            Assert.AreEqual(sLogin, M2Common.Main.Master.CurrentUserAccount.UserLogin)
        Finally
            SignIn("admin", "admin")
        End Try
    End Sub

    ''' <summary>The Title cell of a user's only department (the row current as the editor opens) typed over, then OK: the server keeps it.</summary>
    <Test>
    Public Sub TitleTypedInTheUsersOnlyDepartmentRowIsSaved()
        Dim sLogin As String = NewUser("Start-9q")
        ' The department row is written through the data layer before the editor opens, so the
        ' editor loads it as the account's only department.
        Dim ds As New M2Common.DB
        Dim oDepartment = ds.UserDepartment.NewUserDepartmentRow
        oDepartment.UserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        oDepartment.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        oDepartment.Prime = True
        ds.UserDepartment.AddUserDepartmentRow(oDepartment)
        Main.Data.UserAccountUpdate(ds)

        Main.App.OpenUserAccount(oDepartment.UserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        Dim oGrid = oEditor.gridUserDepartment
        ' The only department row is the active row when the editor opens. Its Title cell is made
        ' active so edit mode opens on it.
        oGrid.ActiveCell = oGrid.ActiveRow.Cells("Title")
        oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ' The UltraGrid hosts a single DataGridView. Text set on its editing control stands in for
        ' typing into the cell being edited.
        oGrid.Controls.OfType(Of DataGridView).Single.EditingControl.Text = "Deputy Clerk"
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        ' Single fails if the save lost the row or added one. The Title is read by column name
        ' from the row the server returns.
        Assert.AreEqual("Deputy Clerk", Main.Data.UserAccountGet(oDepartment.UserID).UserDepartment.Single()("Title"))
    End Sub

    ''' <summary>A user's only department removed, then OK: the removed row asks for no Primary Department and the server drops it.</summary>
    <Test>
    Public Sub TheUsersOnlyDepartmentRemovedIsSaved()
        Dim sLogin As String = NewUser("Start-9q")
        Dim ds As New M2Common.DB
        Dim oDepartment = ds.UserDepartment.NewUserDepartmentRow
        oDepartment.UserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        oDepartment.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        oDepartment.Prime = True
        ds.UserDepartment.AddUserDepartmentRow(oDepartment)
        Main.Data.UserAccountUpdate(ds)

        Main.App.OpenUserAccount(oDepartment.UserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        ' Delete marks the dataset row as deleted rather than dropping it, so the save sends a
        ' delete. The summary says the removed row must ask for no Primary Department.
        oEditor.dsMain.UserDepartment(0).Delete()
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes. " & If(oEditor.IsDisposed, "", ClientSession.Errors(oEditor)))
        ' Zero rows for the account means the server dropped the department.
        Assert.AreEqual(0, Main.Data.UserAccountGet(oDepartment.UserID).UserDepartment.Count)
    End Sub

    ''' <summary>A new user given a portrait and saved by Next, then the next new user's portrait cleared and that user saved: the first user keeps its portrait.</summary>
    <Test>
    Public Sub TheUserAfterNextClearsNoPortraitButItsOwn()
        ' Yes is given to every box, including each Save Changes? prompt that Next and OK raise.
        ClientSession.AnswerMessageBoxes(DialogResult.Yes) ' Save Changes?, as often as it is asked
        ClientSession.ClickMainTool("FileNewUserAccount")
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        Dim aLogins As New List(Of String)
        For i = 1 To 2
            aLogins.Add("clerk" & Guid.NewGuid.ToString("N").Substring(0, 12))
            oEditor.txtUserName.Text = aLogins.Last
            oEditor.txtFirstName.Text = "Dana"
            oEditor.txtLastName.Text = "Reyes"
            oEditor.txtUserLogin.Text = aLogins.Last
            oEditor.txtPassword.Text = "Start-9q"
            oEditor.txtPasswordConfirm.Text = "Start-9q"
            oEditor.cboMeetingGroupID.SelectedValue = 0
            ' Only the first user picks a picture. The file dialog is answered with a temporary
            ' picture before the tool opens it.
            If i = 1 Then ClientSession.OnFileDialog(ClientSession.TempPicture())
            ' User 1 selects a portrait. User 2 clears the portrait of its own new record in the
            ' same editor, reused after Next.
            ClientSession.ClickTool(oEditor.tbForm, If(i = 1, "PictureBoxSelect", "PictureBoxClear"))
            ' Next saves user 1 and clears the editor for user 2. OK saves user 2 and closes the
            ' editor.
            If i = 1 Then oEditor.cmdNext.PerformClick() Else oEditor.cmdOK.PerformClick()
            ClientSession.DoEvents()
        Next

        Dim oFirst = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = aLogins.First)
        ' One content file still found under the first user's PortraitCFID means clearing the
        ' second user's portrait did not delete it.
        Assert.AreEqual(1, Main.Data.ContentFileGet(oFirst.PortraitCFID, Date.MinValue).ContentFile.Count, "The first user keeps its portrait.")
    End Sub

    ''' <summary>A department given to a user through the Departments grid's add row (clicked, the department typed, Prime ticked), then OK: the server keeps it.</summary>
    <Test>
    Public Sub ADepartmentAddedThroughTheDepartmentsGridsAddRowIsSaved()
        Dim sLogin As String = NewUser("Start-9q")
        Dim iUserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        ' The department is the one whose ID is the session's meeting group. Its name is what gets
        ' typed into the grid.
        Dim oDepartment = Main.Data.Cache.Department.FindByDepartmentID(ClientSession.MeetingGroupID())
        Main.App.OpenUserAccount(iUserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        Dim oGrid = oEditor.gridUserDepartment
        Dim oView = oGrid.Controls.OfType(Of DataGridView).Single
        ' NewRowIndex is the DataGridView's add row. Clicking its DepartmentID cell starts a new
        ' department row.
        ClientSession.ClickCell(oGrid, oView.NewRowIndex, "DepartmentID")
        oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        oView.EditingControl.Text = oDepartment.DepartmentName
        ' The typed department has become the current row, so CurrentCell.RowIndex, not
        ' NewRowIndex, points at the row whose Prime gets ticked.
        ClientSession.ClickCell(oGrid, oView.CurrentCell.RowIndex, "Prime")
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        ' The rows are cast to the typed UserDepartmentRow to read DepartmentID and Prime. Single
        ' proves exactly one department was saved.
        Dim oSaved = Main.Data.UserAccountGet(iUserID).UserDepartment.Cast(Of M2Common.DB_1_0.UserDepartmentRow).Single()
        Assert.AreEqual(oDepartment.DepartmentID, oSaved.DepartmentID)
        Assert.IsTrue(oSaved.Prime)
    End Sub

    ''' <summary>A meeting group's row just added through the add row takes Voter at once (its Voter is False, not null).</summary>
    <Test>
    Public Sub VoterTickedOnADepartmentJustAddedIsSaved()
        Dim sLogin As String = NewUser("Start-9q")
        Dim iUserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        Main.App.OpenUserAccount(iUserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        Dim oView = oEditor.gridUserDepartment.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickCell(oEditor.gridUserDepartment, oView.NewRowIndex, "DepartmentID")
        oEditor.gridUserDepartment.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        oView.EditingControl.Text = Main.Data.Cache.Department.FindByDepartmentID(ClientSession.MeetingGroupID()).DepartmentName
        ClientSession.ClickCell(oEditor.gridUserDepartment, oView.CurrentCell.RowIndex, "Prime")
        ' Voter is clicked on the same just-added row right after Prime. The save must keep it
        ' True.
        ClientSession.ClickCell(oEditor.gridUserDepartment, oView.CurrentCell.RowIndex, "Voter")
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(Main.Data.UserAccountGet(iUserID).UserDepartment.Cast(Of M2Common.DB_1_0.UserDepartmentRow).Single().Voter)
    End Sub

    ''' <summary>
    ''' The editor refuses an empty login, then a confirmation that differs from the password.
    ''' Nothing with the test's unique e-mail may reach the server.
    ''' </summary>
    <Test>
    Public Sub NewUserAccountNeedsALoginAndTheSamePasswordConfirmation()
        Dim sEmail As String = Guid.NewGuid.ToString("N") & "@mail.example"
        ClientSession.ClickMainTool("FileNewUserAccount")
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        oEditor.txtUserName.Text = "Lee Park"
        oEditor.txtFirstName.Text = "Lee"
        oEditor.txtLastName.Text = "Park"
        oEditor.txtEmail.Text = sEmail
        oEditor.txtPassword.Text = "Start-9q"
        oEditor.txtPasswordConfirm.Text = "Start-9q"
        oEditor.cmdOK.PerformClick()
        ' The check reads the ErrorProvider right after OK without DoEvents. Any non-empty error
        ' text on the login box counts as the refusal.
        Assert.AreNotEqual("", oEditor.ErrorProvider.GetError(oEditor.txtUserLogin), "An empty login is refused.")

        oEditor.txtUserLogin.Text = "clerk" & Guid.NewGuid.ToString("N").Substring(0, 12)
        ' The login is now filled, so the only fault left is the confirmation "Start-8x" against
        ' the password "Start-9q".
        oEditor.txtPasswordConfirm.Text = "Start-8x"
        oEditor.cmdOK.PerformClick()
        ClientSession.AssertRefused(oEditor, oEditor.txtPasswordConfirm, "Confirmation Password does not match the main password field.")
        ' IsEmailNull is tested first because reading a null column of a typed DataSet row throws.
        ' Accounts with no e-mail are skipped.
        Assert.IsFalse(Main.Data.UserAccountGet(0).UserAccount.Any(Function(u) Not u.IsEmailNull AndAlso u.Email = sEmail), "Nothing is saved.")
    End Sub

    ''' <summary>
    ''' A value raised by 3 in User Settings and confirmed must be there after the options are
    ''' loaded again.
    ''' </summary>
    <Test>
    Public Sub UserSettingsAreKept()
        Dim iBefore As Integer = Main.App.MRUMaxCount
        Try
            ClientSession.OnShown(Of frmUserSettings)(Sub(f)
                                                          ' Setting the current count plus 3 makes a changed
                                                          ' value whatever the count was before. For example,
                                                          ' 10 becomes 13.
                                                          f.txtMRUMaxCount.ValueInt32 = iBefore + 3
                                                          f.cmdOK.PerformClick()
                                                      End Sub)
            ClientSession.ClickMainTool("ToolsUserSettings")
            ' Reloads the options, so the assert reads what was saved and not only the value held
            ' in memory.
            Main.App.LoadOptions()

            Assert.AreEqual(iBefore + 3, Main.App.MRUMaxCount)
        Finally
            Main.App.MRUMaxCount = iBefore
            Main.App.SaveUserOptions()
        End Try
    End Sub

    ''' <summary>
    ''' Warning 3 with critical 5 is refused. The dialog stays open and the stored critical days are
    ''' unchanged.
    ''' </summary>
    <Test>
    Public Sub UserSettingsCriticalDaysComeAfterTheWarning()
        Dim iBefore As Integer = Main.App.PlannerCriticalDays
        Dim fStaysOpen As Boolean
        ClientSession.OnShown(Of frmUserSettings)(Sub(f)
                                                      f.txtPlannerWarningDays.ValueInt32 = 3
                                                      f.txtPlannerCriticalDays.ValueInt32 = 5
                                                      f.cmdOK.PerformClick()
                                                      ' Read at once after OK. A form still visible with
                                                      ' DialogResult None did not accept the values. Close
                                                      ' then ends the modal dialog so the menu click
                                                      ' returns.
                                                      fStaysOpen = f.Visible AndAlso f.DialogResult = DialogResult.None
                                                      f.Close()
                                                  End Sub)
        ClientSession.ClickMainTool("ToolsUserSettings")

        Assert.IsTrue(fStaysOpen, "More critical days than warning days are not accepted.")
        Assert.AreEqual(iBefore, Main.App.PlannerCriticalDays)
    End Sub

    ''' <summary>
    ''' A fresh account changes its own password through Tools &gt; Change Password. A new sign-in
    ''' with the new password must then succeed.
    ''' </summary>
    <Test>
    Public Sub ChangedPasswordLogsIn()
        Dim sLogin As String = NewUser("Start-1x")
        Try
            SignIn(sLogin, "Start-1x")
            ClientSession.OnShown(Of frmChangePassword)(Sub(f)
                                                            f.txtOldPassword.Text = "Start-1x"
                                                            f.txtNewPassword.Text = "Changed-2y"
                                                            f.txtConfirm.Text = "Changed-2y"
                                                            f.cmdOK.PerformClick()
                                                        End Sub)
            ClientSession.ClickMainTool("ToolsChangePassword")
            ' Right after the change the current session must still be connected.
            Assert.IsTrue(Main.Data.Connected, "The session goes on with the new password.")

            ' A fresh sign-in with the new password proves the server stored it. Finally goes back
            ' to admin, as in the new account test.
            SignIn(sLogin, "Changed-2y")
            Assert.IsTrue(Main.Data.Connected)
            Assert.AreEqual(sLogin, M2Common.Main.Master.CurrentUserAccount.UserLogin)
        Finally
            SignIn("admin", "admin")
        End Try
    End Sub

    ''' <summary>
    ''' Different new and confirm passwords raise a box titled Change Password. The form stays open
    ''' and the session stays connected.
    ''' </summary>
    <Test>
    Public Sub ChangePasswordNeedsTheSameConfirmation()
        Dim sTitle As String = Nothing
        Dim fStaysOpen As Boolean
        ClientSession.OnShown(Of frmChangePassword)(Sub(f)
                                                        f.txtOldPassword.Text = "admin"
                                                        f.txtNewPassword.Text = "Changed-2y"
                                                        f.txtConfirm.Text = "Changed-3z"
                                                        ' Registered inside the dialog's handler, before its
                                                        ' OK, so the mismatch box is caught. Its title is
                                                        ' kept and the box is closed so OK's handler can
                                                        ' return.
                                                        ClientSession.OnMessageBox(Sub(m)
                                                                                 sTitle = m.Text
                                                                                 m.Close()
                                                                             End Sub)
                                                        f.cmdOK.PerformClick()
                                                        fStaysOpen = f.Visible AndAlso f.DialogResult = DialogResult.None
                                                        f.Close()
                                                    End Sub)
        ClientSession.ClickMainTool("ToolsChangePassword")

        Assert.AreEqual("Change Password", sTitle, "The form says the passwords differ.")
        Assert.IsTrue(fStaysOpen, "The password is not changed.")
        Assert.IsTrue(Main.Data.Connected, "The session still signs in with the old password.")
    End Sub

    ''' <summary>Signs in again as the given user (File > Disconnect, then Connect).</summary>
    Private Sub SignIn(ByVal Login As String, ByVal Password As String)
        ' Open forms are closed before disconnecting, so no editor is left bound to the session
        ' being replaced.
        ClientSession.CloseOpenForms()
        Main.App.Disconnect()
        ' Connects to the same server the fixture uses, as the given login.
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, Login, Password)
    End Sub

    ''' <summary>A recipient (of the name given), saved through the data layer.</summary>
    Private Function NewRecipient(Optional ByVal Name As String = Nothing) As Integer
        Dim ds As New M2Common.DB
        Dim oRecipient = ds.Recipient.NewRecipientRow
        ' If(Name, ...) keeps a given name and otherwise makes a unique one, as when the optional
        ' argument is left as Nothing.
        oRecipient.RecipientName = If(Name, "Resident " & Guid.NewGuid.ToString("N"))
        ds.Recipient.AddRecipientRow(oRecipient)
        ' The new ID is read from the dataset RecipientUpdate returns, as the local row passed in
        ' is not the one read here.
        Return Main.Data.RecipientUpdate(ds).Recipient(0).RecipientID
    End Function

    ''' <summary>A clerk's account with the given password, saved through the data layer; its login.</summary>
    Private Function NewUser(ByVal Password As String) As String
        Dim ds As New M2Common.DB
        Dim oUser = ds.UserAccount.NewUserAccountRow
        ' The row's UserTypeID column holds a Byte, so the Basic user type is converted with
        ' CByte.
        oUser.UserTypeID = CByte(LM.Auth.Models.UserType.Basic)
        oUser.UserLogin = "clerk" & Guid.NewGuid.ToString("N").Substring(0, 12)
        oUser.UserName = oUser.UserLogin
        oUser.Salutation = String.Empty
        oUser.FirstName = "Deputy"
        oUser.LastName = "Clerk"
        ' The password is set in plain text on the row, and the tests sign in with it after the
        ' save.
        oUser.Password = Password
        oUser.Clerk = True
        ds.UserAccount.AddUserAccountRow(oUser)
        Main.Data.UserAccountUpdate(ds)
        ' Only the login is returned. Callers find the new UserID by looking the login up in
        ' UserAccountGet(0).
        Return oUser.UserLogin
    End Function

    ''' <summary>A user's Departments: Voter clicked on the last row, Down into the add row (no cell in edit), a click on the add row below the blank row it makes, another department typed into that row, then OK: both are saved.</summary>
    <Test>
    Public Sub DownIntoTheDepartmentsAddRowAfterAClickOnVoterTakesAnotherDepartment()
        Dim sLogin As String = NewUser("Start-9q")
        Dim ds As New M2Common.DB
        Dim oDepartment = ds.UserDepartment.NewUserDepartmentRow
        oDepartment.UserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        ' The single department is the session's meeting group, so its Voter cell can take the
        ' click below.
        oDepartment.DepartmentID = ClientSession.MeetingGroupID()
        oDepartment.Prime = True
        ds.UserDepartment.AddUserDepartmentRow(oDepartment)
        Main.Data.UserAccountUpdate(ds)
        ' A second department that is not a meeting group, so the two saved department IDs differ.
        Dim oOther = Main.Data.Cache.Department.Cast(Of M2Common.DB_1_0.DepartmentRow).First(Function(d) Not d.MeetingGroup)
        Main.App.OpenUserAccount(oDepartment.UserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        Dim oView = oEditor.gridUserDepartment.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickCell(oEditor.gridUserDepartment, 0, "Voter")
        ' OnKeyDown is protected on DataGridView, so it is called by reflection. This sends Down
        ' to the grid with no cell in edit and no real key press.
        GetType(DataGridView).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New KeyEventArgs(Keys.Down)})
        ClientSession.DoEvents()
        ' The first click lands on the add row below the blank row Down made. The second click, on
        ' the current row, puts DepartmentID in that blank row.
        ClientSession.ClickCell(oEditor.gridUserDepartment, oView.NewRowIndex, "DepartmentID")
        ClientSession.ClickCell(oEditor.gridUserDepartment, oView.CurrentCell.RowIndex, "DepartmentID")
        oEditor.gridUserDepartment.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        oView.EditingControl.Text = oOther.DepartmentName
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        ' AreEquivalent ignores order. Both the meeting group and the typed department must be
        ' saved, with nothing else.
        CollectionAssert.AreEquivalent({oDepartment.DepartmentID, oOther.DepartmentID}, Main.Data.UserAccountGet(oDepartment.UserID).UserDepartment.Cast(Of M2Common.DB_1_0.UserDepartmentRow).Select(Function(d) d.DepartmentID).ToArray())
    End Sub

    ''' <summary>A user's three Departments (the grid's ExcelArrowNavigation): a click on the first row's Title, then Down and Up (real X keys) move one row each.</summary>
    <Test>
    Public Sub DownAndUpInTheDepartmentsGridMoveOneRowEach()
        Dim sLogin As String = NewUser("Start-9q")
        Dim iUserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        Dim ds As New M2Common.DB
        ' The first three cached departments give the three rows. Prime is left unset on each.
        For Each oDepartment In Main.Data.Cache.Department.Cast(Of M2Common.DB_1_0.DepartmentRow).Take(3)
            ds.UserDepartment.AddUserDepartmentRow(ds.UserDepartment.NewUserDepartmentRow)
            ds.UserDepartment.Last.UserID = iUserID
            ds.UserDepartment.Last.DepartmentID = oDepartment.DepartmentID
        Next
        Main.Data.UserAccountUpdate(ds)
        Main.App.OpenUserAccount(iUserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        ' The Permissions tab is selected so the grid is shown. Cells must be on screen for their
        ' rectangles and the X clicks to hit them.
        oEditor.tabMain.Tabs("tabPermissions").Selected = True
        ClientSession.DoEvents()
        Dim oView = oEditor.gridUserDepartment.Controls.OfType(Of DataGridView).Single
        Dim oCell = oView.GetCellDisplayRectangle(oView.Columns("Title").Index, 0, False)
        ' Clicks the middle of row 0's Title cell. For example, a cell at X 40, width 100, gives X
        ' 40 + 100 \ 2 = 90. Integer division keeps the point whole.
        ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
        ClientSession.PressKeys(500, "Down")
        ' Row indexes start at 0, so one Down from row 0 must give 1 and Up must give 0 again.
        Assert.AreEqual(1, oEditor.gridUserDepartment.ActiveRow.Index, "Down moves one row.")
        ClientSession.PressKeys(500, "Up")
        Assert.AreEqual(0, oEditor.gridUserDepartment.ActiveRow.Index, "Up moves one row.")
    End Sub

    ''' <summary>Select Recipients (a distribution list's Select...): a click on a recipient, then Ctrl+click on one not next to it (real X input): both are picked and saved with the list.</summary>
    <Test>
    Public Sub RecipientsApartPickedByCtrlClickAreSavedWithTheList()
        ' The three recipients share a unique prefix, so the picker's Find shows exactly these
        ' three, in rows 0 to 2.
        Dim sName = ClientSession.UniqueName("Neighbors")
        Dim aIDs = {NewRecipient(sName & " A"), NewRecipient(sName & " B"), NewRecipient(sName & " C")}
        ' ID 0 opens the editor for a new distribution list.
        Main.App.OpenDistributionList(0)
        Dim oEditor = ClientSession.OpenedForm(Of frmDistributionList)()
        oEditor.txtDistributionListName.Text = sName
        ClientSession.OnShown(Of frmSelectRecipients)(Sub(f)
                                                          f.txtFind.Text = sName
                                                          f.cmdFind.PerformClick()
                                                          Dim oView = f.gridMain.Controls.OfType(Of DataGridView).Single
                                                          For Each i In {0, 2}
                                                              Dim oCell = oView.GetCellDisplayRectangle(0, i, False)
                                                              ' The last argument is True only for row 2, the
                                                              ' Ctrl+click in the summary. Rows 0 and 2 end up
                                                              ' picked and row 1 is skipped.
                                                              ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500, i = 2)
                                                          Next
                                                          f.cmdOK.PerformClick()
                                                      End Sub)
        oEditor.cmdAddRecipients.PerformClick()
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Dim iListID As Integer = Main.Data.DistributionListGet().DistributionList.Single(Function(r) r.DistributionListName = sName).DistributionListID
        ' AreEquivalent ignores order. Only the first and third IDs may be saved with the list.
        CollectionAssert.AreEquivalent({aIDs(0), aIDs(2)}, Main.Data.DistributionListGet(iListID).DistributionListRecipient.Where(Function(r) r.DistributionListID = iListID).Select(Function(r) r.RecipientID).ToArray)
    End Sub

    ''' <summary>Clicks the cell of a grid's row (a row of the view, its add row too) as real X input.</summary>
    Private Shared Sub ClickCellOnScreen(ByVal oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal iRow As Integer, ByVal sColumn As String)
        Dim oView = oGrid.Controls.OfType(Of DataGridView).Single
        ' The column is found by name, and iRow may be NewRowIndex to reach the add row. The click
        ' lands at the cell's centre, as in the Down and Up test.
        Dim oCell = oView.GetCellDisplayRectangle(oView.Columns(sColumn).Index, iRow, False)
        ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
    End Sub

    ''' <summary>
    ''' A user's Departments (real X input): Public Works (no meeting group) typed into the add row, then a click on its Voter (hidden) is
    ''' no refusal and ticks nothing; its Prime clicked, Down into the add row makes a blank row, and a click on the add row below stays in
    ''' that row, where Planning Commission is typed. OK saves the three departments, Public Works the prime one and no voter.
    ''' </summary>
    <Test>
    Public Sub ANonMeetingGroupsVoterTakesNoClickAndTheAddRowClickedAfterDownStaysInTheBlankRow()
        ' The account starts with one department, its meeting group, with Prime False, so Prime
        ' can go to the row added below.
        Dim sLogin As String = NewUser("Start-9q")
        Dim iUserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        Dim ds As New M2Common.DB
        ds.UserDepartment.AddUserDepartmentRow(ds.UserDepartment.NewUserDepartmentRow)
        ds.UserDepartment.Last.UserID = iUserID
        ds.UserDepartment.Last.DepartmentID = ClientSession.MeetingGroupID()
        ds.UserDepartment.Last.Prime = False
        Main.Data.UserAccountUpdate(ds)
        Main.App.OpenUserAccount(iUserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        oEditor.tabMain.Tabs("tabPermissions").Selected = True
        ClientSession.DoEvents()
        Dim oGrid = oEditor.gridUserDepartment
        Dim oView = oGrid.Controls.OfType(Of DataGridView).Single
        ' The first cached department that is not a meeting group stands for the non-meeting-group
        ' department the summary names.
        Dim oWorks = Main.Data.Cache.Department.Cast(Of M2Common.DB_1_0.DepartmentRow).First(Function(d) Not d.MeetingGroup)
        ' A second meeting group, different from the one the account already has, becomes the
        ' third row typed after Down.
        Dim oPlanning = Main.Data.Cache.Department.Cast(Of M2Common.DB_1_0.DepartmentRow).First(Function(d) d.MeetingGroup AndAlso d.DepartmentID <> ClientSession.MeetingGroupID())
        ' Boxes are answered with OK and collected. A refusal box from the Voter click would fail
        ' the empty check at the end.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClickCellOnScreen(oGrid, oView.NewRowIndex, "DepartmentID")
        oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        oView.EditingControl.Text = oWorks.DepartmentName
        ' Row 1 is the row just typed into the add row. Its Voter is hidden for a non-meeting
        ' group, and the click must tick nothing.
        ClickCellOnScreen(oGrid, 1, "Voter")
        ClickCellOnScreen(oGrid, 1, "Prime")
        ClientSession.PressKeys(500, "Down")
        ClickCellOnScreen(oGrid, oView.NewRowIndex, "DepartmentID")
        ' Three rows means the meeting group, the typed department and the blank row Down made.
        ' The add row click did not make a fourth.
        Assert.AreEqual(3, oGrid.Rows.Count, "The click on the add row stays in the blank row Down made.")
        oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        oView.EditingControl.Text = oPlanning.DepartmentName
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(oBoxes, "No refusal.")
        Dim oSaved = Main.Data.UserAccountGet(iUserID).UserDepartment.Cast(Of M2Common.DB_1_0.UserDepartmentRow).ToArray()
        ' Order is ignored. The set must be exactly the starting meeting group, the typed
        ' department and the second meeting group.
        CollectionAssert.AreEquivalent({ClientSession.MeetingGroupID(), oWorks.DepartmentID, oPlanning.DepartmentID}, oSaved.Select(Function(d) d.DepartmentID).ToArray())
        Dim oWorksSaved = oSaved.Single(Function(d) d.DepartmentID = oWorks.DepartmentID)
        ' Prime came from the click on row 1. Voter must stay False because its hidden cell took
        ' no click.
        Assert.IsTrue(oWorksSaved.Prime AndAlso Not oWorksSaved.Voter, "Public Works is the prime department, no voter.")
    End Sub

    ''' <summary>Select Recipients (a distribution list's Select...): a click on the first recipient's first cell, Tab through its last shown cell onto the next recipient, then Down onto the third (real X keys): the third is picked and saved with the list.</summary>
    <Test>
    Public Sub TabThroughARecipientsLastCellThenDownPicksTheRecipientBelow()
        Dim sName = ClientSession.UniqueName("Tabbed")
        Dim aIDs = {NewRecipient(sName & " A"), NewRecipient(sName & " B"), NewRecipient(sName & " C")}
        Main.App.OpenDistributionList(0)
        Dim oEditor = ClientSession.OpenedForm(Of frmDistributionList)()
        oEditor.txtDistributionListName.Text = sName
        ClientSession.OnShown(Of frmSelectRecipients)(Sub(f)
                                                          f.txtFind.Text = sName
                                                          f.cmdFind.PerformClick()
                                                          ' Only visible columns are counted, since Tab passes
                                                          ' hidden ones by.
                                                          Dim aShown = f.gridMain.Controls.OfType(Of DataGridView).Single.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).ToArray()
                                                          ' Starts in the first shown column by DisplayIndex,
                                                          ' which can differ from column order.
                                                          ClickCellOnScreen(f.gridMain, 0, aShown.OrderBy(Function(c) c.DisplayIndex).First.Name)
                                                          ' One Tab for each visible column. With 4 shown
                                                          ' columns, 3 Tabs reach the last cell and the 4th
                                                          ' moves onto the next recipient. Down then lands on
                                                          ' the third.
                                                          ClientSession.PressKeys(1000, aShown.Select(Function(c) "Tab").ToArray())
                                                          ClientSession.DoEvents()
                                                          ClientSession.PressKeys(1000, "Down")
                                                          ClientSession.DoEvents()
                                                          f.cmdOK.PerformClick()
                                                      End Sub)
        oEditor.cmdAddRecipients.PerformClick()
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Dim iListID As Integer = Main.Data.DistributionListGet().DistributionList.Single(Function(r) r.DistributionListName = sName).DistributionListID
        ' AreEqual with one element. Only the third recipient, reached by Tab then Down, may be
        ' saved with the list.
        CollectionAssert.AreEqual({aIDs(2)}, Main.Data.DistributionListGet(iListID).DistributionListRecipient.Where(Function(r) r.DistributionListID = iListID).Select(Function(r) r.RecipientID).ToArray)
    End Sub

    ''' <summary>The Departments grid (its page shown) of a new clerk's account holding the departments given.</summary>
    Private Function DepartmentsGrid(ParamArray aDepartmentIDs As Integer()) As Infragistics.Win.UltraWinGrid.UltraGrid
        Dim sLogin As String = NewUser("Start-9q")
        Dim iUserID = Main.Data.UserAccountGet(0).UserAccount.Single(Function(u) u.UserLogin = sLogin).UserID
        Dim ds As New M2Common.DB
        ' Each given ID becomes a UserDepartment row with Prime False, all saved in one
        ' UserAccountUpdate.
        For Each iDepartmentID In aDepartmentIDs
            ds.UserDepartment.AddUserDepartmentRow(ds.UserDepartment.NewUserDepartmentRow)
            ds.UserDepartment.Last.UserID = iUserID
            ds.UserDepartment.Last.DepartmentID = iDepartmentID
            ds.UserDepartment.Last.Prime = False
        Next
        Main.Data.UserAccountUpdate(ds)
        Main.App.OpenUserAccount(iUserID)
        Dim oEditor = ClientSession.OpenedForm(Of frmUserAccount)()
        ' The grid's page is shown so screen clicks on its cells can land. The caller gets the
        ' grid and finds the form with FindForm.
        oEditor.tabMain.Tabs("tabPermissions").Selected = True
        ClientSession.DoEvents()
        Return oEditor.gridUserDepartment
    End Function

    ''' <summary>A user's Departments (real X input): a Title typed into the add row (row 1) and Return, which leaves a blank row below; Up then moves to the typed row and Up again to the first.</summary>
    <Test>
    Public Sub UpFromTheBlankRowThatReturnLeftMovesToTheRowsAbove()
        Dim oGrid = DepartmentsGrid(ClientSession.MeetingGroupID())
        ' With one department, row 1 is the add row. Typing its Title starts a new row.
        ClickCellOnScreen(oGrid, 1, "Title")
        ClientSession.PressKeys(500, "a", "b")
        ClientSession.PressKeys(500, "Return")
        ClientSession.PressKeys(500, "Up")
        ' The ?. gives Nothing when no row is active, so the assert fails with its message rather
        ' than throwing.
        Assert.AreEqual(1, oGrid.ActiveRow?.Index, "Up from the blank row goes to the typed row.")
        ClientSession.PressKeys(500, "Up")
        Assert.AreEqual(0, oGrid.ActiveRow?.Index, "Up again goes to the first row.")
    End Sub

    ''' <summary>A user's Departments (real X input), Ctrl+S with the keyboard on the grid: after a click on Voter, after a Title typed and Return, and with a Title left in edit: each save stores it, no box, and the grid goes on with its row.</summary>
    <Test>
    Public Sub CtrlSOnTheDepartmentsGridStoresTheAccountAndTheGridGoesOn()
        Dim oGrid = DepartmentsGrid(ClientSession.MeetingGroupID())
        ' The grid's form is the user account editor. It is needed to read the account's ID after
        ' the saves.
        Dim oEditor = CType(oGrid.FindForm(), frmUserAccount)
        ClientSession.StartMessageWatch()
        ClickCellOnScreen(oGrid, 0, "Prime")
        ClickCellOnScreen(oGrid, 0, "Voter")
        ' "Control_L+s" is the X key name for the left Control key held with s, which is Ctrl+S.
        ClientSession.PressKeys(1500, "Control_L+s")
        ClickCellOnScreen(oGrid, 0, "Title")
        ClientSession.PressKeys(500, "a", "Return")
        ClientSession.PressKeys(1500, "Control_L+s")
        ' The third save is pressed with "b" still in edit, with no Return, so the value in the
        ' open cell must be stored too.
        ClickCellOnScreen(oGrid, 0, "Title")
        ClientSession.PressKeys(500, "b")
        ClientSession.PressKeys(1500, "Control_L+s")
        ' The account ID comes from the editor's own dataset, since DepartmentsGrid returns only
        ' the grid.
        Dim oSaved = Main.Data.UserAccountGet(oEditor.dsMain.UserAccount(0).UserID).UserDepartment.Cast(Of M2Common.DB_1_0.UserDepartmentRow).Single()
        ' Voter from the first save and Title "b" from the third must both be on the one stored
        ' row.
        Assert.IsTrue(oSaved.Voter AndAlso oSaved.Title = "b", "Voter and the last Title are stored.")
        Assert.AreEqual(1, oGrid.Rows.Count, "The grid shows the department.")
    End Sub

    ''' <summary>A user's Departments (real X input): Down from the only row's Title makes a blank row, its Title in edit; a click on the add row below stays in that row.</summary>
    <Test>
    Public Sub TheAddRowClickedBelowABlankRowWhoseTitleIsInEditStaysInIt()
        Dim oGrid = DepartmentsGrid(ClientSession.MeetingGroupID())
        ClickCellOnScreen(oGrid, 0, "Title")
        ClientSession.PressKeys(500, "Down")
        ClickCellOnScreen(oGrid, oGrid.Controls.OfType(Of DataGridView).Single.NewRowIndex, "Title")
        ' Two rows are the department and the blank row Down made. The click on the add row
        ' neither drops that row nor adds a third.
        Assert.AreEqual(2, oGrid.Rows.Count, "The blank row is not kept, nor a second one made.")
    End Sub

    ''' <summary>A user's Departments (real X input): Tab from a non-meeting group's Manager passes over its hidden Voter and Clerk onto its Title.</summary>
    <Test>
    Public Sub TabPassesOverANonMeetingGroupsHiddenVoterAndClerk()
        ' The only department is not a meeting group, so its Voter and Clerk cells are hidden.
        Dim oGrid = DepartmentsGrid(Main.Data.Cache.Department.Cast(Of M2Common.DB_1_0.DepartmentRow).First(Function(d) Not d.MeetingGroup).DepartmentID)
        ClickCellOnScreen(oGrid, 0, "Manager")
        ClientSession.PressKeys(500, "Tab")
        ' After one Tab from Manager the active cell must be Title. The ?. turns a missing cell
        ' into Nothing and a failed assert.
        Assert.AreEqual("Title", oGrid.ActiveCell?.Column.Key)
    End Sub
End Class

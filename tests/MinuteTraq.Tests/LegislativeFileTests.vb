Imports NUnit.Framework
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' The legislative file editor (frmResolution) as File > New > Legislative File and the recent-document
''' and list commands open it (Main.App.OpenResolution), against the stand-in server: a new file is saved
''' and a fresh request to the server reads it back; an existing file opens with its fields, is changed
''' and saved; then the fields its save requires; the body typed in, attachments, their comments and
''' work items are kept with the file. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class LegislativeFileTests
    Inherits ClientSessionFixture

    ''' <summary>File > New > Legislative File: the new file's type is picked in the template selector.</summary>
    Private Function OpenNewFile(iType As Short) As frmResolution
        ClientSession.OnShown(Of frmTemplateSelect)(Sub(dlg)
                                                        dlg.cboLegiFileType.SelectedValue = iType
                                                        dlg.cmdOK.PerformClick()
                                                    End Sub)
        Main.App.OpenResolution(0, 0, True, Nothing)
        Return ClientSession.OpenedForm(Of frmResolution)()
    End Function

    ''' <summary>A new file, titled and saved with the editor's Save tool.</summary>
    Private Function SavedNewFile() As frmResolution
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(NewLegiFileType())
        frm.txtTitle.Text = "Parks budget " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Parks budget"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNotNull(frm.Tag, "The file is saved.")
        Return frm
    End Function

    <Test>
    Public Sub NewLegislativeFileIsSavedToTheServer()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iType = NewLegiFileType()
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(iType)
        Dim sTitle = "Parks budget " & Guid.NewGuid.ToString("N")
        frm.txtTitle.Text = sTitle
        frm.txtShortTitle.Text = "Parks budget"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.IsNotNull(frm.Tag, "The saved file is numbered by the server. " & String.Join(" | ", oBoxes))
        Dim oSaved = Main.Data.ResolutionGet(CLng(frm.Tag)).Resolution.FindByResolutionID(CLng(frm.Tag))
        Assert.AreEqual(sTitle, oSaved.Title)
        Assert.AreEqual("Parks budget", oSaved.ShortTitle)
        Assert.AreEqual(iType, oSaved.LegiFileTypeID)
        Assert.AreEqual(iCategory, oSaved.ResolutionCategoryID)
        Assert.AreEqual(M2Common.Main.Master.CurrentUser.UserID, oSaved.PreparerUserID)
    End Sub
    ''' <summary>A category typed into a new file's Category box (auto-complete appends the rest of the item the letters begin) keeps its first letter, and the file is saved with it.</summary>
    <Test>
    Public Sub ACategoryTypedIntoANewFilesCategoryBoxKeepsItsFirstLetterAndIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(NewLegiFileType())
        frm.txtTitle.Text = "Parks budget " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Parks budget"
        ' typed as the keyboard types: each character a WM_CHAR message to the focused combo
        Dim oCombo = DirectCast(frm.cboResolutionCategoryID.EditControl, ComboBox)
        oCombo.Focus()
        For Each c In Main.Data.Cache.ResolutionCategory.FindByResolutionCategoryID(iCategory).ResolutionCategoryName.Substring(0, 10)
            GetType(ComboBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oCombo, {Message.Create(oCombo.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
            ClientSession.DoEvents()
        Next
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNotNull(frm.Tag, "The file is saved. " & String.Join(" | ", oBoxes))
        Assert.AreEqual(iCategory, Main.Data.ResolutionGet(CLng(frm.Tag)).Resolution.FindByResolutionID(CLng(frm.Tag)).ResolutionCategoryID)
    End Sub

    <Test>
    Public Sub ExistingLegislativeFileOpensWithItsFieldsAndSavesAChange()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iID As Long = AddFile("Library hours")
        Dim oRow = Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID)

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.AreEqual(oRow.Title, frm.txtTitle.Text, "The editor shows the saved file. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Library hours", frm.txtShortTitle.Text)
        Assert.AreEqual(CLng(oRow.ResolutionCategoryID), frm.cboResolutionCategoryID.SelectedValueLong)
        frm.txtShortTitle.Text = "Library opening hours"
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual("Library opening hours", Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID).ShortTitle, "The change is saved. " & String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>Choosing the category of a new file (a draft, before Committee status) adds the category's default function.</summary>
    <Test>
    Public Sub NewFileTakesTheDefaultFunctionOfTheCategoryChosen()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oFunction = ds.FunctionalCategory.NewFunctionalCategoryRow
        oFunction.FunctionalCategoryName = ClientSession.UniqueName("Recreation")
        oFunction.VisibleAllDepartments = True
        oFunction.VisibleAllCategories = True
        ds.FunctionalCategory.AddFunctionalCategoryRow(oFunction)
        Dim iFunction = Main.Data.FunctionalCategoryUpdate(ds).FunctionalCategory(0).FunctionalCategoryID
        Dim iCategory = NewCategory(iFunction)
        Dim frm = OpenNewFile(NewLegiFileType())
        frm.txtTitle.Text = "Park benches " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Park benches"
        frm.cboResolutionCategoryID.Focus()
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        frm.txtTitle.Focus() ' leaving the category validates it
        ClientSession.DoEvents()
        Assert.AreEqual(oFunction.FunctionalCategoryName, frm.txtFunctions.Text, "The category's function is chosen. " & String.Join(" | ", oBoxes))
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual({iFunction}, Main.Data.ResolutionGet(CLng(frm.Tag)).ResolutionFunction.Select(Function(r) r.FunctionID).ToArray(), "It is saved with the file.")
        CollectionAssert.IsEmpty(oBoxes, "Nothing is asked.")
    End Sub

    <Test>
    Public Sub SaveRequiresTheShortTitleAndCategory()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(NewLegiFileType())
        frm.txtTitle.Text = "Street lights " & Guid.NewGuid.ToString("N")
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNull(frm.Tag, "A file without short title and category is not saved.")
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.txtShortTitle))
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.cboResolutionCategoryID))

        frm.txtShortTitle.Text = "Street lights"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNotNull(frm.Tag, "Once both are given the file is saved. " & String.Join(" | ", oBoxes))
    End Sub
    <Test>
    Public Sub SaveRequiresTheCustomFieldsTheFileTypeRequires()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(NewLegiFileType("Ward"))
        frm.txtTitle.Text = "Crosswalk " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Crosswalk"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNull(frm.Tag, "A file without the type's required field is not saved.")
        Assert.AreEqual("Ward:", frm.lblUserText1.Text)
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.txtUserText1))

        frm.txtUserText1.Text = "Ward 3"
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNotNull(frm.Tag, "Once given the file is saved. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Ward 3", Main.Data.ResolutionGet(CLng(frm.Tag)).Resolution.FindByResolutionID(CLng(frm.Tag)).UserText1)
    End Sub

    <Test>
    Public Sub SponsorListOffersTheUsersMarkedAsSponsors()
        Dim ds As New M2Common.DB
        Dim oUser = ds.UserAccount.NewUserAccountRow
        oUser.UserTypeID = M2Common.UserType.NormalUser
        oUser.UserLogin = "sponsor" & Guid.NewGuid.ToString("N").Substring(0, 8)
        oUser.UserName = "Council member " & oUser.UserLogin
        oUser.Password = "sponsor-password"
        oUser.Sponsor = True
        ds.UserAccount.AddUserAccountRow(oUser)
        Main.Data.UserAccountUpdate(CType(ds.GetChanges(), M2Common.DB))
        Main.Data.Cache.UserAccount.Merge(Main.Data.UserAccountGet().UserAccount)

        Dim frm = OpenNewFile(NewLegiFileType())
        Assert.IsTrue(frm.txtSponsors.ListBox.Items.Contains(oUser.UserName), "The sponsor list offers the new sponsor.")
    End Sub

    <Test>
    Public Sub NewLegislativeFileFromATemplateTakesItsTitles()
        ' The template is the file's XML, which the editor reads back from the template cache.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iType = NewLegiFileType()
        Dim ds As New M2Common.DB
        Dim oFile = ds.Resolution.NewResolutionRow
        oFile.Title = "Tree planting " & Guid.NewGuid.ToString("N")
        oFile.ShortTitle = "Tree planting"
        oFile.LegiFileTypeID = iType
        oFile.FinImpAffectsBudget = False ' as the editor saves every file
        ds.Resolution.AddResolutionRow(oFile)
        ClientSession.OnShown(Of frmSaveAsTemplate)(Sub(f) f.cmdOK.PerformClick())
        Call New frmSaveAsTemplate(0, oFile).ShowDialog(Main.App.MainForm)
        Dim iTemplate = Main.Data.TemplateGet(0, Nothing).Template.Single(Function(t) Not t.IsTemplateNameNull AndAlso t.TemplateName = oFile.Title).TemplateID

        ClientSession.OnShown(Of frmTemplateSelect)(Sub(dlg)
                                                        dlg.cboLegiFileType.SelectedValue = iType
                                                        dlg.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(dlg.gridMain, "TemplateID", CStr(iTemplate))
                                                        dlg.cmdOK.PerformClick()
                                                    End Sub)
        Main.App.OpenResolution(0, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.AreEqual(oFile.Title, frm.txtTitle.Text, "The new file starts from the template. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Tree planting", frm.txtShortTitle.Text)
    End Sub

    <Test>
    Public Sub BodyAndDiscussionTypedInTheEditorAreSavedWithTheFile()
        ' The new file starts from a Word (docx) template of the file body, as the template selector offers it.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim sPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".docx")
        Using oDoc = WordprocessingDocument.Create(sPath, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            oDoc.AddMainDocumentPart().Document = New Document(New Body(New Paragraph(New Run(New Text("Be it resolved")))))
        End Using
        Dim ds As New M2Common.DB
        Dim oTemplate = ds.Template.NewTemplateRow
        oTemplate.TemplateName = "Body " & Guid.NewGuid.ToString("N")
        oTemplate.TemplateTypeID = CByte(M2Common.TemplateType.Resolution_Body)
        oTemplate.FileFormat = "docx"
        oTemplate.FileData = IO.File.ReadAllBytes(sPath)
        oTemplate.Inactive = False
        ds.Template.AddTemplateRow(oTemplate)
        Main.Data.TemplateUpdate(ds)
        Dim iTemplate = Main.Data.TemplateGet(0, Nothing).Template.Single(Function(t) Not t.IsTemplateNameNull AndAlso t.TemplateName = oTemplate.TemplateName).TemplateID
        Dim iType = NewLegiFileType()
        Dim iCategory = NewCategory()
        ClientSession.OnShown(Of frmTemplateSelect)(Sub(dlg)
                                                        dlg.cboLegiFileType.SelectedValue = iType
                                                        dlg.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(dlg.gridMain, "TemplateID", CStr(iTemplate))
                                                        dlg.cmdOK.PerformClick()
                                                    End Sub)
        Main.App.OpenResolution(0, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        StringAssert.StartsWith("Be it resolved", frm.fragBody.Text, "The body starts from the template.")
        frm.txtTitle.Text = "Parks budget " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Parks budget"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        frm.fragBody.Text = "Be it resolved that the parks stay open"
        frm.fragDiscussion.Text = "Discussed at the workshop"
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Dim iID = CLng(frm.Tag)
        frm.Close(True)

        Main.App.OpenResolution(iID, 0, True, Nothing)
        frm = ClientSession.OpenedForm(Of frmResolution)()
        StringAssert.StartsWith("Be it resolved that the parks stay open", frm.fragBody.Text, "The body is kept. " & String.Join(" | ", oBoxes))
        StringAssert.StartsWith("Discussed at the workshop", frm.fragDiscussion.Text)
        CollectionAssert.IsEmpty(oBoxes)
    End Sub

    <Test>
    Public Sub AttachFileNeedsATitle()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        ClientSession.ClickTool(frm.tbForm, "AttachFile")
        Dim frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        frmAttach.cmdOK.PerformClick()
        ClientSession.AssertRefused(frmAttach, frmAttach.txtTitle, "Required Field")
        Assert.AreEqual(0, Main.Data.ResolutionGet(CLng(frm.Tag)).Attachment.Count, "Nothing is attached. " & String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub AttachmentWithOnlyATitleShowsItsCommentWhenReopenedAndCloses()
        ' The comment's input box is a modal window: it is answered here, not by AnswerMessageBoxes.
        ClientSession.StartMessageWatch()
        Dim frm = SavedNewFile()
        ClientSession.ClickTool(frm.tbForm, "AttachFile")
        Dim frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        frmAttach.txtTitle.Text = "Site plan"
        ClientSession.OnDialog("Form", Sub(f)
                                           f.Controls.OfType(Of TextBox).First.Text = "Checked with the planners"
                                           f.AcceptButton.PerformClick()
                                       End Sub)
        ClientSession.ClickLink(frmAttach.lnkAddComment)
        frmAttach.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Dim iAttachment = Main.Data.ResolutionGet(CLng(frm.Tag)).Attachment.Single.AttachmentID

        Main.App.OpenAttachment(iAttachment)
        frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        Dim oShown = frmAttach.gridHistory.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Where(Function(r) Not r.HiddenResolved).Select(Function(r) CStr(r.Cells("Comment").Value))
        CollectionAssert.Contains(oShown.ToList, "Checked with the planners")
        CType(frmAttach, Form).Close() ' the window closed: the attachment has no file
        Assert.IsTrue(frmAttach.IsDisposed, "The attachment with no file closes.")
    End Sub

    ''' <summary>
    ''' Attach > File, saved with File > Save and closed, asks nothing more; reopened unchanged, it closes without
    ''' asking; once its document changes, closing asks to save.
    ''' </summary>
    <Test>
    Public Sub AttachedFileClosesUnchangedWithoutAskingAndAsksOnceItsDocumentChanges()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.No)
        Dim frm = SavedNewFile()
        Dim sTxt = ClientSession.TempFile(".txt", "Budget notes")
        ClientSession.ClickTool(frm.tbForm, "AttachFile")
        Dim frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        ClientSession.OnFileDialog(sTxt)
        frmAttach.cmdBrowse.PerformClick()
        ClientSession.DoEvents()
        frmAttach.cboDepartmentID.SelectedValue = M2Common.Main.Master.CurrentUserPrimeDepartmentID() ' the editor requires one
        ClientSession.ClickTool(frmAttach.tbForm, "FileSave")
        CType(frmAttach, Form).Close() ' the window closed
        ClientSession.DoEvents()
        Dim iAttachment = Main.Data.ResolutionGet(CLng(frm.Tag)).Attachment.Single.AttachmentID
        Assert.IsTrue(frmAttach.IsDisposed, "The saved attachment closes. " & String.Join(" | ", oBoxes))

        Main.App.OpenAttachment(iAttachment)
        frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        CType(frmAttach, Form).Close() ' the window closed
        ClientSession.DoEvents()
        CollectionAssert.IsEmpty(oBoxes, "Closing the unchanged attachment asks nothing.")

        Main.App.OpenAttachment(iAttachment)
        frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        Dim sWork = CStr(GetType(frmAttachment).GetProperty("CurrentPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmAttach))
        IO.File.AppendAllText(sWork, ", revised")
        CType(frmAttach, Form).Close() ' the window closed
        ClientSession.DoEvents()
        Assert.AreEqual(1, oBoxes.Count, String.Join(" | ", oBoxes))
        StringAssert.Contains("has changed", oBoxes(0))
    End Sub

    ''' <summary>An attachment of the admin's department, opened by a user of no department and closed untouched, asks nothing.</summary>
    <Test>
    Public Sub AttachmentOfADepartmentNotTheUsersClosesUntouchedWithoutAsking()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        Dim iAttachment = AddAttachment(AddFile("Parks budget"), M2Common.Main.Master.CurrentUserPrimeDepartmentID())
        Dim ds As New M2Common.DB
        Dim oUser = ds.UserAccount.NewUserAccountRow
        oUser.UserTypeID = M2Common.UserType.NormalUser
        oUser.UserLogin = "reader" & Guid.NewGuid.ToString("N").Substring(0, 8)
        oUser.UserName = oUser.UserLogin
        oUser.Password = "reader-password"
        ds.UserAccount.AddUserAccountRow(oUser)
        Main.Data.UserAccountUpdate(ds)
        Try
            Main.App.Disconnect()
            Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, oUser.UserLogin, "reader-password")
            Main.App.OpenAttachment(iAttachment)
            Dim frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
            CType(frmAttach, Form).Close() ' the window closed
            ClientSession.DoEvents()
            Assert.IsTrue(frmAttach.IsDisposed, "The attachment closes. " & String.Join(" | ", oBoxes))
            CollectionAssert.IsEmpty(oBoxes, "Closing the untouched attachment asks nothing.")
        Finally
            ClientSession.CloseOpenForms()
            Main.App.Disconnect()
            Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")
        End Try
    End Sub

    ''' <summary>Two files attached at once (a new window each), saved: a second user reads each attachment's own document from the server.</summary>
    <Test>
    Public Sub FilesAttachedAtOnceKeepTheirOwnDocumentsForASecondUser()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.No)
        Dim frm = SavedNewFile()
        Dim aWindows As New List(Of frmAttachment)
        For Each sText In {"Site plan", "Budget notes"}
            ClientSession.ClickTool(frm.tbForm, "AttachFile")
            aWindows.Add(ClientSession.OpenedForm(Of frmAttachment)())
            ClientSession.OnFileDialog(ClientSession.TempFile(".txt", sText))
            aWindows.Last.cmdBrowse.PerformClick()
            ClientSession.DoEvents()
            aWindows.Last.cboDepartmentID.SelectedValue = M2Common.Main.Master.CurrentUserPrimeDepartmentID() ' the editor requires one
        Next
        aWindows.ForEach(Sub(f) ClientSession.ClickTool(f.tbForm, "FileSave"))
        ClientSession.CloseOpenForms()

        ClientSession.RemoveLocalFiles()
        Dim aIDs = Main.Data.ResolutionGet(CLng(frm.Tag)).Attachment.Select(Function(a) a.AttachmentID).ToList()
        CollectionAssert.AreEquivalent({"Site plan", "Budget notes"}, aIDs.Select(Function(i) IO.File.ReadAllText(Main.Data.GetCachedFilePath(M2Common.DataFileType.Attachment, Main.Data.AttachmentGet(i).Attachment.Single.AttachmentID))), String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>A file with recipients, opened in a new session (no recipient cached): Recipient Tracking names them, and Add/Remove Recipients opens with them chosen among the others.</summary>
    <Test>
    Public Sub FileRecipientsShowByNameInANewSession()
        Dim sName = "Resident " & Guid.NewGuid.ToString("N")
        Dim iID = AddFileWithRecipients("Zoning", sName)
        Dim sOther = "Resident " & Guid.NewGuid.ToString("N")
        AddFileWithRecipients("Parks", sOther)
        Main.App.Disconnect()
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.IsTrue(frm.gridResolutionRecipient.Visible, "Recipient Tracking shows.")
        Assert.AreEqual(sName, frm.gridResolutionRecipient.Rows.Single.Cells("RecipientID").Text)
        Dim aChosen As String() = Nothing, aListed As String() = Nothing
        ClientSession.OnShown(Of frmSelectRecipients)(Sub(f)
                                                          aListed = f.gridMain.Rows.Select(Function(r) CStr(r.Cells("RecipientName").Value)).ToArray
                                                          aChosen = f.gridMain.Rows.Where(Function(r) r.Selected).Select(Function(r) CStr(r.Cells("RecipientName").Value)).ToArray
                                                          f.cmdCancel.PerformClick()
                                                      End Sub)
        ClientSession.ClickLink(frm.lnkSelectRecipients)
        CollectionAssert.AreEqual({sName}, aChosen)
        CollectionAssert.Contains(aListed, sOther)
    End Sub

    ''' <summary>A file opened by a second user and saved with only its short title changed keeps its body on the server.</summary>
    <Test>
    Public Sub FileSavedWithOnlyItsShortTitleChangedKeepsItsBody()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim iID = CLng(frm.Tag)
        frm.fragBody.Text = "Be it resolved that the parks stay open"
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        frm.Close(True)
        ClientSession.RemoveLocalFiles()

        Main.App.OpenResolution(iID, 0, True, Nothing)
        frm = ClientSession.OpenedForm(Of frmResolution)()
        frm.txtShortTitle.Text = "Parks"
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        frm.Close(True)
        ClientSession.RemoveLocalFiles()

        Main.App.OpenResolution(iID, 0, True, Nothing)
        StringAssert.StartsWith("Be it resolved that the parks stay open", ClientSession.OpenedForm(Of frmResolution)().fragBody.Text, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>Attach > File saved with File > Save: opened again from elsewhere, its open window comes forward.</summary>
    <Test>
    Public Sub AttachmentSavedWithFileSaveOpensInItsOwnWindowAgain()
        Dim frm = SavedNewFile()
        ClientSession.ClickTool(frm.tbForm, "AttachFile")
        Dim frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        frmAttach.txtTitle.Text = "Site plan"
        frmAttach.cboDepartmentID.SelectedValue = M2Common.Main.Master.CurrentUserPrimeDepartmentID() ' the editor requires one
        ClientSession.ClickTool(frmAttach.tbForm, "FileSave")
        Main.App.OpenAttachment(Main.Data.ResolutionGet(CLng(frm.Tag)).Attachment.Single.AttachmentID)
        Assert.AreEqual(1, Application.OpenForms.OfType(Of frmAttachment).Count, "No second window.")
    End Sub

    ''' <summary>A damaged PDF picked for a new attachment is offered for repair as OK is clicked (kept as it is), and the saved attachment's line stands in its file's log.</summary>
    <Test>
    Public Sub ANewAttachmentsPdfIsCheckedAndItsAddedLineStandsInTheFilesLog()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim sPdf = ClientSession.TempFile(".pdf", "%PDF-1.4 damaged")
        ClientSession.ClickTool(frm.tbForm, "AttachFile")
        Dim frmAttach = ClientSession.OpenedForm(Of frmAttachment)()
        ClientSession.OnFileDialog(sPdf)
        frmAttach.cmdBrowse.PerformClick()
        ClientSession.DoEvents()
        frmAttach.cboDepartmentID.SelectedValue = M2Common.Main.Master.CurrentUserPrimeDepartmentID() ' the editor requires one
        Dim sAsked = ""
        ClientSession.OnShown(Of frmPromptRepairPDF)(Sub(f)
                                                         sAsked = f.lblMessage.Text
                                                         f.cmdSkip.PerformClick()
                                                     End Sub)
        frmAttach.cmdOK.PerformClick()
        ClientSession.DoEvents()
        StringAssert.Contains("is damaged", sAsked, "The PDF picked is checked. " & String.Join(" | ", oBoxes))
        Dim sLine = "Attachment Added: " & IO.Path.GetFileNameWithoutExtension(sPdf)
        Assert.AreEqual(1, Main.Data.ResolutionGet(CLng(frm.Tag)).ResLog.Select("Comment = " & M2Common.Util.SQLStr(sLine)).Length, "The file's log holds the line.")
    End Sub

    ''' <summary>An attachment of a file out of Draft deleted in the file window (Delete, OK): the file's log read anew holds the window's line for it.</summary>
    <Test>
    Public Sub AnAttachmentDeletedFromAFileOutOfDraftLeavesItsLineInTheFilesLog()
        Dim iID = AddFile("Parks levy", 0, 0, 0, M2Common.ResolutionStatus.Submitted)
        AddAttachment(iID)
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        frm.gridAttachment.ActiveRow = frm.gridAttachment.Rows(0)
        ClientSession.ClickTool(frm.tbForm, "AttachDelete")
        Assert.AreEqual(1, Main.Data.ResolutionGet(iID).ResLog.Select("Comment = " & M2Common.Util.SQLStr("Attachment deleted: Site plan")).Length, String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub WorkItemNeedsADescriptionAndIsSavedWithTheFile()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim sRefused As String = Nothing
        ClientSession.OnShown(Of frmWorkItem)(Sub(f)
                                                  f.cboWorkItemTypeID.SelectedValue = CByte(M2Common.WorkItemType.ResolutionApproval)
                                                  f.cboUserID.SelectedValue = M2Common.Main.Master.CurrentUser.UserID
                                                  f.cmdOK.PerformClick()
                                                  sRefused = If(f.IsDisposed, "closed", f.ErrorProvider.GetError(f.txtDescription))
                                                  f.txtDescription.Text = "Approve the budget"
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ClientSession.ClickTool(frm.tbForm, "WorkItemNew")
        Assert.AreEqual("Required Field", sRefused, "OK without a description is refused.")
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Dim oSaved = Main.Data.ResolutionGet(CLng(frm.Tag)).ResolutionApproval.Single
        Assert.AreEqual("Approve the budget", oSaved.Description, String.Join(" | ", oBoxes))
        Assert.AreEqual(M2Common.WorkItemType.ResolutionApproval, CType(oSaved.WorkItemTypeID, M2Common.WorkItemType))
        Assert.AreEqual(M2Common.Main.Master.CurrentUser.UserID, oSaved.UserID)
        Assert.AreEqual(1, frm.gridResolutionApproval.Rows.Count, "The file's approvals show the work item.")
        CollectionAssert.IsEmpty(oBoxes)

        ' The work planner finds the file for the user.
        Main.App.OpenPlanner(0)
        Dim frmPlan As frmPlanner = Main.App.Planner
        ClientSession.DoEvents()
        frmPlan.cboMeetingGroups.Value = Nothing
        frmPlan.txtText.Text = frm.txtTitle.Text
        frmPlan.cboUser.Value = M2Common.Main.Master.CurrentUser.UserName ' the user list holds names
        frmPlan.cmdRefresh.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual({CLng(frm.Tag)}, frmPlan.gridMain.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CLng(r.Cells("ResolutionID").Value)).ToArray())
    End Sub

    ''' <summary>Work Item > New of type Meeting, a meeting chosen and no department: the item takes its meeting's group, and the file saves and opens again.</summary>
    <Test>
    Public Sub MeetingWorkItemWithNoDepartmentTakesItsMeetingsAndTheFileSavesAndReopens()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim oMeeting = ClientSession.SaveMeeting(Today.AddDays(20))
        Dim frm = SavedNewFile()
        ClientSession.OnShown(Of frmWorkItem)(Sub(f)
                                                  f.cboWorkItemTypeID.SelectedValue = CByte(M2Common.WorkItemType.Meeting)
                                                  f.cboMeetingID.SelectedValue = oMeeting.MeetingID
                                                  f.txtDescription.Text = "Council vote"
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ClientSession.ClickTool(frm.tbForm, "WorkItemNew")
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Dim iID = CLng(frm.Tag)
        frm.Close(True)

        Main.App.OpenResolution(iID, 0, True, Nothing)
        frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.AreEqual(oMeeting.DepartmentID, Main.Data.ResolutionGet(iID).ResolutionApproval.Single.DepartmentID, String.Join(" | ", oBoxes))
        Assert.AreEqual(1, frm.gridResolutionApproval.Rows.Count, "The file's approvals show the meeting item.")
        CollectionAssert.IsEmpty(oBoxes)
    End Sub

    ''' <summary>The editor's Complete work item tool stores the step as Completed, the status the workflow reads.</summary>
    <Test>
    Public Sub WorkItemCompletedInTheEditorIsStoredAsCompleted()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iID As Long = AddFile("Street lights")
        Dim ds As New M2Common.DB
        ds = New M2Common.DB
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = iID
        oStep.StageNum = 1
        oStep.WorkItemTypeID = M2Common.WorkItemType.Review
        oStep.Description = "Review"
        oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
        oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Dim iStep = Main.Data.ResolutionUpdate(ds).ResolutionApproval(0).ResolutionApprovalID

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        ClientSession.SelectRow(frm.gridResolutionApproval, "ResolutionApprovalID", CInt(iStep))
        ClientSession.ClickTool(frm.tbForm, "WorkItemComplete")

        Dim oSaved = Main.Data.ResolutionGet(iID).ResolutionApproval.FindByResolutionApprovalID(iStep)
        Assert.AreEqual(M2Common.ResolutionApprovalStatus.Completed, CType(oSaved.ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus), String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>A new file (the selector's defaults: no template) starts with an empty body, and saved so it opens again without an error.</summary>
    <Test>
    Public Sub NewFileStartsWithAnEmptyBodyAndSavedSoReopens()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iCategory = NewCategory()
        Dim iType = NewLegiFileType()
        Dim aOffered As M2Common.DB_1_0.TemplateRow() = Nothing
        ClientSession.OnShown(Of frmTemplateSelect)(Sub(dlg)
                                                        dlg.cboLegiFileType.SelectedValue = iType
                                                        aOffered = dlg.dsMain.Template.ToArray()
                                                        dlg.gridMain.ActiveRow = Nothing
                                                        dlg.cmdOK.PerformClick()
                                                    End Sub)
        Main.App.OpenResolution(0, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.IsFalse(aOffered.Any(Function(t) Not t.IsPredefinedTemplateNull AndAlso t.PredefinedTemplate), "No supplied printout is offered as the body.")
        Assert.IsTrue(frm.fragBody.IsEmpty, frm.fragBody.Text)
        frm.txtTitle.Text = "Bike lanes " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Bike lanes"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Dim iID = CLng(frm.Tag)
        frm.Close(True)

        Main.App.OpenResolution(iID, 0, True, Nothing)
        frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.IsTrue(frm.fragBody.IsEmpty)
        CollectionAssert.IsEmpty(oBoxes, "The body with no text opens.")
    End Sub

    ''' <summary>Right after the first save of a new file (its body empty) nothing is left to save: closing asks nothing.</summary>
    <Test>
    Public Sub FirstSaveOfANewFileLeavesNothingToSave()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        Dim frm = SavedNewFile()
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, String.Join(" | ", oBoxes))
        CollectionAssert.IsEmpty(oBoxes)
    End Sub

    ''' <summary>Edit > Duplicate of a file window: the copy's window saves it (a fresh request reads it back) and closes.</summary>
    <Test>
    Public Sub DuplicateOfAFileSavesTheCopyAndCloses()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
        Dim iID As Long = AddFile("Library hours")
        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        ClientSession.ClickTool(frm.tbForm, "EditDuplicate")
        Dim frmCopy = ClientSession.OpenedForm(Of frmResolution)()
        Assert.AreNotSame(frm, frmCopy, "The copy opens in a window of its own.")
        ClientSession.ClickTool(frmCopy, frmCopy.tbForm, "FileSave")
        frmCopy.Close()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(oBoxes)
        Assert.IsTrue(frmCopy.IsDisposed, "The copy's window closes.")
        Dim oCopy = Main.Data.ResolutionGet(CLng(frmCopy.Tag)).Resolution.FindByResolutionID(CLng(frmCopy.Tag))
        Assert.AreNotEqual(iID, oCopy.ResolutionID)
        Assert.AreEqual("Library hours", oCopy.ShortTitle)
        Assert.AreEqual(Date.Today, oCopy.Created.Date, "The copy is prepared today, not on the empty date of the copied record.")
    End Sub

    ''' <summary>A file that affects the budget, with a line of 500 from the source given.</summary>
    Private Function FileWithABudgetLine(iSourceID As Integer) As Long
        Dim iID As Long = AddFile("Road repairs")
        Dim ds = Main.Data.ResolutionGet(iID)
        ds.Resolution.FindByResolutionID(iID).FinImpAffectsBudget = True
        Dim oLine = ds.ResolutionBudgetLine.NewResolutionBudgetLineRow
        oLine.ResolutionID = iID
        oLine.LineNum = 1
        oLine.BudgetSourceID = iSourceID
        oLine.Amount = 500
        oLine.Timing = Today
        ds.ResolutionBudgetLine.AddResolutionBudgetLineRow(oLine)
        Main.Data.ResolutionUpdate(CType(ds.GetChanges, M2Common.DB))
        Return iID
    End Function

    ''' <summary>Two budget sources (Roads, Parks) and a file whose budget line takes the first, opened on its Financial Impact.</summary>
    Private Function OpenedFileWithABudgetLine(ByRef aSources As M2Common.DB_1_0.BudgetSourceRow(), ByRef iID As Long) As frmResolution
        aSources = {"Roads", "Parks"}.Select(Function(s) EditorDialogsTests.SaveBudgetSource(ClientSession.UniqueName(s), False)).ToArray()
        iID = FileWithABudgetLine(aSources(0).BudgetSourceID)
        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        ClientSession.ClickMenu(frm, "View", "Financial Impact")
        Return frm
    End Function

    ''' <summary>A saved budget line's Source typed over in its cell, then the Save tool: the server keeps the new source.</summary>
    <Test>
    Public Sub BudgetLineSourceChangedInTheGridIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        Dim oGrid = frm.gridResolutionBudgetLine
        oGrid.ActiveCell = oGrid.Rows(0).Cells("BudgetSourceID")
        oGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        oGrid.Controls.OfType(Of DataGridView).Single.EditingControl.Text = aSources(1).AccountNum & " · " & aSources(1).BudgetSourceName
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual(aSources(1).BudgetSourceID, Main.Data.ResolutionGet(iID).ResolutionBudgetLine.Single.BudgetSourceID, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>A file's budget grid: Down from its one line into the add row, a second line typed cell by cell with Tab, Save: both lines are stored.</summary>
    <Test>
    Public Sub ASecondBudgetLineTypedIntoTheAddRowIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        Dim oView = frm.gridResolutionBudgetLine.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "BudgetSourceID")
        GetType(DataGridView).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New KeyEventArgs(Keys.Down)})
        ClientSession.DoEvents()
        For Each sText In {aSources(1).AccountNum & " · " & aSources(1).BudgetSourceName, "Signs", "250", Today.ToShortDateString}
            oView.BeginEdit(True)
            oView.EditingControl.Text = sText
            GetType(System.Windows.Forms.Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView.EditingControl, {Keys.Tab})
        Next
        ClientSession.DoEvents()
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Dim aLines = Main.Data.ResolutionGet(iID).ResolutionBudgetLine.OrderBy(Function(l) l.Amount).ToArray()
        CollectionAssert.AreEqual({aSources(1).BudgetSourceID, aSources(0).BudgetSourceID}, aLines.Select(Function(l) l.BudgetSourceID), String.Join(" | ", oBoxes))
        Assert.AreEqual({250D, 500D}, aLines.Select(Function(l) l.Amount).ToArray())
    End Sub

    ''' <summary>A budget line's Source cell, clicked, drops down the sources to pick from: emptied and left, it holds no source (no data error), and the source picked is saved.</summary>
    <Test>
    Public Sub ABudgetLinesSourcePickedFromTheCellsListIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        Dim oView = frm.gridResolutionBudgetLine.Controls.OfType(Of DataGridView).Single
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "BudgetSourceID")
        Dim oList = TryCast(oView.EditingControl, ComboBox)
        Assert.IsNotNull(oList, "The Source cell drops down a list.")
        oList.Text = ""
        GetType(System.Windows.Forms.Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oList, {Keys.Tab})
        CollectionAssert.IsEmpty(oBoxes, "An emptied Source is no data error.")
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "BudgetSourceID")
        oList = CType(oView.EditingControl, ComboBox)
        oList.SelectedIndex = oList.FindStringExact(aSources(1).AccountNum & " · " & aSources(1).BudgetSourceName)
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual(aSources(1).BudgetSourceID, Main.Data.ResolutionGet(iID).ResolutionBudgetLine.Single.BudgetSourceID, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>A blank budget line made with Down, "abc" typed into its Amount, Tab, Tab, Escape (real X keys): refused as on a saved line (a data error, the cell keeping its value), and the program goes on; the line's Timing, Amount and Source then typed, Save stores it.</summary>
    <Test>
    Public Sub AMistypedAmountOfABlankLineIsRefusedAndTheLineThenSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "Amount")
        ClientSession.PressKeys(500, "Down", "a", "b", "c", "Tab")
        ClientSession.PressKeys(500, "Tab", "Escape", "1", "slash", "5", "slash", "2", "0", "2", "7")
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 1, "Amount")
        ClientSession.PressKeys(500, "2", "5", "0")
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 1, "BudgetSourceID")
        frm.gridResolutionBudgetLine.Controls.OfType(Of DataGridView).Single.EditingControl.Text = aSources(1).AccountNum & " · " & aSources(1).BudgetSourceName
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.That(oBoxes, Has.Some.Contains("abc is not a valid value"))
        Dim aLines = Main.Data.ResolutionGet(iID).ResolutionBudgetLine.OrderBy(Function(l) l.Amount).ToArray()
        Assert.AreEqual({250D, 500D}, aLines.Select(Function(l) l.Amount).ToArray(), String.Join(" | ", oBoxes))
        Assert.AreEqual({aSources(1).BudgetSourceID, aSources(0).BudgetSourceID}, aLines.Select(Function(l) l.BudgetSourceID).ToArray())
    End Sub

    ''' <summary>Down from a file's one budget line makes a blank line, then a click on the short title leaves the grid (real X input), dropping the blank line: the line shows in the grid.</summary>
    <Test>
    Public Sub TheBudgetLineShowsWhenTheBlankLineDownMadeIsDropped()
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "Amount")
        ClientSession.PressKeys(500, "Down")
        ClientSession.ClickScreen(frm.txtShortTitle.PointToScreen(New Point(5, 5)), 500)
        Dim oView = frm.gridResolutionBudgetLine.Controls.OfType(Of DataGridView).Single
        Assert.AreEqual(2, oView.RowCount, "The blank line is dropped.")
        Assert.Greater(oView.GetCellDisplayRectangle(oView.Columns("Amount").Index, 0, False).Height, 0, "The line shows.")
    End Sub

    ''' <summary>A file with two budget lines and three work items: its budget grid and its work items grid, sized by the window for their rows, show each row whole.</summary>
    <Test>
    Public Sub EachBudgetLineAndWorkItemOfAFileShowsWholeInItsGrid()
        Dim iID As Long = AddFile("Road repairs")
        Dim ds = Main.Data.ResolutionGet(iID)
        ds.Resolution.FindByResolutionID(iID).FinImpAffectsBudget = True
        For i = 1 To 3
            If i < 3 Then
                Dim oLine = ds.ResolutionBudgetLine.NewResolutionBudgetLineRow
                oLine.ResolutionID = iID
                oLine.LineNum = CShort(i)
                oLine.Amount = 100 * i
                ds.ResolutionBudgetLine.AddResolutionBudgetLineRow(oLine)
            End If
            Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
            oStep.ResolutionID = iID
            oStep.StageNum = CByte(i)
            oStep.WorkItemTypeID = M2Common.WorkItemType.Review
            oStep.Description = "Review " & i
            oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
            ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Next
        Main.Data.ResolutionUpdate(CType(ds.GetChanges, M2Common.DB))

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        For Each oGrid In {frm.gridResolutionBudgetLine, frm.gridResolutionApproval}
            Assert.AreEqual(oGrid.Rows.Count, oGrid.Controls.OfType(Of DataGridView).Single.DisplayedRowCount(False), oGrid.Name & " shows each row whole.")
        Next
    End Sub

    ''' <summary>A submitted file with a workflow of two steps, each the current user's (pending).</summary>
    Private Function FileInTwoStepWorkflow() As Long
        Dim iID As Long = AddFile("Zoning", iStatus:=M2Common.ResolutionStatus.Submitted)
        Dim ds As New M2Common.DB
        For iStage As Byte = 1 To 2
            Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
            oStep.ResolutionID = iID
            oStep.StageNum = iStage
            oStep.WorkItemTypeID = M2Common.WorkItemType.ResolutionApproval
            oStep.Description = "Approval " & iStage
            oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
            oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
            ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Next
        Main.Data.ResolutionUpdate(ds)
        Return iID
    End Function

    ''' <summary>The editor's Approve on a file whose workflow has two steps records the first step's approval.</summary>
    <Test>
    Public Sub ApproveOnAFileWithTwoStepsCompletesTheFirstStep()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iID = FileInTwoStepWorkflow()
        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        ClientSession.OnShown(Of frmResolutionApproval)(Sub(f) f.cmdOK.PerformClick())
        ClientSession.ClickTool(frm.tbForm, "ResolutionApprove")

        Dim aSteps = Main.Data.ResolutionGet(iID).ResolutionApproval.OrderBy(Function(r) r.StageNum).Select(Function(r) CType(r.ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus)).ToArray
        Assert.AreEqual({M2Common.ResolutionApprovalStatus.Completed, M2Common.ResolutionApprovalStatus.Pending}, aSteps, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>
    ''' The file's Submit drop-down clicked by the mouse (real X input), then its Submit, the mouse moved down onto it, within
    ''' the second the button's tip shows and after the lock check refreshed the toolbar: on a file with no target meeting the
    ''' program says the meeting is missing.
    ''' </summary>
    <Test>
    Public Sub SubmitClickedInTheActionDropDownSaysTheMeetingIsMissing()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim oButton = frm.Controls.OfType(Of System.Windows.Forms.Control).SelectMany(Function(c) c.Controls.OfType(Of ToolStrip)).SelectMany(Function(s) s.Items.OfType(Of ToolStripSplitButton)).First(Function(b) b.Text = "Submit")
        Dim oAt = oButton.Owner.PointToScreen(New Point(oButton.Bounds.Right - oButton.DropDownButtonWidth \ 2, oButton.Bounds.Y + oButton.Height \ 2))
        ClientSession.ClickScreen(oAt, 1000)
        Dim oSubmit = oButton.DropDownItems(0)
        Assert.AreEqual("Submit", oSubmit.Text)
        ' the lock check's refresh, as it comes while the menu is open (its toolbar refresh)
        GetType(frmResolution).GetMethod("RefreshLockAndReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        ClientSession.ClickScreen(New Point(oAt.X + 10, oButton.DropDown.PointToScreen(New Point(0, oSubmit.Bounds.Bottom - 6)).Y), 1000)
        Assert.That(oBoxes, Has.Some.Contains("Target Meeting is a required field"))
    End Sub

    ''' <summary>
    ''' Escape pressed in a saved file's Department box (as the keyboard sends it) leaves its department: Save &amp; Close keeps
    ''' it (a fresh request reads it back), and no error comes.
    ''' </summary>
    <Test>
    Public Sub EscapeInTheDepartmentBoxLeavesTheDepartment()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim iID = CLng(frm.Tag)
        Dim iDepartment = Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID).DepartmentID
        Dim oCombo = DirectCast(frm.cboDepartmentID.EditControl, ComboBox)
        oCombo.Focus()
        For Each iMessage In {&H100, &H102, &H101} ' key down, character, key up
            GetType(ComboBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oCombo, {Message.Create(oCombo.Handle, iMessage, New IntPtr(Keys.Escape), IntPtr.Zero)})
            ClientSession.DoEvents()
        Next
        ClientSession.ClickTool(frm, frm.tbForm, "ResolutionSaveClose")
        Assert.IsTrue(frm.IsDisposed, String.Join(" | ", oBoxes))
        Assert.AreEqual(iDepartment, Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID)("DepartmentID"))
        CollectionAssert.IsEmpty(oBoxes)
    End Sub

    ''' <summary>A file whose second step rejected it back to the first (the data layer's reject to a step) is in routing again: it opens as Submitted.</summary>
    <Test>
    Public Sub FileRejectedBackToAStepOpensAsSubmitted()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iID = FileInTwoStepWorkflow()
        Dim aSteps = Main.Data.ResolutionGet(iID).ResolutionApproval.OrderBy(Function(r) r.StageNum).ToArray
        Main.Data.ResolutionApprovalUpdate(aSteps(0).ResolutionApprovalID, M2Common.ResolutionApprovalStatus.Completed, "", Nothing)
        Main.Data.ResolutionApprovalUpdate(aSteps(1).ResolutionApprovalID, M2Common.ResolutionApprovalStatus.Rejected, "Not yet", Nothing, aSteps(0).ResolutionApprovalID)

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.IsTrue(MTCUtil.InfragisticsUtil.GetCheckTool(frm.tbForm, "ResolutionStatusSubmitted").Checked, String.Join(" | ", oBoxes))
        CollectionAssert.IsEmpty(oBoxes)

        ' In routing, a change of category warns that the approvals not in the new category go.
        Dim iCategory = NewCategory()
        frm.cboResolutionCategoryID.Focus()
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        frm.txtTitle.Focus() ' leaving the category validates it
        ClientSession.DoEvents()
        Assert.AreEqual(1, oBoxes.Where(Function(m) m.StartsWith("Changing Legislative Category")).Count, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>
    ''' Search list > select two files with a target meeting, one with an attachment > Generate Mini-Packet, with the
    ''' attachments: the server sends the files and the attachment, and the printouts are made. (Printout mode opens each
    ''' printout, which under Mono finds no program, so here the packet stops at the first.)
    ''' </summary>
    <Test>
    Public Sub MiniPacketFromTheListFetchesTheFilesAndAttachmentsAndMakesThePrintouts()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.Yes)
        Dim sKey = Guid.NewGuid.ToString("N").Substring(0, 10)
        Dim iMeeting = ClientSession.AddMeeting(Today.AddYears(170).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(0, 30000)).AddHours(18))
        Dim aFiles = {AddFile("Parks budget " & sKey, iMeeting), AddFile("Street lights " & sKey, iMeeting)}
        Dim iAttachment = AddAttachment(aFiles(0))
        Dim aPrintouts = aFiles.Select(Function(id) Main.Data.GetTempWorkFilePath("Printout-" & id & "-" & CInt(MinuteTraqData.DefaultTemplateFromType(M2Common.TemplateType.ResolutionPrintout)) & ".doc")).ToArray
        Array.ForEach(aPrintouts, AddressOf IO.File.Delete) ' an earlier run's

        Main.App.OpenResolutionList(0)
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        oList.txtText.Text = sKey
        oList.cmdRefresh.PerformClick()
        ClientSession.DoEvents()
        oList.gridMain.Selected.Rows.AddRange(oList.gridMain.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).ToArray)
        Assert.AreEqual(2, oList.gridMain.Selected.Rows.Count)
        ClientSession.ClickTool(oList.tbForm, "ResolutionMiniPacket")

        Assert.IsTrue(IO.File.Exists(Main.Data.GetCachedFilePath(M2Common.DataFileType.Attachment, iAttachment)), "The attachment is fetched. " & String.Join(" | ", oBoxes))
        Assert.IsTrue(aPrintouts.Any(AddressOf IO.File.Exists), "A printout is made. " & String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>Search > Legislative Files shows a file's department by its name, and the file's related records in no column of cells.</summary>
    <Test>
    Public Sub SearchListShowsTheDepartmentsNameAndNoColumnOfRelatedRecords()
        Dim sKey = Guid.NewGuid.ToString("N").Substring(0, 10)
        AddFile("Parks budget " & sKey)
        Main.App.OpenResolutionList(0)
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        oList.txtText.Text = sKey
        oList.cmdRefresh.PerformClick()
        ClientSession.DoEvents()
        Dim oView = oList.gridMain.Controls.OfType(Of DataGridView).Single
        Dim aShown = oView.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name & "=" & TryCast(oView(c.Index, 0).FormattedValue, String)).ToArray
        CollectionAssert.Contains(aShown, "DepartmentID=" & Main.Data.Cache.Department.FindByDepartmentID(M2Common.Main.Master.CurrentUserPrimeDepartmentID()).DepartmentName)
        Assert.IsFalse(aShown.Any(Function(s) s.Contains("System.Data")), String.Join(" | ", aShown))
    End Sub

    ''' <summary>Search > Legislative Files: a file with an attachment shows the attachments' icon (a file without, none), and the mouse on it the tooltip naming the attachment and its format.</summary>
    <Test>
    Public Sub SearchListShowsAFilesAttachmentsByIconAndTooltip()
        Dim sKey = Guid.NewGuid.ToString("N").Substring(0, 10)
        AddAttachment(AddFile("Parks budget " & sKey))
        AddFile("Street lights " & sKey)
        Main.App.OpenResolutionList(0)
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        oList.txtText.Text = sKey
        oList.cmdRefresh.PerformClick()
        ClientSession.DoEvents()
        Dim oView = oList.gridMain.Controls.OfType(Of DataGridView).Single
        Dim iColumn = oView.Columns("AttachmentCount").Index
        Dim iWith = Enumerable.Range(0, 2).Single(Function(i) CStr(DirectCast(oView.Rows(i).DataBoundItem, DataRowView)("ShortTitle")).StartsWith("Parks"))
        Assert.IsInstanceOf(Of DataGridViewImageCell)(oView(iColumn, iWith), "The cell shows an image.")
        ' What the view draws in each file's cell: the icon's colours on the cell's, or the cell's alone.
        Dim oDrawn As New Bitmap(oView.Width, oView.Height)
        oView.DrawToBitmap(oDrawn, New Rectangle(Point.Empty, oDrawn.Size))
        Dim aColours = Enumerable.Range(0, 2).Select(Function(i) oView.GetCellDisplayRectangle(iColumn, i, False)).Select(Function(r) Enumerable.Range(r.Left + 1, r.Width - 2).SelectMany(Function(x) Enumerable.Range(r.Top + 1, r.Height - 2).Select(Function(y) oDrawn.GetPixel(x, y))).Distinct.Count).ToArray
        Assert.Greater(aColours(iWith), 1, "The attachments' icon shows.")
        Assert.AreEqual(1, aColours(1 - iWith), "No icon for the file without attachments.")

        Dim oAt = oView.GetCellDisplayRectangle(iColumn, iWith, False)
        GetType(DataGridView).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New MouseEventArgs(MouseButtons.None, 0, oAt.X + oAt.Width \ 2, oAt.Y + oAt.Height \ 2, 0)})
        ' the tooltip window of the grid's ToolTip (Mono's)
        Dim oTip = GetType(Infragistics.Win.UltraWinGrid.UltraGrid).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Single(Function(f) f.FieldType Is GetType(ToolTip)).GetValue(oList.gridMain)
        Dim oTipWindow = DirectCast(GetType(ToolTip).GetField("tooltip_window", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oTip), System.Windows.Forms.Control)
        Assert.IsTrue(oTipWindow.Visible, "The tooltip shows.")
        Assert.AreEqual("Site plan (txt)", oTipWindow.Text)
    End Sub

    ''' <summary>Search > Legislative Files: a date typed into the date box, the box not left, is searched with by the toolbar's Refresh List.</summary>
    <Test>
    Public Sub SearchListRefreshedFromTheToolbarSearchesWithTheDateTypedAndNotLeft()
        Dim sKey = Guid.NewGuid.ToString("N").Substring(0, 10)
        AddFile("Parks budget " & sKey)
        Main.App.OpenResolutionList(0)
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        oList.txtText.Text = sKey
        ClientSession.ClickTool(oList.tbForm, "ResolutionRefreshList")
        Assert.AreEqual(1, oList.gridMain.Rows.Count, "The file is found.")
        oList.txtDateFrom.Text = Today.AddDays(1).ToString(oList.txtDateFrom.DateFormat)
        ClientSession.ClickTool(oList.tbForm, "ResolutionRefreshList")
        Assert.AreEqual(0, oList.gridMain.Rows.Count, "The file of today is not found from tomorrow on.")
    End Sub

    ''' <summary>
    ''' Search > Legislative Files, Edit > Duplicate of a found file with a custom field: the copy opens as a new file
    ''' with the file's titles and custom field, as the file window's Duplicate makes it (no template is chosen).
    ''' </summary>
    <Test>
    Public Sub DuplicateOfAFileFoundInSearchOpensTheFilesCopy()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim sKey = Guid.NewGuid.ToString("N").Substring(0, 10)
        Dim iID = AddFile("Parks budget " & sKey, iLegiFileTypeID:=NewLegiFileType("Ward"))
        Dim ds = Main.Data.ResolutionGet(iID)
        ds.Resolution(0).UserText1 = "Ward 3"
        Main.Data.ResolutionUpdate(CType(ds.GetChanges, M2Common.DB))
        Main.App.OpenResolutionList(0)
        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        oList.txtText.Text = sKey
        oList.cmdRefresh.PerformClick()
        ClientSession.SelectRow(oList.gridMain, "ResolutionID", CInt(iID))
        ' A template selector (the old way) is cancelled, so the test ends.
        Dim oSelector As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler oSelector.Tick, Sub() Application.OpenForms.OfType(Of frmTemplateSelect).ToList.ForEach(Sub(f) f.cmdCancel.PerformClick())
        ClientSession.ClickTool(oList.tbForm, "ResolutionDuplicate")
        oSelector.Dispose()

        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.AreEqual("Parks budget " & sKey, frm.txtShortTitle.Text, "The copy has the file's data. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Ward 3", frm.txtUserText1.Text)
        Assert.IsNull(frm.Tag, "The copy is a new file.")
    End Sub

    ''' <summary>Links: the Doc ID and link type typed into a new link row link the related file, saved with the file.</summary>
    <Test>
    Public Sub DocIDTypedIntoANewLinkRowLinksTheRelatedFile()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iRelated As Long = AddFile("Zoning map")
        Dim iID As Long = AddFile("Zoning change")
        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        GetType(Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lblResLinkInsert, {EventArgs.Empty})
        ClientSession.DoEvents()
        Dim oView = frm.gridLink.Controls.OfType(Of DataGridView).Single
        Dim Type = Sub(sColumn As String, sText As String)
                       oView.CurrentCell = oView(sColumn, oView.RowCount - 1)
                       oView.BeginEdit(True)
                       oView.EditingControl.Text = sText
                       oView.EndEdit()
                   End Sub
        Type("ResLinkTypeID", Main.Data.Cache.Util.GetResLinkTypeName(M2Common.ResLinkType.Reference))
        Type("DocID", CStr(iRelated))
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Dim oLink = Main.Data.ResolutionGet(iID).ResLink.SingleOrDefault(Function(l) l.ResolutionID = iID)
        Assert.IsNotNull(oLink, "The link is saved. " & String.Join(" | ", oBoxes))
        Assert.AreEqual(iRelated, oLink.ToResolutionID)
        Assert.AreEqual(M2Common.ResLinkType.Reference, CType(oLink.ResLinkTypeID, M2Common.ResLinkType))
    End Sub

    ''' <summary>Links: a file that another file links to, opened in a new session, lists that inbound link, read-only, by the linking file's title; its save keeps the other file's link.</summary>
    <Test>
    Public Sub FileLinkedToByAnotherShowsTheInboundLinkInANewSession()
        Dim iID As Long = AddFile("Zoning map")
        Dim iFrom As Long = AddFile("Zoning change")
        Dim ds As New M2Common.DB
        Dim oLink = ds.ResLink.NewResLinkRow
        oLink.ResolutionID = iFrom
        oLink.ToResolutionID = iID
        oLink.ResLinkTypeID = M2Common.ResLinkType.Reference
        ds.ResLink.AddResLinkRow(oLink)
        Main.Data.ResolutionUpdate(ds)
        Main.App.Disconnect()
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        Assert.IsTrue(frm.pnlResLink.Visible, "View > Links shows.")
        Dim oRow = frm.gridLink.Rows.Single
        Assert.AreEqual(CStr(iFrom), oRow.Cells("DocID").Text)
        StringAssert.Contains("Zoning change", oRow.Cells("Title").Text)
        Assert.AreEqual(Infragistics.Win.UltraWinGrid.Activation.NoEdit, oRow.Activation)
        frm.txtShortTitle.Text = "Zoning map 2"
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.AreEqual(iID, Main.Data.ResolutionGet(iFrom).ResLink.Single(Function(l) l.ResolutionID = iFrom).ToResolutionID, "The other file's link is kept.")
    End Sub

    ''' <summary>A text attachment "Site plan" of the file (and department given), on the server and not cached here; gives its ID.</summary>
    Friend Shared Function AddAttachment(ByVal iResolutionID As Long, Optional ByVal iDepartmentID As Integer = 0) As Integer
        Dim ds As New M2Common.DB
        Dim oAttachment = ds.Attachment.NewAttachmentRow
        oAttachment.ResolutionID = iResolutionID
        oAttachment.Title = "Site plan"
        oAttachment.AttachmentTypeID = MinuteTraqMisc.Enums.AttachmentType.File
        oAttachment.IncludeAgendaID = M2Common.AttachmentIncludeOption.Include
        oAttachment.FileFormat = "txt"
        oAttachment.FileData = System.Text.Encoding.UTF8.GetBytes("Site plan")
        oAttachment.FileSize = oAttachment.FileData.Length
        oAttachment.FileUpdated = Now
        If iDepartmentID <> 0 Then oAttachment.DepartmentID = iDepartmentID
        ds.Attachment.AddAttachmentRow(oAttachment)
        Dim iAttachment = Main.Data.AttachmentUpdate(ds).Attachment(0).AttachmentID
        IO.File.Delete(Main.Data.GetCachedFilePath(M2Common.DataFileType.Attachment, iAttachment))
        Return iAttachment
    End Function

    ''' <summary>A legislative file of a new type and category, stored through the data layer (its title made unique).</summary>
    Friend Shared Function AddFile(ByVal sShortTitle As String, Optional ByVal iMeetingID As Integer = 0, Optional ByVal iCategoryID As Integer = 0, Optional ByVal iLegiFileTypeID As Short = 0, Optional ByVal iStatus As M2Common.ResolutionStatus = 0) As Long
        Dim ds As New M2Common.DB
        Dim oRow = ds.Resolution.NewResolutionRow
        oRow.LegiFileTypeID = If(iLegiFileTypeID <> 0, iLegiFileTypeID, NewLegiFileType())
        oRow.ResolutionCategoryID = If(iCategoryID <> 0, iCategoryID, NewCategory())
        oRow.Title = sShortTitle & " " & Guid.NewGuid.ToString("N")
        oRow.ShortTitle = sShortTitle
        oRow.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.InitiatorUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        oRow.FileFormat = "rtf"
        If iMeetingID <> 0 Then oRow.MeetingID = iMeetingID
        If iStatus <> 0 Then oRow.ResolutionStatusID = iStatus
        ds.Resolution.AddResolutionRow(oRow)
        Return Main.Data.ResolutionUpdate(ds).Resolution(0).ResolutionID
    End Function

    ''' <summary>A file (AddFile) whose recipients are new recipients of these names.</summary>
    Friend Shared Function AddFileWithRecipients(ByVal sShortTitle As String, ParamArray aNames As String()) As Long
        Dim iID = AddFile(sShortTitle)
        Dim dsPeople As New M2Common.DB, ds As New M2Common.DB
        For Each sName In aNames
            Dim oRecipient = dsPeople.Recipient.NewRecipientRow
            oRecipient.RecipientName = sName
            dsPeople.Recipient.AddRecipientRow(oRecipient)
        Next
        For Each oRecipient In Main.Data.RecipientUpdate(dsPeople).Recipient
            Dim oLink = ds.ResolutionRecipient.NewResolutionRecipientRow
            oLink.ResolutionID = iID
            oLink.RecipientID = oRecipient.RecipientID
            ds.ResolutionRecipient.AddResolutionRecipientRow(oLink)
        Next
        Main.Data.ResolutionUpdate(ds)
        Return iID
    End Function

    ''' <summary>A budget line's Source typed that is not in the list, the question answered Set Up and the source saved there: the cell takes the new source with no data error, and the file's save stores it.</summary>
    <Test>
    Public Sub ABudgetSourceSetUpFromTheCellBecomesTheLinesSourceAndIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        Dim sName = ClientSession.UniqueName("Sidewalks")
        ClientSession.OnShown(Of frmListItemNotFound)(Sub(dlg) dlg.cmdSetup.PerformClick())
        ClientSession.OnShown(Of frmBudgetSource)(Sub(dlg)
                                                     dlg.txtAccountNum.Text = "4420"
                                                     dlg.cmdOK.PerformClick()
                                                 End Sub)
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "BudgetSourceID")
        Dim oList = CType(frm.gridResolutionBudgetLine.Controls.OfType(Of DataGridView).Single.EditingControl, ComboBox)
        oList.Text = sName
        GetType(System.Windows.Forms.Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oList, {Keys.Tab})
        Dim sSource = frm.gridResolutionBudgetLine.Rows(0).Cells("BudgetSourceID").Text
        frm.gridResolutionBudgetLine.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.UndoCell) ' a cell left in its edit with the typed text is asked about again as the window closes
        CollectionAssert.IsEmpty(oBoxes, "The source set up is no data error.")
        Assert.AreEqual("4420 · " & sName, sSource)
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Dim iSource = Main.Data.ResolutionGet(iID).ResolutionBudgetLine.Single.BudgetSourceID
        Assert.AreEqual(sName, Main.Data.BudgetSourceGet(iSource).BudgetSource(0).BudgetSourceName, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>
    ''' A saved file's Department box emptied (its text gone, as Ctrl+A and BackSpace leave it): the lock check's refresh, which
    ''' comes once the change is locked, goes on; Save refuses the empty department, and with one picked again stores it.
    ''' </summary>
    <Test>
    Public Sub AnEmptiedDepartmentPassesTheLockCheckAndSaveRefusesIt()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim iID = CLng(frm.Tag)
        Dim iDepartment = frm.cboDepartmentID.SelectedValue
        DirectCast(frm.cboDepartmentID.EditControl, ComboBox).Text = ""
        Assert.IsTrue(frm.HasChanges, "The lock check finds the change.")
        GetType(frmResolution).GetMethod("RefreshLockAndReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.cboDepartmentID))
        frm.cboDepartmentID.SelectedValue = iDepartment
        ClientSession.ClickTool(frm, frm.tbForm, "ResolutionSaveClose")
        Assert.IsTrue(frm.IsDisposed, String.Join(" | ", oBoxes))
        Assert.AreEqual(iDepartment, Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID).DepartmentID)
    End Sub

    ''' <summary>
    ''' A file window's File menu clicked and left with Escape (real X input), then the lock check's refresh of the toolbar, then
    ''' keys typed: they go on into the box that has the focus, and Save &amp; Close stores them.
    ''' </summary>
    <Test>
    Public Sub KeysTypedAfterTheFileMenuWasLeftWithEscapeAndTheLockCheckAreSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim iID = CLng(frm.Tag)
        ClientSession.ClickScreen(frm.txtShortTitle.PointToScreen(New Point(frm.txtShortTitle.Width - 5, 5)), 300)
        Dim oFile = frm.Controls.OfType(Of System.Windows.Forms.Control).SelectMany(Function(c) c.Controls.OfType(Of MenuStrip)).Single.Items(0)
        Assert.AreEqual("File", oFile.Text.Replace("&", ""))
        ClientSession.ClickScreen(oFile.Owner.PointToScreen(New Point(oFile.Bounds.X + oFile.Width \ 2, oFile.Bounds.Y + oFile.Height \ 2)), 500)
        ClientSession.PressKeys(500, "Escape")
        GetType(frmResolution).GetMethod("RefreshLockAndReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        ClientSession.PressKeys(500, "End", "x", "y")
        ClientSession.ClickTool(frm, frm.tbForm, "ResolutionSaveClose")
        Assert.IsTrue(frm.IsDisposed, String.Join(" | ", oBoxes))
        Assert.AreEqual("Parks budgetxy", Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID).ShortTitle)
    End Sub

    ''' <summary>
    ''' File clicked on a changed file as the lock check takes it (the click waits while the check asks the server, and the check's
    ''' toolbar refresh comes first), then Save in the File menu: the change is saved.
    ''' </summary>
    <Test>
    Public Sub SaveClickedInTheFileMenuAsTheLockCheckRefreshesTheToolbarIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim frm = SavedNewFile()
        Dim iID = CLng(frm.Tag)
        frm.txtShortTitle.Text = "Parks levy"
        Dim oFile = DirectCast(frm.Controls.OfType(Of System.Windows.Forms.Control).SelectMany(Function(c) c.Controls.OfType(Of MenuStrip)).Single.Items(0), ToolStripMenuItem)
        ClientSession.ClickScreen(oFile.Owner.PointToScreen(New Point(oFile.Bounds.X + oFile.Width \ 2, oFile.Bounds.Y + oFile.Height \ 2)), 0)
        Threading.Thread.Sleep(300) ' the click waits unhandled, as while the lock check asks the server
        GetType(frmResolution).GetMethod("RefreshLockAndReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        For i = 1 To 30
            ClientSession.DoEvents()
            If oFile.DropDown.Visible Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.IsTrue(oFile.DropDown.Visible, "The File menu opens. " & String.Join(" | ", oBoxes))
        Dim oSave = oFile.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = frm.tbForm.Tools("FileSave").SharedProps.Caption)
        ClientSession.ClickScreen(oFile.DropDown.PointToScreen(New Point(oSave.Bounds.X + 20, oSave.Bounds.Y + oSave.Height \ 2)), 1000)
        Assert.AreEqual("Parks levy", Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID).ShortTitle, String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>A line typed into a file's budget grid below its saved line (real X keys), then Save: the lines are stored and shown in the order typed.</summary>
    <Test>
    Public Sub ABudgetLineTypedIntoTheAddRowIsStoredAndShownAfterTheLineAbove()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim aSources As M2Common.DB_1_0.BudgetSourceRow() = Nothing, iID As Long
        Dim frm = OpenedFileWithABudgetLine(aSources, iID)
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 0, "Amount")
        ClientSession.PressKeys(500, "Down", "2", "5", "0", "Tab", "1", "slash", "5", "slash", "2", "0", "2", "7")
        ClientSession.ClickCell(frm.gridResolutionBudgetLine, 1, "BudgetSourceID")
        Dim oView = frm.gridResolutionBudgetLine.Controls.OfType(Of DataGridView).Single
        oView.EditingControl.Text = aSources(1).AccountNum & " · " & aSources(1).BudgetSourceName
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual({500D, 250D}, Main.Data.ResolutionGet(iID).ResolutionBudgetLine.OrderBy(Function(l) l.LineNum).Select(Function(l) l.Amount).ToArray(), String.Join(" | ", oBoxes))
        Assert.AreEqual({500D, 250D}, {0, 1}.Select(Function(i) CDec(oView.Rows(i).Cells("Amount").Value)).ToArray(), "Shown in the order typed.")
    End Sub

End Class

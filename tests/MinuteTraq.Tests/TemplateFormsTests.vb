' Drives the template windows through the same App entry points their commands use, fills their
' controls, clicks OK, and then reads each record back with a new Main.Data request. Checking the
' server's copy, not the form's own dataset, shows the save reached the server. AnswerMessageBoxes
' answers every box with OK before the form opens, and the texts it collects are joined into the
' failure message so a refused save shows its reason. Names and titles carry a GUID so repeated
' runs against the same server never match an earlier run's records.
Imports NUnit.Framework

''' <summary>
''' The template forms (Lists > Templates and Template Sets, File > New > templates, the template
''' selector, Save as Template, Save Default Outline) against the stand-in server (ClientSession):
''' each is opened as its command opens it, a record is saved and a fresh request to the server
''' reads it back; then the rules the forms check. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class TemplateFormsTests
    Inherits ClientSessionFixture

    <Test>
    Public Sub NewTemplateFromTheListIsSavedWithItsFile()
        ' Every message box the editor raises is answered OK, and its text is collected in oBoxes
        ' for the assertion at the end.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenTemplateList()
        Dim frmList = ClientSession.OpenedForm(Of frmTemplateList)()
        ' The list's TemplateNew tool opens the editor as a separate window, which OpenedForm then
        ' finds.
        ClientSession.ClickTool(frmList, frmList.tbForm, "TemplateNew")
        Dim frm = ClientSession.OpenedForm(Of frmTemplate)()
        ' A GUID makes the name unique on every run, since the editor refuses a name another
        ' template already has (see the next test).
        Dim sName = "Template " & Guid.NewGuid.ToString("N")
        frm.txtTemplateName.Text = sName
        frm.txtDescription.Text = "Header of the letters"
        frm.cboTemplateTypeID.SelectedValue = CByte(M2Common.TemplateType.HeaderLetter)
        Dim sFile = ClientSession.TempFile(".docx", "letter header")
        ' OnFileDialog sets the path the next file dialog returns, so clicking Browse attaches
        ' sFile with no user input.
        ClientSession.OnFileDialog(sFile)
        ClientSession.ClickLink(frm.lnkFileBrowse)
        frm.cmdOK.PerformClick()
        ' DoEvents lets the editor finish saving and closing before IsDisposed is checked.
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        ' The list's dataset is filtered by the unique name, so exactly one row means the list
        ' picked up the new template once.
        Dim oListed = frmList.dsMain.Template.Select("TemplateName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved template.")
        ' TemplateGet by ID goes back to the server, so the values checked below are the stored
        ' ones.
        Dim oSaved = Main.Data.TemplateGet(CInt(oListed(0)("TemplateID")), Nothing).Template(0)
        Assert.AreEqual("Header of the letters", oSaved.Description)
        Assert.AreEqual(CInt(M2Common.TemplateType.HeaderLetter), CInt(oSaved.TemplateTypeID))
        ' The format is stored as the attached file's extension without its dot: the ".docx" temp
        ' file reads back as "docx".
        Assert.AreEqual("docx", oSaved.FileFormat)
    End Sub

    <Test>
    Public Sub TemplateEditorRefusesAnEmptyOrDuplicateNameAndATemplateWithoutFile()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' An existing template's name, used below to trip the duplicate-name rule.
        Dim sTaken = SavedTemplateName(M2Common.TemplateType.HeaderLetter)
        ' ID 0 opens the editor on a new template without going through the list.
        Main.App.OpenTemplate(M2Common.TemplateKind.GeneratingTemplate, 0, False)
        Dim frm = ClientSession.OpenedForm(Of frmTemplate)()
        frm.txtDescription.Text = "No name yet"
        ' The name is still empty here, so OK must leave the editor open.
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(frm.IsDisposed, "A template without a name is not saved.")

        frm.txtTemplateName.Text = sTaken
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(frm.IsDisposed, "A name another template has is refused.")
        ' The duplicate error is attached to the name box through the form's ErrorProvider.
        Assert.AreEqual("A Template with this name already exists.", frm.ErrorProvider.GetError(frm.txtTemplateName))

        frm.txtTemplateName.Text = "Template " & Guid.NewGuid.ToString("N")
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(frm.IsDisposed, "A template without its file is not saved.")
        ' With a new, unique name the only thing still missing is the file, and that error is also
        ' placed on the name box.
        Assert.AreEqual("Attach the template's file.", frm.ErrorProvider.GetError(frm.txtTemplateName))
    End Sub

    <Test>
    Public Sub NewTemplateSetFromTheListIsSavedWithItsItems()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' The set's item must point at a real template, so an existing one's ID is taken from the
        ' client cache.
        Dim iTemplateID = Main.Data.Cache.Template.Select("TemplateName = '" & SavedTemplateName(M2Common.TemplateType.HeaderLetter) & "'")(0)("TemplateID")
        Main.App.OpenTemplateSetList()
        Dim frmList = ClientSession.OpenedForm(Of frmTemplateSetList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "TemplateSetNew")
        Dim frm = ClientSession.OpenedForm(Of frmTemplateSet)()
        Dim sName = "Template Set " & Guid.NewGuid.ToString("N")
        frm.txtTemplateSetName.Text = sName
        ' The item row is added straight to the editor's dataset, not through its grid, and OK
        ' saves it together with the set.
        Dim oItem = frm.dsMain.TemplateSetItem.NewTemplateSetItemRow
        ' The first item document type in the cache is used, so the cache must hold at least one.
        oItem.TemplateSetDocTypeID = Main.Data.Cache.TemplateSetDocType(0).TemplateSetDocTypeID
        oItem.TemplateTypeID = CByte(M2Common.TemplateType.HeaderLetter)
        oItem.TemplateID = CInt(iTemplateID)
        frm.dsMain.TemplateSetItem.AddTemplateSetItemRow(oItem)
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Dim oListed = frmList.dsMain.TemplateSet.Select("TemplateSetName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved set.")
        ' The set is reread by its ID so the item count checked is the server's.
        Dim dsSaved = Main.Data.TemplateSetGet(CInt(oListed(0)("TemplateSetID")), False)
        Assert.AreEqual(1, dsSaved.TemplateSetItem.Count, "The set's item is saved with it.")
        Assert.AreEqual(CInt(iTemplateID), dsSaved.TemplateSetItem(0).TemplateID)
    End Sub

    <Test>
    Public Sub LegislativeFileSavedAsTemplateIsOfferedForANewFile()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' The resolution row exists only in this local dataset and is never saved.
        ' frmSaveAsTemplate is given the row itself.
        Dim ds As New M2Common.DB
        Dim oFile = ds.Resolution.NewResolutionRow
        oFile.Title = "Zoning change " & Guid.NewGuid.ToString("N")
        oFile.LegiFileTypeID = NewLegiFileType()
        ds.Resolution.AddResolutionRow(oFile)
        ' OnShown clicks OK as soon as the dialog appears, so ShowDialog returns without a user.
        ClientSession.OnShown(Of frmSaveAsTemplate)(Sub(f) f.cmdOK.PerformClick())
        Dim frmSave As New frmSaveAsTemplate(0, oFile)
        frmSave.ShowDialog(Main.App.MainForm)

        ' TemplateGet(0, Nothing) lists the templates. Single fails unless exactly one of them is
        ' named after the file's GUID-bearing title.
        Dim oSaved = Main.Data.TemplateGet(0, Nothing).Template.Single(Function(t) Not t.IsTemplateNameNull AndAlso t.TemplateName = oFile.Title)
        Assert.AreEqual("xml", oSaved.FileFormat)
        Assert.AreEqual(CInt(M2Common.TemplateType.Resolution), CInt(oSaved.TemplateTypeID))
        ' This call comes before the cached path is read below, which expects the template's file
        ' to be there.
        Main.Data.TemplateGet(oSaved.TemplateID, String.Empty)
        Dim dsTemplate As New M2Common.DB
        ' The cached file is read into memory and parsed with InferSchema. Its Resolution table
        ' must hold the file that was saved.
        dsTemplate.ReadXml(New IO.MemoryStream(IO.File.ReadAllBytes(Main.Data.GetCachedTemplatePath(oSaved.TemplateID))), XmlReadMode.InferSchema)
        Assert.AreEqual(oFile.Title, dsTemplate.Resolution(0).Title, "The template's file is the legislative file.")

        ClientSession.OnShown(Of frmTemplateSelect)(Sub(frm)
                                                        ' Grid_FindRow looks up the saved template's row by
                                                        ' its ID, given as a string, and makes it the active
                                                        ' row before OK.
                                                        frm.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridMain, "TemplateID", CStr(oSaved.TemplateID))
                                                        frm.cmdOK.PerformClick()
                                                    End Sub)
        ' The selector is opened for the Resolution type and the file's legislative type. Its
        ' result carries the chosen template and that legislative type back.
        Dim oResult = frmTemplateSelect.ShowSelector(M2Common.TemplateType.Resolution, oFile.LegiFileTypeID)
        Assert.IsFalse(oResult.Cancelled)
        Assert.AreEqual(oSaved.TemplateID, oResult.TemplateID, "The new file's selector offers the template.")
        Assert.AreEqual(CInt(oFile.LegiFileTypeID), oResult.LegiFileTypeID)
    End Sub

    <Test>
    Public Sub AgendaOutlineIsSavedAsTheDefaultOutlineOfItsMeetingType()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' The first meeting type in the client cache receives the outline, so the cache must hold
        ' at least one.
        Dim oType = Main.Data.Cache.MeetingType(0)
        Dim ds As New M2Common.DB
        Dim oItem = ds.AgendaItem.NewAgendaItemRow
        oItem.Title = "Public comment " & Guid.NewGuid.ToString("N")
        ds.AgendaItem.AddAgendaItemRow(oItem)
        ClientSession.OnShown(Of frmSaveDefaultOutline)(Sub(f) f.cmdOK.PerformClick())
        ' ShowForm is given the agenda dataset and the meeting type ID. The OnShown handler above
        ' confirms it.
        Call New frmSaveDefaultOutline().ShowForm(ds, oType.MeetingTypeID)

        Dim oSaved = Main.Data.MeetingTypeGet(oType.MeetingTypeID).MeetingType(0)
        Dim dsOutline As New M2Common.DB
        ' DefaultOutline holds the outline dataset as XML bytes, which are parsed here to compare
        ' the agenda item's title.
        dsOutline.ReadXml(New IO.MemoryStream(oSaved.DefaultOutline), XmlReadMode.InferSchema)
        Assert.AreEqual(oItem.Title, dsOutline.AgendaItem(0).Title, "The meeting type holds the outline. " & String.Join(" | ", oBoxes))
    End Sub

End Class

Imports NUnit.Framework

''' <summary>
''' The template forms (Lists > Templates and Template Sets, File > New > templates, the template
''' selector, Save as Template, Save Default Outline) against the stand-in server (ClientSession):
''' each is opened as its command opens it, a record is saved and a fresh request to the server
''' reads it back; then the rules the forms check. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class TemplateFormsTests

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        WindowSteps.CloseChildren()
    End Sub

    <Test>
    Public Sub NewTemplateFromTheListIsSavedWithItsFile()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenTemplateList()
        Dim frmList = WindowSteps.OpenForm(Of frmTemplateList)()
        WindowSteps.ClickTool(frmList, frmList.tbForm, "TemplateNew")
        Dim frm = WindowSteps.OpenForm(Of frmTemplate)()
        Dim sName = "Template " & Guid.NewGuid.ToString("N")
        frm.txtTemplateName.Text = sName
        frm.txtDescription.Text = "Header of the letters"
        frm.cboTemplateTypeID.SelectedValue = CByte(M2Common.TemplateType.HeaderLetter)
        Dim sFile = WindowSteps.TempFile(".docx", "letter header")
        WindowSteps.OnFileDialog(sFile)
        WindowSteps.ClickLink(frm.lnkFileBrowse)
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & WindowSteps.Errors(frm))
        Dim oListed = frmList.dsMain.Template.Select("TemplateName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved template.")
        Dim oSaved = Main.Data.TemplateGet(CInt(oListed(0)("TemplateID")), Nothing).Template(0)
        Assert.AreEqual("Header of the letters", oSaved.Description)
        Assert.AreEqual(CInt(M2Common.TemplateType.HeaderLetter), CInt(oSaved.TemplateTypeID))
        Assert.AreEqual("docx", oSaved.FileFormat)
    End Sub

    <Test>
    Public Sub TemplateEditorRefusesAnEmptyOrDuplicateNameAndATemplateWithoutFile()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim sTaken = SavedTemplateName()
        Main.App.OpenTemplate(M2Common.TemplateKind.GeneratingTemplate, 0, False)
        Dim frm = WindowSteps.OpenForm(Of frmTemplate)()
        frm.txtDescription.Text = "No name yet"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(frm.IsDisposed, "A template without a name is not saved.")

        frm.txtTemplateName.Text = sTaken
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(frm.IsDisposed, "A name another template has is refused.")
        Assert.AreEqual("A Template with this name already exists.", frm.ErrorProvider.GetError(frm.txtTemplateName))

        frm.txtTemplateName.Text = "Template " & Guid.NewGuid.ToString("N")
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(frm.IsDisposed, "A template without its file is not saved.")
        Assert.AreEqual("Attach the template's file.", frm.ErrorProvider.GetError(frm.txtTemplateName))
    End Sub

    <Test>
    Public Sub NewTemplateSetFromTheListIsSavedWithItsItems()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim iTemplateID = Main.Data.Cache.Template.Select("TemplateName = '" & SavedTemplateName() & "'")(0)("TemplateID")
        Main.App.OpenTemplateSetList()
        Dim frmList = WindowSteps.OpenForm(Of frmTemplateSetList)()
        WindowSteps.ClickTool(frmList, frmList.tbForm, "TemplateSetNew")
        Dim frm = WindowSteps.OpenForm(Of frmTemplateSet)()
        Dim sName = "Template Set " & Guid.NewGuid.ToString("N")
        frm.txtTemplateSetName.Text = sName
        Dim oItem = frm.dsMain.TemplateSetItem.NewTemplateSetItemRow
        oItem.TemplateSetDocTypeID = CByte(Main.Data.Cache.TemplateSetDocType(0).TemplateSetDocTypeID)
        oItem.TemplateTypeID = CByte(M2Common.TemplateType.HeaderLetter)
        oItem.TemplateID = CInt(iTemplateID)
        frm.dsMain.TemplateSetItem.AddTemplateSetItemRow(oItem)
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & WindowSteps.Errors(frm))
        Dim oListed = frmList.dsMain.TemplateSet.Select("TemplateSetName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved set.")
        Dim dsSaved = Main.Data.TemplateSetGet(CInt(oListed(0)("TemplateSetID")), False)
        Assert.AreEqual(1, dsSaved.TemplateSetItem.Count, "The set's item is saved with it.")
        Assert.AreEqual(CInt(iTemplateID), dsSaved.TemplateSetItem(0).TemplateID)
    End Sub

    <Test>
    Public Sub LegislativeFileSavedAsTemplateIsOfferedForANewFile()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oFile = ds.Resolution.NewResolutionRow
        oFile.Title = "Zoning change " & Guid.NewGuid.ToString("N")
        Dim dsType As New M2Common.DB
        Dim oType = dsType.LegiFileType.NewLegiFileTypeRow
        oType.LegiFileTypeID = -1
        oType.LegiFileTypeName = "Ordinance " & Guid.NewGuid.ToString("N")
        dsType.LegiFileType.AddLegiFileTypeRow(oType)
        oFile.LegiFileTypeID = Main.Data.LegiFileTypeUpdate(dsType, False).LegiFileType(0).LegiFileTypeID
        ds.Resolution.AddResolutionRow(oFile)
        WindowSteps.OnModal(Sub(f) DirectCast(f, frmSaveAsTemplate).cmdOK.PerformClick())
        Dim frmSave As New frmSaveAsTemplate(0, oFile)
        frmSave.ShowDialog(Main.App.MainForm)

        Dim oSaved = Main.Data.TemplateGet(0, Nothing).Template.Single(Function(t) Not t.IsTemplateNameNull AndAlso t.TemplateName = oFile.Title)
        Assert.AreEqual("xml", oSaved.FileFormat)
        Assert.AreEqual(CInt(M2Common.TemplateType.Resolution), CInt(oSaved.TemplateTypeID))
        Main.Data.TemplateGet(oSaved.TemplateID, String.Empty)
        Dim dsTemplate As New M2Common.DB
        dsTemplate.ReadXml(New IO.MemoryStream(IO.File.ReadAllBytes(Main.Data.GetCachedTemplatePath(oSaved.TemplateID))), XmlReadMode.InferSchema)
        Assert.AreEqual(oFile.Title, dsTemplate.Resolution(0).Title, "The template's file is the legislative file.")

        WindowSteps.OnModal(Sub(f)
                                Dim frm = DirectCast(f, frmTemplateSelect)
                                frm.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridMain, "TemplateID", CStr(oSaved.TemplateID))
                                frm.cmdOK.PerformClick()
                            End Sub)
        Dim oResult = frmTemplateSelect.ShowSelector(M2Common.TemplateType.Resolution, oFile.LegiFileTypeID)
        Assert.IsFalse(oResult.Cancelled)
        Assert.AreEqual(oSaved.TemplateID, oResult.TemplateID, "The new file's selector offers the template.")
        Assert.AreEqual(CInt(oFile.LegiFileTypeID), oResult.LegiFileTypeID)
    End Sub

    <Test>
    Public Sub AgendaOutlineIsSavedAsTheDefaultOutlineOfItsMeetingType()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim oType = Main.Data.Cache.MeetingType(0)
        Dim ds As New M2Common.DB
        Dim oItem = ds.AgendaItem.NewAgendaItemRow
        oItem.Title = "Public comment " & Guid.NewGuid.ToString("N")
        ds.AgendaItem.AddAgendaItemRow(oItem)
        WindowSteps.OnModal(Sub(f) DirectCast(f, frmSaveDefaultOutline).cmdOK.PerformClick())
        Call New frmSaveDefaultOutline().ShowForm(ds, oType.MeetingTypeID)

        Dim oSaved = Main.Data.MeetingTypeGet(oType.MeetingTypeID).MeetingType(0)
        Dim dsOutline As New M2Common.DB
        dsOutline.ReadXml(New IO.MemoryStream(oSaved.DefaultOutline), XmlReadMode.InferSchema)
        Assert.AreEqual(oItem.Title, dsOutline.AgendaItem(0).Title, "The meeting type holds the outline. " & String.Join(" | ", oBoxes))
    End Sub

    ''' <summary>The name of a template saved on the server (made here through the data layer).</summary>
    Private Function SavedTemplateName() As String
        Dim ds As New M2Common.DB
        Dim oRow = ds.Template.NewTemplateRow
        oRow.TemplateName = "Template " & Guid.NewGuid.ToString("N")
        oRow.TemplateTypeID = CByte(M2Common.TemplateType.HeaderLetter)
        oRow.FileFormat = "docx"
        oRow.FileData = New Byte() {1, 2, 3}
        oRow.Inactive = False
        oRow.Created = Now
        ds.Template.AddTemplateRow(oRow)
        Main.Data.TemplateUpdate(ds)
        Return oRow.TemplateName
    End Function

End Class

''' <summary>
''' Steps of the template and media form tests: the MDI window a command opened, a toolbar button
''' clicked as the user clicks it, dialogs and message boxes answered from a timer, and the windows
''' closed after each test.
''' </summary>
Friend Module WindowSteps

    Private WithEvents moTimer As Timer
    Private miAnswer As DialogResult
    Private moTexts As List(Of String)

    ''' <summary>The open MDI window of type T (the one the last command opened).</summary>
    Public Function OpenForm(Of T As Form)() As T
        ClientSession.DoEvents()
        Dim oForm = Main.App.MainForm.MdiChildren.OfType(Of T).LastOrDefault(Function(f) Not f.IsDisposed)
        Assert.IsNotNull(oForm, GetType(T).Name & " is open.")
        Return oForm
    End Function

    ''' <summary>Clicks the toolbar button of the tool (by its caption, as the user sees it).</summary>
    Public Sub ClickTool(oForm As Form, oManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager, sKey As String)
        Dim sCaption As String = oManager.Tools(sKey).SharedProps.Caption
        Dim oButton = Strips(oForm).SelectMany(Function(s) s.Items.OfType(Of ToolStripButton)()).First(Function(b) b.Text = sCaption)
        oButton.PerformClick()
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Clicks the link of a link label, as the user does.</summary>
    Public Sub ClickLink(oLink As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oLink, {New LinkLabelLinkClickedEventArgs(oLink.Links(0))})
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Answers the next file dialog (Open) with the file, typed in as the user does.</summary>
    Public Sub OnFileDialog(sPath As String)
        OnModal(Sub(f)
                    AllControls(f).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*")).Text = sPath
                    AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                End Sub)
    End Sub

    ''' <summary>Runs the action on the next modal window (a dialog the code under test shows), from a timer.</summary>
    Public Sub OnModal(action As Action(Of Form))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                    If oForm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    oTimer.Dispose()
                                    action(oForm)
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>
    ''' The errors the form's validation shows beside its fields (name: error). The controls are listed
    ''' first: Mono's ErrorProvider adds its icon window beside each control it is asked about (which a
    ''' tab control, holding only its pages, refuses).
    ''' </summary>
    Public Function Errors(oForm As GarnoDor.Controls.Form) As String
        Return String.Join(" | ", AllControls(oForm).ToList().Where(Function(c) Not TypeOf c.Parent Is TabControl AndAlso oForm.ErrorProvider.GetError(c) <> "").Select(Function(c) c.Name & ": " & oForm.ErrorProvider.GetError(c)))
    End Function

    Private Function AllControls(oParent As Control) As IEnumerable(Of Control)
        Return oParent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Function Strips(oParent As Control) As IEnumerable(Of ToolStrip)
        Return oParent.Controls.OfType(Of ToolStrip)().Concat(oParent.Controls.Cast(Of Control)().SelectMany(Function(c) Strips(c)))
    End Function

    ''' <summary>A new picture (PNG) in the temporary folder.</summary>
    Public Function TempPicture() As String
        Dim sPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".png")
        Using oBitmap As New Drawing.Bitmap(16, 16)
            oBitmap.Save(sPath, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return sPath
    End Function

    ''' <summary>A new file in the temporary folder with the extension and text.</summary>
    Public Function TempFile(sExtension As String, sText As String) As String
        Dim sPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & sExtension)
        IO.File.WriteAllText(sPath, sText)
        Return sPath
    End Function

    ''' <summary>
    ''' From now on answers every message box (a modal window) with the result; the texts of those
    ''' answered (caption and message) are in the returned list.
    ''' </summary>
    Public Function AnswerMessageBoxes(iAnswer As DialogResult) As List(Of String)
        miAnswer = iAnswer
        moTexts = New List(Of String)
        If moTimer Is Nothing Then moTimer = New Timer With {.Interval = 100}
        moTimer.Start()
        Return moTexts
    End Function

    Private Sub moTimer_Tick(sender As Object, e As EventArgs) Handles moTimer.Tick
        ' The program's own dialogs (frm...) and file dialogs are left to OnModal and OnFileDialog.
        Dim oBox = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not f.GetType().Name.StartsWith("frm") AndAlso Not AllControls(f).Any(Function(c) c.GetType().Name = "MWFFileView"))
        If oBox Is Nothing Then Exit Sub
        moTexts.Add(oBox.Text & ": " & String.Join(" ", AllTexts(oBox)))
        oBox.DialogResult = miAnswer
    End Sub

    Private Function AllTexts(oParent As Control) As IEnumerable(Of String)
        Return oParent.Controls.Cast(Of Control)().SelectMany(Function(c) {c.Text}.Concat(AllTexts(c)))
    End Function

    ''' <summary>Closes the windows a test opened (a save prompt answered No) and stops answering.</summary>
    Public Sub CloseChildren()
        AnswerMessageBoxes(DialogResult.No)
        For Each oForm In Main.App.MainForm.MdiChildren
            oForm.Close()
        Next
        ClientSession.DoEvents()
        moTimer.Stop()
    End Sub
End Module

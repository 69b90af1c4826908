Imports NUnit.Framework

''' <summary>
''' The reference data lists and editors (departments, budget sources, functional categories, tags,
''' projects) opened as the main window's commands open them, against the stand-in server
''' (ClientSession): New on a list opens the editor, OK saves through the data layer, and a fresh
''' request to the server reads the record back; a list shows a record, opens it and deletes it; the
''' editors refuse an empty or duplicate name. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class ReferenceDataFormsTests

    Private moMessages As List(Of String)

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    <SetUp>
    Public Sub AnswerMessages()
        moMessages = FormSteps.AnswerMessageBoxes(DialogResult.OK)
    End Sub

    <TearDown>
    Public Sub CloseForms()
        FormSteps.CloseChildren()
    End Sub

    <Test>
    Public Sub NewDepartmentFromTheListIsSavedOnTheServer()
        Main.App.OpenDepartmentList()
        Dim frmList = FormSteps.OpenForm(Of frmDepartmentList)()
        FormSteps.ClickTool(frmList, frmList.tbForm, "DepartmentNew")
        Dim frm = FormSteps.OpenForm(Of frmDepartment)()
        Dim sName = FormSteps.UniqueName("Department")
        frm.txtDepartmentName.Text = sName
        frm.txtDepartmentFormalName.Text = "The " & sName
        frm.chkMeetingGroup.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.Department.Select("DepartmentName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved department.")
        Dim oSaved = Main.Data.DepartmentGet(CInt(oListed(0)("DepartmentID"))).Department(0)
        Assert.AreEqual("The " & sName, oSaved.DepartmentFormalName)
        Assert.IsTrue(oSaved.MeetingGroup)
    End Sub

    <Test>
    Public Sub DepartmentListOpensAndDeletesADepartment()
        Dim ds As New M2Common.DB
        Dim sName = FormSteps.UniqueName("Department")
        Dim oNew = ds.Department.NewDepartmentRow
        oNew.DepartmentName = sName
        oNew.DepartmentFormalName = sName
        ds.Department.AddDepartmentRow(oNew)
        Dim oRecord = Main.Data.DepartmentUpdate(ds).Department(0)
        Main.App.OpenDepartmentList()
        Dim frmList = FormSteps.OpenForm(Of frmDepartmentList)()

        FormSteps.SelectRow(frmList.gridMain, "DepartmentID", oRecord.DepartmentID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "DepartmentEdit")
        Assert.AreEqual(sName, FormSteps.OpenForm(Of frmDepartment)().txtDepartmentName.Text, "Edit opens the selected department.")
        FormSteps.SelectRow(frmList.gridMain, "DepartmentID", oRecord.DepartmentID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "DepartmentDelete")

        CollectionAssert.AreEqual({"Confirm Deletion"}, moMessages)
        Assert.AreEqual(0, frmList.dsMain.Department.Select("DepartmentID = " & oRecord.DepartmentID).Length, "The list drops the deleted department.")
        Assert.AreEqual(0, Main.Data.DepartmentGet(oRecord.DepartmentID).Department.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub DepartmentEditorRefusesAnEmptyOrDuplicateName()
        Main.App.OpenDepartment(0)
        Dim frm = FormSteps.OpenForm(Of frmDepartment)()
        frm.txtDepartmentFormalName.Text = "Formal Name"
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtDepartmentName, "Required Field")

        frm.txtDepartmentName.Text = Main.Data.Cache.Department(0).DepartmentName
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtDepartmentName, "A Department with this name already exists.")
    End Sub

    <Test>
    Public Sub NewBudgetSourceFromTheListIsSavedOnTheServer()
        Main.App.OpenBudgetSourceList()
        Dim frmList = FormSteps.OpenForm(Of frmBudgetSourceList)()
        FormSteps.ClickTool(frmList, frmList.tbForm, "BudgetSourceNew")
        Dim frm = FormSteps.OpenForm(Of frmBudgetSource)()
        Dim sName = FormSteps.UniqueName("Budget Source")
        frm.txtBudgetSourceName.Text = sName
        frm.txtAccountNum.Text = "100-200-300"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.BudgetSource.Select("BudgetSourceName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved budget source.")
        Dim oSaved = Main.Data.BudgetSourceGet(CInt(oListed(0)("BudgetSourceID"))).BudgetSource(0)
        Assert.AreEqual("100-200-300", oSaved.AccountNum)
    End Sub

    <Test>
    Public Sub BudgetSourceListOpensAndDeletesABudgetSource()
        Dim ds As New M2Common.DB
        Dim sName = FormSteps.UniqueName("Budget Source")
        Dim oNew = ds.BudgetSource.NewBudgetSourceRow
        oNew.BudgetSourceName = sName
        ds.BudgetSource.AddBudgetSourceRow(oNew)
        Dim oRecord = Main.Data.BudgetSourceUpdate(ds).BudgetSource(0)
        Main.App.OpenBudgetSourceList()
        Dim frmList = FormSteps.OpenForm(Of frmBudgetSourceList)()

        FormSteps.SelectRow(frmList.gridMain, "BudgetSourceID", oRecord.BudgetSourceID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "BudgetSourceEdit")
        Assert.AreEqual(sName, FormSteps.OpenForm(Of frmBudgetSource)().txtBudgetSourceName.Text, "Edit opens the selected budget source.")
        FormSteps.SelectRow(frmList.gridMain, "BudgetSourceID", oRecord.BudgetSourceID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "BudgetSourceDelete")

        CollectionAssert.AreEqual({"Confirm Deletion"}, moMessages)
        Assert.AreEqual(0, frmList.dsMain.BudgetSource.Select("BudgetSourceID = " & oRecord.BudgetSourceID).Length, "The list drops the deleted budget source.")
        Assert.AreEqual(0, Main.Data.BudgetSourceGet(oRecord.BudgetSourceID).BudgetSource.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub BudgetSourceEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = FormSteps.UniqueName("Budget Source")
        Dim ds As New M2Common.DB
        Dim oNew = ds.BudgetSource.NewBudgetSourceRow
        oNew.BudgetSourceName = sExisting
        ds.BudgetSource.AddBudgetSourceRow(oNew)
        Main.Data.BudgetSourceUpdate(ds)
        Main.App.OpenBudgetSource(0)
        Dim frm = FormSteps.OpenForm(Of frmBudgetSource)()
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtBudgetSourceName, "Required Field")

        frm.txtBudgetSourceName.Text = sExisting
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtBudgetSourceName, "A Budget Source with this name already exists.")
    End Sub

    <Test>
    Public Sub NewFunctionalCategoryFromTheListIsSavedOnTheServer()
        Main.App.OpenFunctionalCategoryList()
        Dim frmList = FormSteps.OpenForm(Of frmFunctionalCategoryList)()
        FormSteps.ClickTool(frmList, frmList.tbForm, "FunctionalCategoryNew")
        Dim frm = FormSteps.OpenForm(Of frmFunctionalCategory)()
        Dim sName = FormSteps.UniqueName("Functional Category")
        frm.txtFunctionalCategoryName.Text = sName
        frm.txtDescription.Text = "Parks and recreation"
        frm.chkVisibleAllDepartments.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.FunctionalCategory.Select("FunctionalCategoryName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved functional category.")
        Dim oSaved = Main.Data.FunctionalCategoryGet(CInt(oListed(0)("FunctionalCategoryID"))).FunctionalCategory(0)
        Assert.AreEqual("Parks and recreation", oSaved.Description)
        Assert.IsTrue(oSaved.VisibleAllDepartments)
    End Sub

    <Test>
    Public Sub FunctionalCategoryListOpensAndDeletesAFunctionalCategory()
        Dim ds As New M2Common.DB
        Dim sName = FormSteps.UniqueName("Functional Category")
        Dim oNew = ds.FunctionalCategory.NewFunctionalCategoryRow
        oNew.FunctionalCategoryName = sName
        ds.FunctionalCategory.AddFunctionalCategoryRow(oNew)
        Dim oRecord = Main.Data.FunctionalCategoryUpdate(ds).FunctionalCategory(0)
        Main.App.OpenFunctionalCategoryList()
        Dim frmList = FormSteps.OpenForm(Of frmFunctionalCategoryList)()

        FormSteps.SelectRow(frmList.gridMain, "FunctionalCategoryID", oRecord.FunctionalCategoryID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "FunctionalCategoryEdit")
        Assert.AreEqual(sName, FormSteps.OpenForm(Of frmFunctionalCategory)().txtFunctionalCategoryName.Text, "Edit opens the selected functional category.")
        FormSteps.SelectRow(frmList.gridMain, "FunctionalCategoryID", oRecord.FunctionalCategoryID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "FunctionalCategoryDelete")

        CollectionAssert.AreEqual({"Confirm Deletion"}, moMessages)
        Assert.AreEqual(0, frmList.dsMain.FunctionalCategory.Select("FunctionalCategoryID = " & oRecord.FunctionalCategoryID).Length, "The list drops the deleted functional category.")
        Assert.AreEqual(0, Main.Data.FunctionalCategoryGet(oRecord.FunctionalCategoryID).FunctionalCategory.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub FunctionalCategoryEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = FormSteps.UniqueName("Functional Category")
        Dim ds As New M2Common.DB
        Dim oNew = ds.FunctionalCategory.NewFunctionalCategoryRow
        oNew.FunctionalCategoryName = sExisting
        ds.FunctionalCategory.AddFunctionalCategoryRow(oNew)
        Main.Data.FunctionalCategoryUpdate(ds)
        Main.App.OpenFunctionalCategory(0)
        Dim frm = FormSteps.OpenForm(Of frmFunctionalCategory)()
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtFunctionalCategoryName, "Required Field")

        frm.txtFunctionalCategoryName.Text = sExisting
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtFunctionalCategoryName, "A Functional Category with this name already exists.")
    End Sub

    <Test>
    Public Sub NewTagFromTheListIsSavedOnTheServer()
        Main.App.OpenTagList()
        Dim frmList = FormSteps.OpenForm(Of frmTagList)()
        FormSteps.ClickTool(frmList, frmList.tbForm, "TagNew")
        Dim frm = FormSteps.OpenForm(Of frmTag)()
        Dim sName = FormSteps.UniqueName("Tag")
        frm.txtTagName.Text = sName
        frm.txtDescription.Text = "Budget items"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.Tag.Select("TagName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved tag.")
        Dim oSaved = Main.Data.TagGet(CInt(oListed(0)("TagID"))).Tag(0)
        Assert.AreEqual("Budget items", oSaved.Description)
    End Sub

    <Test>
    Public Sub TagListOpensAndDeletesATag()
        Dim ds As New M2Common.DB
        Dim sName = FormSteps.UniqueName("Tag")
        Dim oNew = ds.Tag.NewTagRow
        oNew.TagID = -1
        oNew.TagName = sName
        ds.Tag.AddTagRow(oNew)
        Dim oRecord = Main.Data.TagUpdate(ds).Tag(0)
        Main.App.OpenTagList()
        Dim frmList = FormSteps.OpenForm(Of frmTagList)()

        FormSteps.SelectRow(frmList.gridMain, "TagID", oRecord.TagID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "TagEdit")
        Assert.AreEqual(sName, FormSteps.OpenForm(Of frmTag)().txtTagName.Text, "Edit opens the selected tag.")
        FormSteps.SelectRow(frmList.gridMain, "TagID", oRecord.TagID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "TagDelete")

        CollectionAssert.AreEqual({"Confirm Deletion"}, moMessages)
        Assert.AreEqual(0, frmList.dsMain.Tag.Select("TagID = " & oRecord.TagID).Length, "The list drops the deleted tag.")
        Assert.AreEqual(0, Main.Data.TagGet(oRecord.TagID).Tag.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub TagEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = FormSteps.UniqueName("Tag")
        Dim ds As New M2Common.DB
        Dim oNew = ds.Tag.NewTagRow
        oNew.TagID = -1
        oNew.TagName = sExisting
        ds.Tag.AddTagRow(oNew)
        Main.Data.TagUpdate(ds)
        Main.App.OpenTag(0)
        Dim frm = FormSteps.OpenForm(Of frmTag)()
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtTagName, "Required Field")

        frm.txtTagName.Text = sExisting
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtTagName, "A Tag with this name already exists.")
    End Sub

    <Test>
    Public Sub NewProjectFromTheListIsSavedOnTheServer()
        Main.App.OpenProjectList()
        Dim frmList = FormSteps.OpenForm(Of frmProjectList)()
        FormSteps.ClickTool(frmList, frmList.tbForm, "ProjectNew")
        Dim frm = FormSteps.OpenForm(Of frmProject)()
        Dim sName = FormSteps.UniqueName("Project")
        frm.txtProjectName.Text = sName
        frm.cboProjectTypeID.SelectedValue = M2Common.ProjectType.Project
        frm.cboDepartmentID.SelectedValue = Main.Data.Cache.Department(0).DepartmentID
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.Project.Select("ProjectName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved project.")
        Dim oSaved = Main.Data.ProjectGet(CInt(oListed(0)("ProjectID"))).Project(0)
        Assert.AreEqual(Main.Data.Cache.Department(0).DepartmentID, oSaved.DepartmentID)
    End Sub

    <Test>
    Public Sub ProjectListOpensAndDeletesAProject()
        Dim ds As New M2Common.DB
        Dim sName = FormSteps.UniqueName("Project")
        Dim oNew = ds.Project.NewProjectRow
        oNew.ProjectName = sName
        ds.Project.AddProjectRow(oNew)
        Dim oRecord = Main.Data.ProjectUpdate(ds).Project(0)
        Main.App.OpenProjectList()
        Dim frmList = FormSteps.OpenForm(Of frmProjectList)()

        FormSteps.SelectRow(frmList.gridMain, "ProjectID", oRecord.ProjectID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "ProjectEdit")
        Assert.AreEqual(sName, FormSteps.OpenForm(Of frmProject)().txtProjectName.Text, "Edit opens the selected project.")
        FormSteps.SelectRow(frmList.gridMain, "ProjectID", oRecord.ProjectID)
        FormSteps.ClickTool(frmList, frmList.tbForm, "ProjectDelete")

        CollectionAssert.AreEqual({"Confirm Deletion"}, moMessages)
        Assert.AreEqual(0, frmList.dsMain.Project.Select("ProjectID = " & oRecord.ProjectID).Length, "The list drops the deleted project.")
        Assert.AreEqual(0, Main.Data.ProjectGet(oRecord.ProjectID).Project.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub ProjectEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = FormSteps.UniqueName("Project")
        Dim ds As New M2Common.DB
        Dim oNew = ds.Project.NewProjectRow
        oNew.ProjectName = sExisting
        ds.Project.AddProjectRow(oNew)
        Main.Data.ProjectUpdate(ds)
        Main.App.OpenProject(0)
        Dim frm = FormSteps.OpenForm(Of frmProject)()
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtProjectName, "Required Field")

        frm.txtProjectName.Text = sExisting
        frm.cmdOK.PerformClick()
        FormSteps.AssertRefused(frm, frm.txtProjectName, "A Project with this name already exists.")
    End Sub


End Class

''' <summary>
''' Steps of the list and editor tests: the MDI window a command opened, a click on a toolbar button as
''' the user makes it, a grid row selected, message boxes answered from a timer, and the windows closed
''' after each test.
''' </summary>
Friend Module FormSteps

    Private WithEvents moTimer As Timer
    Private miAnswer As DialogResult
    Private moCaptions As List(Of String)

    ''' <summary>A name no other test uses.</summary>
    Public Function UniqueName(sPrefix As String) As String
        Return sPrefix & " " & Guid.NewGuid.ToString("N").Substring(0, 12)
    End Function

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

    Private Function Strips(oParent As Control) As IEnumerable(Of ToolStrip)
        Return oParent.Controls.OfType(Of ToolStrip)().Concat(oParent.Controls.Cast(Of Control)().SelectMany(Function(c) Strips(c)))
    End Function

    ''' <summary>Makes the grid row of the record the active one, as a click on it does.</summary>
    Public Sub SelectRow(oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, sKeyColumn As String, iID As Integer)
        ClientSession.DoEvents()
        Dim oRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oGrid, sKeyColumn, CStr(iID))
        Assert.IsNotNull(oRow, "The list shows the record " & iID & ".")
        oGrid.ActiveRow = oRow
    End Sub

    ''' <summary>The editor stayed open after OK, with the error shown at the control.</summary>
    Public Sub AssertRefused(oForm As GarnoDor.Controls.Form, oControl As Control, sError As String)
        ClientSession.DoEvents()
        Assert.IsFalse(oForm.IsDisposed, "The editor stays open.")
        Assert.AreEqual(sError, oForm.ErrorProvider.GetError(oControl))
    End Sub

    ''' <summary>
    ''' From now on answers every message box (a modal window) with the result; the captions of those
    ''' answered are in the returned list.
    ''' </summary>
    Public Function AnswerMessageBoxes(iAnswer As DialogResult) As List(Of String)
        miAnswer = iAnswer
        moCaptions = New List(Of String)
        If moTimer Is Nothing Then moTimer = New Timer With {.Interval = 100}
        moTimer.Start()
        Return moCaptions
    End Function

    Private Sub moTimer_Tick(sender As Object, e As EventArgs) Handles moTimer.Tick
        Dim oBox = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If oBox Is Nothing Then Exit Sub
        moCaptions.Add(oBox.Text)
        oBox.DialogResult = miAnswer
    End Sub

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

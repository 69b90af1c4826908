' Each test opens a form through a Main.App command, finds it with ClientSession.OpenedForm, fills
' its controls and presses OK or a toolbar tool, then checks twice: once in the list form's own
' dsMain and once through a fresh Get call on Main.Data. A test that deletes or edits first
' creates its record straight through the data layer's Update call and takes the ID from the
' returned dataset. Names come from ClientSession.UniqueName so that a name filter on the shared
' server finds only the current test's record. The list form has to be open before New or Delete,
' because its dsMain is where the result is looked for. Message boxes are answered by the per-test
' setup, and their texts are collected in moMessages for the assertions.
Imports NUnit.Framework

''' <summary>
''' The reference data lists and editors (departments, budget sources, functional categories, tags,
''' projects, vote results) opened as the main window's commands open them, against the stand-in server
''' (ClientSession): New on a list opens the editor, OK saves through the data layer, and a fresh
''' request to the server reads the record back; a list shows a record, opens it and deletes it; the
''' editors refuse an empty or duplicate name. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class ReferenceDataFormsTests
    Inherits ClientSessionFixture

    ''' <summary>
    ''' Texts of the message boxes answered during the current test. It is replaced before every
    ''' test, so IsEmpty and Single see only that test's boxes.
    ''' </summary>
    Private moMessages As List(Of String)

    ''' <summary>
    ''' Runs before each test, so every box, including a deletion confirmation, is answered OK and
    ''' the delete goes ahead without a real click.
    ''' </summary>
    <SetUp>
    Public Sub AnswerMessages()
        moMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
    End Sub

    <Test>
    Public Sub NewDepartmentFromTheListIsSavedOnTheServer()
        ' The list opens first: New is one of its toolbar tools, and the saved department is
        ' looked for in the list's dataset afterwards.
        Main.App.OpenDepartmentList()
        Dim frmList = ClientSession.OpenedForm(Of frmDepartmentList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "DepartmentNew")
        Dim frm = ClientSession.OpenedForm(Of frmDepartment)()
        Dim sName = ClientSession.UniqueName("Department")
        frm.txtDepartmentName.Text = sName
        frm.txtDepartmentFormalName.Text = "The " & sName
        frm.chkMeetingGroup.Checked = True
        frm.cmdOK.PerformClick()
        ' Lets the work queued by OK finish before the checks, so the editor's close and the
        ' list's update are both done.
        ClientSession.DoEvents()

        ' No box shown means OK raised no refusal or error while saving.
        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        ' The name is unique to this test, so a single match is the department just saved.
        Dim oListed = frmList.dsMain.Department.Select("DepartmentName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved department.")
        ' DepartmentGet is a separate request, so the formal name and the MeetingGroup flag
        ' checked below come from the server and not from the editor's dataset.
        Dim oSaved = Main.Data.DepartmentGet(CInt(oListed(0)("DepartmentID"))).Department(0)
        Assert.AreEqual("The " & sName, oSaved.DepartmentFormalName)
        Assert.IsTrue(oSaved.MeetingGroup)
    End Sub

    <Test>
    Public Sub DepartmentListOpensAndDeletesADepartment()
        Dim ds As New M2Common.DB
        Dim sName = ClientSession.UniqueName("Department")
        Dim oNew = ds.Department.NewDepartmentRow
        oNew.DepartmentName = sName
        oNew.DepartmentFormalName = sName
        ds.Department.AddDepartmentRow(oNew)
        ' The department is created without the editor; DepartmentUpdate returns the saved row
        ' with the DepartmentID assigned by the server, which the selection below uses.
        Dim oRecord = Main.Data.DepartmentUpdate(ds).Department(0)
        Main.App.OpenDepartmentList()
        Dim frmList = ClientSession.OpenedForm(Of frmDepartmentList)()

        ClientSession.SelectRow(frmList.gridMain, "DepartmentID", oRecord.DepartmentID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "DepartmentEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmDepartment)().txtDepartmentName.Text, "Edit opens the selected department.")
        ' The row is selected again before Delete, so the delete acts on this department whatever
        ' opening the editor did to the grid's selection.
        ClientSession.SelectRow(frmList.gridMain, "DepartmentID", oRecord.DepartmentID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "DepartmentDelete")

        ' Exactly one box was shown, the deletion confirmation, and the setup's OK answer accepted
        ' it.
        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.Department.Select("DepartmentID = " & oRecord.DepartmentID).Length, "The list drops the deleted department.")
        ' A fresh DepartmentGet that returns no rows shows that the deletion reached the server,
        ' not only the list.
        Assert.AreEqual(0, Main.Data.DepartmentGet(oRecord.DepartmentID).Department.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub DepartmentEditorRefusesAnEmptyOrDuplicateName()
        ' With 0 the editor opens blank; the first refusal below depends on the name being empty.
        Main.App.OpenDepartment(0)
        Dim frm = ClientSession.OpenedForm(Of frmDepartment)()
        ' Only the formal name is filled, so the name is the one field left to refuse.
        frm.txtDepartmentFormalName.Text = "Formal Name"
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtDepartmentName, "Required Field")

        ' The duplicate is taken from the cached departments. The check therefore needs at least
        ' one department already in the cache.
        frm.txtDepartmentName.Text = Main.Data.Cache.Department(0).DepartmentName
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtDepartmentName, "A Department with this name already exists.")
    End Sub

    <Test>
    Public Sub NewBudgetSourceFromTheListIsSavedOnTheServer()
        Main.App.OpenBudgetSourceList()
        Dim frmList = ClientSession.OpenedForm(Of frmBudgetSourceList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "BudgetSourceNew")
        Dim frm = ClientSession.OpenedForm(Of frmBudgetSource)()
        Dim sName = ClientSession.UniqueName("Budget Source")
        frm.txtBudgetSourceName.Text = sName
        frm.txtAccountNum.Text = "100-200-300"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        ' The list's own dataset must hold the new row after OK, without a manual refresh of the
        ' list.
        Dim oListed = frmList.dsMain.BudgetSource.Select("BudgetSourceName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved budget source.")
        Dim oSaved = Main.Data.BudgetSourceGet(CInt(oListed(0)("BudgetSourceID"))).BudgetSource(0)
        Assert.AreEqual("100-200-300", oSaved.AccountNum)
    End Sub

    <Test>
    Public Sub BudgetSourceListOpensAndDeletesABudgetSource()
        Dim ds As New M2Common.DB
        Dim sName = ClientSession.UniqueName("Budget Source")
        Dim oNew = ds.BudgetSource.NewBudgetSourceRow
        oNew.BudgetSourceName = sName
        ds.BudgetSource.AddBudgetSourceRow(oNew)
        ' The returned dataset carries the server's BudgetSourceID, which the selection and the
        ' final Get both use.
        Dim oRecord = Main.Data.BudgetSourceUpdate(ds).BudgetSource(0)
        Main.App.OpenBudgetSourceList()
        Dim frmList = ClientSession.OpenedForm(Of frmBudgetSourceList)()

        ClientSession.SelectRow(frmList.gridMain, "BudgetSourceID", oRecord.BudgetSourceID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "BudgetSourceEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmBudgetSource)().txtBudgetSourceName.Text, "Edit opens the selected budget source.")
        ClientSession.SelectRow(frmList.gridMain, "BudgetSourceID", oRecord.BudgetSourceID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "BudgetSourceDelete")

        ' The single box is the deletion confirmation; a second box, such as an error, would make
        ' Single fail.
        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.BudgetSource.Select("BudgetSourceID = " & oRecord.BudgetSourceID).Length, "The list drops the deleted budget source.")
        Assert.AreEqual(0, Main.Data.BudgetSourceGet(oRecord.BudgetSourceID).BudgetSource.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub BudgetSourceEditorRefusesAnEmptyOrDuplicateName()
        ' This test saves its own budget source first, so the duplicate check does not rely on
        ' what the cache already holds.
        Dim sExisting = ClientSession.UniqueName("Budget Source")
        Dim ds As New M2Common.DB
        Dim oNew = ds.BudgetSource.NewBudgetSourceRow
        oNew.BudgetSourceName = sExisting
        ds.BudgetSource.AddBudgetSourceRow(oNew)
        Main.Data.BudgetSourceUpdate(ds)
        Main.App.OpenBudgetSource(0)
        Dim frm = ClientSession.OpenedForm(Of frmBudgetSource)()
        ' Nothing is filled, so the blank name is what OK refuses.
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtBudgetSourceName, "Required Field")

        ' The editor stays open after a refusal, so the same form is reused for the duplicate
        ' case.
        frm.txtBudgetSourceName.Text = sExisting
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtBudgetSourceName, "A Budget Source with this name already exists.")
    End Sub

    <Test>
    Public Sub NewFunctionalCategoryFromTheListIsSavedOnTheServer()
        Main.App.OpenFunctionalCategoryList()
        Dim frmList = ClientSession.OpenedForm(Of frmFunctionalCategoryList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "FunctionalCategoryNew")
        Dim frm = ClientSession.OpenedForm(Of frmFunctionalCategory)()
        Dim sName = ClientSession.UniqueName("Functional Category")
        frm.txtFunctionalCategoryName.Text = sName
        frm.txtDescription.Text = "Parks and recreation"
        frm.chkVisibleAllDepartments.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.FunctionalCategory.Select("FunctionalCategoryName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved functional category.")
        ' Read back from the server, so both the description and VisibleAllDepartments prove the
        ' save carried every field set above.
        Dim oSaved = Main.Data.FunctionalCategoryGet(CInt(oListed(0)("FunctionalCategoryID"))).FunctionalCategory(0)
        Assert.AreEqual("Parks and recreation", oSaved.Description)
        Assert.IsTrue(oSaved.VisibleAllDepartments)
    End Sub

    <Test>
    Public Sub FunctionalCategoryListOpensAndDeletesAFunctionalCategory()
        Dim ds As New M2Common.DB
        Dim sName = ClientSession.UniqueName("Functional Category")
        Dim oNew = ds.FunctionalCategory.NewFunctionalCategoryRow
        oNew.FunctionalCategoryName = sName
        ds.FunctionalCategory.AddFunctionalCategoryRow(oNew)
        ' The row comes from the update's result, so its FunctionalCategoryID is the saved one.
        Dim oRecord = Main.Data.FunctionalCategoryUpdate(ds).FunctionalCategory(0)
        Main.App.OpenFunctionalCategoryList()
        Dim frmList = ClientSession.OpenedForm(Of frmFunctionalCategoryList)()

        ClientSession.SelectRow(frmList.gridMain, "FunctionalCategoryID", oRecord.FunctionalCategoryID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "FunctionalCategoryEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmFunctionalCategory)().txtFunctionalCategoryName.Text, "Edit opens the selected functional category.")
        ClientSession.SelectRow(frmList.gridMain, "FunctionalCategoryID", oRecord.FunctionalCategoryID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "FunctionalCategoryDelete")

        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.FunctionalCategory.Select("FunctionalCategoryID = " & oRecord.FunctionalCategoryID).Length, "The list drops the deleted functional category.")
        Assert.AreEqual(0, Main.Data.FunctionalCategoryGet(oRecord.FunctionalCategoryID).FunctionalCategory.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub FunctionalCategoryEditorRefusesAnEmptyOrDuplicateName()
        ' As with budget sources, the duplicate is created by the test itself, under a unique
        ' name.
        Dim sExisting = ClientSession.UniqueName("Functional Category")
        Dim ds As New M2Common.DB
        Dim oNew = ds.FunctionalCategory.NewFunctionalCategoryRow
        oNew.FunctionalCategoryName = sExisting
        ds.FunctionalCategory.AddFunctionalCategoryRow(oNew)
        Main.Data.FunctionalCategoryUpdate(ds)
        Main.App.OpenFunctionalCategory(0)
        Dim frm = ClientSession.OpenedForm(Of frmFunctionalCategory)()
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtFunctionalCategoryName, "Required Field")

        frm.txtFunctionalCategoryName.Text = sExisting
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtFunctionalCategoryName, "A Functional Category with this name already exists.")
    End Sub

    <Test>
    Public Sub NewTagFromTheListIsSavedOnTheServer()
        Main.App.OpenTagList()
        Dim frmList = ClientSession.OpenedForm(Of frmTagList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "TagNew")
        Dim frm = ClientSession.OpenedForm(Of frmTag)()
        Dim sName = ClientSession.UniqueName("Tag")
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
        Dim sName = ClientSession.UniqueName("Tag")
        Dim oNew = ds.Tag.NewTagRow
        ' Unlike the other tables here, the new Tag row is given TagID -1 before it is added. The
        ' ID used below is read from the dataset TagUpdate returns, not from this value.
        oNew.TagID = -1
        oNew.TagName = sName
        ds.Tag.AddTagRow(oNew)
        ' oRecord is the saved row, so oRecord.TagID is the server's ID, which selection, the list
        ' filter and TagGet all use.
        Dim oRecord = Main.Data.TagUpdate(ds).Tag(0)
        Main.App.OpenTagList()
        Dim frmList = ClientSession.OpenedForm(Of frmTagList)()

        ClientSession.SelectRow(frmList.gridMain, "TagID", oRecord.TagID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "TagEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmTag)().txtTagName.Text, "Edit opens the selected tag.")
        ClientSession.SelectRow(frmList.gridMain, "TagID", oRecord.TagID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "TagDelete")

        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.Tag.Select("TagID = " & oRecord.TagID).Length, "The list drops the deleted tag.")
        Assert.AreEqual(0, Main.Data.TagGet(oRecord.TagID).Tag.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub TagEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = ClientSession.UniqueName("Tag")
        Dim ds As New M2Common.DB
        Dim oNew = ds.Tag.NewTagRow
        ' Set the same way as in the delete test before the tag is added and saved.
        oNew.TagID = -1
        oNew.TagName = sExisting
        ds.Tag.AddTagRow(oNew)
        Main.Data.TagUpdate(ds)
        Main.App.OpenTag(0)
        Dim frm = ClientSession.OpenedForm(Of frmTag)()
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtTagName, "Required Field")

        frm.txtTagName.Text = sExisting
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtTagName, "A Tag with this name already exists.")
    End Sub

    <Test>
    Public Sub NewProjectFromTheListIsSavedOnTheServer()
        Main.App.OpenProjectList()
        Dim frmList = ClientSession.OpenedForm(Of frmProjectList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "ProjectNew")
        Dim frm = ClientSession.OpenedForm(Of frmProject)()
        Dim sName = ClientSession.UniqueName("Project")
        frm.txtProjectName.Text = sName
        ' The project also gets a type and a department, the first department in the cache; the
        ' department is checked on the server copy below.
        frm.cboProjectTypeID.SelectedValue = M2Common.ProjectType.Project
        frm.cboDepartmentID.SelectedValue = Main.Data.Cache.Department(0).DepartmentID
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.Project.Select("ProjectName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved project.")
        Dim oSaved = Main.Data.ProjectGet(CInt(oListed(0)("ProjectID"))).Project(0)
        ' Compares the server copy's DepartmentID with the department picked in the combo, so the
        ' combo's value reached the saved row.
        Assert.AreEqual(Main.Data.Cache.Department(0).DepartmentID, oSaved.DepartmentID)
    End Sub

    <Test>
    Public Sub ProjectListOpensAndDeletesAProject()
        Dim ds As New M2Common.DB
        Dim sName = ClientSession.UniqueName("Project")
        Dim oNew = ds.Project.NewProjectRow
        oNew.ProjectName = sName
        ds.Project.AddProjectRow(oNew)
        ' ProjectUpdate returns the saved project, and its ProjectID drives the selection and the
        ' checks.
        Dim oRecord = Main.Data.ProjectUpdate(ds).Project(0)
        Main.App.OpenProjectList()
        Dim frmList = ClientSession.OpenedForm(Of frmProjectList)()

        ClientSession.SelectRow(frmList.gridMain, "ProjectID", oRecord.ProjectID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "ProjectEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmProject)().txtProjectName.Text, "Edit opens the selected project.")
        ClientSession.SelectRow(frmList.gridMain, "ProjectID", oRecord.ProjectID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "ProjectDelete")

        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.Project.Select("ProjectID = " & oRecord.ProjectID).Length, "The list drops the deleted project.")
        Assert.AreEqual(0, Main.Data.ProjectGet(oRecord.ProjectID).Project.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub ProjectEditorRefusesAnEmptyOrDuplicateName()
        ' A unique existing project, saved first, is what the second OK must collide with.
        Dim sExisting = ClientSession.UniqueName("Project")
        Dim ds As New M2Common.DB
        Dim oNew = ds.Project.NewProjectRow
        oNew.ProjectName = sExisting
        ds.Project.AddProjectRow(oNew)
        Main.Data.ProjectUpdate(ds)
        Main.App.OpenProject(0)
        Dim frm = ClientSession.OpenedForm(Of frmProject)()
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtProjectName, "Required Field")

        frm.txtProjectName.Text = sExisting
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtProjectName, "A Project with this name already exists.")
    End Sub

    ''' <summary>
    ''' A vote result added from Lists > Define Vote Results (a motion's) starts with no routing and no motion name,
    ''' as the Minutes Maker reads them: picked for a motion, it is saved with the minutes and generated.
    ''' </summary>
    <Test>
    Public Sub NewVoteResultFromTheListIsPickedForAMotionSavedAndGenerated()
        Main.App.OpenVoteResult()
        Dim frm = ClientSession.OpenedForm(Of frmVoteResults)()
        ' The form is pointed at the motion item type before Add, so the result added belongs to
        ' motions, the kind the minutes below pick from.
        frm.UpdateSelectedValues(MinuteTraqMisc.Enums.MinutesItemType.Motion, 0)
        ClientSession.ClickTool(frm, frm.tbForm, "VoteResultAdd")
        Dim sName = ClientSession.UniqueName("Carried")
        ' The new row is found by its Added row state in the form's dataset and named there
        ' directly, not through the grid.
        frm.dsMain.VoteResult.Select(Nothing, Nothing, DataViewRowState.Added)(0)("VoteResultName") = sName
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        frm.Close()
        ' The ID is read from Main.Data.Cache, so the save must have put the new result in the
        ' cache; Single fails if the name is missing or appears twice.
        Dim iResult = Main.Data.Cache.VoteResult.Single(Function(r) r.VoteResultName = sName).VoteResultID

        ' Fresh minutes from the shared Minutes Maker helper, so the motion below is their only
        ' item.
        Dim oMinutes = MinutesMakerTests.OpenNewMinutes()
        ClientSession.ClickTool(oMinutes.tbForm, "MinutesAddMotion")
        ' The first node is the motion just added; selecting it lets the vote result combo apply
        ' to that motion.
        oMinutes.treeMain.Nodes(0).Selected = True
        ClientSession.DoEvents()
        oMinutes.cboVoteResultID.Value = iResult
        ClientSession.ClickTool(oMinutes.tbForm, "FileSave")
        ' Saving the minutes with the new vote result raised no message box.
        CollectionAssert.IsEmpty(moMessages)
        ' MinutesGet rereads the minutes of the meeting from the server; the single item must
        ' carry the vote result chosen in the combo.
        Assert.AreEqual(iResult, Main.Data.MinutesGet(0, oMinutes.dsMain.Minutes.Single().MeetingID).MinutesItem.Single().VoteResultID)
        ' Generation must run with the picked result, which has no routing or motion name, and its
        ' text must still contain Motion.
        StringAssert.Contains("Motion", MinutesMakerTests.GenerateText(oMinutes))
    End Sub

End Class

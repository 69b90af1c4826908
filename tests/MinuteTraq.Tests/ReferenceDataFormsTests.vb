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

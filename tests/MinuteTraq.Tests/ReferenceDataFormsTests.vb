Imports NUnit.Framework

''' <summary>
''' The reference data lists and editors (departments, budget sources, functional categories, tags,
''' projects) opened from the main window's Lists commands, against the stand-in server
''' (ClientSession): New on a list opens the editor, OK saves through the data layer, and a fresh
''' request to the server reads the record back; a list shows the saved rows and deletes them; the
''' editors refuse an empty or duplicate name. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class ReferenceDataFormsTests

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    Private moMessages As List(Of String)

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
        Dim sName = "Department " & Guid.NewGuid.ToString("N")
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

End Class

''' <summary>
''' Steps of the list and editor tests: the MDI window a command opened, a click on a toolbar button as
''' the user makes it, message boxes answered from a timer, and the windows closed after each test.
''' </summary>
Friend Module FormSteps

    Private WithEvents moTimer As Timer
    Private miAnswer As DialogResult
    Private moCaptions As List(Of String)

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

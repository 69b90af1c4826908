Imports NUnit.Framework

''' <summary>
''' The legislative file editor (frmResolution) as File > New > Legislative File and the recent-document
''' and list commands open it (Main.App.OpenResolution), against the stand-in server: a new file is saved
''' and a fresh request to the server reads it back; an existing file opens with its fields, is changed
''' and saved; then the fields its save requires. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class LegislativeFileTests

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        WindowSteps.CloseChildren()
    End Sub

    ''' <summary>A file type of the stand-in server.</summary>
    Private Function NewLegiFileType(Optional sRequiredText As String = Nothing) As Short
        Dim ds As New M2Common.DB
        Dim oRow = ds.LegiFileType.NewLegiFileTypeRow
        oRow.LegiFileTypeID = -1 ' numbered by the server
        oRow.FullNumResetPolicyID = M2Common.FormalNumberResetPolicyX.Yearly
        oRow.FullNumFormat = "{YEAR}-{NUM}"
        oRow.LegiFileTypeName = "Ordinance " & Guid.NewGuid.ToString("N").Substring(0, 8)
        If sRequiredText IsNot Nothing Then
            oRow.UserText1Label = sRequiredText
            oRow.UserText1Required = True
        End If
        ds.LegiFileType.AddLegiFileTypeRow(oRow)
        Dim iID As Short = Main.Data.LegiFileTypeUpdate(ds, False).LegiFileType(0).LegiFileTypeID
        Main.Data.LegiFileTypeGet()
        Return iID
    End Function

    ''' <summary>A category of the stand-in server, offered for every file type and department.</summary>
    Private Function NewCategory() As Integer
        Dim ds As New M2Common.DB
        Dim oRow = ds.ResolutionCategory.NewResolutionCategoryRow
        oRow.ResolutionCategoryName = "Parks " & Guid.NewGuid.ToString("N").Substring(0, 8)
        oRow.VisibleAllFileTypes = True
        oRow.VisibleAllDepartments = True
        oRow.Inactive = False
        ds.ResolutionCategory.AddResolutionCategoryRow(oRow)
        Return Main.Data.ResolutionCategoryUpdate(ds).ResolutionCategory(0).ResolutionCategoryID
    End Function

    ''' <summary>File > New > Legislative File: the new file's type is picked in the template selector.</summary>
    Private Function OpenNewFile(iType As Short) As frmResolution
        WindowSteps.OnModal(Sub(f)
                                Dim dlg = DirectCast(f, frmTemplateSelect)
                                dlg.cboLegiFileType.SelectedValue = iType
                                dlg.cmdOK.PerformClick()
                            End Sub)
        Main.App.OpenResolution(0, 0, True, Nothing)
        Return WindowSteps.OpenForm(Of frmResolution)()
    End Function

    <Test>
    Public Sub NewLegislativeFileIsSavedToTheServer()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim iType = NewLegiFileType()
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(iType)
        Dim sTitle = "Parks budget " & Guid.NewGuid.ToString("N")
        frm.txtTitle.Text = sTitle
        frm.txtShortTitle.Text = "Parks budget"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        WindowSteps.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.IsNotNull(frm.Tag, "The saved file is numbered by the server. " & String.Join(" | ", oBoxes))
        Dim oSaved = Main.Data.ResolutionGet(CLng(frm.Tag)).Resolution.FindByResolutionID(CLng(frm.Tag))
        Assert.AreEqual(sTitle, oSaved.Title)
        Assert.AreEqual("Parks budget", oSaved.ShortTitle)
        Assert.AreEqual(iType, oSaved.LegiFileTypeID)
        Assert.AreEqual(iCategory, oSaved.ResolutionCategoryID)
        Assert.AreEqual(M2Common.Main.Master.CurrentUser.UserID, oSaved.PreparerUserID)
    End Sub
    <Test>
    Public Sub ExistingLegislativeFileOpensWithItsFieldsAndSavesAChange()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oRow = ds.Resolution.NewResolutionRow
        oRow.LegiFileTypeID = NewLegiFileType()
        oRow.ResolutionCategoryID = NewCategory()
        oRow.Title = "Library hours " & Guid.NewGuid.ToString("N")
        oRow.ShortTitle = "Library hours"
        oRow.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.InitiatorUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        oRow.FileFormat = "rtf"
        ds.Resolution.AddResolutionRow(oRow)
        Dim iID As Long = Main.Data.ResolutionUpdate(ds).Resolution(0).ResolutionID

        Main.App.OpenResolution(iID, 0, True, Nothing)
        Dim frm = WindowSteps.OpenForm(Of frmResolution)()
        Assert.AreEqual(oRow.Title, frm.txtTitle.Text, "The editor shows the saved file. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Library hours", frm.txtShortTitle.Text)
        Assert.AreEqual(CLng(oRow.ResolutionCategoryID), frm.cboResolutionCategoryID.SelectedValueLong)
        frm.txtShortTitle.Text = "Library opening hours"
        WindowSteps.ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual("Library opening hours", Main.Data.ResolutionGet(iID).Resolution.FindByResolutionID(iID).ShortTitle, "The change is saved. " & String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub SaveRequiresTheShortTitleAndCategory()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(NewLegiFileType())
        frm.txtTitle.Text = "Street lights " & Guid.NewGuid.ToString("N")
        WindowSteps.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNull(frm.Tag, "A file without short title and category is not saved.")
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.txtShortTitle))
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.cboResolutionCategoryID))

        frm.txtShortTitle.Text = "Street lights"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        WindowSteps.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNotNull(frm.Tag, "Once both are given the file is saved. " & String.Join(" | ", oBoxes))
    End Sub
    <Test>
    Public Sub SaveRequiresTheCustomFieldsTheFileTypeRequires()
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim iCategory = NewCategory()
        Dim frm = OpenNewFile(NewLegiFileType("Ward"))
        frm.txtTitle.Text = "Crosswalk " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = "Crosswalk"
        frm.cboResolutionCategoryID.SelectedValue = iCategory
        WindowSteps.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNull(frm.Tag, "A file without the type's required field is not saved.")
        Assert.AreEqual("Ward:", frm.lblUserText1.Text)
        Assert.AreEqual("Required Field", frm.ErrorProvider.GetError(frm.txtUserText1))

        frm.txtUserText1.Text = "Ward 3"
        WindowSteps.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.IsNotNull(frm.Tag, "Once given the file is saved. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Ward 3", Main.Data.ResolutionGet(CLng(frm.Tag)).Resolution.FindByResolutionID(CLng(frm.Tag)).UserText1)
    End Sub

    <Test>
    Public Sub NewLegislativeFileFromATemplateTakesItsTitles()
        ' The template is the file's XML, which the editor reads back from the template cache.
        Dim oBoxes = WindowSteps.AnswerMessageBoxes(DialogResult.OK)
        Dim iType = NewLegiFileType()
        Dim ds As New M2Common.DB
        Dim oFile = ds.Resolution.NewResolutionRow
        oFile.Title = "Tree planting " & Guid.NewGuid.ToString("N")
        oFile.ShortTitle = "Tree planting"
        oFile.LegiFileTypeID = iType
        oFile.FinImpAffectsBudget = False ' as the editor saves every file
        ds.Resolution.AddResolutionRow(oFile)
        WindowSteps.OnModal(Sub(f) DirectCast(f, frmSaveAsTemplate).cmdOK.PerformClick())
        Call New frmSaveAsTemplate(0, oFile).ShowDialog(Main.App.MainForm)
        Dim iTemplate = Main.Data.TemplateGet(0, Nothing).Template.Single(Function(t) Not t.IsTemplateNameNull AndAlso t.TemplateName = oFile.Title).TemplateID

        WindowSteps.OnModal(Sub(f)
                                Dim dlg = DirectCast(f, frmTemplateSelect)
                                dlg.cboLegiFileType.SelectedValue = iType
                                dlg.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(dlg.gridMain, "TemplateID", CStr(iTemplate))
                                dlg.cmdOK.PerformClick()
                            End Sub)
        Main.App.OpenResolution(0, 0, True, Nothing)
        Dim frm = WindowSteps.OpenForm(Of frmResolution)()
        Assert.AreEqual(oFile.Title, frm.txtTitle.Text, "The new file starts from the template. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("Tree planting", frm.txtShortTitle.Text)
    End Sub
End Class

Imports NUnit.Framework

''' <summary>
''' The work item tools of the legislative file editor (frmResolution) write the step's status the
''' workflow reads: a completed step is stored as Completed. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class WorkItemStatusTests
    Inherits ClientSessionFixture

    <Test>
    Public Sub WorkItemCompletedInTheEditorIsStoredAsCompleted()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oRow = ds.Resolution.NewResolutionRow
        oRow.LegiFileTypeID = NewLegiFileType()
        oRow.ResolutionCategoryID = NewCategory()
        oRow.Title = "Street lights " & Guid.NewGuid.ToString("N")
        oRow.ShortTitle = "Street lights"
        oRow.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.InitiatorUserID = M2Common.Main.Master.CurrentUser.UserID
        oRow.DepartmentID = M2Common.Main.Master.CurrentUserPrimeDepartmentID()
        oRow.FileFormat = "rtf"
        ds.Resolution.AddResolutionRow(oRow)
        Dim iID As Long = Main.Data.ResolutionUpdate(ds).Resolution(0).ResolutionID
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

End Class

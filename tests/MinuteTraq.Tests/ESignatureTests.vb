' Tests the e-signature window from start to finish on the server: helpers store a legislative
' file with a one-page PDF attachment, may add a review step to its routing, and open
' frmESignature with that attachment's ID. The tests fill in recipients, place a signature tag and
' submit. They then read the result back through the attachment's e-signature folder record and,
' for documents sent now, from the e-signature service's web API. Some controls are driven through
' Control's protected OnClick or OnMouseDown methods by reflection, which raises their handlers
' without real input. Order matters: the attachment and any routing step must exist before the
' window opens, because the window offers signing after the workflow only when the file has
' routing steps.
Imports System.IO
Imports System.Text
Imports ElteVia.Models.PresentationModels.ESignatureModels
Imports NUnit.Framework

''' <summary>
''' The e-signature window (frmESignature) as an attachment's "prepare for e-signature" command opens it,
''' against the stand-in server (MINUTETRAQ_SERVER, else 127.0.0.1:8002) and its e-signature service:
''' tagging the document, adding a recipient and sending for signing now. Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class ESignatureTests

    <OneTimeSetUp>
    Public Sub ConnectToTheServer()
        ' One connection serves the whole fixture, and every helper below uses Main.Data and the
        ' master connection info it sets up.
        ClientSession.Connect()
    End Sub

    ''' <summary>A legislative file with a one-page PDF attachment, on the server; gives the attachment's ID.</summary>
    Private Shared Function AddPdfAttachment(ByVal Title As String) As Integer
        Dim ds As New M2Common.DB
        Dim oResolution = ds.Resolution.NewResolutionRow
        ' The file's title carries the attachment's unique title, so the Single lookup picks this
        ' run's resolution from the rows that the update returns.
        oResolution.Title = "Signed " & Title
        ds.Resolution.AddResolutionRow(oResolution)
        Dim iResolution = Main.Data.ResolutionUpdate(ds).Resolution.Cast(Of M2Common.DB_1_0.ResolutionRow).Single(Function(r) r.Title = oResolution.Title).ResolutionID

        ds = New M2Common.DB
        Dim oAttachment = ds.Attachment.NewAttachmentRow
        oAttachment.ResolutionID = iResolution
        oAttachment.Title = Title
        oAttachment.AttachmentTypeID = MinuteTraqMisc.Enums.AttachmentType.UplinkFile
        oAttachment.FileFormat = "pdf"
        ' The PDF bytes are stored inline with the row; the first test later compares the
        ' service's copy with a fresh WritePdf call on the same text.
        oAttachment.FileData = ClientSession.WritePdf("Please sign")
        oAttachment.FileUpdated = Now
        ds.Attachment.AddAttachmentRow(oAttachment)
        Return Main.Data.AttachmentUpdate(ds).Attachment.Cast(Of M2Common.DB_1_0.AttachmentRow).Single(Function(a) a.Title = Title).AttachmentID
    End Function

    ''' <summary>The routing of the attachment's file: one review step; gives the file's ID.</summary>
    Private Shared Function AddReviewStep(ByVal AttachmentID As Integer) As Long
        ' The resolution is found through the attachment, so callers need only the attachment ID.
        Dim iResolution = Main.Data.AttachmentGet(AttachmentID).Attachment.FindByAttachmentID(AttachmentID).ResolutionID
        Dim ds As New M2Common.DB
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = iResolution
        ' A single pending review at stage one; the workflow test then expects the signing step to
        ' sort after it.
        oStep.StageNum = 1
        oStep.WorkItemTypeID = M2Common.WorkItemType.Review
        oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Main.Data.ResolutionUpdate(ds)
        Main.Data.ResolutionGet(iResolution)
        Return iResolution
    End Function

    ''' <summary>Opens the e-signature window of the attachment as frmAttachment's PrepareESignatureSubmission does.</summary>
    Private Shared Function OpenESignature(ByVal AttachmentID As Integer) As frmESignature
        ' The service address and version come from the server's global settings, under the keys
        ' named in the resources.
        Dim oSettings = New ElteVia.RemoteClient.GlobalSettingsPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected).GetGlobalSettings()
        Dim args As New MinuteTraq.Args.frmEsignatureOpenArgs With {.AttachmentID = AttachmentID, .LockAndEdit = True, .OpenReadOnly = False,
                                                                    .EncryptedESignatureAccessToken = Nothing, ' the licence (StartupData.LicenseInfo) holds none
                                                                    .ESignatureServiceURI = oSettings.AllSettings(My.Resources.eSignatureServiceUri),
                                                                    .ESignatureServiceVersion = oSettings.AllSettings(My.Resources.eSignatureServiceVersion)}
        Main.App.OpenESignature(args)
        ClientSession.DoEvents()
        ' The open window is looked up by the attachment ID as a Long; DirectCast makes the test
        ' fail if that entry is not an frmESignature.
        Dim oForm = DirectCast(Main.App.ESignatureFolders(CLng(AttachmentID)), frmESignature)
        Assert.IsNotNull(oForm, "The e-signature window opened.")
        Return oForm
    End Function

    ''' <summary>The attachment's folder record, asked of the server afresh (Nothing when there is none).</summary>
    Private Shared Function FolderRecord(ByVal AttachmentID As Integer) As ElteVia.Models.PresentationModels.AttachmentModels.ESignatureFolderModel
        ' The connected check always answers True. The result is Nothing when the attachment has
        ' no folder, which the refusal test relies on.
        Return New ElteVia.RemoteClient.AttachmentPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() True).GetESignatureFolder(AttachmentID)
    End Function

    Private Shared Sub Mouse(ByVal Target As Control, ByVal Method As String)
        ' Calls Control's protected mouse handler by name with a left click at (5, 5) on the
        ' target, so the handler runs without a real mouse.
        GetType(Control).GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Test>
    Public Sub DocumentTaggedForARecipientIsSentForSigningNow()
        Dim sTitle = "Contract " & Guid.NewGuid.ToString
        Dim iAttachment = AddPdfAttachment(sTitle)
        Dim oForm = OpenESignature(iAttachment)

        ' add a recipient
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oForm.pbAddRecipient, New Object() {EventArgs.Empty})
        ' The panel that the add command created is the last one in the recipients panel.
        Dim oRecipient = oForm.pnlRecipients.Controls.OfType(Of ESignatureRecipientInputPanel).Last()
        oRecipient.RecipientName = "Signer " & Guid.NewGuid.ToString
        oRecipient.Email = "signer@example.org"

        ' tag the document: the Sign picture dropped on the page for the recipient
        oForm.btnTagDocument.PerformClick()
        ClientSession.DoEvents()
        ' Tag Document must switch the tab control to the tagging page before a tag can be placed.
        Assert.AreSame(oForm.pageTagging.Tab, oForm.tabESignature.SelectedTab, "The document is shown for tagging.")
        ' The recipient combo takes the panel object itself as its value, which ties the tag to
        ' that recipient.
        oForm.cboTagRecipients.Value = oRecipient
        Dim oViewer = oForm.mPDFViewer
        Dim oPage As Rectangle = IPDFViewerUtil.CalcClientLocationOfPage(oViewer, 0)
        ' The simulated press and release only carry a point on the Sign picture, so the cursor is
        ' first placed over page zero. Min takes whichever rectangle edge is higher. For example,
        ' with the page's corner at (10, 20) in the viewer, the point is (75, 105), then converted
        ' to screen coordinates.
        Cursor.Position = oViewer.PointToScreen(New Point(oPage.Left + 60 + 5, Math.Min(oPage.Top, oPage.Bottom) + 80 + 5))
        Mouse(oForm.pbSignHere, "OnMouseDown")
        Mouse(oForm.pbSignHere, "OnMouseUp")
        ClientSession.DoEvents()
        oForm.btnTagOK.PerformClick()
        Assert.AreEqual(1, oRecipient.Tags.Count, "The tag was placed for the recipient.")

        ' Submitting now should close the window once the document has gone to the service.
        ClientSession.ClickLink(oForm.lnkSubmitNow)
        Assert.IsTrue(oForm.IsDisposed, "The window closes once the document is sent.")

        Dim oRecord = FolderRecord(iAttachment)
        Assert.IsNotNull(oRecord, "The attachment keeps its e-signature folder.")
        Assert.AreEqual(MinuteTraqMisc.Enums.FolderStatus.Pending, oRecord.FolderStatus)
        ' the signing request, read back from the e-signature service
        Using client As New Net.WebClient
            ' The Basic scheme needs base64 text. Here it is two colons followed by the current
            ' user's name.
            client.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(":" & ":" & M2Common.Main.Master.CurrentUser.UserName))
            ' The folder URL is built on the same host as the MinuteTraq server, from the folder
            ' ID in the attachment's record.
            Dim sBase = "http://" & ClientSession.Server & "/esignature/api/1/Folder/" & oRecord.FolderID
            Dim oFolder = MinuteTraqMisc.JSONHelper.FromJSON(Of ESignatureServiceFolder)(client.DownloadString(sBase))
            Assert.AreEqual(MinuteTraqMisc.Enums.FolderStatus.Pending, oFolder.Status)
            ' Single asserts that the request holds exactly one signer, one tag and one document.
            Dim oUser = oFolder.Users.Single()
            Assert.AreEqual(oRecipient.RecipientName, oUser.Name)
            Assert.AreEqual("signer@example.org", oUser.Email)
            Dim oTag = oUser.Tags.Single()
            Assert.AreEqual(TagType.Signature, oTag.Type)
            ' The tag was dropped on viewer page index zero, which the service reports as page
            ' number one.
            Assert.AreEqual(1, oTag.Position.PageNumber)
            Dim oDocument = oFolder.Documents.Single()
            ' The comparison uses a fresh WritePdf call, so it holds only while WritePdf returns
            ' the same bytes for the same text.
            CollectionAssert.AreEqual(ClientSession.WritePdf("Please sign"), client.DownloadData(sBase & "/Document/" & oDocument.PropertyId & "/Body"), "The request holds the attachment's document.")
        End Using
    End Sub

    <Test>
    Public Sub DocumentSentAfterTheWorkflowWaitsAsADraftWithASigningStep()
        Dim sTitle = "Agreement " & Guid.NewGuid.ToString
        Dim iAttachment = AddPdfAttachment(sTitle)
        ' The review step is added before the window opens, so that the after-workflow checkbox is
        ' shown.
        Dim iResolution = AddReviewStep(iAttachment)
        Dim oForm = OpenESignature(iAttachment)

        Dim oRecipient = oForm.pnlRecipients.Controls.OfType(Of ESignatureRecipientInputPanel).First()
        oRecipient.RecipientName = "Mayor " & Guid.NewGuid.ToString
        oRecipient.Email = "mayor@example.org"
        Assert.IsTrue(oForm.chkSubmitforSigningAfterWorkflow.Visible, "Signing after the workflow is offered for a file with routing steps.")
        oForm.chkSubmitforSigningAfterWorkflow.Checked = True
        oForm.btnOk_ToWorkFlow.PerformClick()
        ClientSession.DoEvents()
        Assert.IsTrue(oForm.IsDisposed, "The window closes once the folder is kept.")

        Dim oRecord = FolderRecord(iAttachment)
        Assert.AreEqual(MinuteTraqMisc.Enums.FolderStatus.Draft, oRecord.FolderStatus, "The folder waits as a draft.")
        ' Steps are sorted by stage: the review comes first, and the signing step must come second
        ' and point at this attachment.
        Dim oSteps = Main.Data.ResolutionGet(iResolution).ResolutionApproval.Cast(Of M2Common.DB_1_0.ResolutionApprovalRow).OrderBy(Function(r) r.StageNum).ToList()
        Assert.AreEqual(2, oSteps.Count)
        Assert.AreEqual(M2Common.WorkItemType.eSignature, CType(oSteps(1).WorkItemTypeID, M2Common.WorkItemType), "The signing step follows the review.")
        Assert.AreEqual(iAttachment, oSteps(1).AttachmentID)
    End Sub

    ''' <summary>A recipient stored before the session began is offered by name, and a folder sent to its e-mail address does not store it again.</summary>
    <Test>
    Public Sub ARecipientStoredBeforeTheSessionIsOfferedByNameAndNotStoredAgain()
        Dim ds As New M2Common.DB
        Dim oStored = ds.Recipient.NewRecipientRow
        oStored.RecipientName = "Treasurer " & Guid.NewGuid.ToString("N")
        oStored.Email = oStored.RecipientName.Replace(" ", ".") & "@example.org"
        ds.Recipient.AddRecipientRow(oStored)
        ' The recipient is stored, and then the session reconnects, so the window sees a recipient
        ' saved before the current session began.
        Main.Data.RecipientUpdate(ds)
        Main.App.Disconnect()
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")

        Dim oForm = OpenESignature(AddPdfAttachment("Budget " & Guid.NewGuid.ToString))
        Dim oRecipient = oForm.pnlRecipients.Controls.OfType(Of ESignatureRecipientInputPanel).First()
        ' The first text box in the recipient panel is taken as the name box, and its
        ' auto-complete list must hold the stored name.
        CollectionAssert.Contains(oRecipient.Controls.OfType(Of TextBox).First().AutoCompleteCustomSource, oStored.RecipientName, "The name box offers the stored name.")
        oRecipient.RecipientName = oStored.RecipientName
        oRecipient.Email = oStored.Email
        ClientSession.ClickLink(oForm.lnkSubmitNow)
        Assert.IsTrue(oForm.IsDisposed, "The document was sent.")
        ' IsEmailNull is checked first, because reading a null column of a typed row throws. After
        ' sending to the same address, exactly one row may remain.
        Assert.AreEqual(1, Main.Data.RecipientGet().Recipient.Where(Function(r) Not r.IsEmailNull AndAlso r.Email = oStored.Email).Count, "The recipient is stored once.")
    End Sub

    ''' <summary>A draft kept for the workflow, opened again: its subject, message, days and workflow choice come back, and OK keeps it waiting.</summary>
    <Test>
    Public Sub ADraftOpenedAgainKeepsItsSubjectDaysAndWorkflowChoice()
        Dim iAttachment = AddPdfAttachment("Lease " & Guid.NewGuid.ToString)
        AddReviewStep(iAttachment)
        Dim oForm = OpenESignature(iAttachment)
        Dim oRecipient = oForm.pnlRecipients.Controls.OfType(Of ESignatureRecipientInputPanel).First()
        oRecipient.RecipientName = "Tenant " & Guid.NewGuid.ToString
        oRecipient.Email = "tenant@example.org"
        oForm.txtMessageSubject.Text = "Please sign the lease"
        oForm.txtMessageBody.Text = "Both copies, please."
        ' Expiry and warning days are set to 30 and 3 so that reopening can show both were kept
        ' with the draft.
        oForm.numExpireDays.Value = 30
        oForm.numWarnedDays.Value = 3
        oForm.chkSubmitforSigningAfterWorkflow.Checked = True
        oForm.btnOk_ToWorkFlow.PerformClick()
        ClientSession.DoEvents()
        Assert.IsTrue(oForm.IsDisposed, "The draft is kept.")

        oForm = OpenESignature(iAttachment)
        Assert.AreEqual("Please sign the lease", oForm.txtMessageSubject.Text)
        Assert.AreEqual("Both copies, please.", oForm.txtMessageBody.Text)
        Assert.AreEqual(30, oForm.numExpireDays.ValueInt32)
        Assert.AreEqual(3, oForm.numWarnedDays.ValueInt32)
        Assert.IsTrue(oForm.chkSubmitforSigningAfterWorkflow.Checked, "It still waits for the workflow.")
        ' Pressing OK again on the reopened draft must leave the folder a draft and not send it.
        oForm.btnOk_ToWorkFlow.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual(MinuteTraqMisc.Enums.FolderStatus.Draft, FolderRecord(iAttachment).FolderStatus, "OK keeps it a draft.")
    End Sub

    <Test>
    Public Sub SendingWithoutARecipientIsRefused()
        Dim iAttachment = AddPdfAttachment("Unsigned " & Guid.NewGuid.ToString)
        Dim oForm = OpenESignature(iAttachment)
        ' The refused window stays open, so Finally closes it whether or not the asserts pass.
        Try
            ClientSession.ClickLink(oForm.lnkSubmitNow)
            Assert.IsFalse(oForm.IsDisposed, "The window stays open.")
            ' The refusal shows as an error on the recipients panel, and the folder check after it
            ' proves nothing reached the server.
            Assert.AreEqual("At least one recipient has to sign the document.", oForm.epRecipientsRequired.GetError(oForm.pnlRecipients))
            Assert.IsNull(FolderRecord(iAttachment), "Nothing was sent.")
        Finally
            oForm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Legislative File > Attach > File with a .pdf and a .txt picked in the file dialog, each saved with OK: the tool
    ''' makes a File attachment, which the attachment window uploads; each reopens with its contents, and the .pdf
    ''' is sent for signing from its attachment window.
    ''' </summary>
    <Test>
    Public Sub FilesAttachedToALegislativeFileAreSavedWithTheirContentsAndThePdfIsSentForSigning()
        ' Every message box in this test is answered with OK. The captured texts are added to the
        ' failure messages, so a refused save explains itself.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim iFile = LegislativeFileTests.AddFile("Attached")
        Dim sPdf = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".pdf")
        File.WriteAllBytes(sPdf, ClientSession.WritePdf("Please sign"))
        Dim sTxt = ClientSession.TempFile(".txt", "Budget notes")

        Main.App.OpenResolution(iFile, 0, True, Nothing)
        Dim frm = ClientSession.OpenedForm(Of frmResolution)()
        For Each sPath In {sPdf, sTxt}
            ClientSession.ClickTool(frm.tbForm, "AttachFile")
            Dim oNew = ClientSession.OpenedForm(Of frmAttachment)()
            ' The file dialog's answer is set up before Browse is clicked, because the dialog
            ' waits for it.
            ClientSession.OnFileDialog(sPath)
            oNew.cmdBrowse.PerformClick()
            ClientSession.DoEvents()
            ' The attachment editor refuses a save without a department, so the user's main
            ' department is chosen.
            oNew.cboDepartmentID.SelectedValue = M2Common.Main.Master.CurrentUserPrimeDepartmentID() ' the editor requires one
            oNew.cmdOK.PerformClick()
            ClientSession.DoEvents()
            Assert.IsTrue(oNew.IsDisposed, "The attachment is saved. " & String.Join(" | ", oBoxes))
        Next

        Dim oAttachments = Main.Data.ResolutionGet(iFile).Attachment
        Dim oPdfForm As frmAttachment = Nothing
        For Each sPath In {sPdf, sTxt}
            ' Each attachment is titled with its file name minus the extension, and this title
            ' finds it again.
            Dim iAttachment = oAttachments.Single(Function(a) a.Title = Path.GetFileNameWithoutExtension(sPath)).AttachmentID
            Main.App.OpenAttachment(iAttachment)
            Dim oForm = DirectCast(Main.App.Attachments(iAttachment), frmAttachment)
            ' CurrentPath is not public, so it is read by reflection. It is the file the reopened
            ' window works on, and it must match the picked file byte for byte.
            Dim sWork = CStr(GetType(frmAttachment).GetProperty("CurrentPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oForm))
            CollectionAssert.AreEqual(File.ReadAllBytes(sPath), File.ReadAllBytes(sWork), "The attachment reopens with the file's contents.")
            If sPath = sPdf Then oPdfForm = oForm
        Next

        ' the e-signature tab's Prepare button, hidden without the licence: clicked behind the check
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oPdfForm.cmbPrepareOptions, New Object() {EventArgs.Empty})
        ClientSession.DoEvents()
        ' The form's Tag holds the attachment ID; it serves as the Long key into ESignatureFolders
        ' and, cast back, as the ID for the folder lookup.
        Dim iPdf = CLng(oPdfForm.Tag)
        Dim oSign = DirectCast(Main.App.ESignatureFolders(iPdf), frmESignature)
        Assert.IsNotNull(oSign, "The e-signature window opened.")
        Dim oRecipient = oSign.pnlRecipients.Controls.OfType(Of ESignatureRecipientInputPanel).First()
        oRecipient.RecipientName = "Clerk " & Guid.NewGuid.ToString
        oRecipient.Email = "clerk@example.org"
        ' This file has no routing step, and the after-workflow box is left alone, so OK sends the
        ' document at once. The folder is then expected to be pending, not a draft.
        oSign.btnOk_ToWorkFlow.PerformClick()
        ClientSession.DoEvents()
        Assert.IsTrue(oSign.IsDisposed, "The document was sent. " & String.Join(" | ", oBoxes))
        Assert.AreEqual(MinuteTraqMisc.Enums.FolderStatus.Pending, FolderRecord(CInt(iPdf)).FolderStatus)
    End Sub

End Class

Imports NUnit.Framework

''' <summary>
''' The dialogs that the agenda, minutes and resolution editors and the settings window open, each run
''' as its caller runs it against the stand-in server (ClientSession): the caller's inputs, ShowDialog
''' answered from a timer (ClientSession.OnShown), and what the caller reads back afterwards. Where the
''' caller is a whole agenda or minutes editor, the test gives the dialog what that editor gives it.
''' Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class EditorDialogsTests

    ' The message box answerers of the running test (stopped after it, answered or not).
    Private Shared moAnswerers As New List(Of Timer)

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    <TearDown>
    Public Sub StopAnswering()
        For Each oTimer In moAnswerers
            oTimer.Stop()
            oTimer.Dispose()
        Next
        moAnswerers.Clear()
    End Sub

    ''' <summary>A budget source saved on the server, inactive when asked.</summary>
    Friend Shared Function SaveBudgetSource(sName As String, fInactive As Boolean) As M2Common.DB_1_0.BudgetSourceRow
        Dim ds As New M2Common.DB
        Dim oNew = ds.BudgetSource.NewBudgetSourceRow
        oNew.BudgetSourceName = sName
        oNew.AccountNum = "100-200-300"
        oNew.Inactive = fInactive
        ds.BudgetSource.AddBudgetSourceRow(oNew)
        Return Main.Data.BudgetSourceUpdate(ds).BudgetSource(0)
    End Function

    <Test>
    Public Sub ListItemNotFoundAnswersSetUpOrTryAgain()
        ' The resolution editor's budget line: text that no budget source has is not found by the
        ' server, and the dialog asks whether to set it up.
        Dim sName = ClientSession.UniqueName("Budget Source")
        Assert.IsNull(Main.Data.VerifyMissing("BudgetSource", sName), "The server has no such budget source.")

        Dim sMessage As String = Nothing
        ClientSession.OnShown(Of frmListItemNotFound)(Sub(f)
                                                          sMessage = f.lblMessage.Text
                                                          f.cmdSetup.PerformClick()
                                                      End Sub)
        Assert.AreEqual(ListItemNotFoundResult.Setup, Main.App.OpenListItemNotFound("Budget Source", sName))
        StringAssert.Contains(sName, sMessage)

        ClientSession.OnShown(Of frmListItemNotFound)(Sub(f) f.cmdTryAgain.PerformClick())
        Assert.AreEqual(ListItemNotFoundResult.Cancel, Main.App.OpenListItemNotFound("Budget Source", sName))
    End Sub

    <Test>
    Public Sub InactiveItemFoundMakesTheItemActiveOnTheServer()
        ' The resolution editor's budget line: text of an inactive budget source is found by the
        ' server; Make Active makes it active there, Use Once leaves it inactive.
        Dim oRecord = SaveBudgetSource(ClientSession.UniqueName("Budget Source"), True)
        Dim dsFound = Main.Data.VerifyMissing("BudgetSource", oRecord.BudgetSourceName)
        Assert.IsNotNull(dsFound, "The server finds the inactive budget source.")
        Dim oFound = CType(dsFound, M2Common.DB_1_0).BudgetSource(0)

        ClientSession.OnShown(Of frmInactiveItemFound)(Sub(f) f.cmdUseOnce.PerformClick())
        Assert.AreEqual(InactiveItemFoundResult.UseOnce, Main.App.OpenInactiveItemFound("Budget Source", oRecord.BudgetSourceName))
        Assert.IsTrue(Main.Data.BudgetSourceGet(oFound.BudgetSourceID).BudgetSource(0).Inactive, "Use Once leaves it inactive.")

        ClientSession.OnShown(Of frmInactiveItemFound)(Sub(f) f.cmdMakeActive.PerformClick())
        Dim iResult = Main.App.OpenInactiveItemFound("Budget Source", oRecord.BudgetSourceName)
        Assert.AreEqual(InactiveItemFoundResult.MakeActive, iResult)
        Main.Data.MakeActive("BudgetSource", oFound.BudgetSourceID)
        Assert.IsFalse(Main.Data.BudgetSourceGet(oFound.BudgetSourceID).BudgetSource(0).Inactive, "Make Active makes it active on the server.")

        ClientSession.OnShown(Of frmInactiveItemFound)(Sub(f) f.cmdCancel.PerformClick())
        Assert.AreEqual(InactiveItemFoundResult.Cancel, Main.App.OpenInactiveItemFound("Budget Source", oRecord.BudgetSourceName))
    End Sub

    <Test>
    Public Sub DeleteItemsPriorToLiveDeletesTheMeetingsBeforeTheLiveDate()
        ' Settings, Delete Items Prior to Live: the meetings before the live date are listed and
        ' deleted on the server; a meeting on the live date stays.
        Dim dLive = Date.Today.AddYears(-30).AddDays((Guid.NewGuid.GetHashCode() And &H7FFFFFFF) Mod 3000)
        Dim iBefore = SaveMeeting(dLive.AddDays(-1).AddHours(19)).MeetingID
        Dim iOnTheDay = SaveMeeting(dLive.AddHours(9)).MeetingID

        ' The settings window (lnkDeletePriorToLive) opens it with the live date it shows.
        Dim iListed As Integer = -1
        Dim oMessages As New List(Of String)
        ClientSession.OnShown(Of frmDeleteItemsPriorToLive)(
            Sub(frm)
                iListed = frm.dsMain.Meeting.Select("MeetingID IN (" & iBefore & "," & iOnTheDay & ")").Length
                ' Only this test's meeting stays selected (others may be there from other runs).
                frm.gridMain.Selected.Rows.Clear()
                frm.gridMain.Selected.Rows.Add(MTCUtil.InfragisticsUtil.Grid_FindRow(frm.gridMain, "MeetingID", CStr(iBefore)))
                AnswerMessageBoxes(oMessages, Sub() frm.Close())
                frm.cmdDelete.PerformClick()
            End Sub)
        Dim oForm As New frmDeleteItemsPriorToLive(dLive)
        oForm.ShowDialog()

        Assert.AreEqual(1, iListed, "The list shows the meeting before the live date, not the one on it.")
        Assert.AreEqual(2, oMessages.Count, "Asked to confirm, then told the result: " & String.Join(" | ", oMessages))
        Assert.AreEqual(0, Main.Data.MeetingGet(iBefore, Nothing, Nothing, Nothing, 0).Meeting.Count, "The meeting before the live date is deleted on the server.")
        Assert.AreEqual(1, Main.Data.MeetingGet(iOnTheDay, Nothing, Nothing, Nothing, 0).Meeting.Count, "The meeting on the live date stays.")
    End Sub

    ''' <summary>
    ''' Answers the next message boxes (modal forms other than the dialogs under test) with OK or the
    ''' answer given, recording their captions, and runs the action (if any) when iCount have been answered.
    ''' </summary>
    Private Shared Sub AnswerMessageBoxes(oMessages As List(Of String), fnDone As Action, Optional iCount As Integer = 2, Optional iAnswer As DialogResult = DialogResult.OK)
        Dim oTimer As New Timer With {.Interval = 100}
        moAnswerers.Add(oTimer)
        AddHandler oTimer.Tick, Sub()
                                    Dim oBox = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                    If oBox Is Nothing OrElse oBox.GetType().Namespace = GetType(EditorDialogsTests).Namespace Then Exit Sub
                                    oMessages.Add(oBox.Text)
                                    oBox.DialogResult = iAnswer
                                    If oMessages.Count = iCount Then
                                        oTimer.Stop()
                                        ' The action runs once the box's caller has gone on (from a later tick).
                                        If fnDone IsNot Nothing Then RunLater(fnDone)
                                    End If
                                End Sub
        oTimer.Start()
    End Sub

    Private Shared Sub RunLater(fnAction As Action)
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    oTimer.Stop()
                                    oTimer.Dispose()
                                    fnAction()
                                End Sub
        oTimer.Start()
    End Sub

    <Test>
    Public Sub GPActionLogsListsTheSyncHistory()
        ' Settings, Tallerio Video, Sync Logs: the window loads the server's sync history when shown.
        ' The settings window (btnGPSyncLogs) opens it as it is.
        Dim iRows As Integer = -1
        Dim fMore As Boolean = True
        ClientSession.OnShown(Of frmGPActionLogs)(
            Sub(frm)
                ClientSession.DoEvents()
                iRows = frm.gridMain.Rows.Count
                fMore = frm.cmdMore.Enabled
                frm.cmdClose.PerformClick()
            End Sub)
        Dim oMessages As New List(Of String)
        AnswerMessageBoxes(oMessages, Nothing, 1)
        Using gpLogForm As New frmGPActionLogs
            gpLogForm.ShowDialog()
        End Using

        CollectionAssert.IsEmpty(oMessages, "The server answered the request.")

        Assert.AreEqual(0, iRows, "The new agency has no sync history.")
        Assert.IsFalse(fMore, "There is no next page.")
    End Sub

    <Test>
    Public Sub PromptRemoveFromOutlineOffersToUnlockClerkLockedItems()
        ' The agenda tree's Delete: the prompt is given the outline's data set and the selected
        ' agenda items; Yes removes them, and UnlockItem says whether their clerk locks go.
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oLocked = ds.Resolution.NewResolutionRow
        oLocked.ClerkLocked = Now
        ds.Resolution.AddResolutionRow(oLocked)
        Dim oLockedItem = ds.AgendaItem.NewAgendaItemRow
        oLockedItem.ResolutionID = oLocked.ResolutionID
        ds.AgendaItem.AddAgendaItemRow(oLockedItem)
        Dim oPlainItem = ds.AgendaItem.NewAgendaItemRow
        oPlainItem.Title = "Call to order"
        ds.AgendaItem.AddAgendaItemRow(oPlainItem)

        Dim fOffered As Boolean
        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f)
                                                                 fOffered = f.chkUnlockItem.Visible
                                                                 f.cmdYes.PerformClick()
                                                             End Sub)
        Dim oPrompt As New frmPromptRemoveFromOutline(True, ds, {oLockedItem.AgendaItemID, oPlainItem.AgendaItemID})
        Assert.AreEqual(DialogResult.Yes, oPrompt.ShowDialog)
        Assert.IsTrue(fOffered, "Unlocking is offered for a clerk-locked legislative file.")
        Assert.IsTrue(oPrompt.UnlockItem, "Unlocking is the default.")

        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f)
                                                                 fOffered = f.chkUnlockItem.Visible
                                                                 f.cmdYes.PerformClick()
                                                             End Sub)
        oPrompt = New frmPromptRemoveFromOutline(True, ds, {oPlainItem.AgendaItemID})
        Assert.AreEqual(DialogResult.Yes, oPrompt.ShowDialog)
        Assert.IsFalse(fOffered, "Nothing to unlock on an item without a legislative file.")
        Assert.IsFalse(oPrompt.UnlockItem)

        ClientSession.OnShown(Of frmPromptRemoveFromOutline)(Sub(f) f.cmdNo.PerformClick())
        Assert.AreEqual(DialogResult.No, New frmPromptRemoveFromOutline(False, ds, {1L}).ShowDialog, "No keeps the items (the minutes tree).")
    End Sub

    ''' <summary>A minutes item of the minutes, under the parent given (none when 0).</summary>
    Private Shared Function AddMinutesItem(ds As M2Common.DB, iMinutesID As Integer, iType As M2Common.MinutesItemType, sTitle As String, iItemNum As Short, iParentID As Long) As M2Common.DB_1_0.MinutesItemRow
        Dim oItem = ds.MinutesItem.NewMinutesItemRow
        oItem.MinutesID = iMinutesID
        oItem.MinutesItemTypeID = iType
        oItem.Title = sTitle
        oItem.ItemNum = iItemNum
        If iParentID <> 0 Then oItem.ParentItemID = iParentID
        ds.MinutesItem.AddMinutesItemRow(oItem)
        Return oItem
    End Function

    <Test>
    Public Sub MinutesMakerMoveItemPicksTheSectionAndThePlaceholder()
        ' The minutes tree's Move: the dialog gets the minutes' data set and the first selected
        ' item; the minutes editor reads the section and builds each item's placeholder.
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oOld = AddMinutesItem(ds, 1, M2Common.MinutesItemType.Section, "New Business", 1, 0)
        Dim oNew = AddMinutesItem(ds, 1, M2Common.MinutesItemType.Consent, "Consent Agenda", 2, 0)
        Dim oItem = AddMinutesItem(ds, 1, M2Common.MinutesItemType.Statement, "Budget hearing", 3, oOld.MinutesItemID)

        Dim iOffered As Integer
        Dim fRefused As Boolean
        Dim oFrm As New frmMinutesMakerMoveItem()
        ClientSession.OnShown(Of frmMinutesMakerMoveItem)(Sub(f)
                                                              iOffered = f.cboSectionID.Items.Count
                                                              f.cmdOK.PerformClick()
                                                              fRefused = f.Visible
                                                              f.cboSectionID.SelectedValue = oNew.MinutesItemID
                                                              f.txtPlaceholderText.Text = "[Title] ([ItemNum]) moved to [Section]"
                                                              f.cmdOK.PerformClick()
                                                          End Sub)
        Assert.AreEqual(DialogResult.OK, oFrm.ShowForm(ds, oItem))
        Assert.AreEqual(1, iOffered, "Only the other section is offered.")
        Assert.IsTrue(fRefused, "Move needs a section.")
        Assert.AreEqual(oNew.MinutesItemID, oFrm.SectionID)
        Assert.AreEqual("Budget hearing (3) moved to Consent Agenda", oFrm.ResolvePlaceholderText(oItem, False))

        ' Minutes with a single section: there is nowhere to move to.
        Dim oMessages As New List(Of String)
        AnswerMessageBoxes(oMessages, Nothing, 1)
        Dim oOnly = AddMinutesItem(ds, 2, M2Common.MinutesItemType.Section, "Only section", 1, 0)
        Dim oLone = AddMinutesItem(ds, 2, M2Common.MinutesItemType.Statement, "Roll call", 1, oOnly.MinutesItemID)
        Assert.AreEqual(DialogResult.Cancel, New frmMinutesMakerMoveItem().ShowForm(ds, oLone))
        Assert.AreEqual(1, oMessages.Count, "Told there is no other section.")
    End Sub

    <Test>
    Public Sub GenerateParametersHandsTheChoicesToTheGenerator()
        ' The agenda editor's Generate: a Word agenda with new items and two large attachments.
        Dim oParams As New frmGenerateParameters("Agenda", True, True, False, Nothing, 0, True, 20000000, 2, 30000000, False)
        Dim oMessages As New List(Of String)
        Dim fLargeShown As Boolean
        Dim fRefused As Boolean
        ClientSession.OnShown(Of frmGenerateParameters)(
            Sub(f)
                fLargeShown = f.cmdShowLargeItems.Visible
                f.chkBuildWord.Checked = False
                f.chkBuildPDF.Checked = False
                AnswerMessageBoxes(oMessages, Sub()
                                                  fRefused = f.Visible
                                                  f.chkBuildPDF.Checked = True
                                                  f.chkBuildBoard.Checked = True
                                                  f.chkWebUpload.Checked = True
                                                  f.cmdOK.PerformClick()
                                              End Sub, 1)
                f.cmdOK.PerformClick()
            End Sub)
        Assert.AreEqual(DialogResult.OK, oParams.ShowDialog())
        Assert.AreEqual(1, oMessages.Count, "Told to choose Word or PDF.")
        Assert.IsTrue(fRefused, "Generate needs Word or PDF.")
        Assert.IsTrue(fLargeShown, "The large attachments can be reviewed.")
        Dim oResult = oParams.GenerateParameters
        Assert.AreEqual(TalraLix.GenerateBuildSteps.PDFBuild, oResult.BuildSteps)
        Assert.IsTrue(oResult.BuildBoard)
        Assert.IsFalse(oResult.BuildStaff)
        Assert.IsTrue(oResult.FullRebuild, "New items need a full rebuild.")
        Assert.IsTrue(oResult.WebUpload)
        Assert.AreEqual(Today, oResult.WebUploadDate)
        Assert.AreEqual(M2Common.WebUploadVersions.Both, oResult.WebUploadVersions)

        ClientSession.OnShown(Of frmGenerateParameters)(Sub(f) f.cmdShowLargeItems.PerformClick())
        Assert.AreEqual(DialogResult.Abort, New frmGenerateParameters("Minutes", False, False, False, Nothing, 0, False, 20000000, 2, 30000000, False).ShowDialog(), "Show Large Items answers Abort.")
    End Sub

    <Test>
    Public Sub EditWordDocumentSavesTheDocumentThroughTheCallerOrCancels()
        ' The agenda editor's Edit Document: MinuteTraqApp.OpenEditDocument with the editor's
        ' SavingDoc, which reads the document before it is saved.
        Dim sPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".docx")
        Dim oNewDoc = Main.App.WordApp.Documents.Add()
        oNewDoc.Content.Text = "Agenda"
        oNewDoc.SaveAs(sPath)
        Main.App.WordCloseDocument(oNewDoc)

        Dim sSavedText As String = Nothing
        Dim oSaving As New frmEditWordDocument.SavingDoc(Sub(oDoc) sSavedText = oDoc.Content.Text)
        Dim oMessages As New List(Of String)
        ClientSession.OnShown(Of frmEditWordDocument)(
            Sub(f)
                Dim oDoc = Main.App.WordFindDocument(sPath)
                oDoc.Content.Text = "Agenda of the council"
                oDoc.Saved = False
                AnswerMessageBoxes(oMessages, Nothing, 1, DialogResult.Yes)
                f.cmdOK.PerformClick()
            End Sub)
        Dim iResult = Main.App.OpenEditDocument(sPath, Nothing, "Agenda", False, False, CheckDocDefaultsEnum.NoCheck, oSaving)

        Assert.AreEqual(DialogResult.OK, iResult)
        Assert.AreEqual(1, oMessages.Count, "Asked to save the changes.")
        StringAssert.StartsWith("Agenda of the council", sSavedText, "The caller read the document before it was saved.")
        Assert.IsNull(Main.App.WordFindDocument(sPath), "Done closes the document in Word.")
        Dim oReopened = Main.App.WordApp.Documents.Open(sPath)
        StringAssert.StartsWith("Agenda of the council", oReopened.Content.Text, "The file holds the change.")
        Main.App.WordCloseDocument(oReopened)

        ' Cancel closes the document without saving it.
        ClientSession.OnShown(Of frmEditWordDocument)(
            Sub(f)
                Main.App.WordFindDocument(sPath).Content.Text = "Draft"
                f.cmdCancel.PerformClick()
            End Sub)
        Assert.AreEqual(DialogResult.Cancel, Main.App.OpenEditDocument(sPath, Nothing, "Agenda", False, False, CheckDocDefaultsEnum.NoCheck, oSaving))
        Assert.IsNull(Main.App.WordFindDocument(sPath), "Cancel closes the document in Word.")
        oReopened = Main.App.WordApp.Documents.Open(sPath)
        StringAssert.StartsWith("Agenda of the council", oReopened.Content.Text, "The file keeps the saved text.")
        Main.App.WordCloseDocument(oReopened)
    End Sub

    <Test>
    Public Sub GPProgressRunsTheJobAndKeepsItsError()
        ' The agenda editor's publish to the Tallerio Platform: the dialog runs the caller's worker,
        ' closes when the job is done, and stays open with the message when it failed.
        Dim oWorker As New BackgroundWorkerWithProgress(Nothing)
        AddHandler oWorker.DoWork, Sub(sender, e) CType(sender, BackgroundWorkerWithProgress).ReportProgress("Connecting to Tallerio Platform")
        Dim oProgress As New frmGPProgress("Publishing Agenda to Tallerio Platform ...", oWorker, 2, 10)
        oProgress.ShowDialog()
        StringAssert.Contains("Connecting to Tallerio Platform", oProgress.txtMessages.Text, "The job's messages are listed.")
        Assert.AreEqual(oProgress.barProgress.Maximum, oProgress.barProgress.Value, "The job is done.")

        Dim oFailing As New BackgroundWorkerWithProgress(Nothing)
        AddHandler oFailing.DoWork, Sub(sender, e)
                                        Dim ex As New Exception("The platform refused the agenda.")
                                        CType(sender, BackgroundWorkerWithProgress).ReportProgress(New BackgroundWorkerWithProgress.WorkerProgress With {.ProgressMessage = "An error occurred: " & ex.Message, .RunException = ex})
                                    End Sub
        Dim sShown As String = Nothing
        Dim oFailed As New frmGPProgress("Publishing Agenda to Tallerio Platform ...", oFailing, 2, 10)
        Dim oPoll As New Timer With {.Interval = 100}
        AddHandler oPoll.Tick, Sub()
                                   If Not oFailed.cmdClose.Enabled Then Exit Sub
                                   oPoll.Stop()
                                   sShown = oFailed.txtMessages.Text
                                   oFailed.cmdClose.PerformClick()
                               End Sub
        oPoll.Start()
        oFailed.ShowDialog()
        StringAssert.Contains("The platform refused the agenda.", sShown, "The error stays shown until the user closes the window.")
    End Sub

    <Test>
    Public Sub BigFileProgressAsksWhetherToRetryAFailedUpload()
        ' An upload (MinuteTraqApp.TransferFileWithProgress, as UploadHelper calls it) that the
        ' server refuses (no such record): the progress window shows, asks whether to retry, and
        ' No ends the transfer as failed.
        Dim sPath = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(sPath, New Byte(2047) {})
        Dim fShown As Boolean
        ClientSession.OnShown(Of frmBigFileProgress)(Sub(f) fShown = True)
        Dim oMessages As New List(Of String)
        AnswerMessageBoxes(oMessages, Nothing, 1, DialogResult.No)

        Dim fResult = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.Upload, M2Common.DataFileType.Attachment, Integer.MaxValue, sPath, BigFileTransferProgressStyle.ProgressBar, Main.App.MainForm, 0)

        Assert.IsFalse(fResult, "The upload failed.")
        Assert.IsTrue(fShown, "The progress window was shown.")
        Assert.AreEqual(1, oMessages.Count, "Asked whether to retry.")
        Assert.AreEqual("Retry File Upload ?", oMessages(0))
        Assert.IsFalse(Application.OpenForms.OfType(Of frmBigFileProgress).Any(), "The progress window closed.")
    End Sub

    <Test>
    Public Sub BigFileProgressShowsAnUploadOrDownloadUntilItIsDone()
        ' A file of a communication uploaded in chunks (MinuteTraqApp.TransferFileWithProgress, as the
        ' main window's BigFileUpload calls it, here with no wait before the window shows): the
        ' progress window closes by itself when done, and the server holds the whole file; then the
        ' download of it.
        Dim ds As New M2Common.DB
        Dim oNew = ds.Communication.NewCommunicationRow
        ds.Communication.AddCommunicationRow(oNew)
        Dim iID = Main.Data.CommunicationUpdate(ds).Communication(0).CommunicationID
        Dim sPath = IO.Path.GetTempFileName()
        Dim oBytes(1199999) As Byte
        Call New Random(15).NextBytes(oBytes)
        IO.File.WriteAllBytes(sPath, oBytes)
        Dim fShown As Boolean
        ClientSession.OnShown(Of frmBigFileProgress)(Sub(f) fShown = True)

        Dim fResult = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.UploadToServer, M2Common.DataFileType.Communication, iID, sPath, BigFileTransferProgressStyle.Concurrent, Main.App.MainForm, 0)

        Assert.IsTrue(fResult, "The upload succeeded.")
        Assert.IsTrue(fShown, "The progress window was shown.")
        Assert.IsFalse(Application.OpenForms.OfType(Of frmBigFileProgress).Any(), "The progress window closed when done.")
        ' The server's own reply (the data layer keeps a fetched file on disk, not in the row).
        Dim oReply = CType(Main.Data, MinuteTraqService.Data_1_0).CommunicationGet(iID, Date.MinValue)
        CollectionAssert.AreEqual(oBytes, oReply.Communication(0).FileData, "The server holds the file.")

        ' The main window's BigFileNeeded fetches it back the same way.
        Dim sCopy = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        fShown = False
        ClientSession.OnShown(Of frmBigFileProgress)(Sub(f) fShown = True)
        fResult = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.DownloadFromServer, M2Common.DataFileType.Communication, iID, sCopy, BigFileTransferProgressStyle.Concurrent, Main.App.MainForm, 0)
        Assert.IsTrue(fResult, "The download succeeded.")
        Assert.IsTrue(fShown, "The progress window was shown for the download.")
        CollectionAssert.AreEqual(oBytes, IO.File.ReadAllBytes(sCopy), "The file came back whole.")
    End Sub
End Class

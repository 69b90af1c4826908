' Drives the legislative file, agenda, minutes and tools dialogs through the client session's
' hooks. Each test saves the records it needs through Main.Data and registers a handler with
' ClientSession.OnShown or OnDialog that fills in and clicks the dialog's controls when it
' appears. It then opens the dialog modally, either directly or through the app's own command, and
' checks the DialogResult, the values left in the dialog's controls or properties, and what the
' server returns afterwards. NewResolution, NewAgenda and AgendaWithAFile build the saved starting
' records. AfterRefusal packages the pattern of an OK that is refused, followed by reading what
' the still-open dialog holds. A handler has to be registered before the dialog opens, because
' ShowDialog does not return until the handler closes the dialog.
Imports NUnit.Framework

''' <summary>
''' The legislative file's dialogs (change log, history, change of preparer and of file type) as the
''' legislative file editor and the lists open them, against the stand-in server: the dialog is
''' given what its caller gives it, is answered as a user would, and what the caller then reads back
''' from it is saved and read back from the server.
''' </summary>
<TestFixture>
Public Class DialogFormsTests
    Inherits ClientSessionFixture

    ''' <summary>A legislative file of the stand-in server prepared by admin, as the editor loads it.</summary>
    Private Function NewResolution() As M2Common.DB_1_0.ResolutionRow
        ' A fresh DB data set holds only the new row, so ResolutionUpdate sends exactly this one
        ' insert.
        Dim ds As New M2Common.DB
        Dim oRow = ds.Resolution.NewResolutionRow
        oRow.LegiFileTypeID = NewLegiFileType()
        ' The first eight hex characters of a new GUID keep titles apart between tests and runs
        ' that share the same server.
        oRow.Title = "Parks budget " & Guid.NewGuid.ToString("N").Substring(0, 8)
        oRow.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        ds.Resolution.AddResolutionRow(oRow)
        ' ResolutionUpdate returns the saved data set, and its first Resolution row carries the ID
        ' the server gave the file.
        Dim iID As Long = Main.Data.ResolutionUpdate(ds).Resolution(0).ResolutionID
        ' The row is reloaded through ResolutionGet instead of returning the row just added. Its
        ' data set then comes from the server as the editor's does, and the change-log test's
        ' GetChanges sends only what the dialog added to it.
        Dim dsEditor As M2Common.DB = Main.Data.ResolutionGet(iID)
        Return dsEditor.Resolution.FindByResolutionID(iID)
    End Function

    <Test>
    Public Sub ChangeLogAddsTheReasonOfTheChangeToTheFile()
        ' frmResolution.SaveRecord with track changes: OpenLogEntry(ForceRevision), then the record is saved.
        Dim oRecord = NewResolution()
        ' The handler runs once the dialog is shown. It types a comment and clicks OK, which ends
        ' the modal loop, so ShowDialog below returns OK.
        ClientSession.OnShown(Of frmResLog)(Sub(f)
                                                 f.txtComment.Text = "Amended by the council"
                                                 f.cmdOK.PerformClick()
                                             End Sub)
        ' The second argument is True here and False in the next test. With True, the file's
        ' revision number read back from the server is expected to be 1.
        Assert.AreEqual(DialogResult.OK, New frmResLog(oRecord, True, False).ShowDialog(Main.App.MainForm))
        ' The dialog only adds rows to the record's data set. Nothing reaches the server until
        ' this update sends the data set's changes, as the editor's save does.
        Main.Data.ResolutionUpdate(CType(oRecord.Table.DataSet.GetChanges, M2Common.DB))

        ' ResolutionGetHistory returns the file's ResLog rows, and Single also proves that exactly
        ' one log entry was written.
        Dim dsHistory As M2Common.DB = Main.Data.ResolutionGetHistory(oRecord.ResolutionID)
        Assert.AreEqual("Amended by the council", dsHistory.ResLog.Single.Comment)
        Assert.AreEqual(1, Main.Data.ResolutionGet(oRecord.ResolutionID).Resolution.FindByResolutionID(oRecord.ResolutionID).RevisionNum, "A forced revision counts up.")
    End Sub

    <Test>
    Public Sub ChangeLogAsksForAReasonOrAComment()
        Dim oRecord = NewResolution()
        Dim oMessages As New List(Of String)
        Dim iResult As DialogResult
        ' With no reason or comment entered, the first OK raises a message box. AnswerMessage
        ' collects its text into oMessages, and DialogResult is captured while the dialog is still
        ' open.
        ClientSession.OnShown(Of frmResLog)(Sub(f)
                                                 ClientSession.AnswerMessage(oMessages)
                                                 f.cmdOK.PerformClick()
                                                 iResult = f.DialogResult
                                                 ' Cancel is needed to end ShowDialog, because the
                                                 ' refused OK left the dialog open.
                                                 f.cmdCancel.PerformClick()
                                             End Sub)
        Assert.AreEqual(DialogResult.Cancel, New frmResLog(oRecord, False, False).ShowDialog(Main.App.MainForm))
        StringAssert.Contains("Select a reason or enter a comment", oMessages.Single)
        Assert.AreEqual(DialogResult.None, iResult, "OK without a reason or a comment keeps the dialog open.")
        ' The table is looked up by name to show that the cancelled dialog added no log row to the
        ' record's data set.
        Assert.AreEqual(0, oRecord.Table.DataSet.Tables("ResLog").Rows.Count)
    End Sub

    <Test>
    Public Sub ResolutionHistoryListsTheChangesOfTheFile()
        Dim oRecord = NewResolution()
        ' The log entry is written straight through ResolutionUpdate, so the history window has
        ' one known row to show.
        Dim ds As New M2Common.DB
        Dim oLog = ds.ResLog.NewResLogRow
        oLog.ResolutionID = oRecord.ResolutionID
        oLog.Created = Now
        oLog.UserID = M2Common.Main.Master.CurrentUser.UserID
        oLog.Comment = "Sent to committee"
        ds.ResLog.AddResLogRow(oLog)
        Main.Data.ResolutionUpdate(ds)

        Main.App.OpenResolutionHistory(oRecord.ResolutionID)
        ' OpenResolutionHistory returns with its window still open, so the window is found among
        ' Application.OpenForms. Single fails if there is none or more than one.
        Dim oForm = Application.OpenForms.OfType(Of frmResolutionHistory).Single
        Assert.AreEqual("Sent to committee", oForm.dsMain.ResLog.Single.Comment)
        ' A second call for the same file ID must reuse the open window, so the count stays at
        ' one.
        Main.App.OpenResolutionHistory(oRecord.ResolutionID)
        Assert.AreEqual(1, Application.OpenForms.OfType(Of frmResolutionHistory).Count, "One history window per file.")
    End Sub

    <Test>
    Public Sub ChangePreparerGivesTheFileToAnotherUser()
        ' frmResolution.ChangePreparer: the dialog picks the user, the editor makes the change on the server.
        Dim oRecord = NewResolution()
        ' UserAccountGet is called before Main.Data.Cache.UserAccount is searched on the next
        ' line.
        Main.Data.UserAccountGet()
        ' First throws if the server has no other active, enabled user. The pick must differ from
        ' the current preparer so that the change shows on the server.
        Dim oOther = Main.Data.Cache.UserAccount.First(Function(u) u.UserID <> oRecord.PreparerUserID AndAlso Not u.Inactive AndAlso Not u.Disabled)
        ' The dialog is built before it is shown, so the test keeps a reference and can read
        ' NewPreparer and OldPreparer after it closes.
        Dim dlg As New frmResChangePreparer(oRecord)
        ClientSession.OnShown(Of frmResChangePreparer)(Sub(f)
                                                            f.cboNewPreparerID.SelectedValue = oOther.UserID
                                                            f.cmdOK.PerformClick()
                                                        End Sub)
        Assert.AreEqual(DialogResult.OK, dlg.ShowDialog)
        ' The dialog only reports the choice. The caller makes the server call, passing the file's
        ' initiator and department unchanged, as the editor does.
        Main.Data.ResolutionChangePreparer(oRecord.ResolutionID, dlg.NewPreparer.UserID, oRecord.InitiatorUserID, oRecord.DepartmentID)

        Assert.AreEqual(oOther.UserID, Main.Data.ResolutionGet(oRecord.ResolutionID).Resolution.FindByResolutionID(oRecord.ResolutionID).PreparerUserID)
        ' OldPreparer reports the preparer the dialog was given, which NewResolution set to the
        ' current user.
        Assert.AreEqual(M2Common.Main.Master.CurrentUser.UserID, dlg.OldPreparer.UserID)
    End Sub

    <Test>
    Public Sub ChangeFileTypeOffersTheOtherFileTypes()
        ' frmResolution.ChangeFileType: the editor reads the type and category picked.
        Dim oRecord = NewResolution()
        ' A second type is created so that a type other than the file's own is there to choose.
        Dim iOtherType As Short = NewLegiFileType()
        ' LegiFileTypeGet is called after the new type is saved and before the dialog is built.
        Main.Data.LegiFileTypeGet()
        Dim dsCategory As New M2Common.DB
        Dim oCategory = dsCategory.ResolutionCategory.NewResolutionCategoryRow
        oCategory.ResolutionCategoryName = "Parks " & Guid.NewGuid.ToString("N").Substring(0, 8)
        ' The category is made visible to all types and departments, so it can be chosen whatever
        ' type is picked.
        oCategory.VisibleAllFileTypes = True
        oCategory.VisibleAllDepartments = True
        dsCategory.ResolutionCategory.AddResolutionCategoryRow(oCategory)
        Dim iCategoryID As Integer = Main.Data.ResolutionCategoryUpdate(dsCategory).ResolutionCategory(0).ResolutionCategoryID
        Dim dlg As New frmResChangeFileType(oRecord)
        Dim oOffered As New List(Of Object)
        Dim fCategoryRequired As Boolean
        ' The handler first records every value the type combo offers. It picks the other type and
        ' clicks OK without a category; DialogResult still None means that OK was refused. It then
        ' sets the category and clicks OK again, which closes the dialog.
        ClientSession.OnShown(Of frmResChangeFileType)(Sub(f)
                                                            oOffered.AddRange(f.cboFileTypeID.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DataValue))
                                                            f.cboFileTypeID.SelectedValue = iOtherType
                                                            f.cmdOK.PerformClick()
                                                            fCategoryRequired = f.DialogResult = DialogResult.None
                                                            f.cboCategoryID.SelectedValue = iCategoryID
                                                            f.cmdOK.PerformClick()
                                                        End Sub)
        Assert.AreEqual(DialogResult.OK, dlg.ShowDialog)
        Assert.IsTrue(fCategoryRequired, "The new type takes a category.")
        ' SelectedValueLong is read after the dialog has closed, because the controls keep the
        ' choice for the caller to read.
        Assert.AreEqual(iOtherType, dlg.cboFileTypeID.SelectedValueLong)
        Assert.AreEqual(iCategoryID, dlg.cboCategoryID.SelectedValueLong)
        ' Both sides are converted to Long because the file's type is a Short and the combo holds
        ' boxed values. A boxed Short never equals a boxed Long, so without the conversion the
        ' check would pass whatever was offered.
        CollectionAssert.DoesNotContain(oOffered.Select(Function(v) CLng(v)), CLng(oRecord.LegiFileTypeID), "The file's own type is not offered.")
    End Sub

    <Test>
    Public Sub ApprovalRecordsTheDecisionAndCommentOnTheServer()
        ' frmResolution's Approve: the dialog is given the user's work step and the status chosen.
        Dim oRecord = NewResolution()
        Dim ds As New M2Common.DB
        ' The approval step is pending and assigned to the current user, who is the one answering
        ' the dialog.
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = oRecord.ResolutionID
        oStep.StageNum = 1
        oStep.WorkItemTypeID = M2Common.WorkItemType.ResolutionApproval
        oStep.Description = "Finance review"
        oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
        oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        ' The data set returned by ResolutionUpdate plays the editor's data set. It is handed to
        ' the dialog, and the last assertion checks that the server's reply was merged into it.
        Dim dsEditor As M2Common.DB = Main.Data.ResolutionUpdate(ds)
        Dim oSaved = dsEditor.ResolutionApproval.Single

        Dim fShowsStep As Boolean
        ClientSession.OnShown(Of frmResolutionApproval)(Sub(f)
                                                             ' The step label is checked inside the handler,
                                                             ' while the dialog is still shown.
                                                             fShowsStep = f.lblStep.Text.Contains("Finance review")
                                                             f.txtComment.Text = "Funds are available"
                                                             f.cmdOK.PerformClick()
                                                         End Sub)
        ' The arguments are the file ID, the saved step, the status chosen, the editor's data set,
        ' a False flag and Nothing.
        Dim oDialog As New frmResolutionApproval(oRecord.ResolutionID, oSaved, M2Common.ResolutionApprovalStatus.Approved, dsEditor, False, Nothing)
        Assert.AreEqual(DialogResult.OK, oDialog.ShowDialog(Main.App.MainForm))
        Assert.IsTrue(fShowsStep)

        ' The server's copy is read fresh, to show that OK saved the status and comment and did
        ' not only change the local row.
        Dim oOnServer = Main.Data.ResolutionGet(oRecord.ResolutionID).ResolutionApproval.FindByResolutionApprovalID(oSaved.ResolutionApprovalID)
        Assert.AreEqual(M2Common.ResolutionApprovalStatus.Approved, CType(oOnServer.ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus))
        Assert.AreEqual("Funds are available", oOnServer.Comment)
        Assert.AreEqual(M2Common.ResolutionApprovalStatus.Approved, CType(dsEditor.ResolutionApproval.FindByResolutionApprovalID(oSaved.ResolutionApprovalID).ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus), "The editor's data set takes the server's reply.")
    End Sub

    <Test>
    Public Sub ApprovalOfAStepChangedMeanwhileIsRefused()
        Dim oRecord = NewResolution()
        Dim ds As New M2Common.DB
        Dim oStep = ds.ResolutionApproval.NewResolutionApprovalRow
        oStep.ResolutionID = oRecord.ResolutionID
        oStep.StageNum = 1
        oStep.WorkItemTypeID = M2Common.WorkItemType.ResolutionApproval
        oStep.UserID = M2Common.Main.Master.CurrentUser.UserID
        oStep.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending
        ds.ResolutionApproval.AddResolutionApprovalRow(oStep)
        Dim dsEditor As M2Common.DB = Main.Data.ResolutionUpdate(ds)
        Dim oSaved = dsEditor.ResolutionApproval.Single
        ' Updated is moved back five minutes and the change is accepted, so the row counts as
        ' unchanged and nothing is sent. The local step then differs from the server's copy, which
        ' is the case of a step changed meanwhile.
        oSaved.Updated = oSaved.Updated.AddMinutes(-5)
        oSaved.AcceptChanges()

        ' The dashboard approves without the dialog showing (ApproveSilently); a stale step fails.
        Dim oDialog As New frmResolutionApproval(oRecord.ResolutionID, oSaved, M2Common.ResolutionApprovalStatus.Approved, dsEditor, False, Nothing)
        ' ApproveSilently reports the refusal by returning False. "Late" is the comment it would
        ' have saved.
        Assert.IsFalse(oDialog.ApproveSilently("Late"))
        Dim oOnServer = Main.Data.ResolutionGet(oRecord.ResolutionID).ResolutionApproval.FindByResolutionApprovalID(oSaved.ResolutionApprovalID)
        ' The server's step is still Pending, so the refused approval changed nothing there.
        Assert.AreEqual(M2Common.ResolutionApprovalStatus.Pending, CType(oOnServer.ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus))
    End Sub

    ''' <summary>An agenda of the stand-in server, published on the date given (Nothing: never).</summary>
    Private Function NewAgenda(ByVal dPublished As Date?, ByVal iVersions As M2Common.WebUploadVersions) As Long
        ' Constraints are turned off so that a lone agenda row can be added without the related
        ' rows they would otherwise require.
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oRow = ds.Agenda.NewAgendaRow
        oRow.Generated = Now
        ' With Nothing, WebUpload is left unset, which is the never-published case.
        If dPublished.HasValue Then oRow.WebUpload = dPublished.Value
        oRow.WebUploadVersions = iVersions
        ds.Agenda.AddAgendaRow(oRow)
        ' The saved data set's first Agenda row carries the ID the server gave it. The second
        ' argument to AgendaUpdate is False everywhere in this file.
        Return Main.Data.AgendaUpdate(ds, False).Agenda(0).AgendaID
    End Function

    <Test>
    Public Sub PublishOffersTheRecordsPublishSettings()
        ' frmAgenda's Publish: the dialog opens on the agenda's settings; the editor reads them back on OK.
        Dim dPublished As Date = Today.AddDays(-3)
        Dim oForm As New frmPublish(M2Common.RecordType.Agenda, NewAgenda(dPublished, M2Common.WebUploadVersions.Full))
        ' The handler only clicks OK, so what the dialog holds afterwards is what it loaded for
        ' the agenda.
        ClientSession.OnShown(Of frmPublish)(Sub(f) f.cmdOK.PerformClick())
        Assert.AreEqual(DialogResult.OK, oForm.ShowDialog(Main.App.MainForm))
        Assert.IsTrue(oForm.chkPublish.Checked)
        Assert.AreEqual(dPublished, oForm.txtPublish.ValueDateTime)
        Assert.AreEqual(CLng(M2Common.WebUploadVersions.Full), oForm.cboWebUploadVersions.SelectedValueLong)

        ' The agenda was never published and has versions 0. The dialog is expected to offer
        ' today's date and Both instead of the empty values.
        oForm = New frmPublish(M2Common.RecordType.Agenda, NewAgenda(Nothing, 0))
        ClientSession.OnShown(Of frmPublish)(Sub(f) f.cmdOK.PerformClick())
        Assert.AreEqual(DialogResult.OK, oForm.ShowDialog(Main.App.MainForm))
        Assert.AreEqual(Today, oForm.txtPublish.ValueDateTime, "An agenda never published is offered for today.")
        Assert.AreEqual(CLng(M2Common.WebUploadVersions.Both), oForm.cboWebUploadVersions.SelectedValueLong, "in both versions.")

        ' frmMinutes' Publish: the same for minutes.
        Dim dsMinutes As New M2Common.DB With {.EnforceConstraints = False}
        Dim oMinutes = dsMinutes.Minutes.NewMinutesRow
        oMinutes.Generated = Now
        oMinutes.WebUpload = dPublished
        oMinutes.WebUploadVersions = M2Common.WebUploadVersions.Public
        dsMinutes.Minutes.AddMinutesRow(oMinutes)
        ' The minutes row is saved inline, and its server ID from the reply goes straight to the
        ' dialog.
        oForm = New frmPublish(M2Common.RecordType.Minutes, Main.Data.MinutesUpdate(dsMinutes).Minutes(0).MinutesID)
        ClientSession.OnShown(Of frmPublish)(Sub(f) f.cmdOK.PerformClick())
        Assert.AreEqual(DialogResult.OK, oForm.ShowDialog(Main.App.MainForm))
        Assert.AreEqual(dPublished, oForm.txtPublish.ValueDateTime)
        Assert.AreEqual(CLng(M2Common.WebUploadVersions.Public), oForm.cboWebUploadVersions.SelectedValueLong)
    End Sub

    <Test>
    Public Sub PublishAsksForTheDateUnlessUnpublishing()
        Dim oForm As New frmPublish(M2Common.RecordType.Agenda, NewAgenda(Nothing, 0))
        Dim oMessages As New List(Of String)
        Dim iResult As DialogResult
        ClientSession.OnShown(Of frmPublish)(Sub(f)
                                                  ' The date is cleared, so the first OK must show
                                                  ' "Enter the publish date" and leave DialogResult
                                                  ' None. Publish is then unchecked, and the second OK
                                                  ' closes the dialog with no date needed.
                                                  f.txtPublish.Value = Nothing
                                                  ClientSession.AnswerMessage(oMessages)
                                                  f.cmdOK.PerformClick()
                                                  iResult = f.DialogResult
                                                  f.chkPublish.Checked = False
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        ' ShowDialog returns OK because of the second click, after Publish was unchecked.
        Assert.AreEqual(DialogResult.OK, oForm.ShowDialog(Main.App.MainForm))
        StringAssert.Contains("Enter the publish date", oMessages.Single)
        Assert.AreEqual(DialogResult.None, iResult, "Publishing takes a date.")
        Assert.IsFalse(oForm.chkPublish.Checked, "Unchecked, the editor clears the agenda's publish date.")
    End Sub

    <Test>
    Public Sub NumberResolutionsNumbersTheFilesOfTheTypesChecked()
        ' The agenda's Number Legislative Files: the helper asks which types to number, then numbers them.
        Dim iOrdinance As Short = NewLegiFileType()
        Dim iMotion As Short = NewLegiFileType()
        ' Everything is built locally with constraints off. The IDs read from new rows are the
        ' keys this data set gave them, and they link the items to the agenda and the files.
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oMeeting = ds.Meeting.NewMeetingRow
        oMeeting.MeetingDate = Today
        ds.Meeting.AddMeetingRow(oMeeting)
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = oMeeting.MeetingID
        ds.Agenda.AddAgendaRow(oAgenda)
        Dim oFiles As New List(Of M2Common.DB_1_0.ResolutionRow)
        ' The loop order makes oFiles(0) the ordinance and oFiles(1) the motion, with item numbers
        ' 1 and 2 from oFiles.Count.
        For Each iType As Short In {iOrdinance, iMotion}
            Dim oFile = ds.Resolution.NewResolutionRow
            oFile.LegiFileTypeID = iType
            oFile.ResolutionStatusID = M2Common.ResolutionStatus.Submitted
            oFile.DepartmentID = 0
            ds.Resolution.AddResolutionRow(oFile)
            oFiles.Add(oFile)
            Dim oItem = ds.AgendaItem.NewAgendaItemRow
            oItem.AgendaID = oAgenda.AgendaID
            oItem.MinutesItemTypeID = M2Common.MinutesItemType.Resolution
            oItem.ResolutionID = oFile.ResolutionID
            oItem.ItemNum = oFiles.Count
            ds.AgendaItem.AddAgendaItemRow(oItem)
        Next
        ' An ordinance numbered before; the numbers in use come with the agenda's data from the server.
        Dim dsNumbered As New M2Common.DB
        Dim oNumbered = dsNumbered.Resolution.NewResolutionRow
        oNumbered.LegiFileTypeID = iOrdinance
        ' For the year 2025 this value is 2025 × 10^15 + 5. Taken Mod 10^11, as the assertions do,
        ' it leaves 5, so the ordinance is expected to get 6.
        oNumbered.ResolutionNum = Today.Year * 1000000000000000L + 5L
        dsNumbered.Resolution.AddResolutionRow(oNumbered)
        Main.Data.ResolutionUpdate(dsNumbered)
        ' Only the ResolutionNumbers table from a fresh agenda's server data is merged. It carries
        ' the numbers in use, including the one just saved, while the agenda built here stays
        ' local.
        ds.Merge(Main.Data.AgendaGet(NewAgenda(Nothing, 0), 0, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData).Tables("ResolutionNumbers"))

        ' The helper works on the local data set and agenda, with Nothing and the current year as
        ' its other arguments.
        Dim oHelper As New FormalNumberingHelper(ds, oAgenda, Nothing, Today.Year)
        Dim oOffered As New List(Of String)
        ClientSession.OnShown(Of frmNumberResolutions)(Sub(f)
                                                            ' The offered types are captured before index 1, the
                                                            ' motion's type, is unchecked, so only the
                                                            ' ordinance's type stays checked.
                                                            oOffered.AddRange(f.lstLegiFileTypes.Items.Cast(Of String))
                                                            f.lstLegiFileTypes.SetItemChecked(1, False)
                                                            f.cmdOK.PerformClick()
                                                        End Sub)
        ' AssignToAll shows frmNumberResolutions itself, and numbers the files after the handler's
        ' OK.
        oHelper.AssignToAll()

        Assert.AreEqual(2, oOffered.Count, "Each type on the agenda is offered.")
        Assert.IsFalse(oFiles(0).IsResolutionNumNull, "The ordinance is numbered.")
        ' The low eleven digits of the number are compared, which leaves out the year part set at
        ' the top.
        Assert.AreEqual(6, oFiles(0).ResolutionNum Mod 100000000000L, "after the highest number in use.")
        Assert.IsTrue(oFiles(1).IsResolutionNumNull, "The motion's type was not checked.")
    End Sub

    ''' <summary>A new agenda of today's meeting with an item holding a new submitted file of the type given, and the numbers in use from the server.</summary>
    Private Function AgendaWithAFile(ByVal iType As Short, ByRef oAgenda As M2Common.DB_1_0.AgendaRow) As M2Common.DB_1_0.ResolutionRow
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oMeeting = ds.Meeting.NewMeetingRow
        oMeeting.MeetingDate = Today
        ds.Meeting.AddMeetingRow(oMeeting)
        oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = oMeeting.MeetingID
        ds.Agenda.AddAgendaRow(oAgenda)
        Dim oFile = ds.Resolution.NewResolutionRow
        oFile.LegiFileTypeID = iType
        oFile.ResolutionStatusID = M2Common.ResolutionStatus.Submitted
        oFile.DepartmentID = 0
        ds.Resolution.AddResolutionRow(oFile)
        Dim oItem = ds.AgendaItem.NewAgendaItemRow
        oItem.AgendaID = oAgenda.AgendaID
        oItem.MinutesItemTypeID = M2Common.MinutesItemType.Resolution
        oItem.ResolutionID = oFile.ResolutionID
        oItem.ItemNum = 1
        ds.AgendaItem.AddAgendaItemRow(oItem)
        ds.Merge(Main.Data.AgendaGet(NewAgenda(Nothing, 0), 0, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData, M2Common.M2Constants.CDateNoFileData).Tables("ResolutionNumbers"))
        Return oFile
    End Function

    <Test>
    Public Sub NumberResolutionsPassesOverAFileItemThatHoldsNoFile()
        ' Beside the file's item, an item of the legislative-file kind whose file is not set.
        Dim oAgenda As M2Common.DB_1_0.AgendaRow = Nothing
        Dim oFile = AgendaWithAFile(NewLegiFileType(), oAgenda)
        ' The data set is taken from the file's row so that the empty item joins the same data set
        ' as the agenda and the file.
        Dim ds = CType(oFile.Table.DataSet, M2Common.DB)
        ' This item has the legislative-file item type, but its ResolutionID is never set.
        Dim oEmpty = ds.AgendaItem.NewAgendaItemRow
        oEmpty.AgendaID = oAgenda.AgendaID
        oEmpty.MinutesItemTypeID = M2Common.MinutesItemType.Resolution
        oEmpty.ItemNum = 2
        ds.AgendaItem.AddAgendaItemRow(oEmpty)

        Dim oHelper As New FormalNumberingHelper(ds, oAgenda, Nothing, Today.Year)
        ' Only OK is clicked, so the types stay checked as the dialog offers them.
        ClientSession.OnShown(Of frmNumberResolutions)(Sub(f) f.cmdOK.PerformClick())
        oHelper.AssignToAll()

        Assert.IsFalse(oFile.IsResolutionNumNull, "The file is numbered.")
        ' No number of this new type is in use, so the first number, 1, is expected in the low
        ' eleven digits.
        Assert.AreEqual(1, oFile.ResolutionNum Mod 100000000000L)
    End Sub

    <Test>
    Public Sub SetDocumentNumberPassesOverANumberWithAFraction()
        ' The agenda's Set Document #: the number is asked for in an input box, and 7.5 is no document number.
        Dim oAgenda As M2Common.DB_1_0.AgendaRow = Nothing
        Dim oFile = AgendaWithAFile(NewLegiFileType(), oAgenda)
        Dim oHelper As New FormalNumberingHelper(CType(oFile.Table.DataSet, M2Common.DB), oAgenda, Nothing, Today.Year)
        ' The handler fills the input box's only TextBox and clicks the button whose text is OK
        ' once the & accelerator marker is removed.
        ClientSession.OnDialog("Form", Sub(f)
                                           f.Controls.OfType(Of TextBox).Single().Text = "7.5"
                                           f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                       End Sub)
        ' PromptForNumber shows the input box itself. Because 7.5 is refused, the file's number is
        ' left null.
        oHelper.PromptForNumber(oFile)

        Assert.IsTrue(oFile.IsResolutionNumNull, "The file keeps no number.")
    End Sub

    <Test>
    Public Sub HistoryShowsTheChangesOfTheAgenda()
        ' The agenda's History command: App.OpenHistory(AgendaRecord, AgendaID).
        Dim iAgendaID As Long = NewAgenda(Nothing, 0)
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        ' Two history rows are saved for the agenda, so the window has a known pair of comments to
        ' list.
        For Each sComment As String In {"Agenda generated", "Agenda published"}
            Dim oRow = ds.History.NewHistoryRow
            oRow.AgendaID = CInt(iAgendaID)
            ' The record type AgendaRecord is the same one that OpenHistory is given below, so
            ' these rows belong to the history opened there.
            oRow.RecordTypeID = M2Common.RecordType.AgendaRecord
            oRow.Comment = sComment
            oRow.Created = Now
            oRow.CreatedUserID = M2Common.Main.Master.CurrentUser.UserID
            ds.History.AddHistoryRow(oRow)
        Next
        Main.Data.AgendaUpdate(ds, False)

        Main.App.OpenHistory(M2Common.RecordType.AgendaRecord, iAgendaID)
        ' Unlike the legislative file's history, this window is reached through Main.App.History
        ' after OpenHistory has run.
        Dim oForm As frmHistory = Main.App.History
        ' AreEquivalent ignores order, so the check does not depend on how the window sorts the
        ' rows.
        CollectionAssert.AreEquivalent({"Agenda generated", "Agenda published"}, oForm.dsMain.History.Select(Function(r) r.Comment).ToArray)
        Assert.AreEqual("History of the Agenda", oForm.Text)
    End Sub

    ''' <summary>
    ''' Shows dialog T through its command; in it, Refuse makes an entry that OK refuses and clicks OK. Once the
    ''' dialog's own loop has run on, what Read finds in it is returned and the dialog is closed (Nothing when
    ''' the refusal ended the dialog), as Cancel closes it.
    ''' </summary>
    Private Function AfterRefusal(Of T As Form)(ByVal Refuse As Action(Of T), ByVal Read As Func(Of T, String), ByVal Command As Action) As String
        ' sShown stays Nothing unless the nested handler runs, which is the case where the refusal
        ' ended the dialog.
        Dim sShown As String = Nothing
        ' The outer handler runs the refusal, and only then registers the nested handler. That
        ' handler therefore answers the dialog left open after the refused OK, not its first
        ' showing.
        ClientSession.OnShown(Of T)(Sub(f)
                                        Refuse(f)
                                        ClientSession.OnShown(Of T)(Sub(g)
                                                                         sShown = Read(g)
                                                                         ' Setting DialogResult to Cancel closes the modal
                                                                         ' dialog as the Cancel button would, so that Command
                                                                         ' can return.
                                                                         g.DialogResult = DialogResult.Cancel
                                                                     End Sub)
                                    End Sub)
        ' Command opens the dialog through the app's own path, either a main tool or
        ' OpenResolution, so the caller's own construction of the dialog is tested.
        Command()
        Return sShown
    End Function

    <Test>
    Public Sub RefusedEntriesStayInTheirOpenDialogs()
        ' Every message box is answered with OK, and the texts are collected in oMessages, which
        ' the last assertion searches.
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' The meeting is taken from the client's meeting cache, and its ID is read back as text to
        ' compare.
        Dim iMeetingID As Integer = Main.Data.Cache.Meeting(0).MeetingID

        ' The new password and its confirmation differ, so OK is refused and the typed new
        ' password is still in the dialog.
        Assert.AreEqual("Changed-2y", AfterRefusal(Of frmChangePassword)(Sub(f)
                                                                              f.txtOldPassword.Text = "admin"
                                                                              f.txtNewPassword.Text = "Changed-2y"
                                                                              f.txtConfirm.Text = "Changed-3z"
                                                                              f.cmdOK.PerformClick()
                                                                          End Sub, Function(f) f.txtNewPassword.Text, Sub() ClientSession.ClickMainTool("ToolsChangePassword")), "Change Password: a confirmation that differs.")
        ' A meeting is chosen but no file, so OK is refused, and the meeting choice is read back.
        Assert.AreEqual(CStr(iMeetingID), AfterRefusal(Of frmMediaUpload)(Sub(f)
                                                                               f.cboMeetingID.SelectedValue = iMeetingID
                                                                               f.cmdOK.PerformClick()
                                                                           End Sub, Function(f) CStr(f.cboMeetingID.SelectedValue), Sub() ClientSession.ClickMainTool("ToolsMediaUpload")), "Media Upload: no file.")
        ' The M/d/yyyy pattern with the invariant culture gives the same string whatever the
        ' machine's locale.
        Assert.AreEqual("12/31/2025", AfterRefusal(Of frmMinutesIndex)(Sub(f)
                                                                            f.txtDateFrom.Text = String.Empty
                                                                            f.txtDateTo.ValueDateTime = New Date(2025, 12, 31)
                                                                            f.cmdOK.PerformClick()
                                                                        End Sub, Function(f) f.txtDateTo.ValueDateTime.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture), Sub() ClientSession.ClickMainTool("ToolsMinutesIndex")), "Minutes Index: no start date.")
        ' "open" is returned only if the nested handler reached the dialog, and Nothing would mean
        ' the refusal closed it.
        Assert.AreEqual("open", AfterRefusal(Of frmTemplateSelect)(Sub(f)
                                                                        f.cboLegiFileType.SelectedValue = Nothing
                                                                        f.cmdOK.PerformClick()
                                                                    End Sub, Function(f) "open", Sub() Main.App.OpenResolution(0, 0, True, Nothing)), "New legislative file: no type.")
        ' The collected texts are joined with " | " so one search covers every message box the
        ' tests raised.
        StringAssert.Contains("do not match", String.Join(" | ", oMessages))
    End Sub

    <Test>
    Public Sub UserSettingsRefuseACountThatIsNoNumber()
        ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' MRUMaxCount is read first so that the end of the test can show the refused entry changed
        ' nothing.
        Dim iBefore As Integer = Main.App.MRUMaxCount
        Dim oThrown As Exception = Nothing
        Dim sError As String = Nothing
        ' The click is wrapped in Try, so an exception from parsing "-" is caught and checked as
        ' absent instead of escaping the handler.
        Dim sShown = AfterRefusal(Of frmUserSettings)(Sub(f)
                                                          f.txtMRUMaxCount.Text = "-"
                                                          Try
                                                              f.cmdOK.PerformClick()
                                                          Catch ex As Exception
                                                              oThrown = ex
                                                          End Try
                                                          ' The error text is read from the dialog's
                                                          ' ErrorProvider for the count box while the dialog
                                                          ' is still open.
                                                          sError = f.ErrorProvider.GetError(f.txtMRUMaxCount)
                                                      End Sub, Function(f) f.txtMRUMaxCount.Text, Sub() ClientSession.ClickMainTool("ToolsUserSettings"))

        Assert.IsNull(oThrown)
        Assert.AreEqual("This value is not a number.", sError)
        Assert.AreEqual("-", sShown, "The dialog stays open with the entry.")
        Assert.AreEqual(iBefore, Main.App.MRUMaxCount)
    End Sub

End Class

' Drives the main window's communication, document, minutes and saved-view forms through
' ClientSession the way a user would, then reads the results back through Main.Data so that each
' assertion rests on what the server stored and not only on what the form shows. Names and titles
' carry a fresh GUID, so the Single and Count checks match only the records made by the current
' run, even on a server that holds earlier runs' data. Saving tests expect a disposed editor after
' a successful OK. Rule tests expect the editor to stay open and the server to hold no copy. Two
' helpers at the end create types straight through the data layer for tests that only need one to
' exist.
Imports NUnit.Framework
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The document forms as the main window opens them (communications and their types, documents and
''' their types, minutes search and index, saved views), against the stand-in server: a record made in
''' the form is read back from the server, a search finds it; then the rules the editors check.
''' Needs a display (Xvfb) and the stand-in server (MINUTETRAQ_SERVER, else 127.0.0.1:8002).
''' </summary>
<TestFixture>
Public Class DocumentFormsTests
    Inherits ClientSessionFixture

    <Test>
    Public Sub CommunicationTypeListNewSavesTheType()
        ' The GUID suffix makes the name unique, so the Single lookup below cannot meet a type
        ' left by another run.
        Dim sName As String = "Type " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("ListsCommunicationTypes")
        Dim oList = ClientSession.OpenedForm(Of frmCommunicationTypeList)()
        ClientSession.ClickTool(oList.tbForm, "CommunicationTypeNew")
        Dim oEditor = ClientSession.OpenedForm(Of frmCommunicationType)()
        oEditor.txtCommunicationTypeName.Text = sName
        oEditor.cmdOK.PerformClick()
        ' Pending events are processed before the editor's state is checked, so the asserts see
        ' what the OK click led to.
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        ' The type is read from the server to prove it was stored; the list's own dataset is then
        ' matched by ID, which shows the list took in the new row as well.
        Dim oSaved = Main.Data.CommunicationTypeGet().CommunicationType.Single(Function(r) r.CommunicationTypeName = sName)
        Assert.IsTrue(oList.dsMain.CommunicationType.Any(Function(r) r.CommunicationTypeID = oSaved.CommunicationTypeID), "The list shows the new type.")
    End Sub

    <Test>
    Public Sub CommunicationTypeNeedsAUniqueName()
        ' The same name is saved twice through File > New: the first save must succeed, and the
        ' second must be refused.
        Dim sName As String = "Type " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("FileNewCommunicationType")
        Dim oEditor = ClientSession.OpenedForm(Of frmCommunicationType)()
        oEditor.txtCommunicationTypeName.Text = sName
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        ClientSession.ClickMainTool("FileNewCommunicationType")
        oEditor = ClientSession.OpenedForm(Of frmCommunicationType)()
        oEditor.txtCommunicationTypeName.Text = sName
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        ' oEditor now holds the second editor, and the test expects it to still be open. A server
        ' count of exactly one shows that no duplicate reached the data layer.
        Assert.IsFalse(oEditor.IsDisposed, "A second type of the same name is not saved.")
        Assert.AreEqual(1, Main.Data.CommunicationTypeGet().CommunicationType.Where(Function(r) r.CommunicationTypeName = sName).Count)
    End Sub

    <Test>
    Public Sub CommunicationSearchFindsTheSavedCommunication()
        Dim sSubject As String = "Letter " & Guid.NewGuid.ToString("N")
        ' The type is made through the data layer because the editor refuses a communication
        ' without one, as the next test checks.
        Dim iTypeID As Integer = NewCommunicationType()
        ClientSession.ClickMainTool("SearchCommunications")
        Dim oList = ClientSession.OpenedForm(Of frmCommunicationList)()
        ClientSession.ClickTool(oList.tbForm, "CommunicationNew")
        Dim oEditor = ClientSession.OpenedForm(Of frmCommunication)()
        oEditor.txtSubject.Text = sSubject
        oEditor.cboCommunicationTypeID.SelectedValue = iTypeID
        oEditor.txtDetails.Text = "Received at the counter."
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        ' The server is searched over the widest date range with the unique subject, so exactly
        ' one match is expected, and its details show the text box was saved.
        Dim oFound = Main.Data.CommunicationFind(Date.MinValue, Date.MaxValue, 0, sSubject, False, 0, 10, 0).Communication
        Assert.AreEqual(1, oFound.Count)
        Assert.AreEqual("Received at the counter.", oFound(0).Details)
        ' The list's own Find is then run with the same text, which tests the form's search path
        ' apart from the data layer call above.
        oList.txtFind.Text = sSubject
        oList.cmdFind.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual(1, oList.dsMain.Communication.Count, "The search finds the communication.")
    End Sub

    <Test>
    Public Sub CommunicationNeedsATypeAndACalendarThatEndsAfterItStarts()
        Dim sSubject As String = "Letter " & Guid.NewGuid.ToString("N")
        ' One editor is used for three OK clicks: without a type, with a calendar that ends before
        ' it starts, and then mended. Only the last click may save.
        Dim iTypeID As Integer = NewCommunicationType()
        ClientSession.ClickMainTool("FileNewCommunication")
        Dim oEditor = ClientSession.OpenedForm(Of frmCommunication)()
        oEditor.txtSubject.Text = sSubject
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(oEditor.IsDisposed, "A communication without a type is not saved.")

        oEditor.cboCommunicationTypeID.SelectedValue = iTypeID
        oEditor.txtCalendarStart.ValueDateTime = New Date(2026, 3, 2)
        ' The end is set one day before the start, so the type rule passes and only the calendar
        ' rule can block the save.
        oEditor.txtCalendarEnd.ValueDateTime = New Date(2026, 3, 1)
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(oEditor.IsDisposed, "A calendar that ends before it starts is not saved.")
        ' A count of zero shows the refusal happened before anything was written to the server.
        Assert.AreEqual(0, Main.Data.CommunicationFind(Date.MinValue, Date.MaxValue, 0, sSubject, False, 0, 10, 0).Communication.Count)

        oEditor.txtCalendarEnd.ValueDateTime = New Date(2026, 3, 3)
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()
        Assert.IsTrue(oEditor.IsDisposed, "Mended, the communication is saved.")
        ' The stored end is read back, so the test proves the mended value was saved and not the
        ' first one.
        Assert.AreEqual(New Date(2026, 3, 3), Main.Data.CommunicationFind(Date.MinValue, Date.MaxValue, 0, sSubject, False, 0, 10, 0).Communication(0).CalendarEnd)
    End Sub

    <Test>
    Public Sub DocumentTypeListNewSavesTheType()
        Dim sName As String = "Contract " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("ListsDocumentTypes")
        Dim oList = ClientSession.OpenedForm(Of frmDocumentTypeList)()
        ClientSession.ClickTool(oList.tbForm, "DocumentTypeNew")
        Dim oEditor = ClientSession.OpenedForm(Of frmDocumentType)()
        oEditor.txtDocumentTypeName.Text = sName
        oEditor.txtPluralName.Text = sName & "s"
        ' Turning the first text field on and naming it checks that both the flag and its label
        ' reach the server.
        oEditor.chkRefText1Use.Checked = True
        oEditor.txtRefText1Name.Text = "Vendor"
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        Dim oSaved = Main.Data.DocumentTypeGet().DocumentType.Single(Function(r) r.DocumentTypeName = sName)
        Assert.AreEqual("Vendor", oSaved.RefText1Name)
        Assert.IsTrue(oSaved.RefText1Use)
        Assert.IsTrue(oList.dsMain.DocumentType.Any(Function(r) r.DocumentTypeID = oSaved.DocumentTypeID), "The list shows the new type.")
    End Sub

    <Test>
    Public Sub DocumentTypeFieldInUseNeedsAName()
        Dim sName As String = "Contract " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("FileNewDocumentType")
        Dim oEditor = ClientSession.OpenedForm(Of frmDocumentType)()
        oEditor.txtDocumentTypeName.Text = sName
        oEditor.txtPluralName.Text = sName & "s"
        ' A date field that is turned on but has an empty name must block the save, and the server
        ' must hold no type of that name.
        oEditor.chkRefDate1Use.Checked = True
        oEditor.txtRefDate1Name.Text = String.Empty
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsFalse(oEditor.IsDisposed, "A date field in use without a name is not saved.")
        Assert.AreEqual(0, Main.Data.DocumentTypeGet().DocumentType.Where(Function(r) r.DocumentTypeName = sName).Count)
    End Sub

    <Test>
    Public Sub DocumentSearchFindsTheSavedDocument()
        Dim iTypeID As Integer = NewDocumentType()
        Dim sTitle As String = "Lease " & Guid.NewGuid.ToString("N")
        ' The type's ID goes along with the tool key, and the later search under that type finds
        ' the new document.
        ClientSession.ClickMainTool("SearchDocuments", CStr(iTypeID))
        Dim oList = ClientSession.OpenedForm(Of frmDocumentList)()
        ClientSession.ClickTool(oList.tbForm, "DocumentNew")
        Dim oEditor = ClientSession.OpenedForm(Of frmDocument)()
        oEditor.txtTitle.Text = sTitle
        oEditor.txtRefText1.Text = "Acme"
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        ' Every text, date, lookup and number field is included, over the full date range, limited
        ' to this type and searched for the unique title, so exactly one match is expected.
        Dim oFound = Main.Data.DocumentFind(iTypeID, MinuteTraqService.DocumentFindTextFields.dftAll, sTitle, MinuteTraqService.DocumentFindDateFields.dfdtAll, Date.MinValue, Date.MaxValue, MinuteTraqService.DocumentFindLookupFields.dflAll, String.Empty, MinuteTraqService.DocumentFindNumberFields.dfnAll, 0, 0, 10).Document
        Assert.AreEqual(1, oFound.Count)
        Assert.AreEqual("Acme", oFound(0).RefText1)
        oList.txtFind.Text = sTitle
        oList.cmdFind.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual(1, oList.dsMain.Document.Count, "The search finds the document.")

        ' Row zero is the only row, since the list's search above found exactly one document.
        oList.gridMain.ActiveRow = oList.gridMain.Rows(0)
        ClientSession.ClickTool(oList.tbForm, "DocumentEdit")
        Assert.AreEqual(sTitle, ClientSession.OpenedForm(Of frmDocument)().txtTitle.Text, "The document opens in its editor.")
        Main.App.RefreshTaskPaneDetails()
    End Sub

    <Test>
    Public Sub DocumentSaveAndNewKeepsTheTypeForTheNextDocument()
        Dim iTypeID As Integer = NewDocumentType()
        Dim sFirst As String = "Lease " & Guid.NewGuid.ToString("N")
        Dim sNext As String = "Lease " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("FileNewDocument", CStr(iTypeID))
        Dim oEditor = ClientSession.OpenedForm(Of frmDocument)()
        oEditor.txtTitle.Text = sFirst
        ' Save-and-new must leave the type combo on the same type. Both titles are then checked on
        ' the server, one search each, under that type.
        oEditor.cmdNext.PerformClick()
        ClientSession.DoEvents()
        Assert.AreEqual(iTypeID, CInt(oEditor.cboDocumentTypeID.SelectedValue), "The next document is of the same type.")
        oEditor.txtTitle.Text = sNext
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        For Each sTitle As String In {sFirst, sNext}
            Assert.AreEqual(1, Main.Data.DocumentFind(iTypeID, MinuteTraqService.DocumentFindTextFields.dftAll, sTitle, MinuteTraqService.DocumentFindDateFields.dfdtAll, Date.MinValue, Date.MaxValue, MinuteTraqService.DocumentFindLookupFields.dflAll, String.Empty, MinuteTraqService.DocumentFindNumberFields.dfnAll, 0, 0, 10).Document.Count, sTitle & " is saved under its type.")
        Next
    End Sub

    <Test>
    Public Sub MinutesSearchFindsTheMinutesOfAMeeting()
        Dim sTitle As String = "Minutes " & Guid.NewGuid.ToString("N")
        Dim ds As New M2Common.DB
        Dim oMinutes = ds.Minutes.NewMinutesRow
        ' The minutes are attached to the first meeting the server returns for the full range, so
        ' the test needs at least one meeting to exist.
        oMinutes.MeetingID = Main.Data.MeetingGet(0, Date.MinValue, Date.MaxValue, String.Empty, 0).Meeting(0).MeetingID
        ds.Minutes.AddMinutesRow(oMinutes)
        Dim oItem = ds.MinutesItem.NewMinutesItemRow
        ' The item is linked to the minutes row inside the same dataset, so one MinutesUpdate call
        ' saves both. The real ID is read from the dataset the call returns.
        oItem.MinutesID = oMinutes.MinutesID
        oItem.Title = sTitle
        ds.MinutesItem.AddMinutesItemRow(oItem)
        Dim iMinutesID As Integer = Main.Data.MinutesUpdate(ds).Minutes(0).MinutesID

        ClientSession.ClickMainTool("SearchMinutes")
        Dim oList = ClientSession.OpenedForm(Of frmMinutesList)()
        oList.txtFind.Text = sTitle
        oList.cmdFind.PerformClick()
        ClientSession.DoEvents()

        Assert.AreEqual(1, oList.dsMain.Minutes.Count, "The search finds the minutes.")
        Assert.AreEqual(iMinutesID, oList.dsMain.Minutes(0).MinutesID)
    End Sub

    <Test>
    Public Sub MinutesIndexWithoutMinutesSaysSo()
        Dim sTitle As String = Nothing
        Dim fStaysOpen As Boolean
        ' The handler is registered before the tool is clicked, and its results are kept in locals
        ' because all the work on the index form happens inside it while the form is shown.
        ClientSession.OnShown(Of frmMinutesIndex)(Sub(f)
                                                     ' A one-year range chosen so that no minutes fall
                                                     ' inside it.
                                                     f.txtDateFrom.ValueDateTime = New Date(1901, 1, 1)
                                                     f.txtDateTo.ValueDateTime = New Date(1901, 12, 31)
                                                     ' The message box handler is set before OK is
                                                     ' pressed; it keeps the box's caption and closes the
                                                     ' box so that OK can return.
                                                     ClientSession.OnMessageBox(Sub(m)
                                                                              sTitle = m.Text
                                                                              m.Close()
                                                                          End Sub)
                                                     f.cmdOK.PerformClick()
                                                     ' This is read before Close: the form is still
                                                     ' visible with no DialogResult, so OK did not end
                                                     ' the dialog.
                                                     fStaysOpen = f.Visible AndAlso f.DialogResult = DialogResult.None
                                                     f.Close()
                                                 End Sub)
        ClientSession.ClickMainTool("ToolsMinutesIndex")

        Assert.AreEqual("Minutes Index", sTitle, "The index tells that no minutes were found.")
        Assert.IsTrue(fStaysOpen, "The index waits for other dates.")
    End Sub

    <Test>
    Public Sub SavedViewListRenamesAView()
        Dim sName As String = "View " & Guid.NewGuid.ToString("N")
        Dim ds As New M2Common.DB
        Dim oView = ds.SavedView.NewSavedViewRow
        oView.SavedViewName = sName
        ds.SavedView.AddSavedViewRow(oView)
        Main.Data.SavedViewUpdate(ds)
        ' The new view's ID is taken from the cached list after the update and is used to find its
        ' grid row, which the grid search matches as text.
        Dim oSaved = Main.Data.Cache.SavedView.Single(Function(r) r.SavedViewName = sName)

        ClientSession.ClickMainTool("ReportsSavedViews")
        Dim oList = ClientSession.OpenedForm(Of frmSavedViewList)()
        oList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oList.gridMain, "SavedViewID", CStr(oSaved.SavedViewID))
        ClientSession.ClickTool(oList.tbForm, "SavedViewEdit")
        Dim oEditor = ClientSession.OpenedForm(Of frmSavedView)()
        oEditor.txtSavedViewName.Text = sName & " renamed"
        oEditor.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(oEditor.IsDisposed, "Saved, the editor closes.")
        Assert.AreEqual(sName & " renamed", Main.Data.SavedViewGet(oSaved.SavedViewID).SavedView(0).SavedViewName)
    End Sub

    <Test>
    Public Sub SavedViewListRunsAViewSavedFromTheSearch()
        Dim sName As String = "View " & Guid.NewGuid.ToString("N")
        ClientSession.ClickMainTool("SearchResolutions")
        ' The handler for the name prompt is set before Save As is clicked. It fills the prompt's
        ' first text box and presses its accept button.
        ClientSession.OnDialog("Form", Sub(f)
                                           f.Controls.OfType(Of TextBox).First.Text = sName
                                           f.AcceptButton.PerformClick()
                                       End Sub)
        ClientSession.ClickMainTool("ReportsSaveAs")
        Dim iViewID As Integer = Main.Data.SavedViewGet(0).SavedView.Single(Function(r) r.SavedViewName = sName).SavedViewID
        ' The search window is closed, so the resolution list checked below comes from running the
        ' saved view.
        ClientSession.CloseOpenForms()

        ClientSession.ClickMainTool("ReportsSavedViews")
        Dim oList = ClientSession.OpenedForm(Of frmSavedViewList)()
        oList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oList.gridMain, "SavedViewID", CStr(iViewID))
        ClientSession.ClickTool(oList.tbForm, "SavedViewRun")

        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmResolutionList)().lblTitle.Text, "The search opens with the saved view.")
    End Sub

    ''' <summary>A communication type, saved through the data layer.</summary>
    Friend Shared Function NewCommunicationType() As Integer
        ' The saved type's ID is read from the dataset that the update returns, which carries the
        ' ID the server assigned.
        Dim ds As New M2Common.DB
        Dim oType = ds.CommunicationType.NewCommunicationTypeRow
        oType.CommunicationTypeName = "Type " & Guid.NewGuid.ToString("N")
        ds.CommunicationType.AddCommunicationTypeRow(oType)
        Return Main.Data.CommunicationTypeUpdate(ds).CommunicationType(0).CommunicationTypeID
    End Function

    ''' <summary>A document type with its first text field in use, saved through the data layer.</summary>
    Private Function NewDocumentType() As Integer
        ' The first text field is turned on so that the document tests can fill txtRefText1 and
        ' search on it.
        Dim ds As New M2Common.DB
        Dim oType = ds.DocumentType.NewDocumentTypeRow
        oType.DocumentTypeName = "Contract " & Guid.NewGuid.ToString("N")
        oType.PluralName = oType.DocumentTypeName & "s"
        oType.RefText1Use = True
        oType.RefText1Name = "Vendor"
        ds.DocumentType.AddDocumentTypeRow(oType)
        Return Main.Data.DocumentTypeUpdate(ds).DocumentType(0).DocumentTypeID
    End Function
End Class

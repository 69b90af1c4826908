' Opens each tool window the way the main window does, through MinuteTraqApp's Open* methods or
' its menus and tools, works it through its controls, then checks what reached the server or the
' disk. SetUp connects a session, starts the message watch and makes a temporary folder for each
' test; TearDown closes the open forms and then removes that folder even if closing fails. The
' records each test needs are saved first under GUID-based names or on randomly chosen far-future
' days, so runs don't see each other's data. Modal wizards are driven from OnShown callbacks. Work
' on other threads is awaited with a WinForms Timer or a DoEvents loop, so the UI thread keeps
' handling messages. The OpenXml namespaces build the import workbooks and read generated letters.
Imports NUnit.Framework
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

''' <summary>
''' The main window's tools (Tools and Help commands, the PDF inbox, the clock diagnostic), opened as
''' the main window's commands open them (MinuteTraqApp.Open*), against the stand-in server. Imports
''' read small files made in a temporary folder; what they save is read back from the server.
''' </summary>
<TestFixture>
Public Class ToolFormsTests

    ''' <summary>
    ''' The test's own temporary folder: set in MakeFolder and deleted with everything in it by
    ''' CloseFormsAndFolder.
    ''' </summary>
    Private msFolder As String

    <SetUp>
    Public Sub MakeFolder()
        ' Each test starts on a connected session with message boxes watched, before any window is
        ' opened.
        ClientSession.Connect()
        ClientSession.StartMessageWatch()
        msFolder = IO.Path.Combine(IO.Path.GetTempPath(), "ToolFormsTests" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(msFolder)
    End Sub

    <TearDown>
    Public Sub CloseFormsAndFolder()
        Try
            ' Forms are closed first so no window still holds a file in the folder when it is
            ' deleted. Finally deletes the folder even if closing throws.
            ClientSession.CloseOpenForms()
        Finally
            IO.Directory.Delete(msFolder, True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the text to a file of this name in the test folder, overwriting one already there,
    ''' and returns its full path for the import lists.
    ''' </summary>
    Private Function MakeFile(ByVal sName As String, ByVal sText As String) As String
        Dim sPath As String = IO.Path.Combine(msFolder, sName)
        IO.File.WriteAllText(sPath, sText)
        Return sPath
    End Function

    ''' <summary>A document type of the stand-in server, with the file format given ("" for any).</summary>
    Private Function NewDocumentType(ByVal sFileFormat As String, Optional ByVal fRequireRefText1 As Boolean = False) As Short
        ' The type is saved on the server at once, so the import form's list can offer it. Its
        ' generated name keeps it apart from other runs' types.
        Dim ds As New M2Common.DB
        Dim oRow = ds.DocumentType.NewDocumentTypeRow
        oRow.DocumentTypeName = "Imported " & Guid.NewGuid.ToString("N")
        ' An empty format leaves FileFormat unset, which makes the type accept files of any
        ' extension.
        If sFileFormat.Length > 0 Then oRow.FileFormat = sFileFormat
        ' One flag both turns on and requires the first reference field. Its name, Case Number, is
        ' the one quoted in the refusal the second import test expects.
        oRow("RefText1Use") = fRequireRefText1
        oRow("RefText1Require") = fRequireRefText1
        oRow("RefText1Name") = "Case Number"
        ds.DocumentType.AddDocumentTypeRow(oRow)
        ' DocumentTypeUpdate returns the saved rows, so the ID read here is the one the server
        ' assigned.
        Dim dsSaved = Main.Data.DocumentTypeUpdate(ds)
        Return dsSaved.DocumentType(0).DocumentTypeID
    End Function

    Private Function DocumentsOfType(ByVal iDocumentTypeID As Short) As M2Common.DB_1_0.DocumentRow()
        ' DocumentFind is called with the type ID and empty or minimum values for every other
        ' criterion. The rows are then filtered again by type, so only this type's documents are
        ' counted.
        Dim ds As M2Common.DB = Main.Data.DocumentFind(iDocumentTypeID, Nothing, "", Nothing, Date.MinValue, Date.MinValue, Nothing, "", Nothing, 0, 0, 0)
        Return ds.Document.Where(Function(r) r.DocumentTypeID = iDocumentTypeID).ToArray
    End Function

    <Test>
    Public Sub DocumentImportMakesADocumentOfEachFile()
        ' A type with no format, so the two .txt files are accepted.
        Dim iType As Short = NewDocumentType("")
        Main.App.OpenDocumentImport()
        Dim oForm As frmDocumentImport = Main.App.DocumentImport
        oForm.cboDocumentTypeID.SelectedValue = iType
        ' The list holds full paths. Each document's title is the file name without its extension:
        ' "Council Memo.txt" becomes "Council Memo".
        oForm.lstFiles.Items.Add(MakeFile("Council Memo.txt", "To the council."))
        oForm.lstFiles.Items.Add(MakeFile("Budget Note.txt", "The budget."))

        oForm.cmdImport.PerformClick()

        ' The titles are sorted before comparing, so the check does not depend on the order the
        ' files were imported in.
        Dim oTitles = DocumentsOfType(iType).Select(Function(r) r.Title).OrderBy(Function(s) s).ToArray
        CollectionAssert.AreEqual(New String() {"Budget Note", "Council Memo"}, oTitles)
        ' Each imported file is taken off the list, so an empty list means both were imported.
        Assert.AreEqual(0, oForm.lstFiles.Items.Count, "Imported files leave the list.")
    End Sub

    <Test>
    Public Sub DocumentImportRefusesFilesOfAnotherFormatAndTypesWithRequiredFields()
        Dim iPdfType As Short = NewDocumentType("pdf")
        ' The second type takes any format but requires Case Number, which a batch import cannot
        ' fill in.
        Dim iRequiredType As Short = NewDocumentType("", True)
        Main.App.OpenDocumentImport()
        Dim oForm As frmDocumentImport = Main.App.DocumentImport
        oForm.cboDocumentTypeID.SelectedValue = iPdfType
        Dim sText As String = MakeFile("Not a PDF.txt", "text")
        oForm.lstFiles.Items.Add(sText)
        Dim oMessages As New List(Of String)
        ' AnswerMessage adds the next message box's text to oMessages. The second call below
        ' appends to the same list, which is why the second refusal is read as oMessages(1).
        AnswerMessage(oMessages)
        oForm.cmdImport.PerformClick()
        ' Single also checks that the refused file raised exactly one message.
        StringAssert.Contains("Documents of this type must be .pdf files.", oMessages.Single)
        Assert.AreEqual(0, DocumentsOfType(iPdfType).Length, "A .txt file is no document of a PDF type.")
        Assert.IsTrue(oForm.lstFiles.Items.Contains(sText), "The file refused stays in the list.")

        ' The same .txt file stays in the list and is imported again under the type that requires
        ' Case Number.
        oForm.cboDocumentTypeID.SelectedValue = iRequiredType
        AnswerMessage(oMessages)
        oForm.cmdImport.PerformClick()
        StringAssert.Contains("require Case Number", oMessages(1))
        Assert.AreEqual(0, DocumentsOfType(iRequiredType).Length, "A type whose Case Number is required takes its documents one by one.")
    End Sub

    <Test>
    Public Sub BidTraqImportSavesItsConnectionInTheAgencySettings()
        Main.App.OpenBidTraqImport()
        Dim oForm As frmBidTraqImport = Main.App.BidTraqImport
        ' Eight GUID characters make the server name unique, so the setting read back can only be
        ' this run's.
        Dim sServer As String = "bids" & Guid.NewGuid.ToString("N").Substring(0, 8)
        oForm.txtServer.Text = sServer
        oForm.txtDatabase.Text = "BidTraq"
        ' The login type combo takes the values "SQL" and "Windows". Only SQL enables the user
        ' name and password boxes.
        oForm.cboLoginType.SelectedValue = "SQL"
        oForm.txtUserName.Text = "<BIDTRAQ_USER>"
        oForm.txtPassword.Text = "<BIDTRAQ_PASSWORD>"

        oForm.cmdSave.PerformClick()

        Dim ds As M2Common.DB = Main.Data.AgencySettingGet()
        ' AgencySettingGet rereads the settings from the server, and FindBySettingName looks up
        ' each one by its key.
        Assert.AreEqual(sServer, ds.AgencySetting.FindBySettingName("BidTraqServer").SettingValue)
        Assert.AreEqual("BidTraq", ds.AgencySetting.FindBySettingName("BidTraqDatabase").SettingValue)
        Assert.AreEqual("<BIDTRAQ_USER>", Main.App.BidTraqUserName)
        ' BidTraqUserName returns the name as typed, while the stored setting must differ from it.
        Assert.AreNotEqual("<BIDTRAQ_USER>", ds.AgencySetting.FindBySettingName("BidTraqUserName").SettingValue, "The user name is kept encrypted.")
    End Sub

    <Test>
    Public Sub BidTraqImportWithAWindowsLoginKeepsNoUserName()
        Main.App.OpenBidTraqImport()
        Dim oForm As frmBidTraqImport = Main.App.BidTraqImport
        oForm.txtServer.Text = "bids"
        oForm.txtDatabase.Text = "BidTraq"
        oForm.cboLoginType.SelectedValue = "Windows"
        ' Choosing Windows disables the user name box at once, before Save is clicked.
        Assert.IsFalse(oForm.txtUserName.Enabled, "A Windows login takes no user name.")
        oForm.cmdSave.PerformClick()
        ' The settings are reread so that AgencySettings shows what Save stored, not what the form
        ' set locally.
        Main.Data.AgencySettingGet()
        Assert.AreEqual("Windows", Main.Data.AgencySettings.BidTraqLoginType)
        Assert.AreEqual("", Main.App.BidTraqUserName)
    End Sub

    ''' <summary>A workbook whose Sheet1 holds the rows given, the first naming the columns.</summary>
    Private Function MakeWorkbook(ByVal sName As String, ByVal ParamArray oRows As String()()) As String
        ' Each value is written as an inline string, so the workbook needs no shared-string part.
        Dim sPath As String = IO.Path.Combine(msFolder, sName)
        Using oDocument = SpreadsheetDocument.Create(sPath, SpreadsheetDocumentType.Workbook)
            Dim oWorkbook = oDocument.AddWorkbookPart()
            oWorkbook.Workbook = New Workbook()
            Dim oSheetPart = oWorkbook.AddNewPart(Of WorksheetPart)()
            Dim oData As New SheetData()
            For Each sValues As String() In oRows
                Dim oRow As New Row()
                For i = 0 To sValues.Length - 1
                    ' The column letter is 'A' plus the value's index, and the row number is the
                    ' count of rows already appended plus one: the second value of the second row
                    ' is "B2". Letters run only from A to Z, so a row can have at most 26 values.
                    oRow.Append(New Cell() With {.CellReference = ChrW(AscW("A"c) + i) & (oData.ChildElements.Count + 1), .DataType = CellValues.InlineString, .InlineString = New InlineString(New Text(sValues(i)))})
                Next
                oData.Append(oRow)
            Next
            ' The worksheet is given its finished SheetData once every row has been appended.
            oSheetPart.Worksheet = New Worksheet(oData)
            ' The Sheets list is added after the worksheet part exists, because the Sheet entry
            ' names that part by its relationship ID.
            Dim oSheets = oWorkbook.Workbook.AppendChild(New Sheets())
            oSheets.Append(New Sheet() With {.Id = oWorkbook.GetIdOfPart(oSheetPart), .SheetId = 1, .Name = "Sheet1"})
        End Using
        Return sPath
    End Function

    <Test>
    Public Sub BulkImportUpdatesDepartmentsFromAWorkbook()
        ' Eight GUID characters keep the department unique. The workbook gives the name in upper
        ' case, so the match is case-insensitive.
        Dim sName As String = "Parks " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim dsNew As New M2Common.DB
        Dim oNew = dsNew.Department.NewDepartmentRow
        oNew.DepartmentName = sName
        dsNew.Department.AddDepartmentRow(oNew)
        ' The department is saved before the import, so the workbook row updates it rather than
        ' adding one.
        Main.Data.DepartmentUpdate(dsNew)

        Main.App.OpenBulkImporter()
        Dim oForm As frmBulkImport = Main.App.BulkImport
        oForm.cboImportType.SelectedValue = "Departments"
        ' Departments are matched by name, in any case; a name of no department is left out.
        oForm.txtPath.Text = MakeWorkbook("Departments.xlsx", {"DepartmentName", "Phone"}, {sName.ToUpper, "555-0100"}, {"No such department", "555-0199"})
        ' The import reads the workbook at txtPath as the department import chosen in the combo.
        oForm.cmdImport.PerformClick()

        Dim ds As M2Common.DB = Main.Data.DepartmentGet()
        Dim oRows = ds.Department.Select("DepartmentName = '" & sName & "'")
        Assert.AreEqual(1, oRows.Length)
        Assert.AreEqual("555-0100", oRows(0)("Phone"))
        Assert.AreEqual(0, ds.Department.Select("DepartmentName = 'No such department'").Length)
        ' The status counts only the matched row: the unknown department is neither added nor
        ' counted.
        StringAssert.Contains("Imported 1 row", oForm.lblStatus.Text)
    End Sub

    <Test>
    Public Sub BulkImportAddsUsersFromAWorkbook()
        ' A unique login, so Single below finds only the user this import added.
        Dim sLogin As String = "clerk" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Main.App.OpenBulkImporter()
        Dim oForm As frmBulkImport = Main.App.BulkImport
        ' Users is the import the window starts with.
        oForm.txtPath.Text = MakeWorkbook("Users.xlsx", {"UserLogin", "FirstName", "LastName"}, {sLogin, "Dana", "Reyes"})
        oForm.cmdImport.PerformClick()

        Dim oUser = Main.Data.UserAccountGet().UserAccount.Single(Function(u) u.UserLogin = sLogin)
        Assert.AreEqual("Reyes", oUser.LastName)
        ' Imported users are saved as active.
        Assert.IsFalse(oUser.Inactive)
    End Sub

    <Test>
    Public Sub BulkImportRefusesAWorkbookThatIsNotThere()
        Main.App.OpenBulkImporter()
        Dim oForm As frmBulkImport = Main.App.BulkImport
        ' A path inside the test folder that is never created.
        oForm.txtPath.Text = IO.Path.Combine(msFolder, "Missing.xlsx")
        Dim oMessages As New List(Of String)
        AnswerMessage(oMessages)
        oForm.cmdImport.PerformClick()
        StringAssert.Contains("Missing.xlsx was not found", oMessages.Single)
    End Sub

    <Test>
    Public Sub ArchiveCDBuildsTheArchiveOfTheDatesCopiesItTwiceToAFolderAndFindsNoRecorder()
        ' A meeting with minutes on a day of its own, and the archive's folder (a user option).
        Dim dMeeting = Today.AddYears(170).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(0, 30000)).AddHours(18)
        ' The meeting is given a date from dMeeting, 170 years ahead plus a random 0 to 29999 days
        ' at 18:00, so the archive's date range holds only this meeting.
        Dim iMeeting = ClientSession.SaveMeeting(dMeeting).MeetingID
        Dim ds As New M2Common.DB
        Dim oMinutes = ds.Minutes.NewMinutesRow
        oMinutes.MeetingID = iMeeting
        ds.Minutes.AddMinutesRow(oMinutes)
        Main.Data.MinutesUpdate(ds)
        Dim iFile = LegislativeFileTests.AddFile("Unnumbered file", iMeeting) ' a file of the meeting with no number
        Dim iAttachment = LegislativeFileTests.AddAttachment(iFile)
        Dim sFolder = IO.Path.Combine(msFolder, "Archive")
        ' The user's archive folder is kept in sBefore and restored in the Finally below, whatever
        ' the test does.
        Dim sBefore = Main.App.ArchiveCDDirectory
        Main.App.ArchiveCDDirectory = sFolder

        ' CreateDirectory returns the folder's information. FullName is the path set as the folder
        ' dialog's choice before each copy.
        Dim sCopy = IO.Directory.CreateDirectory(IO.Path.Combine(msFolder, "Copy")).FullName
        Dim sStatus As String = Nothing, sCopied As String = ""
        Dim oCDMessages As List(Of String) = Nothing
        ' Boxes raised during the build and the folder copies are answered OK and collected for
        ' the failure messages.
        Dim oBuildMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmArchiveCD)(Sub(f)
                                                   f.txtDateFrom.Value = dMeeting.Date
                                                   f.txtDateTo.Value = dMeeting.Date
                                                   f.chkIncludeUnfinalizedMinustes.Checked = True
                                                   f.cmdBuild.PerformClick()
                                                   ' The build runs on a thread of its own (the copy buttons are enabled until it starts); they wait for it
                                                   ' to end, as a user does (Back and Cancel abort a build thread still running, which then reports
                                                   ' from that thread, in a box that disables the main window while it is open).
                                                   Dim oThread = GetType(frmArchiveCD).GetField("oCopyThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                   ' A 60-second limit: after it the poll goes on
                                                   ' anyway, and the status assertion then reports the
                                                   ' unfinished build.
                                                   Dim dUntil = Now.AddSeconds(60)
                                                   Dim oPoll As New Timer With {.Interval = 200}
                                                   AddHandler oPoll.Tick, Sub()
                                                                              ' Each tick returns early unless the status reads
                                                                              ' "Build Completed.", Copy to CD is enabled and the
                                                                              ' private thread has ended, or the limit has passed.
                                                                              ' The thread field is read by reflection because the
                                                                              ' form does not expose it.
                                                                              If Not (f.lblStatus.Text = "Build Completed." AndAlso f.cmdCopyToCD.Enabled AndAlso Not CType(oThread.GetValue(f), Threading.Thread).IsAlive) AndAlso Now < dUntil Then Exit Sub
                                                                              oPoll.Dispose()
                                                                              sStatus = f.lblStatus.Text
                                                                              ' Copy to Folder twice into the same folder (the folder dialog and the question answered OK).
                                                                              For i = 1 To 2
                                                                                  ' SelectedPath is set before each click, so the
                                                                                  ' folder dialog returns sCopy both times. The
                                                                                  ' DoEvents loop keeps messages flowing until the
                                                                                  ' copy thread ends, so the status read afterwards is
                                                                                  ' the copy's.
                                                                                  f.fbdBrowse.SelectedPath = sCopy
                                                                                  f.cmdCopyToFolder.PerformClick()
                                                                                  Do While CType(oThread.GetValue(f), Threading.Thread).IsAlive
                                                                                      Application.DoEvents()
                                                                                  Loop
                                                                                  sCopied &= f.lblStatus.Text & " "
                                                                              Next
                                                                              ' From here on boxes are answered Cancel. Their
                                                                              ' first and second texts come from Copy to CD and
                                                                              ' from Burn.
                                                                              oCDMessages = ClientSession.AnswerMessageBoxes(DialogResult.Cancel)
                                                                              f.cmdCopyToCD.PerformClick()
                                                                              f.cmdCDBurn.PerformClick()
                                                                              ' Back and then Cancel close the wizard, which lets
                                                                              ' ClickMainTool return.
                                                                              f.cmdCDBack.PerformClick()
                                                                              f.cmdCancel.PerformClick()
                                                                          End Sub
                                                   oPoll.Start()
                                               End Sub)
        Try
            ' The wizard is opened by the main window's tool. Control comes back here once the
            ' poll's Cancel has closed it.
            ClientSession.ClickMainTool("ToolsArchiveCD")
        Finally
            Main.App.ArchiveCDDirectory = sBefore
        End Try

        Assert.AreEqual("Build Completed.", sStatus, String.Join(" | ", oBuildMessages))
        Assert.IsTrue(IO.File.Exists(IO.Path.Combine(sFolder, "Index.html")))
        ' Each meeting has its own page under Meetings, named by the meeting's ID.
        Assert.IsTrue(IO.File.Exists(IO.Path.Combine(sFolder, "Meetings", "Meeting-" & iMeeting & ".html")), "The meeting has its page.")
        StringAssert.Contains(Main.Data.ResolutionGet(iFile).Resolution(0).Title, IO.File.ReadAllText(IO.Path.Combine(sFolder, "Resolutions", "ResolutionsByCategory.html")), "The unnumbered file is listed.")
        ' The attachment's content must be "Site plan", the text AddAttachment gave it, copied
        ' unchanged into the archive.
        Assert.AreEqual("Site plan", IO.File.ReadAllText(IO.Path.Combine(sFolder, "Attachments", "Attachment-" & iAttachment & ".txt")), "The file's attachment is copied.")
        ' Each copy appends its status and a space, so two successful copies produce exactly this
        ' string.
        Assert.AreEqual("Copy to Folder Completed. Copy to Folder Completed. ", sCopied, String.Join(" | ", oBuildMessages))
        Assert.AreEqual("Site plan", IO.File.ReadAllText(IO.Path.Combine(sCopy, "Attachments", "Attachment-" & iAttachment & ".txt")), "The copy holds the subfolders' files.")
        Assert.IsTrue(IO.File.Exists(IO.Path.Combine(sCopy, "Index.html")), "The copy holds the index.")
        StringAssert.Contains("No CD Writing drives detected.", oCDMessages(0))
        StringAssert.Contains("Please Insert Blank CD.", oCDMessages(1), "Burn finds no disc to write.")
    End Sub

    ''' <summary>Archive CD builds a day whose meeting's minutes name a document that the server does not hold (so none is cached): the minutes are skipped.</summary>
    <Test>
    Public Sub ArchiveCDBuildsWhenAMinutesDocumentIsNotCached()
        ' 170 years ahead plus a random 0 to 29999 days at 18:00. The Random is seeded from a
        ' GUID's hash so each run picks its own day.
        Dim dMeeting = Today.AddYears(170).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(0, 30000)).AddHours(18)
        Dim ds As New M2Common.DB
        Dim oMinutes = ds.Minutes.NewMinutesRow
        oMinutes.MeetingID = ClientSession.SaveMeeting(dMeeting).MeetingID
        ' The minutes name a docx document, but no file is ever saved for them, so there is
        ' nothing to cache.
        oMinutes.FileFormat = "docx"
        ds.Minutes.AddMinutesRow(oMinutes)
        Main.Data.MinutesUpdate(ds)
        Dim sBefore = Main.App.ArchiveCDDirectory
        Main.App.ArchiveCDDirectory = IO.Path.Combine(msFolder, "Archive")
        Dim sStatus As String = Nothing
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmArchiveCD)(Sub(f)
                                                   f.txtDateFrom.Value = dMeeting.Date
                                                   f.txtDateTo.Value = dMeeting.Date
                                                   f.chkIncludeUnfinalizedMinustes.Checked = True
                                                   f.cmdBuild.PerformClick()
                                                   Dim oThread = GetType(frmArchiveCD).GetField("oCopyThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                   Dim oPoll As New Timer With {.Interval = 200}
                                                   AddHandler oPoll.Tick, Sub()
                                                                              ' This poll only waits for the build thread to end,
                                                                              ' with no time limit, and then reads its status.
                                                                              If CType(oThread.GetValue(f), Threading.Thread).IsAlive Then Exit Sub
                                                                              oPoll.Dispose()
                                                                              sStatus = f.lblStatus.Text
                                                                              f.cmdCancel.PerformClick()
                                                                          End Sub
                                                   oPoll.Start()
                                               End Sub)
        Try
            ClientSession.ClickMainTool("ToolsArchiveCD")
        Finally
            Main.App.ArchiveCDDirectory = sBefore
        End Try
        Assert.AreEqual("Build Completed.", sStatus, String.Join(" | ", oMessages))
    End Sub

    <Test>
    Public Sub ArchiveCDsRightAndLeftKeysAtItsOpeningLeaveThePageWhereItIs()
        ' The wizard opens with the keyboard on its tab control, whose pages its buttons alone switch.
        Dim sSeen As String = Nothing
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.OnShown(Of frmArchiveCD)(Sub(f)
                                                   ' Focused gives "True" or "False". This is the first
                                                   ' word of the expected "True Build Build".
                                                   sSeen = f.TabMain.Focused.ToString
                                                   For Each sKey In {"Right", "Left"}
                                                       ' Each arrow key is pressed with a 500 ms wait, and
                                                       ' the selected page's key is appended after it. It
                                                       ' must still be "Build" after both keys.
                                                       ClientSession.PressKeys(500, sKey)
                                                       sSeen &= " " & f.TabMain.SelectedTab.Key
                                                   Next
                                                   f.Close()
                                               End Sub)
        ClientSession.ClickMainTool("ToolsArchiveCD")
        Assert.AreEqual("True Build Build", sSeen, String.Join(" | ", oMessages))
        ' Neither key may raise a message box.
        CollectionAssert.IsEmpty(oMessages)
    End Sub

    <Test>
    Public Sub QuickFindBoxSearchesTheFilesOnEnter()
        ' Ten GUID characters make the search word unique, so only the two files saved here match
        ' it.
        Dim sWord As String = "Zoning" & Guid.NewGuid.ToString("N").Substring(0, 10)
        For Each sTitle In {sWord & " east", sWord & " west"}
            Dim ds As New M2Common.DB
            Dim oFile = ds.Resolution.NewResolutionRow
            oFile.Title = sTitle
            ' Each file is saved with a preparer, a status and a creation time.
            oFile.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
            oFile.ResolutionStatusID = M2Common.ResolutionStatus.Submitted
            oFile.Created = Now
            ds.Resolution.AddResolutionRow(oFile)
            Main.Data.ResolutionUpdate(ds)
        Next

        ' The toolbar's box of the QuickFind tool: the text typed in, then Enter.
        Dim oItems = CType(GetType(Infragistics.Win.UltraWinToolbars.UltraToolbarsManager).GetField("items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main.App.MainForm.tbMain), IDictionary)
        ' The toolbar manager's private items dictionary is read by reflection. The QuickFind
        ' entry's keys are the controls that host the tool, and the visible ToolStripComboBox is
        ' the box on the main toolbar.
        Dim oBox = CType(oItems("QuickFind"), IEnumerable).Cast(Of Object).Select(Function(kv) kv.Key).OfType(Of ToolStripComboBox).First(Function(c) c.Visible)
        oBox.Text = sWord
        ' OnKeyDown is invoked through reflection with Enter, as if typed into the box, which
        ' starts the search.
        GetType(ToolStripControlHost).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oBox, {New KeyEventArgs(Keys.Enter)})
        ClientSession.DoEvents()

        Dim oList = ClientSession.OpenedForm(Of frmResolutionList)()
        ' AreEquivalent ignores order, so the list must show exactly the two files in any order.
        CollectionAssert.AreEquivalent({sWord & " east", sWord & " west"}, oList.dsMain.Resolution.Select(Function(r) r.Title).ToArray, "The list shows the files found.")
    End Sub

    <Test>
    Public Sub LetterFactoryMakesAndGeneratesLettersOfALegalNoticeForTwoRecipients()
        ' Minutes whose item names a legislative file, a legal notice that came from the file, two residents.
        Dim sKey As String = Guid.NewGuid.ToString("N").Substring(0, 10)
        ' The notice type is saved first and its server ID used for the notice. All names carry
        ' the same ten-character key.
        Dim dsType As New M2Common.DB
        Dim oType = dsType.LegalNoticeType.NewLegalNoticeTypeRow
        oType.LegalNoticeTypeName = "Hearing notice " & sKey
        dsType.LegalNoticeType.AddLegalNoticeTypeRow(oType)
        Dim iType = Main.Data.LegalNoticeTypeUpdate(dsType).LegalNoticeType(0).LegalNoticeTypeID
        ' The notice types are reloaded after the save, before the Letter Factory opens.
        Main.Data.LegalNoticeTypeGet()
        Dim dsFile As New M2Common.DB
        Dim oFile = dsFile.Resolution.NewResolutionRow
        oFile.Title = "Rezoning " & sKey
        oFile.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID
        oFile.ResolutionStatusID = M2Common.ResolutionStatus.Submitted
        oFile.Created = Now
        dsFile.Resolution.AddResolutionRow(oFile)
        ' ResolutionUpdate returns the saved rows, and the one with this title gives the file's
        ' server ID.
        Dim iFile = Main.Data.ResolutionUpdate(dsFile).Resolution.Cast(Of M2Common.DB_1_0.ResolutionRow).Single(Function(r) r.Title = oFile.Title).ResolutionID
        Dim iMinutes As Integer = MinutesOfAFile(iFile, oFile.Title)
        Dim dsNotice As New M2Common.DB
        Dim oNotice = dsNotice.LegalNotice.NewLegalNoticeRow
        oNotice.LegalNoticeTypeID = iType
        oNotice.ShortTitle = "Notice " & sKey
        oNotice.OriginResolutionID = iFile
        oNotice.Publish = Today
        ' The notice's file is docx bytes built from the text given.
        oNotice.FileData = ClientSession.WriteDocx("Notice is hereby given")
        oNotice.FileFormat = "docx"
        oNotice.FileUpdated = Now
        oNotice.LegalNoticeStatusID = M2Common.LegalNoticeStatus.Ready
        dsNotice.LegalNotice.AddLegalNoticeRow(oNotice)
        Dim iNotice = Main.Data.LegalNoticeUpdate(dsNotice).LegalNotice(0).LegalNoticeID
        Dim dsPeople As New M2Common.DB
        For Each sName In {"Resident " & sKey & " North", "Resident " & sKey & " South"}
            Dim oRecipient = dsPeople.Recipient.NewRecipientRow
            oRecipient.RecipientName = sName
            dsPeople.Recipient.AddRecipientRow(oRecipient)
        Next
        Main.Data.RecipientUpdate(dsPeople)

        ' The Letter Factory opens on the minutes whose item names the file.
        Main.App.OpenLetters(iMinutes, 0)
        Dim frm As frmLetters = Main.App.Letters
        ClientSession.DoEvents()
        ' Tree nodes are keyed by a letter and an ID: "N" for a notice here, and "F", "L" and "T"
        ' for a file, a letter and a letter type in the tests below.
        frm.treeMain.GetNodeByKey("N" & iNotice).Selected = True
        ClientSession.DoEvents()
        ' The text "Resident " plus the key matches both residents, so this one click adds a
        ' letter for each.
        frm.txtLegalNoticeAddRecipient.Text = "Resident " & sKey
        frm.cmdLegalNoticeAddRecipient.PerformClick()
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")

        ' Letters are reread from the server by minutes ID after Save.
        Dim dsSaved = Main.Data.LetterGet(0, iMinutes, 0)
        CollectionAssert.AreEquivalent({"Resident " & sKey & " North", "Resident " & sKey & " South"}, dsSaved.Letter.Select(Function(l) l.RecipientRow.RecipientName).ToArray, "A letter for each recipient.")
        ' Every letter item must name this notice, and none may leave it empty.
        Assert.IsTrue(dsSaved.LetterItem.All(Function(i) Not i.IsLegalNoticeIDNull AndAlso i.LegalNoticeID = iNotice))

        ' Generate (fast generation, 011) makes each selected letter's document, which names its recipient.
        ' As for a new user, no template is cached yet: the supplied ones (the letter header) come from the server.
        IO.Directory.Delete(IO.Path.GetDirectoryName(Main.Data.GetCachedTemplatePath(0)), True)
        ' No document of an earlier run's letter with these IDs (Generate skips a letter whose document exists).
        For Each oLetter In dsSaved.Letter
            ' Letter documents are stored under the path GetSaveFilePath gives for the letter's ID
            ' and the "doc" extension.
            IO.File.Delete(Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, oLetter.LetterID, "doc"))
        Next
        ' Fast generation is turned on only for the first pass and turned off in Finally. The
        ' second pass and later tests therefore use Word generation.
        M2Common.Main.Master.AgencySettings.EnableFastGeneration = True
        Try
            For Each oRow In frm.gridLetters.Rows
                oRow.Cells("Selected").Value = True
            Next
            Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
            frm.cmdFactoryGenerate.PerformClick()
            ClientSession.DoEvents()
            ' Any message containing "Error" fails the pass. The collected texts are shown in the
            ' failure message.
            Assert.IsFalse(oMessages.Any(Function(m) m.Contains("Error")), String.Join(" | ", oMessages))
        Finally
            M2Common.Main.Master.AgencySettings.EnableFastGeneration = False
        End Try
        For Each oLetter In dsSaved.Letter
            ' A fast-generated document is opened read-only with OpenXml, and its body text must
            ' hold the recipient's name.
            Using oDoc = WordprocessingDocument.Open(Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, oLetter.LetterID, "doc"), False)
                StringAssert.Contains(oLetter.RecipientRow.RecipientName, oDoc.MainDocumentPart.Document.Body.InnerText)
            End Using
        Next

        ' The agency's default, Word generation, starts each letter from the same letter header (TemplateType.Letter).
        For Each oLetter In dsSaved.Letter
            IO.File.Delete(Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, oLetter.LetterID, "doc"))
        Next
        ' A new collector, so only the Word pass's messages are checked below.
        Dim oWordMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        frm.cmdFactoryGenerate.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(oWordMessages.Any(Function(m) m.Contains("Error")), String.Join(" | ", oWordMessages))
        For Each oLetter In dsSaved.Letter
            ' The Word-generated document is read with Aspose.Words, and its text must name the
            ' recipient.
            StringAssert.Contains(oLetter.RecipientRow.RecipientName, New Aspose.Words.Document(Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, oLetter.LetterID, "doc")).GetText())
        Next
    End Sub

    ''' <summary>
    ''' The Letter Factory opened for minutes with a legislative file's item, with a letter to a resident (who takes a
    ''' sign-off sheet) added on the file's page and saved.
    ''' </summary>
    Private Function OpenLettersWithAFileLetter(ByVal sKey As String, ByRef iFile As Integer, ByRef iMinutes As Integer) As frmLetters
        ' The file's and the minutes' IDs are passed back through the ByRef parameters for the
        ' calling test.
        iFile = LegislativeFileTests.AddFile("Rezoning " & sKey)
        iMinutes = MinutesOfAFile(iFile, "Rezoning " & sKey)
        Dim dsPeople As New M2Common.DB
        Dim oRecipient = dsPeople.Recipient.NewRecipientRow
        oRecipient.RecipientName = "Resident " & sKey
        ' SignOff marks this recipient as one who takes a sign-off sheet. The test below checks
        ' the sheet in the generated letter.
        oRecipient.SignOff = True
        dsPeople.Recipient.AddRecipientRow(oRecipient)
        Main.Data.RecipientUpdate(dsPeople)

        Main.App.OpenLetters(iMinutes, 0)
        Dim frm As frmLetters = Main.App.Letters
        ClientSession.DoEvents()
        ' The file's node is selected first, so the recipient added below gets a letter for this
        ' file.
        frm.treeMain.GetNodeByKey("F" & iFile).Selected = True
        ClientSession.DoEvents()
        frm.txtResolutionAddRecipient.Text = "Resident " & sKey
        frm.cmdResolutionAddRecipient.PerformClick()
        ' Saved through the form's toolbar, so callers read back a letter the server holds.
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Return frm
    End Function

    ''' <summary>New minutes of a meeting (far ahead) whose item, of this title, names the file.</summary>
    Private Function MinutesOfAFile(ByVal iFile As Long, ByVal sTitle As String) As Integer
        Dim ds As New M2Common.DB
        Dim oMinutes = ds.Minutes.NewMinutesRow
        ' The meeting is 160 years ahead plus a random 0 to 29999 days at 18:00, away from other
        ' runs' meetings.
        oMinutes.MeetingID = ClientSession.SaveMeeting(Today.AddYears(160).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(0, 30000)).AddHours(18)).MeetingID
        ds.Minutes.AddMinutesRow(oMinutes)
        Dim oItem = ds.MinutesItem.NewMinutesItemRow
        ' The item is linked to the new minutes row's ID in the same dataset before either is
        ' saved. MinutesUpdate returns the server's ID.
        oItem.MinutesID = oMinutes.MinutesID
        oItem.Title = sTitle
        oItem.ResolutionID = iFile
        ds.MinutesItem.AddMinutesItemRow(oItem)
        Return Main.Data.MinutesUpdate(ds).Minutes(0).MinutesID
    End Function

    ''' <summary>Letter Factory, Start > Create Missing Letters: the Missing page shows the file's recipient with the file, and its Add makes the letter that Save stores.</summary>
    <Test>
    Public Sub LetterFactoryMissingPageShowsTheFilesRecipientWhoseAddMakesTheLetter()
        Dim sName As String = "Resident " & Guid.NewGuid.ToString("N")
        ' The file saved here already lists the recipient, which the Missing page then reports as
        ' lacking a letter.
        Dim iMinutes = MinutesOfAFile(LegislativeFileTests.AddFileWithRecipients("Rezoning " & sName, sName), "Rezoning")
        Main.App.OpenLetters(iMinutes, 0)
        Dim frm As frmLetters = Main.App.Letters
        ClientSession.DoEvents()
        frm.cmdStartCreate.PerformClick()
        ' The grid hosts exactly one DataGridView. Its first row's visible cells are read as
        ' formatted text.
        Dim oView = frm.gridMissing.Controls.OfType(Of DataGridView).Single
        Dim aShown = oView.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) CStr(oView(c.Index, 0).FormattedValue)).ToArray
        CollectionAssert.IsSubsetOf({sName, "Resolution Recipient"}, aShown, String.Join(" | ", aShown))
        StringAssert.Contains("Rezoning " & sName, String.Join(" | ", aShown), "The file is named.")
        ' Add, as a click on the row's button
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New DataGridViewCellEventArgs(oView.Columns.OfType(Of DataGridViewButtonColumn).Single.Index, 0)})
        ' Add removes the row from the missing table before Save is clicked.
        Assert.AreEqual(0, frm.dtMissing.Rows.Count, "The letter is no longer missing.")
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        Assert.AreEqual(sName, Main.Data.LetterGet(0, iMinutes, 0).Letter.Single.RecipientRow.RecipientName)
    End Sub

    ''' <summary>
    ''' Letter Factory: the file's letter is filed as a resolution letter, reopens under that type, and Generate (by Word,
    ''' the agency's default) makes it with the file's values and the sign-off sheet.
    ''' </summary>
    <Test>
    Public Sub LetterFactoryMakesAFileLetterThatReopensAndGeneratesWithTheFilesValues()
        Dim sKey As String = Guid.NewGuid.ToString("N").Substring(0, 10), iFile, iMinutes As Integer
        Dim frm = OpenLettersWithAFileLetter(sKey, iFile, iMinutes)
        Dim oLetter = Main.Data.LetterGet(0, iMinutes, 0).Letter.Single
        Assert.AreEqual(LetterType.ResolutionLetter, CType(oLetter.LetterTypeID, LetterType), "The file's letter is a resolution letter.")
        frm.Close(True)
        ClientSession.DoEvents()

        Main.App.OpenLetters(iMinutes, 0)
        frm = Main.App.Letters
        ClientSession.DoEvents()
        ' Type nodes are keyed "T" plus the letter type's number. One child under the
        ' resolution-letter type is this letter.
        Assert.AreEqual(1, frm.treeMain.GetNodeByKey("T" & CInt(LetterType.ResolutionLetter)).Nodes.Count, "The letter reopens under its type.")
        IO.File.Delete(Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, oLetter.LetterID, "doc")) ' an earlier run's
        Assert.IsFalse(frm.pnlDetailsHeading.Bounds.IntersectsWith(frm.gridLetters.Bounds), "The page's banner leaves the letter grid uncovered.")
        frm.gridLetters.Rows(0).Cells("Selected").Value = True
        ' The question about the vote not yet recorded is answered Yes, so generation goes on.
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.Yes) ' the vote not recorded yet: go on
        frm.cmdFactoryGenerate.PerformClick()
        ClientSession.DoEvents()
        Assert.IsFalse(oMessages.Any(Function(m) m.Contains("Error")), String.Join(" | ", oMessages))
        Dim sText = New Aspose.Words.Document(Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, oLetter.LetterID, "doc")).GetText()
        Dim oFile = Main.Data.ResolutionGet(iFile).Resolution.FindByResolutionID(iFile)
        ' The file's legislative type name followed by a space must appear in the text, and no "{"
        ' may remain.
        StringAssert.Contains(Main.Data.Cache.Util.GetLegiFileTypeName(oFile.LegiFileTypeID, "") & " ", sText, "The file's values are merged.")
        StringAssert.Contains(oFile.Title, sText)
        StringAssert.DoesNotContain("{", sText)
        StringAssert.Contains("Resident " & sKey, sText, "The sign-off sheet names the recipient.")
    End Sub

    ''' <summary>Letter Factory: a letter's Selected box (the column Generate, Print and E-mail read) ticked by a click, Generate clicked makes its document.</summary>
    <Test>
    Public Sub LetterFactorysSelectedBoxTickedByAClickIsTheLetterGenerated()
        Dim iFile, iMinutes As Integer
        Dim frm = OpenLettersWithAFileLetter(Guid.NewGuid.ToString("N").Substring(0, 10), iFile, iMinutes)
        Dim sDocument = Main.Data.GetSaveFilePath(M2Common.DataFileType.Letter, Main.Data.LetterGet(0, iMinutes, 0).Letter.Single.LetterID, "doc")
        frm.Close(True)
        ClientSession.DoEvents()
        IO.File.Delete(sDocument) ' an earlier run's
        Main.App.OpenLetters(iMinutes, 0)
        frm = Main.App.Letters
        ClientSession.DoEvents()
        Dim oView = frm.gridLetters.Controls.OfType(Of DataGridView).Single
        ' The box is clicked on screen at the centre of its cell, with a 500 ms wait, rather than
        ' setting the cell's value.
        Dim oCell = oView.GetCellDisplayRectangle(oView.Columns("Selected").Index, 0, False)
        ClientSession.ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
        Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.Yes) ' the vote not recorded yet: go on
        ' Generate is also a real click at its centre, followed by a 3000 ms wait before the
        ' document is looked for.
        ClientSession.ClickScreen(frm.cmdFactoryGenerate.PointToScreen(New Point(frm.cmdFactoryGenerate.Width \ 2, frm.cmdFactoryGenerate.Height \ 2)), 3000)
        Assert.IsTrue(IO.File.Exists(sDocument), "Generate makes the ticked letter's document. " & String.Join(" | ", oMessages))
    End Sub

    ''' <summary>Letter Factory: All Letters, To Be Printed (the letter is not to be mailed), All Letters and Clear Selection clicked, the letter's Selected box shows what each selects (the view's cell, whose value its box draws).</summary>
    <Test>
    Public Sub LetterFactorysSelectionLinksShowWhatTheySelect()
        Dim iFile, iMinutes As Integer
        Dim frm = OpenLettersWithAFileLetter(Guid.NewGuid.ToString("N").Substring(0, 10), iFile, iMinutes)
        Dim oView = frm.gridLetters.Controls.OfType(Of DataGridView).Single
        ' Each pair is a link and the Selected value expected after clicking it. The repeated All
        ' Letters makes Clear Selection start from a selected letter.
        For Each oCase In {(frm.lnkSelectAll, True), (frm.lnkSelectToBePrinted, False), (frm.lnkSelectAll, True), (frm.lnkSelectNone, False)}
            ' Each link is clicked 8 pixels in from its left edge, at half its height.
            ClientSession.ClickScreen(oCase.Item1.PointToScreen(New Point(8, oCase.Item1.Height \ 2)), 500)
            Assert.AreEqual(oCase.Item2, CBool(frm.gridLetters.Rows(0).Cells("Selected").Value), oCase.Item1.Text & " selects.")
            ' Both the bound grid's value and the hosted view's cell must agree, since the box
            ' draws the view's value.
            Assert.AreEqual(oCase.Item2, oView("Selected", 0).Value, oCase.Item1.Text & ": the box shows it.")
        Next
    End Sub

    ''' <summary>Selecting a saved letter's node shows its settings and keeps them: Save stores the sign-off sheet still taken.</summary>
    <Test>
    Public Sub LetterFactoryKeepsALettersSignOffWhenItsNodeIsSelected()
        Dim iFile, iMinutes As Integer
        Dim frm = OpenLettersWithAFileLetter(Guid.NewGuid.ToString("N").Substring(0, 10), iFile, iMinutes)
        Dim iLetter = Main.Data.LetterGet(0, iMinutes, 0).Letter.Single.LetterID
        ' Letter nodes are keyed "L" plus the letter's ID.
        frm.treeMain.GetNodeByKey("L" & iLetter).Selected = True
        ClientSession.DoEvents()
        Assert.IsTrue(frm.chkSignOff.Checked, "The letter's page shows its sign-off sheet.")
        ClientSession.ClickTool(frm, frm.tbForm, "FileSave")
        ' The letter is reread after Save, so the sign-off shown on its page must also have been
        ' stored.
        Assert.IsTrue(Main.Data.LetterGet(0, iMinutes, 0).Letter.Single.SignOff, "Save keeps the sign-off sheet.")
    End Sub

    ''' <summary>Letter Factory: the first letter picked shows its item, the file, on the Letter page (not a blank row).</summary>
    <Test>
    Public Sub LetterFactoryShowsTheFirstLetterPickedWithItsItem()
        Dim sKey As String = Guid.NewGuid.ToString("N").Substring(0, 10), iFile, iMinutes As Integer
        Dim frm = OpenLettersWithAFileLetter(sKey, iFile, iMinutes)
        frm.treeMain.GetNodeByKey("L" & Main.Data.LetterGet(0, iMinutes, 0).Letter.Single.LetterID).Selected = True
        ClientSession.DoEvents()
        Dim oView = frm.gridLetterItem.Controls.OfType(Of DataGridView).Single
        ' Only visible rows are read, so a blank row could not pass as the item.
        Dim aShown = oView.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells("Title").FormattedValue)).ToArray
        CollectionAssert.AreEqual({"Rezoning " & sKey}, aShown)
    End Sub

    <Test>
    Public Sub DiagnosticConsoleShowsTheLinesTheProgramAdds()
        ' Help > Debug Mode opens the console only in expert mode (-ExpertMode), which the test host is not.
        Main.App.OpenDiagnosticConsole()
        ' Outside expert mode the command opens no console and DiagnosticConsole stays Nothing.
        Assert.IsNull(Main.App.DiagnosticConsole)

        ' AddLine is called on the class before any console exists, and its two parts are joined
        ' by a tab.
        frmDiagnosticConsole.AddLine("before", "the console")
        Dim oConsole As New frmDiagnosticConsole
        oConsole.Show()
        ClientSession.DoEvents()
        StringAssert.Contains("before" & vbTab & "the console", oConsole.txtOutput.Text, "Lines added before it opened are shown.")
        frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_Validate")
        ClientSession.DoEvents()
        StringAssert.Contains("gridResolutionBudgetLine_Validate", oConsole.txtOutput.Text)
        oConsole.cmdClear.PerformClick()
        ' Clear empties the output box.
        Assert.AreEqual("", oConsole.txtOutput.Text)
    End Sub

    <Test>
    Public Sub ClockDiagnosticShowsTheSynchronizedClock()
        ' The clock diagnostic is created directly, and each of its labels must be filled once it
        ' has been shown.
        Dim oForm As New frmTimeSync
        oForm.Show()
        ClientSession.DoEvents()
        Assert.AreNotEqual("", oForm.lblSyncTime.Text)
        StringAssert.EndsWith("seconds", oForm.lblOffset.Text)
        Assert.AreNotEqual("", oForm.lblDiagnostic.Text)
    End Sub

    <Test>
    Public Sub PDFInboxOpensAReceivedDocument()
        ' A document printed to the PDF printer, as the print manager records it.
        Dim sPath As String = MakeFile("Received.pdf", "%PDF-1.4")
        Dim oJobs = Main.App.PDFPrintManager.PrintJobs
        Dim oJob = oJobs.NewPrintJobRow
        oJob("JobGUID") = Guid.NewGuid.ToString
        oJob("Created") = Now.AddYears(1) ' the newest, first in the list
        oJob("Finished") = Now
        oJob("Successful") = True
        oJob("Title") = "Council Letter"
        oJob("Path") = sPath
        oJobs.Rows.Add(oJob)
        Try
            Main.App.OpenPDFPrintJobList()
            Dim oList As frmPDFPrintJobList = Main.App.PDFPrintJobList
            oList.gridMain.ActiveRow = oList.gridMain.Rows(0)
            oList.cmdOpen.PerformClick()

            ' Single also checks that exactly one process window is open after Open.
            Dim oForm As frmProcessFile = Application.OpenForms.OfType(Of frmProcessFile).Single
            Assert.AreEqual("Council Letter", oForm.lblTitle.Text)
            Assert.IsTrue(oForm.cmdSaveAs.Enabled)
            ' Opening the same path again must not add a second window.
            Main.App.OpenProcessFile(sPath, "Other")
            Assert.AreEqual(1, Application.OpenForms.OfType(Of frmProcessFile).Count, "One window per file.")
        Finally
            ' The job row is removed from the running manager's list in Finally, whatever the
            ' asserts do.
            oJobs.Rows.Remove(oJob)
        End Try
    End Sub

    <Test>
    Public Sub PDFInboxListsTheJobsSavedInItsFolderWhenTheProgramStarts()
        ' A former session's inbox (the session's folder, kept by agency and server): a received PDF and the saved jobs beside it.
        Dim sFolder As String = IO.Path.Combine(Main.Data.SavePath, "PDF Printer")
        ' The main window is closed before the former session's inbox is written.
        Main.App.MainForm.Close()
        Dim sPdf As String = IO.Path.Combine(sFolder, Guid.NewGuid.ToString("N") & ".pdf")
        IO.File.WriteAllBytes(sPdf, ClientSession.WritePdf("Council letter"))
        Dim sTitle As String = ClientSession.UniqueName("Received letter")
        ' A separate manager on the same folder loads the saved jobs, adds one and saves them, as
        ' a former session would have left them.
        Dim oFormer As New PDFPrintManager(sFolder)
        oFormer.LoadJobData()
        Dim oJob = oFormer.PrintJobs.NewPrintJobRow
        Dim sGUID As String = Guid.NewGuid.ToString
        oJob("JobGUID") = sGUID
        oJob("Created") = Now
        oJob("Finished") = Now
        oJob("Successful") = True
        oJob("Title") = sTitle
        oJob("Path") = sPdf
        oFormer.PrintJobs.AddPrintJobRow(oJob)
        oFormer.SaveJobData()

        ' Connecting again starts a session, and its inbox must list the job saved in that folder.
        ClientSession.Connect()
        Try
            ClientSession.ClickMenu(Main.App.MainForm, "Tools", "PDF Printer", "PDF Inbox")
            Dim oList = ClientSession.OpenedForm(Of frmPDFPrintJobList)()
            ' SingleOrDefault gives Nothing when no row has the title, which the next assertion
            ' reports.
            oList.gridMain.ActiveRow = oList.gridMain.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).SingleOrDefault(Function(r) CStr(r.Cells("Title").Value) = sTitle)
            Assert.IsNotNull(oList.gridMain.ActiveRow, "The inbox lists the saved job.")
            oList.cmdOpen.PerformClick()
            Assert.AreEqual(sTitle, ClientSession.OpenedForm(Of frmProcessFile)().lblTitle.Text, "Open shows the received PDF.")
        Finally
            ' The job is removed from the new session's list only if it was loaded.
            Dim oListed = Main.App.PDFPrintManager.PrintJobs.FindByJobGUID(sGUID)
            If oListed IsNot Nothing Then Main.App.PDFPrintManager.PrintJobs.Rows.Remove(oListed)
        End Try
    End Sub

    <Test>
    Public Sub InstallPrinterSaysThePrinterCannotBeInstalledHere()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ClientSession.ClickMenu(Main.App.MainForm, "Tools", "PDF Printer", "Install Printer")
        ' Exactly two boxes: the Install Printer question, then the installation error.
        Assert.AreEqual(2, oBoxes.Count, String.Join(" | ", oBoxes))
        StringAssert.StartsWith("Install Printer?", oBoxes(0))
        StringAssert.StartsWith("Error Installing PDF Printer: An error occurred while installing the PDF Printer.", oBoxes(1))
    End Sub

End Class

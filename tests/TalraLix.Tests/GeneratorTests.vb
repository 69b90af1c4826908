' Integration tests that drive the document generator end to end against a temporary template
' folder and an in-memory data set. Each test writes the templates it needs through the shared
' fixture, fills a data set with the meeting rows from FillMeeting plus any extra rows, and then
' calls a generator entry point. It then reads the text, page count, bookmarks, styles or shapes
' back out of the output. Tests that reuse one Generator instance check that a second call does
' not carry over state from the first. For packet tests, the header must be generated to the
' packet header path before the packet is built.
Imports M2Common
Imports TalraLix

<TestFixture>
Public Class GeneratorTests
  Inherits TemplateFolderFixture

  ''' <summary>One meeting (1) with its agenda (1) and minutes (1), two items each, in one template set.</summary>
  Private Function FillMeeting() As DB
    ' Every table gets explicit IDs so tests can add rows that point at these: meeting 1, agenda
    ' 1, minutes 1, template set 100 and department 1.
    Dim ds As New DB
    AddRow(ds.Agency, "AgencyID", 1, "AgencyName", "Test Agency")
    ' Department, meeting type and template set all share meeting group 1 and template set 100, so
    ' the generator resolves the same template set from either route.
    AddRow(ds.TemplateSet, "TemplateSetID", 100, "TemplateSetName", "Default", "MeetingGroupID", 1)
    AddRow(ds.Department, "DepartmentID", 1, "DepartmentName", "City Council", "DepartmentFormalName", "The City Council", "MeetingGroup", True, "TemplateSetID", 100)
    AddRow(ds.MeetingType, "MeetingTypeID", 1, "MeetingGroupID", 1, "MeetingTypeName", "Regular Meeting", "TemplateSetID", 100, "PublicMeeting", True)
    AddRow(ds.Meeting, "MeetingID", 1, "MeetingDate", New Date(2026, 3, 4, 18, 30, 0), "MeetingTypeID", 1, "DepartmentID", 1)
    AddRow(ds.Agenda, "AgendaID", 1, "MeetingID", 1, "OutlineFormatID", 10)
    ' Each agenda item repeats in the minutes with the same number, sort and title, so agenda and
    ' minutes output can be checked with the same expected strings.
    AddRow(ds.AgendaItem, "AgendaItemID", 11, "AgendaID", 1, "ItemNum", 1, "Sort", 1, "Title", "Call to Order", "MinutesItemTypeID", CInt(MinutesItemType.Section))
    AddRow(ds.AgendaItem, "AgendaItemID", 12, "AgendaID", 1, "ItemNum", 2, "Sort", 2, "Title", "Budget Report", "MinutesItemTypeID", CInt(MinutesItemType.Statement))
    AddRow(ds.Minutes, "MinutesID", 1, "MeetingID", 1, "OutlineFormatID", 10)
    AddRow(ds.MinutesItem, "MinutesItemID", 21, "MinutesID", 1, "ItemNum", 1, "Sort", 1, "Title", "Call to Order", "MinutesItemTypeID", CInt(MinutesItemType.Section))
    AddRow(ds.MinutesItem, "MinutesItemID", 22, "MinutesID", 1, "ItemNum", 2, "Sort", 2, "Title", "Budget Report", "MinutesItemTypeID", CInt(MinutesItemType.Statement))
    Return ds
  End Function

  ''' <summary>
  ''' Gives sections and statements the same one-line layout, so the expected output of an item is
  ''' its outline number, a space, then its title.
  ''' </summary>
  Private Sub WriteItemTemplates()
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertSection), "{OutlineNum} {ItemTitle}")
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertStatement), "{OutlineNum} {ItemTitle}")
  End Sub

  ''' <summary>The printout (template 7) of ordinance 5, "Street Lighting", of meeting 1.</summary>
  Private Function PrintoutOf(ds As DB) As Aspose.Words.Document
    ' The file type names template 7 as its printout, and the template row gives it a docx format,
    ' so the printout generator finds the template written at that ID.
    AddRow(ds.LegiFileType, "LegiFileTypeID", 1, "LegiFileTypeName", "Ordinance", "PrintoutTemplateID", 7)
    AddRow(ds.Template, "TemplateID", 7, "TemplateName", "Printout", "FileFormat", "docx")
    Dim res = CType(AddRow(ds.Resolution, "ResolutionID", 5, "LegiFileTypeID", 1, "Title", "Street Lighting", "ShortTitle", "Lighting", "MeetingGroupID", 1, "DepartmentID", 1, "MeetingID", 1), DB_1_0.ResolutionRow)
    ' The generator's result is wrapped in a Document so the calling tests can count shapes and
    ' search the text directly.
    Return New Aspose.Words.Document(M2Generator.GenerateResolutionPrintout(res, mRetriever, GenerateMode.Agenda, ResolutionTemplateSetting.PrintoutTemplate, False, True))
  End Function

  <Test>
  Public Sub GeneratesAnAgendaFromTheMeetingData()
    ' The header template uses two paragraphs: one for the document type and meeting name, and one
    ' for the meeting type and a custom date format.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "{DocType} of the {MeetName}", "{MeetType}, {MeetDate:MMMM d, yyyy}")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    Dim dest = Path.Combine(mFolder, "agenda.docx")

    ' The meeting ID 1 selects the agenda of meeting 1 from the data set; the default
    ' GenerateParams are enough for a plain agenda.
    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Agenda, 1, New GenerateParams, ds)

    Dim text = ReadDocxText(dest)
    ' {MeetName} resolves to the department's formal name, which already begins with "The", so the
    ' doubled article in the expected text is what the data produces.
    StringAssert.Contains("Agenda of the The City Council", text)
    StringAssert.Contains("Regular Meeting, March 4, 2026", text)
    StringAssert.Contains("Call to Order", text)
    StringAssert.Contains("Budget Report", text)
  End Sub

  <Test>
  Public Sub GeneratesMinutesAndWritesBackThePageOfEachItem()
    ' The date format with dddd checks that a long weekday name is rendered from the meeting date.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderMinutes), "{DocType} of the {MeetName}", "{MeetDate:dddd, MMMM d, yyyy}")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    ' A .pdf destination makes the generator render to PDF, so the page count and page numbers can
    ' be checked.
    Dim dest = Path.Combine(mFolder, "minutes.pdf")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Minutes, 1, New GenerateParams, ds)

    Dim text = ReadPdfText(dest)
    StringAssert.Contains("Minutes of the The City Council", text)
    StringAssert.Contains("Wednesday, March 4, 2026", text)
    ' The statement is the second item, so its outline number comes out as 2 in front of its
    ' title.
    StringAssert.Contains("2 Budget Report", text)
    Assert.AreEqual(1, PdfPageCount(dest))
    ' After rendering, the generator writes each minutes item's page number back into its data
    ' row; with one page in total, item 22 must be on page 1.
    Assert.AreEqual(1, ds.MinutesItem.FindByMinutesItemID(22)("PageNum"))
  End Sub

  <Test>
  Public Sub GeneratesALetterForItsAddresseeAndFiles()
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderLetter), "Dear {LetterAddressee},", "{LetterSummary}")
    ' The legislative file insert template is registered under type 1, matching the LegiFileTypeID
    ' given to the ordinance below.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertLegislativeFile, 1), "File {ResNumFull}: {ResTitle}")
    Dim ds = FillMeeting()
    AddRow(ds.LegiFileType, "LegiFileTypeID", 1, "LegiFileTypeName", "Ordinance", "NumPrefix", "ORD")
    AddRow(ds.Resolution, "ResolutionID", 5, "LegiFileTypeID", 1, "Title", "Street Lighting", "ShortTitle", "Lighting", "MeetingGroupID", 1, "DepartmentID", 1, "ResolutionNumFormatted", "ORD-2026-7")
    ' This minutes item of type Resolution ties resolution 5 into minutes 1, which the letter
    ' belongs to.
    AddRow(ds.MinutesItem, "MinutesItemID", 23, "MinutesID", 1, "ItemNum", 3, "Sort", 3, "Title", "Street Lighting", "MinutesItemTypeID", CInt(MinutesItemType.Resolution), "ResolutionID", 5)
    AddRow(ds.Letter, "LetterID", 3, "MinutesID", 1, "Addressee", "Ms. Rivera")
    ' The letter item lists resolution 5 as the first item of letter 3.
    AddRow(ds.LetterItem, "LetterID", 3, "ItemNum", 1, "ResolutionID", 5)
    Dim dest = Path.Combine(mFolder, "letter.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Letter, 3, New GenerateParams, ds)

    Dim text = ReadDocxText(dest)
    StringAssert.Contains("Dear Ms. Rivera,", text)
    ' No vote rows are added for the resolution, so the letter lists the file type and ID, then a
    ' tab and "No Vote".
    StringAssert.Contains("Ordinance 5" & vbTab & "No Vote", text)
    ' {ResNumFull} is expected to render as "(ID # 5)" here even though a formatted number is set
    ' on the row.
    StringAssert.Contains("File (ID # 5): Street Lighting", text)
  End Sub

  <Test>
  Public Sub BuildsAPacketFromTheAgendaAndTheAcceptedMinutes()
    ' Full acceptance inclusion makes the packet bring in the whole final minutes PDF of a
    ' minutes-acceptance item.
    mMaster.Settings.Values("MinutesAcceptanceInclude") = CByte(MinutesAcceptanceInclude.Full)
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "Agenda of {MeetDate:MMMM d, yyyy}")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    ' A second, earlier meeting gets minutes 9, whose final PDF becomes the accepted minutes in
    ' the packet.
    AddRow(ds.Meeting, "MeetingID", 2, "MeetingDate", New Date(2026, 2, 4, 18, 30, 0), "MeetingTypeID", 1, "DepartmentID", 1)
    AddRow(ds.Minutes, "MinutesID", 9, "MeetingID", 2, "OutlineFormatID", 10, "WebUpload", New Date(2026, 2, 10))
    ' This agenda item accepts minutes 9 through AcceptMinutesID, which links the March agenda to
    ' the February minutes.
    AddRow(ds.AgendaItem, "AgendaItemID", 13, "AgendaID", 1, "ItemNum", 3, "Sort", 3, "Title", "Minutes of February 4", "MinutesItemTypeID", CInt(MinutesItemType.MinutesAcceptance), "AcceptMinutesID", 9)
    Dim header = mRetriever.GetPacketHeaderPath(TemplateSetDocType.Agenda, 1)
    ' The agenda is generated straight into the packet header path, which is where the packet
    ' build below takes its first part from.
    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, header, TemplateSetDocType.Agenda, 1, New GenerateParams, ds)
    Dim accepted As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(accepted)
    builder.Writeln("Approved minutes of February 4")
    ' The page break gives the accepted minutes two pages; with the one-page agenda header the
    ' packet is expected to total 3 pages.
    builder.InsertBreak(Aspose.Words.BreakType.PageBreak)
    builder.Writeln("Adjourned at 9 PM")
    ' The PDF is saved at the data-file path for the final minutes of ID 9, where the packet build
    ' looks for it.
    accepted.Save(mRetriever.GetDataFilePath(M2Common.DataFileType.MinutesFinalPDF, 9, "pdf"), Aspose.Words.SaveFormat.Pdf)
    Dim dest = Path.Combine(mFolder, "packet.pdf")

    ' BuildAppendix is turned on so attached documents are appended after the header.
    Dim output = M2Generator.GeneratePacket(mRetriever, TemplateSetDocType.Agenda, 1, New GenerateParams With {.BuildAppendix = True}, ds)
    output.SavePacket(dest)

    Assert.AreEqual(3, PdfPageCount(dest))
    Dim text = ReadPdfText(dest)
    StringAssert.Contains("Agenda of March 4, 2026", text)
    StringAssert.Contains("Approved minutes of February 4", text)
    StringAssert.Contains("Adjourned at 9 PM", text)
  End Sub

  <Test>
  Public Sub APacketTakesInAnIncludedPublicAttachmentAndLeavesOutAConfidentialOne()
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "Agenda of {MeetDate:MMMM d, yyyy}")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, mRetriever.GetPacketHeaderPath(TemplateSetDocType.Agenda, 1), TemplateSetDocType.Agenda, 1, New GenerateParams, ds)
    AddRow(ds.Resolution, "ResolutionID", 5, "Title", "Street Lighting", "MeetingGroupID", 1, "DepartmentID", 1)
    ' Each tuple is an attachment ID, its visibility and the text of its snapshot; both
    ' attachments are set to Include, so visibility is the only difference between them.
    For Each att In {(31, MinuteTraqMisc.Enums.AttachmentVisibility.Public, "Map of the new lights"), (32, MinuteTraqMisc.Enums.AttachmentVisibility.Confidential, "Bids of the contractors")}
      AddRow(ds.Attachment, "AttachmentID", att.Item1, "ResolutionID", 5, "Title", "Exhibit", "AttachmentVisibilityID", CByte(att.Item2), "IncludeAgendaID", CByte(MinuteTraqMisc.Enums.AttachmentIncludeOption.Include))
      ' The same ID is reused for the attachment, its agenda item, its snapshot and the snapshot
      ' usage, which keeps the links between the four rows easy to follow.
      AddRow(ds.AgendaItem, "AgendaItemID", att.Item1, "AgendaID", 1, "ItemNum", att.Item1, "Sort", att.Item1, "Title", "Exhibit", "MinutesItemTypeID", CInt(MinutesItemType.Attachment), "AttachmentID", att.Item1)
      AddRow(ds.Snapshot, "SnapshotID", att.Item1)
      ' The snapshot usage links the snapshot to the agenda item, which is how the packet finds a
      ' PDF for that item.
      AddRow(ds.SnapshotUsage, "SnapshotUsageID", att.Item1, "SnapshotID", att.Item1, "AgendaItemID", att.Item1)
      Dim snapshot As New Aspose.Words.Document()
      Call New Aspose.Words.DocumentBuilder(snapshot).Writeln(att.Item3)
      ' Each snapshot is saved as a one-page PDF at its snapshot path, holding only its marker
      ' text.
      snapshot.Save(mRetriever.GetSnapshotPath(att.Item1, Nothing), Aspose.Words.SaveFormat.Pdf)
    Next
    Dim dest = Path.Combine(mFolder, "packet.pdf")

    M2Generator.GeneratePacket(mRetriever, TemplateSetDocType.Agenda, 1, New GenerateParams With {.BuildAppendix = True}, ds).SavePacket(dest)

    Dim text = ReadPdfText(dest)
    StringAssert.Contains("Map of the new lights", text)
    ' The confidential attachment is expected to be left out even though its include option is
    ' set.
    StringAssert.DoesNotContain("Bids of the contractors", text)
  End Sub

  <Test>
  Public Sub APacketsSnapshotsGiveNoLocalPathForAFileTheyHoldNoSnapshotOf()
    ' The data set holds no snapshot rows at all, so no lookup can succeed.
    Dim snapshots = PacketSnapshotCollection.FromDataset(FillMeeting(), True)

    ' Asking for resolution 5 in the staff document set must return Nothing rather than a path or
    ' an exception.
    Assert.IsNull(snapshots.GetLocalPath(5, M2Table.tResolution, TemplateSetDocType.Staff))
  End Sub

  <Test>
  Public Sub GeneratesAResolutionPrintoutFromItsTemplate()
    ' The template holds three paragraphs: the type name with the full number, the title, and the
    ' target meeting.
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTypeName} {ResNumFull}", "{ResTitle}", "Meeting: {ResMeeting}")
    Dim ds = FillMeeting()
    AddRow(ds.LegiFileType, "LegiFileTypeID", 1, "LegiFileTypeName", "Ordinance", "PrintoutTemplateID", 7)
    ' The template row here declares "doc" while the file is read back as docx text below.
    AddRow(ds.Template, "TemplateID", 7, "TemplateName", "Printout", "FileFormat", "doc")
    Dim res = CType(AddRow(ds.Resolution, "ResolutionID", 5, "LegiFileTypeID", 1, "Title", "Street Lighting", "ShortTitle", "Lighting", "MeetingGroupID", 1, "DepartmentID", 1, "MeetingID", 1), DB_1_0.ResolutionRow)

    Dim printout = M2Generator.GenerateResolutionPrintout(res, mRetriever, GenerateMode.Agenda, ResolutionTemplateSetting.PrintoutTemplate, False, True)

    Dim text = ReadDocxText(printout)
    ' With no number set on the resolution, {ResNumFull} falls back to the "(ID # 5)" form.
    StringAssert.Contains("Ordinance (ID # 5)", text)
    StringAssert.Contains("Street Lighting", text)
  End Sub

  <Test>
  Public Sub StampsTheSignatureOfAUserIntoAPrintout()
    ' {Signature(42)} names the user ID whose signature is stamped in place of the tag.
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTitle}", "{Signature(42)}")
    Dim ds = FillMeeting()
    AddRow(ds.UserAccount, "UserID", 42, "UserName", "Ana Rivera", "UserLogin", "arivera", "FirstName", "Ana", "LastName", "Rivera", "Title", "Mayor")

    Dim doc = PrintoutOf(ds)
    StringAssert.DoesNotContain("{Signature", doc.GetText())
    ' The tag text must be gone, and exactly one shape, the stamped signature, must be in the
    ' document.
    Assert.AreEqual(1, doc.GetChildNodes(Aspose.Words.NodeType.Shape, True).Count)
  End Sub

  <Test>
  Public Sub APrintoutOfAFileWithNoTargetMeetingFails()
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTitle}")
    Dim ds = FillMeeting()
    AddRow(ds.LegiFileType, "LegiFileTypeID", 1, "LegiFileTypeName", "Ordinance", "PrintoutTemplateID", 7)
    AddRow(ds.Template, "TemplateID", 7, "TemplateName", "Printout", "FileFormat", "docx")
    ' Unlike PrintoutOf, this row has no MeetingID, which is what makes generation fail.
    Dim res = CType(AddRow(ds.Resolution, "ResolutionID", 5, "LegiFileTypeID", 1, "Title", "Street Lighting", "ShortTitle", "Lighting", "MeetingGroupID", 1, "DepartmentID", 1), DB_1_0.ResolutionRow)

    Dim ex = Assert.Throws(Of Exception)(Sub() M2Generator.GenerateResolutionPrintout(res, mRetriever, GenerateMode.Agenda, ResolutionTemplateSetting.PrintoutTemplate, False, True))

    ' The message names the file type, "Ordinance", which is taken from the LegiFileType row.
    StringAssert.Contains("The Ordinance must have a target meeting", ex.Message)
  End Sub

  <Test>
  Public Sub TheMinutesRollCallListsAnAttendeeWhoseStatusIsNotSet()
    ' The formal roll-call format lays out each attendee as name, title and status, separated by
    ' tabs.
    mMaster.Settings.Values("MinutesRollCallFormat") = CInt(RollCallFormat.Formal)
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderMinutes), "{DocType} of the {MeetName}")
    WriteItemTemplates()
    ' The roll-call item gets its own insert template, which expands {RollCall} into the attendee
    ' list.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertRollCall), "{RollCall}")
    Dim ds = FillMeeting()
    AddRow(ds.MinutesItem, "MinutesItemID", 23, "MinutesID", 1, "ItemNum", 3, "Sort", 3, "Title", "Roll Call", "MinutesItemTypeID", CInt(MinutesItemType.RollCall))
    AddRow(ds.AttendanceStatus, "AttendanceStatusID", 30, "AttendanceStatusName", "Absent")
    ' The first attendee has status 30, defined just above as "Absent"; the second has no
    ' AttendanceStatusID at all.
    AddRow(ds.Attendance, "AttendanceID", 1, "MeetingID", 1, "FullName", "Ana Rivera", "Title", "Mayor", "Sort", 1, "Voter", True, "AttendanceStatusID", 30)
    AddRow(ds.Attendance, "AttendanceID", 2, "MeetingID", 1, "FullName", "Bo Chen", "Title", "Clerk", "Sort", 2, "Voter", False)
    Dim dest = Path.Combine(mFolder, "minutes.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Minutes, 1, New GenerateParams, ds)

    Dim text = ReadDocxText(dest)
    StringAssert.Contains("Ana Rivera" & vbTab & "Mayor" & vbTab & " (Absent)", text)
    ' An attendee with no status still appears, with the name and title but no status text after
    ' the last tab.
    StringAssert.Contains("Bo Chen" & vbTab & "Clerk" & vbTab, text)
  End Sub

  <Test>
  Public Sub ARollCallListWhoseTagsAreSplitIntoRunsIsFilledIn()
    Dim header As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(header)
    ' Each Write call makes its own run, so the opening and closing tags are each split across two
    ' runs and the attendee field sits in a run of its own.
    For Each part In {"Present: ", "<RollCall", "List>", "{Attendee(*):Full}", "</RollCall", "List>", "."}
      builder.Write(part)
    Next
    header.Save(mRetriever.ItemTemplatePath(TemplateType.HeaderMinutes), Aspose.Words.SaveFormat.Docx)
    WriteItemTemplates()
    Dim ds = FillMeeting()
    AddRow(ds.Attendance, "AttendanceID", 1, "MeetingID", 1, "FullName", "Ana Rivera", "Sort", 1, "Voter", True)
    AddRow(ds.Attendance, "AttendanceID", 2, "MeetingID", 1, "FullName", "Bo Chen", "Sort", 2, "Voter", True)
    Dim dest = Path.Combine(mFolder, "minutes.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Minutes, 1, New GenerateParams, ds)

    ' The list repeats {Attendee(*):Full} for each attendee in sort order and joins the names with
    ' a comma and a space, between the literal text around the block.
    StringAssert.Contains("Present: Ana Rivera, Bo Chen.", ReadDocxText(dest))
  End Sub

  <Test>
  Public Sub ARollCallBlockKeepsTheTextAfterItsEndTag()
    Dim header As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(header)
    builder.Writeln("Present:")
    builder.Writeln("<RollCallList>")
    builder.Writeln("{Attendee(*):Full}")
    ' Write rather than Writeln keeps the end tag and the sentence after it in the same paragraph,
    ' so removing the tag must not remove that sentence.
    builder.Write("</RollCallList>")
    builder.Writeln(" A quorum was present.")
    header.Save(mRetriever.ItemTemplatePath(TemplateType.HeaderMinutes), Aspose.Words.SaveFormat.Docx)
    WriteItemTemplates()
    Dim ds = FillMeeting()
    AddRow(ds.Attendance, "AttendanceID", 1, "MeetingID", 1, "FullName", "Ana Rivera", "Sort", 1, "Voter", True)
    AddRow(ds.Attendance, "AttendanceID", 2, "MeetingID", 1, "FullName", "Bo Chen", "Sort", 2, "Voter", True)
    Dim dest = Path.Combine(mFolder, "minutes.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Minutes, 1, New GenerateParams, ds)

    Dim text = ReadDocxText(dest)
    StringAssert.Contains("Ana Rivera", text)
    StringAssert.Contains("A quorum was present.", text)
  End Sub

  <Test>
  Public Sub AnAttendeeIsFoundByATitleWithAnApostrophe()
    ' The attendee is looked up by a title containing an apostrophe, so the lookup must match it
    ' literally.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderMinutes), "Aide: {Attendee(Mayor's Aide):Full}")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    AddRow(ds.Attendance, "AttendanceID", 1, "MeetingID", 1, "FullName", "Ana Rivera", "Title", "Mayor's Aide", "Sort", 1)
    Dim dest = Path.Combine(mFolder, "minutes.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Minutes, 1, New GenerateParams, ds)

    StringAssert.Contains("Aide: Ana Rivera", ReadDocxText(dest))
  End Sub

  <Test>
  Public Sub ASignatureFieldOfAnUnknownUserInsertsNoImage()
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTitle}", "{Signature(99)}")
    Dim ds = FillMeeting()

    Dim doc = PrintoutOf(ds)
    StringAssert.Contains("Street Lighting", doc.GetText())
    Assert.AreEqual(0, doc.GetChildNodes(Aspose.Words.NodeType.Shape, True).Count)
  End Sub

  <Test>
  Public Sub ASignatureThatAnAttendeeFieldWritesIsStampedThoughALaterFieldIsUnknown()
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTitle}", "{Attendee(1):Signature} {NoSuchField}")
    Dim ds = FillMeeting()
    AddRow(ds.UserAccount, "UserID", 42, "UserName", "Ana Rivera", "UserLogin", "arivera", "FirstName", "Ana", "LastName", "Rivera", "Title", "Mayor")
    AddRow(ds.Attendance, "AttendanceID", 1, "MeetingID", 1, "UserID", 42, "FullName", "Ana Rivera", "Sort", 1)

    Dim doc = PrintoutOf(ds)
    StringAssert.DoesNotContain("{Signature", doc.GetText())
    Assert.AreEqual(1, doc.GetChildNodes(Aspose.Words.NodeType.Shape, True).Count)
  End Sub

  <Test>
  Public Sub AnItemBookmarkSpansItsContentWhenItBeginsAndEndsWithATable()
    Dim header As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(header)
    builder.Writeln("Agenda")
    builder.Writeln("<Templates>")
    builder.Writeln("<Template Title=""Budget*"">")
    ' The item template is a two-row table, so the template body both starts and ends inside a
    ' table.
    builder.InsertCell() : builder.Write("Top {ItemTitle}") : builder.EndRow()
    ' EndTable closes the table right before the end tag, leaving no paragraph between the table
    ' and </Template>.
    builder.InsertCell() : builder.Write("Bottom") : builder.EndTable()
    builder.Writeln("</Template>")
    builder.Writeln("</Templates>")
    header.Save(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), Aspose.Words.SaveFormat.Docx)
    WriteItemTemplates()
    Dim dest = Path.Combine(mFolder, "agenda.docx")

    ' Only item 12, "Budget Report", matches the Budget* title filter, so only it takes the table
    ' template.
    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Agenda, 1, New GenerateParams, FillMeeting())

    Dim doc As New Aspose.Words.Document(dest)
    ' The bookmark for an item is named after its AgendaItemID; its text must cover both rows,
    ' from "Top" through "Bottom".
    Assert.AreEqual("Top Budget ReportBottom", doc.Range.Bookmarks("AgendaItem_12").Text)
  End Sub

  <Test>
  Public Sub AnItemTemplateWhoseLinesClearThemselvesAtTheTopOfTheBodyIsGenerated()
    ' The item template's first line asks to clear the line before it, which does not exist at the
    ' top of the block, and the items have no comments, so both comment lines come out empty.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "<Templates>", "<Template>", "{ItemComments:ClearPrevLine}", "{ItemComments}", "{ItemTitle}", "</Template>", "</Templates>")
    Dim dest = Path.Combine(mFolder, "agenda.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Agenda, 1, New GenerateParams, FillMeeting())

    ' The test passes if generation completes and the item titles still appear.
    StringAssert.Contains("Budget Report", ReadDocxText(dest))
  End Sub

  <Test>
  Public Sub AnUnsetLineSpacingKeepsTheTemplatesWhenOnlyTheParagraphSpacingChanges()
    ' A line spacing of 0 stands for an unset value, while the spacing before paragraphs is set to
    ' 6 points.
    mMaster.Settings.Values("DefaultLineSpacing") = 0
    mMaster.Settings.Values("DefaultParagraphSpacingBefore") = 6
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "Agenda")
    WriteItemTemplates()
    Dim dest = Path.Combine(mFolder, "agenda.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Agenda, 1, New GenerateParams, FillMeeting())

    Dim normal = New Aspose.Words.Document(dest).Styles(Aspose.Words.StyleIdentifier.Normal).ParagraphFormat
    ' The paragraph spacing from the settings is applied to the Normal style.
    Assert.AreEqual(6, normal.SpaceBefore)
    ' The line spacing of the Normal style must equal that of the header template itself, since no
    ' line spacing was set.
    Assert.AreEqual(New Aspose.Words.Document(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda)).Styles(Aspose.Words.StyleIdentifier.Normal).ParagraphFormat.LineSpacing, normal.LineSpacing)
  End Sub

  <Test>
  Public Sub AGeneratorUsedAgainGeneratesTheSecondLetterForItsOwnAddressee()
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderLetter), "Dear {LetterAddressee},")
    Dim ds = FillMeeting()
    AddRow(ds.Letter, "LetterID", 3, "MinutesID", 1, "Addressee", "Ms. Rivera")
    AddRow(ds.Letter, "LetterID", 4, "MinutesID", 1, "Addressee", "Mr. Chen")
    ' One Generator instance is used for two letters in a row, so any state kept from letter 3
    ' would show up in letter 4.
    Dim oGenerator As New Generator(mRetriever)
    oGenerator.GenerateDocument(TemplateSetDocType.Letter, New GenerateParams, 3, ds)

    StringAssert.Contains("Dear Mr. Chen,", oGenerator.GenerateDocument(TemplateSetDocType.Letter, New GenerateParams, 4, ds).GeneratedDocument.GetText())
  End Sub

  <Test>
  Public Sub AGeneratorUsedAgainAfterASupplementalReportBuildsTheAgendaOnItsOwnTemplate()
    WriteTemplate(mRetriever.GetTemplatePath(8), "Monthly Report")
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "Agenda of {MeetDate:MMMM d, yyyy}")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    Dim oGenerator As New Generator(mRetriever)
    ' Generating a report from template 8 first must not leave that template in place for the
    ' agenda built next.
    oGenerator.GenerateSupplementalReport(TemplateSetDocType.Minutes, New GenerateParams, 1, 8, "Monthly Report", ds)

    StringAssert.Contains("Agenda of March 4, 2026", oGenerator.GenerateDocument(TemplateSetDocType.Agenda, New GenerateParams, 1, ds).GeneratedDocument.GetText())
  End Sub

  <Test>
  Public Sub AGeneratorUsedAgainReadsTheAttendanceOfItsNewDataSet()
    ' The header finds the attendee whose title is Mayor; each data set has a different person in
    ' that role.
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderMinutes), "Mayor: {Attendee(Mayor):Full}")
    WriteItemTemplates()
    Dim first = FillMeeting()
    AddRow(first.Attendance, "AttendanceID", 1, "MeetingID", 1, "FullName", "Ana Rivera", "Title", "Mayor", "Sort", 1)
    Dim second = FillMeeting()
    AddRow(second.Attendance, "AttendanceID", 1, "MeetingID", 1, "FullName", "Bo Chen", "Title", "Mayor", "Sort", 1)
    Dim oGenerator As New Generator(mRetriever)
    ' The first call reads attendance from the first data set; the second must read it again from
    ' the new data set.
    oGenerator.GenerateDocument(TemplateSetDocType.Minutes, New GenerateParams, 1, first)

    StringAssert.Contains("Mayor: Bo Chen", oGenerator.GenerateDocument(TemplateSetDocType.Minutes, New GenerateParams, 1, second).GeneratedDocument.GetText())
  End Sub

  <Test>
  Public Sub APrintoutAfterAnAgendaOnTheSameGeneratorRepeatsItsOwnMinutesItems()
    ' The printout template repeats its ItemRepeat block once for each item to be listed, filling
    ' {ItemTitle} in each copy.
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTitle}", "<ItemRepeat>", "Item: {ItemTitle}", "</ItemRepeat>")
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), "Agenda")
    WriteItemTemplates()
    Dim ds = FillMeeting()
    AddRow(ds.LegiFileType, "LegiFileTypeID", 1, "LegiFileTypeName", "Ordinance", "PrintoutTemplateID", 7)
    AddRow(ds.Template, "TemplateID", 7, "TemplateName", "Printout", "FileFormat", "docx")
    AddRow(ds.Resolution, "ResolutionID", 5, "LegiFileTypeID", 1, "Title", "Street Lighting", "ShortTitle", "Lighting", "MeetingGroupID", 1, "DepartmentID", 1, "MeetingID", 1)
    ' This minutes item of meeting 1 refers to resolution 5; it is the item the printout must
    ' list.
    AddRow(ds.MinutesItem, "MinutesItemID", 23, "MinutesID", 1, "ItemNum", 3, "Sort", 3, "Title", "Lighting Contract", "ResolutionID", 5)
    AddRow(ds.Meeting, "MeetingID", 2, "MeetingDate", New Date(2026, 4, 1, 18, 30, 0), "MeetingTypeID", 1, "DepartmentID", 1)
    AddRow(ds.Agenda, "AgendaID", 5, "MeetingID", 2, "OutlineFormatID", 10)
    ' An agenda item of another meeting also refers to resolution 5; having just built an agenda
    ' on this generator, the printout must still not pick it up.
    AddRow(ds.AgendaItem, "AgendaItemID", 51, "AgendaID", 5, "ItemNum", 1, "Sort", 1, "Title", "April Hearing", "ResolutionID", 5)
    Dim oGenerator As New Generator(mRetriever)
    oGenerator.GenerateDocument(TemplateSetDocType.Agenda, New GenerateParams, 1, ds)

    ' The printout is built on the same generator right after the agenda generated above.
    Dim text = oGenerator.GeneratePrintout(New GenerateParams, 5, 1, 7, ds, False, False, False, False).GetText()
    StringAssert.Contains("Item: Lighting Contract", text)
    StringAssert.DoesNotContain("April Hearing", text)
  End Sub

  <Test>
  Public Sub ATallNarrowSignatureImageIsStampedWithoutHanging()
    WriteTemplate(mRetriever.GetTemplatePath(7), "{ResTitle}", "{Attendee(1):Signature}")
    Dim ds = FillMeeting()
    AddRow(ds.ContentFile, "ContentFileID", 5, "FileFormat", "png")
    ' SignatureCFID 5 points the user at content file 5, which is declared as PNG just above.
    AddRow(ds.UserAccount, "UserID", 42, "UserName", "Ana Rivera", "UserLogin", "arivera", "FirstName", "Ana", "LastName", "Rivera", "SignatureCFID", 5)
    AddRow(ds.Attendance, "AttendanceID", 1, "MeetingID", 1, "UserID", 42, "FullName", "Ana Rivera", "Sort", 1)
    ' A 10-by-1000 pixel image is far taller than it is wide, which is the shape being stamped
    ' here.
    Using image As New Drawing.Bitmap(10, 1000)
      Drawing.Graphics.FromImage(image).FillRectangle(Drawing.Brushes.Black, 0, 0, 10, 1000)
      image.Save(mRetriever.GetContentFilePath(5, "png"))
    End Using

    ' Generation runs on a task with a 30-second limit, so a hang fails the test instead of
    ' blocking the test run.
    Dim work = Task.Run(Function() PrintoutOf(ds))
    Assert.IsTrue(work.Wait(TimeSpan.FromSeconds(30)))
    ' The attendee field resolves to user 42, whose tall image must be stamped as exactly one
    ' shape.
    Assert.AreEqual(1, work.Result.GetChildNodes(Aspose.Words.NodeType.Shape, True).Count)
  End Sub

End Class

' Unit tests for the rules that generation builds on: merge-field replacement and its modifiers,
' named template blocks, outline numbering, and the helpers that extract blocks and write text.
' The first three tests work on a loaded template token, where changes are saved back into the
' token and read out again. Agenda tests build one meeting and use GenerateAgenda to render a
' header and its items. The helper tests use Document objects built in memory.
Imports M2Common
Imports MinuteTraqMisc
Imports TalraLix

''' <summary>The rules generation rests on: merge fields and their modifiers, outline numbering, template blocks.</summary>
<TestFixture>
Public Class RuleTests
  Inherits TemplateFolderFixture

  Private Function TokenOf(ParamArray paragraphs() As String) As FileToken
    ' A GUID in "N" format gives each template its own file name, so several tokens in one test do
    ' not overwrite each other.
    Dim filePath = Path.Combine(mFolder, Guid.NewGuid().ToString("N") & ".docx")
    WriteTemplate(filePath, paragraphs)
    Dim token As New FileToken With {.Format = "docx"}
    ' The file's bytes are copied into memory first, and the token takes its data from that
    ' stream.
    Using ms As New MemoryStream(File.ReadAllBytes(filePath))
      token.SetData(ms)
    End Using
    Return token
  End Function

  Private Function TextOf(token As FileToken) As String
    ' Reads the token's bytes back as a document, so a test sees what SaveChanges wrote into the
    ' token.
    Using ms As New MemoryStream(token.GetBytesInMemory())
      Return New Aspose.Words.Document(ms).GetText()
    End Using
  End Function

  ''' <summary>An agenda of one meeting whose items the test gives as (id, parent, number, title, type).</summary>
  Private Function GenerateAgenda(header As String(), ParamArray items()() As Object) As String
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.HeaderAgenda), header)
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertSection), "{OutlineNum} {ItemTitle}")
    ' Sections show only their own number, while statements show the full number through their
    ' parent, e.g. "2.1".
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertStatement), "{OutlineNumFull} {ItemTitle}")
    Dim ds As New DB
    AddRow(ds.Agency, "AgencyID", 1, "AgencyName", "Test Agency")
    AddRow(ds.TemplateSet, "TemplateSetID", 100, "TemplateSetName", "Default", "MeetingGroupID", 1)
    AddRow(ds.Department, "DepartmentID", 1, "DepartmentName", "City Council", "DepartmentFormalName", "The City Council", "MeetingGroup", True, "TemplateSetID", 100)
    AddRow(ds.MeetingType, "MeetingTypeID", 1, "MeetingGroupID", 1, "MeetingTypeName", "Regular Meeting", "TemplateSetID", 100, "PublicMeeting", True)
    AddRow(ds.Meeting, "MeetingID", 1, "MeetingDate", New Date(2026, 3, 4, 18, 30, 0), "MeetingTypeID", 1, "DepartmentID", 1)
    AddRow(ds.Agenda, "AgendaID", 1, "MeetingID", 1, "OutlineFormatID", 10)
    For Each item In items
      ' Each item array maps to ID, parent ID, item number, title and item type, and its number is
      ' also used as its sort.
      AddRow(ds.AgendaItem, "AgendaItemID", item(0), "AgendaID", 1, "ParentItemID", item(1), "ItemNum", item(2), "Sort", item(2), "Title", item(3), "MinutesItemTypeID", CInt(item(4)))
    Next
    Dim dest = Path.Combine(mFolder, "agenda.docx")
    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Agenda, 1, New GenerateParams, ds)
    Return ReadDocxText(dest)
  End Function

  <Test>
  Public Sub MergeFieldsOfALoadedTemplateAreReplacedFromTheResolver()
    ' The fields carry an "EX-" prefix while the resolver's keys do not, so the expected output
    ' shows that lookup uses the name after the prefix; the Upper modifier turns the value to
    ' upper case.
    Dim token = TokenOf("Dear {EX-Name:Upper},", "Welcome to {EX-Place}.")
    Dim doc = New Generator(mRetriever).LoadDocument(token, Nothing)
    Dim resolver As New DictionaryMergeFieldResolver(New Dictionary(Of String, String) From {{"Name", "Ana"}, {"Place", "City Hall"}}, Nothing)

    doc.ReplaceMergeFields(Nothing, New MinuteTraqMisc.MergeFieldReplacer(resolver))
    ' SaveChanges writes the replaced text back into the token, and TextOf then reads it from
    ' there.
    doc.SaveChanges(Nothing)

    Dim text = TextOf(token)
    StringAssert.Contains("Dear ANA,", text)
    StringAssert.Contains("Welcome to City Hall.", text)
  End Sub

  <Test>
  Public Sub ATemplateHoldsItsListAndVariableBlocksByName()
    ' The template holds one List block and one Var block, each with a Name, and no Template
    ' block.
    Dim token = TokenOf("<Templates>", "<List Name=""votes"">", "{Voter}", "</List>", "<Var Name=""closing"">", "Respectfully", "</Var>", "</Templates>")
    Dim doc = CType(New Generator(mRetriever).LoadDocument(token, Nothing), AsposeMergeDocument)

    Assert.AreEqual({"votes"}, doc.GetLists().Select(Function(b) b.Name).ToArray())
    Assert.AreEqual({"closing"}, doc.GetVariables().Select(Function(b) b.Name).ToArray())
    ' List and Var blocks are kept apart from item templates, so the template collection stays
    ' empty.
    Assert.IsEmpty(doc.GetTemplates())
  End Sub

  <Test>
  Public Sub ItemsAreNumberedWithinTheirSection()
    ' Item 13 has parent 12, which is section 2, and item number 1, so its full outline number is
    ' 2.1.
    Dim text = GenerateAgenda({"Agenda"},
      {11, Nothing, 1, "Call to Order", MinutesItemType.Section},
      {12, Nothing, 2, "Reports", MinutesItemType.Section},
      {13, 12, 1, "Budget Report", MinutesItemType.Statement},
      {14, 12, 2, "Parks Report", MinutesItemType.Statement})

    StringAssert.Contains("1 Call to Order", text)
    StringAssert.Contains("2 Reports", text)
    StringAssert.Contains("2.1 Budget Report", text)
    StringAssert.Contains("2.2 Parks Report", text)
  End Sub

  <Test>
  Public Sub AWildcardFilterMatchesATitleWithPeriodsAndParentheses()
    ' The filter has a star followed by literal parentheses and a period; those must match as
    ' ordinary characters while the star matches any text.
    Dim text = GenerateAgenda({"Agenda", "<Templates>", "<Template Title=""Budget*(2026)."">", "Chosen {ItemTitle}", "</Template>", "</Templates>"},
      {11, Nothing, 1, "Budget Report (2026).", MinutesItemType.Statement})

    StringAssert.Contains("Chosen Budget Report (2026).", text)
  End Sub

  <Test>
  Public Sub AnEmptyClearLineFieldTakesItsLineAwayAndReplaceRewritesAValue()
    ' No clerk name is in the data, so the ClearLine field removes its whole line; Replace turns
    ' "Regular Meeting" into "Special Meeting".
    Dim text = GenerateAgenda({"Before", "{ClerkName:ClearLine}", "After {MeetType:Replace(Regular,Special)}"})

    ' Line endings are normalized to LF and the trailing break is dropped, so the paragraphs can
    ' be compared as an array.
    Dim lines = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).TrimEnd(vbLf(0)).Split(vbLf(0))
    Assert.AreEqual({"Before", "After Special Meeting"}, lines)
  End Sub

  <Test>
  Public Sub TakingOutABlockKeepsTheTextAfterItsEndTag()
    Dim doc As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(doc)
    builder.Writeln("<Var Name=""closing"">")
    builder.Writeln("Respectfully")
    builder.Write("</Var>")
    builder.Writeln(" Signed by the clerk")

    ' The block is extracted from a document whose end tag shares its paragraph with later text.
    Dim block = AsposeHelper.ExtractBlock(doc, "Var", True)

    StringAssert.Contains("Respectfully", block.Node.GetText())
    StringAssert.Contains("Signed by the clerk", doc.GetText())
    ' The block's content is removed from the document, while the text after the end tag stays.
    StringAssert.DoesNotContain("Respectfully", doc.GetText())
  End Sub

  <Test>
  Public Sub ABlockWithinALineHoldsOnlyTheTextBetweenItsTags()
    Dim doc As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(doc)
    builder.Writeln("Dear <Var Name=""first"">Ana</Var> and <Var Name=""second"">Bo</Var>,")

    ' With two inline blocks in one line, the first one, "first", is returned.
    Dim block = AsposeHelper.ExtractBlock(doc, "Var", False)

    Assert.AreEqual("first", block.Name)
    Assert.AreEqual("Ana", block.Node.GetText().Trim())
  End Sub

  <Test>
  Public Sub TextOfSeveralLinesIsWrittenWithoutBlankLinesBetween()
    Dim doc As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(doc)

    ' A CRLF inside the text becomes a paragraph break, and no empty paragraph is left between the
    ' two lines.
    AsposeHelper.DocumentWriteText(builder, Nothing, "Approved as read" & vbCrLf & "Carried unanimously")

    Dim lines = doc.GetText().Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).TrimEnd(vbLf(0)).Split(vbLf(0))
    Assert.AreEqual({"Approved as read", "Carried unanimously"}, lines)
  End Sub

End Class

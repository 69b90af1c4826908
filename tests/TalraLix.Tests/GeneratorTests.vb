Imports M2Common
Imports TalraLix

<TestFixture>
Public Class GeneratorTests

  Private mFolder As String
  Private mRetriever As TestRetriever
  Private mCache As DB
  Private mMaster As TestMaster

  <SetUp>
  Public Sub SetUp()
    mFolder = Path.Combine(Path.GetTempPath(), "TalraLixTests_" & Guid.NewGuid().ToString("N"))
    Directory.CreateDirectory(mFolder)
    mRetriever = New TestRetriever(mFolder)
    mCache = New DB
    mMaster = New TestMaster(mCache)
    Main.Initialize(Function() mMaster)
  End Sub

  <TearDown>
  Public Sub TearDown()
    Try
      Directory.Delete(mFolder, True)
    Catch
    End Try
  End Sub

  ''' <summary>One meeting (1) with its agenda (1) and minutes (1), two items each, in one template set.</summary>
  Private Function FillMeeting() As DB
    Dim ds As New DB
    AddRow(ds.Agency, "AgencyID", 1, "AgencyName", "Test Agency")
    AddRow(ds.TemplateSet, "TemplateSetID", 100, "TemplateSetName", "Default", "MeetingGroupID", 1)
    AddRow(ds.Department, "DepartmentID", 1, "DepartmentName", "City Council", "DepartmentFormalName", "The City Council", "MeetingGroup", True, "TemplateSetID", 100)
    AddRow(ds.MeetingType, "MeetingTypeID", 1, "MeetingGroupID", 1, "MeetingTypeName", "Regular Meeting", "TemplateSetID", 100, "PublicMeeting", True)
    AddRow(ds.Meeting, "MeetingID", 1, "MeetingDate", New Date(2026, 3, 4, 18, 30, 0), "MeetingTypeID", 1, "DepartmentID", 1)
    AddRow(ds.Agenda, "AgendaID", 1, "MeetingID", 1, "OutlineFormatID", 10)
    AddRow(ds.AgendaItem, "AgendaItemID", 11, "AgendaID", 1, "ItemNum", 1, "Sort", 1, "Title", "Call to Order", "MinutesItemTypeID", CInt(MinutesItemType.Section))
    AddRow(ds.AgendaItem, "AgendaItemID", 12, "AgendaID", 1, "ItemNum", 2, "Sort", 2, "Title", "Budget Report", "MinutesItemTypeID", CInt(MinutesItemType.Statement))
    Return ds
  End Function

  <Test>
  Public Sub GeneratesAnAgendaFromTheMeetingData()
    WriteTemplate(mRetriever.ItemTemplatePath(30), "{DocType} of the {MeetName}", "{MeetType}, {MeetDate:MMMM d, yyyy}")
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertSection), "{OutlineNum} {ItemTitle}")
    WriteTemplate(mRetriever.ItemTemplatePath(TemplateType.InsertStatement), "{OutlineNum} {ItemTitle}")
    Dim ds = FillMeeting()
    Dim dest = Path.Combine(mFolder, "agenda.docx")

    M2Generator.GenerateMinutesOrAgendaOrLetter(mRetriever, dest, TemplateSetDocType.Agenda, 1, New GenerateParams, ds)

    Dim text = ReadDocxText(dest)
    Console.WriteLine("[[" & text & "]]")
    StringAssert.Contains("Agenda of the The City Council", text)
    StringAssert.Contains("Regular Meeting, March 4, 2026", text)
    StringAssert.Contains("Call to Order", text)
    StringAssert.Contains("Budget Report", text)
  End Sub

End Class

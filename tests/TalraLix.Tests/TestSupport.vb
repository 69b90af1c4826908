Imports M2Common
Imports MinuteTraqMisc

''' <summary>
''' What the generator needs around it: the program's master data (agency settings and the cached
''' data set), a file retriever over a temporary folder, and rows made from name/value pairs.
''' </summary>
Friend Module TestSupport

  Friend Class TestAgencySettings
    Inherits AgencySettingsHelperBase
    ''' <summary>
    ''' Lookups ignore case, so a setting stored as "X" is found when read as "x". Tests can put
    ''' values here directly, and SetAgencySetting writes into the same map.
    ''' </summary>
    Public ReadOnly Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public Sub New(fnGetCache As Func(Of DB))
      MyBase.New(fnGetCache)
    End Sub
    ''' <summary>
    ''' When the name is present, its stored value is returned even if that value is Nothing.
    ''' Otherwise the caller's default is returned, so any setting a test has not set behaves like
    ''' an unset setting.
    ''' </summary>
    Protected Overrides Function GetAgencySetting(SettingName As String, Optional DefaultValue As Object = Nothing) As Object
      Dim v As Object = Nothing
      If Values.TryGetValue(SettingName, v) Then Return v
      Return DefaultValue
    End Function
    Protected Overrides Sub SetAgencySetting(SettingName As String, Value As Object)
      Values(SettingName) = Value
    End Sub
  End Class

  Friend Class TestMaster
    Inherits MasterData
    Private ReadOnly mSettings As TestAgencySettings
    Private ReadOnly mCache As DB
    Public Sub New(cache As DB)
      ' The base class and the settings helper both get a lambda that returns the same DB, so
      ' cached data a test adds is seen through either path.
      MyBase.New(Function() cache)
      mCache = cache
      mSettings = New TestAgencySettings(Function() cache)
    End Sub
    Public ReadOnly Property Settings As TestAgencySettings
      Get
        Return mSettings
      End Get
    End Property
    Public Overrides ReadOnly Property CurrentUser As CurrentUser
      Get
        ' No user is signed in, so code that reads CurrentUser gets Nothing.
        Return Nothing
      End Get
    End Property
    Public Overrides ReadOnly Property AgencySettings As AgencySettingsHelperBase
      Get
        Return mSettings
      End Get
    End Property
    Public Overrides Property CurrentMeetingGroupID As Integer
    Public Overrides ReadOnly Property CurrentAgency As DB_1_0.AgencyRow
      Get
        ' Returns the first Agency row of the cache, or Nothing while the test has added no Agency
        ' row.
        Return mCache.Agency.FirstOrDefault()
      End Get
    End Property
    Public Overrides ReadOnly Property WebURL As String
      Get
        Return "http://127.0.0.1/"
      End Get
    End Property
    Public Overrides ReadOnly Property ClientName As String
      Get
        Return "TalraLix.Tests"
      End Get
    End Property
    Public Overrides ReadOnly Property ClientVersion As Version
      Get
        Return New Version(1, 0)
      End Get
    End Property
    Public Overrides Function GetLocalPath(iDataFileType As M2Common.DataFileType, ID As Long, Optional FileFormat As String = Nothing) As String
      ' No local path is offered for any data file type.
      Return Nothing
    End Function
    Public Overrides ReadOnly Property MustAdjustTimes As Boolean
      Get
        Return False
      End Get
    End Property
    Public Overrides Sub OnDisposed()
    End Sub
  End Class

  ''' <summary>Files live in one temporary folder; template set items are "item{type}_{legiType}.docx".</summary>
  Friend Class TestRetriever
    Implements IGeneratorInterop
    ''' <summary>
    ''' Root for every path this retriever returns. Only GetTemplateSetItemPath checks whether a
    ''' file exists; the other path methods just build names.
    ''' </summary>
    Public ReadOnly Folder As String
    Public Sub New(folder As String)
      Me.Folder = folder
    End Sub
    Public Function ItemTemplatePath(templateType As Integer, Optional legiFileType As Integer = 0) As String
      Return Path.Combine(Folder, "item" & templateType & "_" & legiFileType & ".docx")
    End Function
    Public Sub RegisterGenerator(oGenerator As IGenerator) Implements IGeneratorInterop.RegisterGenerator
    End Sub
    Public Function CreateTempFile(sFormat As String, sPrefix As String) As String Implements IGeneratorInterop.CreateTempFile
      ' A GUID without dashes keeps each temp name unique. A leading dot on the format is trimmed,
      ' so ".pdf" and "pdf" both give prefix{guid}.pdf.
      Return Path.Combine(Folder, sPrefix & Guid.NewGuid().ToString("N") & "." & sFormat.TrimStart("."c))
    End Function
    Public Function GetResolutionPath(iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionPath
      Return Path.Combine(Folder, "res" & iResolutionID & ".docx")
    End Function
    Public Function GetResolutionCommentsPath(iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionCommentsPath
      Return Path.Combine(Folder, "rescomments" & iResolutionID & ".docx")
    End Function
    Public Function GetResolutionDiscussionPath(iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionDiscussionPath
      Return Path.Combine(Folder, "resdiscussion" & iResolutionID & ".docx")
    End Function
    Public Function GetContentFilePath(iContentFileID As Integer, sFormat As String) As String Implements IGeneratorInterop.GetContentFilePath
      Return Path.Combine(Folder, "content" & iContentFileID & "." & sFormat)
    End Function
    Public Function GetLegalNoticePath(iLegalNoticeID As Integer) As String Implements IGeneratorInterop.GetLegalNoticePath
      Return Path.Combine(Folder, "legalnotice" & iLegalNoticeID & ".docx")
    End Function
    Public Function GetTemplateSetItemPath(TemplateType As Integer, Optional iLegiFileType As Integer = 0) As String Implements IGeneratorInterop.GetTemplateSetItemPath
      ' Tries the file for the given legiFileType first, then falls back to the type's file with
      ' 0. For example, type 5 with legiFileType 2 tries item5_2.docx, then item5_0.docx. If
      ' neither exists it returns an empty string.
      Dim p = ItemTemplatePath(TemplateType, iLegiFileType)
      If Not File.Exists(p) Then p = ItemTemplatePath(TemplateType, 0)
      Return If(File.Exists(p), p, "")
    End Function
    Public Function GetTemplatePath(iTemplateID As Long) As String Implements IGeneratorInterop.GetTemplatePath
      Return Path.Combine(Folder, "template" & iTemplateID & ".docx")
    End Function
    Public Function GetMinutesItemCachedFilePath(ID As Long, Optional FileFormat As String = Nothing) As String Implements IGeneratorInterop.GetMinutesItemCachedFilePath
      ' When no format is given, the cached file name ends in .docx.
      Return Path.Combine(Folder, "minutesitem" & ID & "." & If(FileFormat, "docx"))
    End Function
    Public Function GetPacketHeaderPath(TemplateSetDocType As Integer, id As Long) As String Implements IGeneratorInterop.GetPacketHeaderPath
      Return Path.Combine(Folder, "packetheader" & TemplateSetDocType & "_" & id & ".pdf")
    End Function
    ''' <summary>
    ''' The snapshot table is not consulted; the name depends only on the ID.
    ''' </summary>
    Public Function GetSnapshotPath(iSnapshotID As Long, dtSnapshots As DataTable) As String Implements IGeneratorInterop.GetSnapshotPath
      Return Path.Combine(Folder, "snapshot" & iSnapshotID & ".pdf")
    End Function
    Public Function GetDataFilePath(DataFileType As Integer, id As Long, FileFormat As String) As String Implements IGeneratorInterop.GetDataFilePath
      Return Path.Combine(Folder, "data" & DataFileType & "_" & id & "." & FileFormat)
    End Function
    Public Function GetTempWorkFilePath(sFilename As String) As String Implements IGeneratorInterop.GetTempWorkFilePath
      Return Path.Combine(Folder, sFilename)
    End Function
    Public Function ResolutionGet(iResolutionID As Integer) As DB Implements IGeneratorInterop.ResolutionGet
      ' Each call returns a new DB with no rows added.
      Return New DB
    End Function
    Public Function TemplateGet(iTemplateID As Integer, TemplateType As String) As DB Implements IGeneratorInterop.TemplateGet
      Return New DB
    End Function
    ''' <summary>
    ''' Progress calls and document opening are accepted and ignored, so generation runs without any
    ''' UI.
    ''' </summary>
    Public Sub ProgressBegin(sMessage As String) Implements IGeneratorInterop.ProgressBegin
    End Sub
    Public Sub ProgressUpdate(iPercentage As Integer) Implements IGeneratorInterop.ProgressUpdate
    End Sub
    Public Sub ProgressEnd() Implements IGeneratorInterop.ProgressEnd
    End Sub
    Public Sub OpenDocument(path As String) Implements IGeneratorInterop.OpenDocument
    End Sub
    Public Function GetNewAPIData() As NewApiModelsForOldGenerator Implements IGeneratorInterop.GetNewAPIData
      ' No new-API data is supplied.
      Return Nothing
    End Function
  End Class

  ''' <summary>
  ''' Adds a row with the given column values; other columns that allow no null get their type's
  ''' empty value.
  ''' </summary>
  Friend Function AddRow(table As DataTable, ParamArray values() As Object) As DataRow
    ' The values alternate column name and value, so their count must be even. For example,
    ' AddRow(t, "Name", "A", "ID", 3) sets two columns. A Nothing value is stored as DBNull.
    Dim row = table.NewRow()
    For i = 0 To values.Length - 1 Step 2
      row(CStr(values(i))) = If(values(i + 1), DBNull.Value)
    Next
    ' Fills columns that the caller left null but that disallow nulls, so that Rows.Add does not
    ' reject the row. Auto-increment columns are skipped because the table assigns their values
    ' itself.
    For Each col As DataColumn In table.Columns
      If Not col.AllowDBNull AndAlso row.IsNull(col) AndAlso Not col.AutoIncrement Then
        If col.DataType Is GetType(String) Then
          row(col) = ""
        ElseIf col.DataType Is GetType(Date) Then
          row(col) = New Date(2026, 1, 1)
        ElseIf col.DataType Is GetType(Boolean) Then
          row(col) = False
        ElseIf col.DataType Is GetType(Guid) Then
          ' Guid columns get a fresh value rather than Guid.Empty, so rows added this way never
          ' share a value.
          row(col) = Guid.NewGuid()
        ElseIf col.DataType.IsValueType Then
          ' Any other value type gets its default value, for example 0 for Integer. Reference
          ' types other than String are left as they are.
          row(col) = Activator.CreateInstance(col.DataType)
        End If
      End If
    Next
    table.Rows.Add(row)
    Return row
  End Function

  ''' <summary>A .docx template holding the given paragraphs, written through the Aspose builder.</summary>
  Friend Sub WriteTemplate(filePath As String, ParamArray paragraphs() As String)
    Dim doc As New Aspose.Words.Document()
    Dim builder As New Aspose.Words.DocumentBuilder(doc)
    For Each p In paragraphs
      ' Each string becomes its own paragraph.
      builder.Writeln(p)
    Next
    ' The file is saved as Docx whatever extension the file name has.
    doc.Save(filePath, Aspose.Words.SaveFormat.Docx)
  End Sub

  Friend Function ReadDocxText(filePath As String) As String
    Return New Aspose.Words.Document(filePath).GetText()
  End Function

  Friend Function ReadPdfText(filePath As String) As String
    Using pdf = UglyToad.PdfPig.PdfDocument.Open(filePath)
      ' Page texts are joined with a line feed so that text from consecutive pages does not run
      ' together. The string is built before Using closes the document.
      Return String.Join(vbLf, pdf.GetPages().Select(Function(p) p.Text))
    End Using
  End Function

  Friend Function PdfPageCount(filePath As String) As Integer
    Using pdf = UglyToad.PdfPig.PdfDocument.Open(filePath)
      Return pdf.NumberOfPages
    End Using
  End Function

End Module

''' <summary>
''' A fresh temporary template folder, retriever and master for each test, deleted afterwards.
''' </summary>
Public MustInherit Class TemplateFolderFixture

  Friend mFolder As String
  Friend mRetriever As TestRetriever
  Friend mMaster As TestMaster

  <SetUp>
  Public Sub SetUp()
    ' A GUID in the folder name keeps each test's files apart from those of every other test.
    mFolder = Path.Combine(Path.GetTempPath(), "TalraLixTests_" & Guid.NewGuid().ToString("N"))
    Directory.CreateDirectory(mFolder)
    mRetriever = New TestRetriever(mFolder)
    ' Each test gets a new DB, so rows added in one test never reach the next.
    mMaster = New TestMaster(New DB)
    ' The lambda reads mMaster when it is called, so code under test always sees the master of the
    ' current test.
    Main.Initialize(Function() mMaster)
  End Sub

  <TearDown>
  Public Sub TearDown()
    ' Any exception from the delete is swallowed, so cleanup never fails a test.
    Try
      Directory.Delete(mFolder, True)
    Catch
    End Try
  End Sub

End Class

' Tests FileToken and FileTokenUtil against real files in a fresh temp folder for each test. SetUp
' makes a new TempFolderFileHelper and installs it as TestHelper.LocalFileService, which is shared
' state that each SetUp replaces; TearDown deletes the folder. Tokens come from a record, a legacy
' DataFile, a DataRow or direct construction. The tests then check the token's type and value, the
' bytes it opens to, how FileTokenUtil moves it to disk and logs the move, and when a local copy
' counts as up to date.
Imports System.IO
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums

''' <summary>
''' File tokens: where a record's file is found (on disk, in memory, among uploads), how it is
''' opened, moved to its place and judged up to date.
''' </summary>
<TestFixture>
Public Class FileTokenTests

    Private mFiles As TempFolderFileHelper

    ''' <summary>
    ''' Records each logger call as a short line holding only file names, so the assertions do not
    ''' depend on the temp folder's path.
    ''' </summary>
    Private Class RecordingLogger
        Implements IFileTransactionLogger
        Public ReadOnly Lines As New List(Of String)
        Public Sub LogMove(sourcePath As String, destinationPath As String) Implements IFileTransactionLogger.LogMove
            Lines.Add("Moved " & Path.GetFileName(sourcePath) & " " & Path.GetFileName(destinationPath))
        End Sub
        Public Sub LogDelete(path As String) Implements IFileTransactionLogger.LogDelete
            Lines.Add("Deleted " & IO.Path.GetFileName(path))
        End Sub
        Public Sub LogUpdate(path As String) Implements IFileTransactionLogger.LogUpdate
            Lines.Add("Updated " & IO.Path.GetFileName(path))
        End Sub
        Public Sub WriteLogToDisk() Implements IFileTransactionLogger.WriteLogToDisk
        End Sub
    End Class

    <SetUp>
    Public Sub CreateDataFolder()
        mFiles = New TempFolderFileHelper
        TestHelper.LocalFileService = mFiles
    End Sub

    <TearDown>
    Public Sub RemoveDataFolder()
        mFiles.Dispose()
    End Sub

    <Test>
    Public Sub ASavedFileOfARecordOpensFromItsDataFolder()
        Dim record As New RecordWithFile With {.ID = 42,
            .File = New DataFile With {.DataFileType = DataFileType.ResolutionBody, .Format = "txt", .Updated = Date.Now}}
        ' The Updated stamp marks the file as saved, and the file written at the helper's data
        ' path is what the disk token must open.
        File.WriteAllText(mFiles.GetDataFilePath(DataFileType.ResolutionBody, 42, "txt"), "Be it resolved")

        Dim token As FileToken = FileToken.FromEntity(record, DataFileType.ResolutionBody)

        Assert.AreEqual(FileTokenType.Disk, token.TokenType)
        ' A disk token's Value is the record ID as text.
        Assert.AreEqual("42", token.Value)
        TestHelper.AssertFileTokenStreamEquals(token, "Be it resolved")
    End Sub

    <Test>
    Public Sub ARecordWithoutASavedFileGivesNoToken()
        Dim neverSaved As New RecordWithFile With {.ID = 42,
            .File = New DataFile With {.DataFileType = DataFileType.ResolutionBody, .Format = "txt"}}

        ' With no Updated stamp nothing was saved, so there is no token; asking for a type that
        ' the record does not hold also gives Nothing.
        Assert.IsNull(FileToken.FromEntity(neverSaved, DataFileType.ResolutionBody))
        Assert.IsNull(FileToken.FromEntity(neverSaved, DataFileType.ResolutionComments))
    End Sub

    <Test>
    Public Sub LegacyBytesOfAFileAreKeptInMemory()
        Dim legacy As New DataFile With {.DataFileType = DataFileType.MinutesItem, .Format = "txt",
                                         .FileDataForLegacyUse = M2Common.Util.StringToFileData("Old minutes")}

        ' Bytes held in FileDataForLegacyUse make a memory token, which has no path on disk.
        Dim token As New FileToken(legacy)

        Assert.AreEqual(FileTokenType.Memory, token.TokenType)
        TestHelper.AssertFileTokenStreamEquals(token, "Old minutes")
        Assert.IsNull(FileTokenUtil.GetTokenLocalPath(mFiles, token))
    End Sub

    <Test>
    Public Sub OnlyAnInMemoryTokenHandsOutItsBytes()
        Dim token As New FileToken(DataFileType.Attachment) With {.TokenType = FileTokenType.Disk, .Value = "7"}

        ' NUnit's Assert.Throws matches the exact type, so GetBytesInMemory on a token that is not
        ' in memory must throw a plain Exception, not a subclass.
        Assert.Throws(Of Exception)(Sub() token.GetBytesInMemory())
    End Sub

    <Test>
    Public Sub ARowWithFileDataGivesAnInMemoryToken()
        Dim table As New DataTable
        ' FromDataRow reads the columns named FileData and FileFormat plus the given suffix, here
        ' "Comments"; a DBNull data column gives Nothing instead of a token.
        table.Columns.Add("FileDataComments", GetType(Byte()))
        table.Columns.Add("FileFormatComments", GetType(String))
        Dim withData As DataRow = table.Rows.Add(M2Common.Util.StringToFileData("Noted"), "txt")
        Dim without As DataRow = table.Rows.Add(DBNull.Value, DBNull.Value)

        Dim token As FileToken = FileToken.FromDataRow(5, DataFileType.ResolutionComments, withData, "Comments")

        Assert.AreEqual("txt", token.Format)
        TestHelper.AssertFileTokenStreamEquals(token, "Noted")
        Assert.IsNull(FileToken.FromDataRow(6, DataFileType.ResolutionComments, without, "Comments"))
    End Sub

    <Test>
    Public Sub AnUploadIsMovedIntoPlaceAndLogged()
        File.WriteAllText(mFiles.GetTempFilePath("upload1", "pdf"), "%PDF")
        Dim token As New FileToken(DataFileType.Attachment) With {.TokenType = FileTokenType.Uploads, .Value = "upload1", .Format = "pdf"}
        Dim destination As String = mFiles.GetDataFilePath(DataFileType.Attachment, 3, "pdf")
        Dim logger As New RecordingLogger

        ' WriteAllText writes UTF-8 without a byte order mark, so "%PDF" is 4 bytes; the length is
        ' read from the upload file before it is moved.
        Assert.AreEqual(4, FileTokenUtil.GetTokenDataLength(mFiles, token))
        ' The move takes the temp file away from its place: the source must be gone afterwards,
        ' and the log names the source and destination files.
        FileTokenUtil.MoveTokenToDisk(mFiles, token, destination, logger)

        Assert.AreEqual("%PDF", File.ReadAllText(destination))
        Assert.IsFalse(File.Exists(mFiles.GetTempFilePath("upload1", "pdf")))
        Assert.AreEqual({"Moved upload1.pdf Attachment_3.pdf"}, logger.Lines)
    End Sub

    <Test>
    Public Sub AnInMemoryTokenIsWrittenOutButAnEmptyOneLeavesNoFile()
        Dim memory As New FileToken(DataFileType.Attachment)
        memory.SetData(New MemoryStream(M2Common.Util.StringToFileData("Exhibit A")))
        Dim destination As String = mFiles.GetDataFilePath(DataFileType.Attachment, 8, "txt")
        Dim logger As New RecordingLogger

        ' A memory token is written rather than moved, so the log shows an update of the
        ' destination.
        FileTokenUtil.MoveTokenToDisk(mFiles, memory, destination, logger)
        Assert.AreEqual("Exhibit A", File.ReadAllText(destination))
        Assert.AreEqual({"Updated Attachment_8.txt"}, logger.Lines)

        ' An empty token written over an existing file deletes that file rather than leaving a
        ' zero-length file.
        File.WriteAllBytes(destination, New Byte() {})
        FileTokenUtil.MoveTokenToDisk(mFiles, FileToken.CreateEmpty(DataFileType.Attachment), destination, logger)
        Assert.IsFalse(File.Exists(destination))
    End Sub

    ''' <summary>An in-memory token written over an older, longer file leaves none of the old file's tail.</summary>
    <Test>
    Public Sub AnInMemoryTokenWrittenOverALongerFileReplacesItWhole()
        Dim destination As String = mFiles.GetDataFilePath(DataFileType.Attachment, 9, "txt")
        File.WriteAllText(destination, "Exhibit A, second draft")
        Dim memory As New FileToken(DataFileType.Attachment)
        memory.SetData(New MemoryStream(M2Common.Util.StringToFileData("Exhibit A")))

        ' The old text is longer than the new, so any leftover tail would show; the file must be
        ' replaced whole, not overwritten byte by byte from the start.
        FileTokenUtil.MoveTokenToDisk(mFiles, memory, destination, New RecordingLogger)

        Assert.AreEqual("Exhibit A", File.ReadAllText(destination))
    End Sub

    <Test>
    Public Sub ABigFileIsFoundUnderTheBigFileFolder()
        Dim token As New FileToken(DataFileType.Media) With {.TokenType = FileTokenType.BigFile, .Value = "council.mp4"}
        ' A BigFile token's Value is a file name inside the BigFile data folder.
        File.WriteAllText(mFiles.GetDataFolder(DataFileType.BigFile, 0) & "council.mp4", "video")

        TestHelper.AssertFileTokenStreamEquals(token, "video")
    End Sub

    <Test>
    Public Sub ALocalCopyOlderThanTheRecordIsStale()
        Dim path As String = mFiles.GetDataFilePath(DataFileType.Agenda, 11, "pdf")
        File.WriteAllText(path, "agenda")
        File.SetLastWriteTime(path, New Date(2024, 5, 1))
        Dim token As New FileToken(DataFileType.Agenda) With {.TokenType = FileTokenType.Disk, .Value = "11", .Format = "pdf"}

        ' Up to date means the file's last write time is not before Updated: a record one day
        ' newer makes the copy stale, an equal time passes, and a missing Updated stamp never
        ' passes.
        token.Updated = New Date(2024, 5, 2)
        Assert.IsFalse(FileTokenUtil.IsFileUpToDate(mFiles, token))
        token.Updated = New Date(2024, 5, 1)
        Assert.IsTrue(FileTokenUtil.IsFileUpToDate(mFiles, token))
        token.Updated = Nothing
        Assert.IsFalse(FileTokenUtil.IsFileUpToDate(mFiles, token))
    End Sub

    <Test>
    Public Sub ACachedUploadIsStampedWithTheRecordTimeButNeedsASavedRecord()
        Dim upload As String = mFiles.GetTempFilePath("scan.pdf")
        File.WriteAllText(upload, "scan")
        Dim token As New FileToken(DataFileType.Document) With {.Format = "pdf", .Updated = New Date(2024, 1, 15, 9, 0, 0)}

        ' Caching needs a saved record: ID 0 throws a plain Exception, while ID 21 stores the
        ' upload stamped with the token's Updated time.
        Assert.Throws(Of Exception)(Sub() LocalFileHelperExtensions.CacheUploadedFile(mFiles, token, 0, upload))
        LocalFileHelperExtensions.CacheUploadedFile(mFiles, token, 21, upload)

        ' The cached copy counts as up to date only for the record it was cached for, since record
        ' 22 has no local file.
        Assert.IsTrue(LocalFileHelperExtensions.IsLocalFileUpToDate(mFiles, token, 21))
        Assert.IsFalse(LocalFileHelperExtensions.IsLocalFileUpToDate(mFiles, token, 22))
    End Sub
End Class

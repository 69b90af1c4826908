' Keeps a local disk cache of file data exchanged with the service, and moves large files through
' events instead of as inline bytes. GetCachedFilePath maps each file type and ID to a file under
' CachePath. Freshness is judged by the file's last-write time: SaveCachedFile sets it to the
' row's update stamp, and GetBigFileIfNeeded and GetBigFileIfNeededMulti compare against it. File
' data is either raw bytes or a short ASCII pointer made of BigFileFlag plus a local path;
' GetFileDataType and BigFileDataToPath tell them apart, and the download and upload paths raise
' BigFileNeeded, BigFileUpload and their Multi forms so handlers can move the pointed-to files.
' The web reference wrappers merge each service result into the cache through CacheMerge.
Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

#Region " Cache Functions "

    ''' <summary>
    ''' Builds the path as CachePath plus a per-type folder, passed through VerifyDir with True on
    ''' every call, then the ID and an optional extension. The extension is given without a dot,
    ''' which is added here; Nothing or an empty string gives no extension. Example: MinutesFile, ID
    ''' 42, FileFormat "pdf" yields the Minutes folder path followed by 42.pdf. Any type without a
    ''' case here throws, including the header and meta types that UseBigFilesFor accepts.
    ''' </summary>
    Public Function GetCachedFilePath(ByVal FileType As M2Common.DataFileType, ByVal ID As Long, Optional ByVal FileFormat As String = Nothing) As String
        ' Turning Nothing into an empty string lets the Length test below run without a null
        ' check.
        If FileFormat Is Nothing Then FileFormat = String.Empty
        If FileFormat.Length > 0 Then FileFormat = "." & FileFormat
        Select Case FileType
            Case _
            M2Common.DataFileType.AgendaFile : Return M2Common.Util.VerifyDir(CachePath & "Agendas\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.BoardAgenda : Return M2Common.Util.VerifyDir(CachePath & "Board Agendas\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.StaffAgenda : Return M2Common.Util.VerifyDir(CachePath & "Staff Agendas\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.AgendaItemFile : Return M2Common.Util.VerifyDir(CachePath & "Agenda Item\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.AttachmentFile : Return M2Common.Util.VerifyDir(CachePath & "Attachments\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.CommunicationFile : Return M2Common.Util.VerifyDir(CachePath & "Communications\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.ContentFile : Return M2Common.Util.VerifyDir(CachePath & "Content Files\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.DocumentFile : Return M2Common.Util.VerifyDir(CachePath & "Documents\", True) & ID & FileFormat
            ' Folder names do not follow the enum names: ImportFile goes under Revisions, and
            ' TempVersionFile goes under Temp ImportExport.
            Case _
            M2Common.DataFileType.ImportFile : Return M2Common.Util.VerifyDir(CachePath & "Revisions\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.LegalNoticeFile : Return M2Common.Util.VerifyDir(CachePath & "Legal Notices\", True) & ID & FileFormat
            ' LinkFile uses the Media folder, while MediaFile uses a separate MediaFile folder, so
            ' the two types never share files.
            Case _
            M2Common.DataFileType.LinkFile : Return M2Common.Util.VerifyDir(CachePath & "Media\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.MediaFile : Return M2Common.Util.VerifyDir(CachePath & "MediaFile\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.MediaEventDocs : Return M2Common.Util.VerifyDir(CachePath & "Media Event Docs\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.MinutesFile : Return M2Common.Util.VerifyDir(CachePath & "Minutes\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.BoardMinutes : Return M2Common.Util.VerifyDir(CachePath & "Board Minutes\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.StaffMinutes : Return M2Common.Util.VerifyDir(CachePath & "Staff Minutes\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.MinutesItemFile : Return M2Common.Util.VerifyDir(CachePath & "Minutes Item\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.PublicAgendaFile : Return M2Common.Util.VerifyDir(CachePath & "Public Agendas\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.PublicMinutesFile : Return M2Common.Util.VerifyDir(CachePath & "Public Minutes\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.ResolutionFile : Return M2Common.Util.VerifyDir(CachePath & "Resolutions\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.ResolutionCommentFile : Return M2Common.Util.VerifyDir(CachePath & "Resolution Comments\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.ResolutionDiscussionFile : Return M2Common.Util.VerifyDir(CachePath & "Resolution Discussion\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.SnapshotFile : Return M2Common.Util.VerifyDir(CachePath & "Snapshots\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.TaskFile : Return M2Common.Util.VerifyDir(CachePath & "Tasks\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.TemplateFile : Return M2Common.Util.VerifyDir(CachePath & "Templates\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.TemplateItemFile : Return M2Common.Util.VerifyDir(CachePath & "Template Set Items\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.TempVersionFile : Return M2Common.Util.VerifyDir(CachePath & "Temp ImportExport\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.DocumentPrintouts : Return M2Common.Util.VerifyDir(CachePath & "Document Printouts\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.UserLetter : Return M2Common.Util.VerifyDir(CachePath & "Letters\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.ResolutionPrintouts : Return M2Common.Util.VerifyDir(CachePath & "Resolution Printouts\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.SpeakerSignupItemAgendaComments : Return M2Common.Util.VerifyDir(CachePath & "SpeakerSignupItemAgendaComments\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.SpeakerSignupItemMinutesComments : Return M2Common.Util.VerifyDir(CachePath & "SpeakerSignupItemMinutesComments\", True) & ID & FileFormat
            Case _
            M2Common.DataFileType.TallerioVideo : Return M2Common.Util.VerifyDir(CachePath & "TallerioVideo\", True) & ID & FileFormat
            Case Else : Throw New Exception("Invalid Document Type passed to GetCachedFilePath.")
        End Select
    End Function

    ''' <summary>
    ''' For big-file types the local file is not consulted, and a fixed far-future date, later than
    ''' any real stamp, is returned. Otherwise a missing file gives a date just after
    ''' DateTime.MinValue, earlier than any real stamp.
    ''' </summary>
    Public Function GetCachedFileDate(ByVal FileType As M2Common.DataFileType, ByVal ID As Long) As DateTime
        ' The path is resolved without FileFormat, so only files cached without an extension are
        ' found here.
        Dim sFilePath As String = GetCachedFilePath(FileType, ID)
        If UseBigFilesFor(FileType) Then
            Return #12/30/9999#
        ElseIf IO.File.Exists(sFilePath) Then
            Return IO.File.GetLastWriteTime(sFilePath)
        Else
            Return #1/2/0001#
        End If
    End Function

    ''' <summary>
    ''' Pushes the file bytes of every selected row into the cache, then asks for downloads of rows
    ''' that carry only an update stamp.
    ''' </summary>
    Private Sub SaveCachedFiles(ByVal FileType As M2Common.DataFileType, ByVal dsReturn As DataSet, _
            ByVal TableName As String, Optional ByVal FileDataColumn As String = "FileData", _
            Optional ByVal FileUpdatedColumn As String = "FileUpdated", _
            Optional ByVal IDColumn As String = Nothing, Optional ByVal Filter As String = Nothing)
        ' Unlike UpdateCachedFileDateTimes there is no Nothing check, so the table must exist in
        ' dsReturn.
        Dim dTable As DataTable = dsReturn.Tables(TableName)
        If IDColumn Is Nothing Then
            ' With no IDColumn given, the ID comes from the primary key, which must have exactly
            ' one column; composite or missing keys throw.
            If dTable.PrimaryKey.Length <> 1 Then Throw New Exception("This function only works with tables with a single field as the primary key.")
            IDColumn = dTable.PrimaryKey(0).ColumnName
        End If

        Dim aMultiRows As New List(Of DataRow)

        ' Select with a Nothing filter returns all current rows; a filter narrows which rows are
        ' cached.
        For Each dRow As DataRow In dTable.Select(Filter)
            If dRow.IsNull(FileDataColumn) = False Then
                ' The file is written to the cache and FileData is cleared, so the dataset no
                ' longer carries the bytes.
                ' A table without an update stamp (FileUpdatedColumn Nothing) keeps the time of writing.
                SaveCachedFile(FileType, dRow(IDColumn), DirectCast(dRow(FileDataColumn), Byte()), If(FileUpdatedColumn Is Nothing, Now, dRow(FileUpdatedColumn)))
                ' Assigning DBNull is a change to the row, so an Unchanged row becomes Modified in
                ' the dataset.
                dRow(FileDataColumn) = System.DBNull.Value
            ElseIf FileUpdatedColumn IsNot Nothing AndAlso dRow.IsNull(FileUpdatedColumn) = False Then
                ' Rows with no bytes but with a stamp become download candidates;
                ' GetBigFileIfNeededMulti decides from the stamp which of them are stale.
                aMultiRows.Add(dRow)
            End If
        Next

        ' This is called even when no rows were collected. It returns at once for non-big-file
        ' types, but otherwise still raises its event.
        GetBigFileIfNeededMulti(FileType, aMultiRows.ToArray, IDColumn, FileUpdatedColumn)
    End Sub

    ''' <summary>
    ''' Writes one cache file and stamps its last-write time with Updated, the value the freshness
    ''' checks later compare. Pointer data copies the referenced local file over the cache path, and
    ''' raw bytes are written directly. Nothing (FileDataType.None) writes nothing, yet an existing
    ''' cached file still gets the new timestamp.
    ''' </summary>
    Private Sub SaveCachedFile(ByVal FileType As M2Common.DataFileType, _
            ByVal ID As Long, ByVal FileData As Byte(), ByVal Updated As Date)
        Dim sFilePath As String = GetCachedFilePath(FileType, ID)

        ' The read-only flag is cleared first because overwriting a read-only file fails; errors
        ' here are ignored and left for the write to report.
        Try
            If IO.File.Exists(sFilePath) Then
                Dim info As New IO.FileInfo(sFilePath)
                If info.IsReadOnly Then info.IsReadOnly = False
            End If
        Catch ex As Exception : End Try

        Select Case GetFileDataType(FileData)
            Case _
            FileDataType.BigFile
                ' Overwrite is True, so an older cached copy is replaced. If the pointer cannot be
                ' decoded, BigFileDataToPath returns Nothing and Copy throws.
                IO.File.Copy(BigFileDataToPath(FileData), sFilePath, True)
            Case _
            FileDataType.BLOB
                M2Common.Util.WriteBinaryFile(sFilePath, FileData)
        End Select

        ' This check is repeated after writing because File.Copy carries over the source file's
        ' attributes, so a read-only source would give a read-only cache file.
        Try
            Dim info As New IO.FileInfo(sFilePath)
            If info.IsReadOnly Then info.IsReadOnly = False
        Catch ex As Exception : End Try


        ' The existence check covers the None case, where nothing may have been written. The
        ' freshness checks require exact equality with the row stamp, so this stamp is what makes
        ' the file count as current.
        If IO.File.Exists(sFilePath) Then IO.File.SetLastWriteTime(sFilePath, Updated)
    End Sub

    ''' <summary>
    ''' Rewrites cache files from file bytes in dsFileData, using the ID and FileUpdated stamp of
    ''' the matching row in dsReturn. A missing table in either set ends the call quietly.
    ''' </summary>
    Private Sub UpdateCachedFileDateTimes(ByVal FileType As M2Common.DataFileType, ByVal dsFileData As DataSet, ByVal dsReturn As DataSet, ByVal TableName As String, Optional ByVal FileDataColumn As String = "FileData", Optional ByVal FileUpdatedColumn As String = "FileUpdated", Optional ByVal IDColumn As String = Nothing)
        Dim dTable As DataTable = dsReturn.Tables(TableName)
        If dTable Is Nothing Then Exit Sub
        Dim dFileTable As DataTable = dsFileData.Tables(TableName)
        If dFileTable Is Nothing Then Exit Sub
        If IDColumn Is Nothing Then
            If dTable.PrimaryKey.Length <> 1 Then Throw New Exception("This function only works with tables with a single field as the primary key.")
            IDColumn = dTable.PrimaryKey(0).ColumnName
        End If
        Dim dRow, dFileRow As DataRow
        For iCtr As Integer = 0 To dTable.Rows.Count - 1
            dRow = dTable.Rows(iCtr)
            ' Rows.Find needs dFileTable to have a primary key, or it throws.
            dFileRow = dFileTable.Rows.Find(dRow(IDColumn))
            ' When the key is not found, the row at the same position is used, which relies on
            ' both tables listing their rows in the same order. Example: return row 2 with ID 15
            ' not found in the file table takes file row 2, and that row's bytes are cached under
            ' ID 15.
            If dFileRow Is Nothing AndAlso iCtr < dFileTable.Rows.Count Then dFileRow = dFileTable.Rows(iCtr)
            ' The cache file is named by the returned row's ID and stamped with the returned row's
            ' FileUpdated, not with values from the file row.
            If (dFileRow Is Nothing) = False AndAlso dFileRow.IsNull(FileDataColumn) = False Then SaveCachedFile(FileType, dRow(IDColumn), DirectCast(dFileRow(FileDataColumn), Byte()), dRow(FileUpdatedColumn))
        Next
    End Sub

    ''' <summary>
    ''' Does the same job as UpdateCachedFileDateTimes, but pairs an unmatched row by its original
    ''' key instead of by position.
    ''' </summary>
    Private Sub UpdateCachedFileDateTimesFixed(ByVal FileType As M2Common.DataFileType, ByVal dsFileData As DataSet, ByVal dsReturn As DataSet, ByVal TableName As String, Optional ByVal FileDataColumn As String = "FileData", Optional ByVal FileUpdatedColumn As String = "FileUpdated", Optional ByVal IDColumn As String = Nothing)
        Dim dTable As DataTable = dsReturn.Tables(TableName)
        If dTable Is Nothing Then Exit Sub
        Dim dFileTable As DataTable = dsFileData.Tables(TableName)
        If dFileTable Is Nothing Then Exit Sub
        If IDColumn Is Nothing Then
            If dTable.PrimaryKey.Length <> 1 Then Throw New Exception("This function only works with tables with a single field as the primary key.")
            IDColumn = dTable.PrimaryKey(0).ColumnName
        End If
        Dim dRow, dFileRow As DataRow
        For iCtr As Integer = 0 To dTable.Rows.Count - 1
            dRow = dTable.Rows(iCtr)
            dFileRow = dFileTable.Rows.Find(dRow(IDColumn))
            ' Only rows that have an Original version, so not newly added ones, get this fallback.
            ' It looks for a file row whose ID equals the returned row's original ID and that is
            ' not Added, Detached or Deleted. CDec lets IDs of different numeric types compare by
            ' value. Example: a return row whose key changed from 7 to 12 matches an unchanged
            ' file row with ID 7, and the file is cached under 12. No match leaves dFileRow as
            ' Nothing, and the row is skipped.
            If dFileRow Is Nothing AndAlso dRow.HasVersion(DataRowVersion.Original) Then dFileRow = (From row In dFileTable.Select()
                                                                                                    Where CDec(dRow(IDColumn, DataRowVersion.Original)) = CDec(row(IDColumn)) _
                                                                                                        AndAlso Not (row.RowState = DataRowState.Added Or
                                                                                                            row.RowState = DataRowState.Detached Or row.RowState = DataRowState.Deleted)).FirstOrDefault
            If (dFileRow Is Nothing) = False AndAlso dFileRow.IsNull(FileDataColumn) = False Then SaveCachedFile(FileType, dRow(IDColumn), DirectCast(dFileRow(FileDataColumn), Byte()), dRow(FileUpdatedColumn))
        Next
    End Sub

#End Region

#Region " Big File Functions "

    ''' <summary>
    ''' Decides whether a type travels as a pointer to a local file rather than as inline bytes.
    ''' With BigFilesEnabled off, no type does. Otherwise only the listed types do, so the big-file
    ''' functions here do nothing for ContentFile, MediaFile, TaskFile, UserLetter and the other
    ''' unlisted types.
    ''' </summary>
    Private Function UseBigFilesFor(ByVal FileType As M2Common.DataFileType) As Boolean
        If BigFilesEnabled = False Then Return False
        Select Case FileType
            Case M2Common.DataFileType.AgendaFile,
                 M2Common.DataFileType.BoardAgenda,
                 M2Common.DataFileType.StaffAgenda,
                 M2Common.DataFileType.AttachmentFile,
                 M2Common.DataFileType.CommunicationFile,
                 M2Common.DataFileType.DocumentFile,
                 M2Common.DataFileType.ImportFile,
                 M2Common.DataFileType.LinkFile,
                 M2Common.DataFileType.MediaEventDocs,
                 M2Common.DataFileType.MinutesFile,
                 M2Common.DataFileType.BoardMinutes,
                 M2Common.DataFileType.StaffMinutes,
                 M2Common.DataFileType.PublicAgendaFile,
                 M2Common.DataFileType.PublicMinutesFile,
                 M2Common.DataFileType.ResolutionFile,
                 M2Common.DataFileType.ResolutionCommentFile,
                 M2Common.DataFileType.ResolutionDiscussionFile,
                 M2Common.DataFileType.SnapshotFile,
                 M2Common.DataFileType.TempVersionFile,
                 M2Common.DataFileType.AgendaFileHeader,
                 M2Common.DataFileType.AgendaFileMeta,
                 M2Common.DataFileType.BoardAgendaHeader,
                 M2Common.DataFileType.BoardAgendaMeta,
                 M2Common.DataFileType.StaffAgendaHeader,
                 M2Common.DataFileType.StaffAgendaMeta,
                 M2Common.DataFileType.MinutesFileHeader,
                 M2Common.DataFileType.MinutesFileMeta,
                 M2Common.DataFileType.BoardMinutesHeader,
                 M2Common.DataFileType.BoardMinutesMeta,
                 M2Common.DataFileType.StaffMinutesHeader,
                 M2Common.DataFileType.StaffMinutesMeta
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Collects the rows whose cache file is missing or whose last-write time differs from the
    ''' row's stamp, then raises BigFileNeededMulti once with matching ID and path arrays, using
    ''' paths without an extension. Example: a row stamped 10:20 whose file SaveCachedFile stamped
    ''' 10:15 is listed, and a row stamped 10:15 is skipped.
    ''' </summary>
    Public Function GetBigFileIfNeededMulti(ByVal FileType As M2Common.DataFileType, ByVal aRows As DataRow(), ByVal IDField As String, ByVal FileUpdatedField As String) As Boolean
        Dim aFileIDs As New List(Of Long)
        Dim aPaths As New List(Of String)
        Dim bResult As Boolean = False
        ' For types that do not use big files, False comes back with nothing downloaded and no
        ' exception.
        If UseBigFilesFor(FileType) = False Then Return False
        Dim sPath As String
        Dim fInfo As IO.FileInfo
        For Each dRow As DataRow In aRows
            sPath = GetCachedFilePath(FileType, dRow(IDField))
            fInfo = New IO.FileInfo(sPath)
            ' The comparison is exact, so only a stamp written by SaveCachedFile for the same
            ' value counts as current.
            If fInfo.Exists = False OrElse fInfo.LastWriteTime <> dRow(FileUpdatedField) Then
                aFileIDs.Add(dRow(IDField))
                aPaths.Add(sPath)
            End If
        Next
        ' The event is raised even when both arrays are empty. bResult starts False and is read
        ' after the event, so success depends on it having been set to True during the event.
        RaiseEvent BigFileNeededMulti(FileType, aFileIDs.ToArray, aPaths.ToArray(), bResult)
        ' IgnoreFileDownloadIssues lets the batch go on after a failure while still returning
        ' False; the single-file GetBigFileIfNeeded has no such switch.
        If IgnoreFileDownloadIssues = False AndAlso bResult = False Then M2Common.ExUtil.ExRethrow(New Exception("Unable to download files from server."), True)
        Return bResult
    End Function

    ''' <summary>
    ''' Single-file form of the download check; here FileFormat is part of the path. It returns True
    ''' at once when the cached file exists with exactly the FileUpdated stamp, and otherwise raises
    ''' BigFileNeeded for that path. For a non-big-file type it returns False without touching the
    ''' disk.
    ''' </summary>
    Public Function GetBigFileIfNeeded(ByVal FileType As M2Common.DataFileType, ByVal ID As Long, ByVal FileUpdated As Date, Optional ByVal FileFormat As String = Nothing) As Boolean
        If UseBigFilesFor(FileType) = False Then Return False

        Dim path As String = GetCachedFilePath(FileType, ID, FileFormat)
        Dim fInfo As New IO.FileInfo(path)
        If fInfo.Exists AndAlso fInfo.LastWriteTime = FileUpdated Then Return True

        Dim bResult As Boolean
        RaiseEvent BigFileNeeded(FileType, ID, path, bResult)
        ' A failure here goes to ExRethrow whatever IgnoreFileDownloadIssues is set to.
        If bResult = False Then M2Common.ExUtil.ExRethrow(New Exception("Unable to retrieve file from server."), True)
        Return bResult
    End Function

    ''' <summary>
    ''' The upload overloads narrow step by step: a table with the default FileData column, then its
    ''' single primary-key column, then each row, then one ID and byte array.
    ''' </summary>
    Private Sub UploadBigFileIfNeeded(ByVal FileType As M2Common.DataFileType, ByVal Table As DataTable)
        UploadBigFileIfNeeded(FileType, Table, "FileData")
    End Sub

    Private Sub UploadBigFileIfNeeded(ByVal FileType As M2Common.DataFileType, ByVal Table As DataTable, ByVal FileDataColumn As String)
        If Table.PrimaryKey.Length <> 1 Then Throw New Exception("This function requires the Table have exactly one column as the primary key.")
        UploadBigFileIfNeeded(FileType, Table, Table.PrimaryKey(0).ColumnName, FileDataColumn)
    End Sub

    Private Sub UploadBigFileIfNeeded(ByVal FileType As M2Common.DataFileType, ByVal Table As DataTable, ByVal IDColumn As String, ByVal FileDataColumn As String)
        For Each dRow As DataRow In Table.Rows
            UploadBigFileIfNeeded(FileType, dRow, IDColumn, FileDataColumn)
        Next
    End Sub

    Private Sub UploadBigFileIfNeeded(ByVal FileType As M2Common.DataFileType, ByVal Row As DataRow, ByVal IDColumn As String, ByVal FileDataColumn As String)
        ' DBNull data is skipped before the cast, since DirectCast to Byte() would fail on DBNull.
        If (Row Is Nothing) OrElse Row.IsNull(FileDataColumn) Then Exit Sub
        UploadBigFileIfNeeded(FileType, Row.Item(IDColumn), DirectCast(Row(FileDataColumn), Byte()))
    End Sub

    ''' <summary>
    ''' Batch form of the upload: it gathers every row whose data is a pointer to an existing local
    ''' file and raises BigFileUploadMulti once. The event is still raised when no rows remain, and
    ''' a failure is reported unless bResult is True afterwards.
    ''' </summary>
    Private Sub UploadBigFileIfNeededMulti(ByVal FileType As M2Common.DataFileType, ByVal Table As DataTable, ByVal IDColumn As String, ByVal FileDataColumn As String)
        If UseBigFilesFor(FileType) = False Then Exit Sub
        Dim aIDs As New List(Of Long)
        Dim aPaths As New List(Of String)
        For Each dRow As DataRow In Table.Rows
            If dRow.IsNull(FileDataColumn) = False Then

                Dim bData() As Byte = DirectCast(dRow.Item(FileDataColumn), Byte())
                Dim sPath As String = BigFileDataToPath(bData)

                ' The two empty branches are the skip cases: a Nothing path means the bytes are
                ' not a decodable pointer, and a missing file leaves nothing to upload.
                If sPath Is Nothing Then
                ElseIf IO.File.Exists(sPath) = False Then
                Else
                    aIDs.Add(dRow.Item(IDColumn))
                    aPaths.Add(sPath)
                End If
            End If
        Next
        Dim bResult As Boolean
        RaiseEvent BigFileUploadMulti(FileType, aIDs.ToArray, aPaths.ToArray, bResult)
        If bResult = False Then
            M2Common.ExUtil.ExRethrow(New Exception("Unable to upload files to server."), True)
        End If
    End Sub

    ''' <summary>
    ''' Uploads only when FileData decodes to a path whose file exists locally; raw BLOB data and
    ''' pointers to missing files return quietly. The ID and local path reach handlers through
    ''' BigFileUpload.
    ''' </summary>
    Private Sub UploadBigFileIfNeeded(ByVal FileType As M2Common.DataFileType, ByVal ID As Long, ByVal FileData As Byte())
        If UseBigFilesFor(FileType) = False Then Exit Sub

        Dim sPath As String = BigFileDataToPath(FileData)
        If sPath Is Nothing Then Exit Sub
        If IO.File.Exists(sPath) = False Then Exit Sub

        Dim bResult As Boolean
        RaiseEvent BigFileUpload(FileType, ID, sPath, bResult)
        If bResult = False Then M2Common.ExUtil.ExRethrow(New Exception("Unable to upload file to server."), True)
    End Sub

    ''' <summary>
    ''' Reads a small file at path and, if its content is a pointer, returns the path it points to;
    ''' otherwise it returns Nothing. Files over 1500 bytes are rejected before any read, matching
    ''' the cap in BigFileDataToPath, so a full document is never loaded just to test it.
    ''' </summary>
    Public Function GetBigDataFilePath(ByVal path As String) As String
        If path Is Nothing Then Return Nothing
        If IO.File.Exists(path) = False Then Return Nothing
        Dim f As New IO.FileInfo(path)
        If f.Length > 1500 Then Return Nothing
        Return BigFileDataToPath(IO.File.ReadAllBytes(path))
    End Function

    ''' <summary>
    ''' Decodes pointer data: the bytes are read as ASCII, must start with BigFileFlag, and the rest
    ''' is the local path. Data no longer than the flag, which leaves no path, or larger than 1500
    ''' bytes is not taken as a pointer here.
    ''' </summary>
    Public Function BigFileDataToPath(ByVal FileData As Byte()) As String
        If FileData Is Nothing Then Return Nothing
        If FileData.Length <= BigFileFlag.Length OrElse FileData.Length > 1500 Then Return Nothing
        Dim sData As String = System.Text.Encoding.ASCII.GetString(FileData)
        If sData.StartsWith(BigFileFlag) = False Then Return Nothing
        Return sData.Substring(BigFileFlag.Length)
    End Function

    ''' <summary>
    ''' Reverses BigFileDataToPath. Encoding.ASCII turns non-ASCII characters into '?', so only
    ''' ASCII paths decode back to the same string, and a result over 1500 bytes does not decode at
    ''' all.
    ''' </summary>
    Public Shared Function BigFileDataFromPath(ByVal Path As String) As Byte()
        If Path Is Nothing Then Return Nothing
        Return System.Text.Encoding.ASCII.GetBytes(BigFileFlag & Path)
    End Function

    ''' <summary>
    ''' Chooses what to upload for an agenda table. If any row's main file changed on disk after the
    ''' row was generated, the main file is uploaded and every row's header and meta fields are set
    ''' to DBNull. Otherwise only the header and meta pointers are uploaded, each under its own file
    ''' type.
    ''' </summary>
    Private Sub UploadAgendaBigFile(ByVal FileType As M2Common.DataFileType, ByVal HeaderType As M2Common.DataFileType, ByVal MetaType As M2Common.DataFileType, _
                                    ByVal Table As M2Common.DB_1_0.AgendaDataTable, ByVal FileDataField As String, ByVal FileDataHeaderField As String, ByVal FileDataMetaField As String)
        If AgendaWasModifiedManually(FileType, Table, FileDataField) Then
            UploadBigFileIfNeeded(FileType, Table, FileDataField)
            For Each dRow As DataRow In Table
                dRow(FileDataHeaderField) = Convert.DBNull
                dRow(FileDataMetaField) = Convert.DBNull
            Next
        Else
            UploadBigFileIfNeeded(HeaderType, Table, FileDataHeaderField)
            UploadBigFileIfNeeded(MetaType, Table, FileDataMetaField)
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as one row's pointed-to local file was last written after that row's
    ''' Generated time. Example: Generated at 9:00 and the file written at 9:30 gives True. Rows
    ''' with raw bytes, no data or a missing file are passed over.
    ''' </summary>
    Private Function AgendaWasModifiedManually(ByVal FileType As M2Common.DataFileType, ByVal Table As M2Common.DB_1_0.AgendaDataTable, ByVal FileDataColumn As String) As Boolean
        For Each dRow As M2Common.DB_1_0.AgendaRow In Table
            If dRow.IsNull(FileDataColumn) = False Then
                Dim bData() As Byte = DirectCast(dRow(FileDataColumn), Byte())
                Dim sPath As String = BigFileDataToPath(bData)
                If sPath Is Nothing Then Continue For
                If IO.File.Exists(sPath) = False Then Continue For
                If IO.File.GetLastWriteTime(sPath) > dRow.Generated Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Classifies data by its leading bytes: Nothing is None, data shorter than the flag is BLOB,
    ''' and data whose first bytes read as BigFileFlag in ASCII is BigFile. Unlike BigFileDataToPath
    ''' there is no size cap, so large data beginning with the flag still counts as BigFile.
    ''' </summary>
    Public Shared Function GetFileDataType(ByVal FileData As Byte()) As FileDataType
        If FileData Is Nothing Then Return FileDataType.None
        If FileData.Length < BigFileFlag.Length Then Return FileDataType.BLOB
        Return If(System.Text.Encoding.ASCII.GetString(FileData, 0, BigFileFlag.Length) = BigFileFlag, FileDataType.BigFile, FileDataType.BLOB)
    End Function

#End Region

#Region " MinuteTraq Web Reference Functions "

    ''' <summary>
    ''' The service result is merged into a new DB and then into the cache, with Nothing as the sent
    ''' set. Exceptions go to ExRethrow with False; if it returns, wsReturn is returned as filled so
    ''' far.
    ''' </summary>
    Public Overloads Function AccessLogGet(ByVal RecordTypeID As RecordType, ByVal ID As Long) As M2Common.DB
        Dim wsReturn As New M2Common.DB
        Try
            wsReturn.Merge(MyBase.AccessLogGet(RecordTypeID, ID))
            CacheMerge(Nothing, wsReturn)
        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
        Return wsReturn
    End Function

    Public Overloads Function AutoLoginCredentialsGet() As M2Common.DB
        Dim wsReturn As New M2Common.DB
        Try
            wsReturn.Merge(MyBase.AutoLoginCredentialsGet())
            CacheMerge(Nothing, wsReturn)
            ' RefreshAgencySettings is raised only after CacheMerge, so listeners see an already
            ' updated cache, and the action is reported as AgencySettingGet.
            RaiseEvent RefreshAgencySettings(MTDataAction.AgencySettingGet, wsReturn)
        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
        Return wsReturn
    End Function

    Public Overloads Function AutoLoginCredentialsUpdate() As M2Common.DB
        Dim dsSend As New M2Common.DB
        ' GetChanges returns Nothing when the cached AgencySetting table has no pending edits; in
        ' that case an empty DB comes back and the service is not called.
        Dim dtChanges As DataTable = Cache.AgencySetting.GetChanges()
        If dtChanges Is Nothing Then Return dsSend
        ' Only the changed rows are copied into dsSend, so unchanged settings are not sent.
        dsSend.Merge(dtChanges)
        Return AutoLoginCredentialsUpdate(dsSend)
    End Function

    Public Overloads Function AutoLoginCredentialsUpdate(ByVal ds As M2Common.DB) As M2Common.DB
        Dim wsReturn As New M2Common.DB
        Try
            wsReturn.Merge(MyBase.AutoLoginCredentialsUpdate(ds))
            ' Both the sent set and the service reply go to CacheMerge.
            CacheMerge(ds, wsReturn)
        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
        Return wsReturn
    End Function

#End Region

End Class

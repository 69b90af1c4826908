' Builds and maintains the client-side folder layout for one connected agency and server, and maps
' document types and IDs to file paths inside it. TempPathRoot fixes the per-connection root under
' the system temp folder on first read, then calls VerifyPaths to create every cache, work, save
' and backup subfolder. The other path properties and file helpers build on that root or on the
' separate WorkPath under application data. Work files are created blank, from bytes, from a
' source file or from a cached copy, and ClearTempFiles ages files out by retention days. The last
' region merges server results into the in-memory data cache and deletes rows from it by key.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports M2Common
Imports M2Common.Util
Imports MinuteTraq.CustomMinuteTraq


'-------------------------------------------------------------------------------'
'   NAMESPACE: MinuteTraq
'-------------------------------------------------------------------------------'
Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

#Region " Class Data "

#End Region

#Region " Paths - Work, Cache, Save, Temp "

    ''' <summary>
    ''' Reads msPathTempRoot directly rather than TempPathRoot, because TempPathRoot calls this
    ''' method right after setting that field. If the field were still Nothing, every folder here
    ''' would be a relative path. The cache and work lists mirror each other with a few differences:
    ''' work also holds Big Files, Letters, Temp and the printout folders, while cache has separate
    ''' Resolution Comments and Resolution Discussion folders.
    ''' </summary>
    Public Sub VerifyPaths()
        VerifyFolder(msPathTempRoot & "Cache\Agendas\")
        VerifyFolder(msPathTempRoot & "Cache\Public Agendas\")
        VerifyFolder(msPathTempRoot & "Cache\Board Agendas\")
        VerifyFolder(msPathTempRoot & "Cache\Staff Agendas\")
        VerifyFolder(msPathTempRoot & "Cache\Agenda Item\")
        VerifyFolder(msPathTempRoot & "Cache\Attachments\")
        VerifyFolder(msPathTempRoot & "Cache\Communications\")
        VerifyFolder(msPathTempRoot & "Cache\Content Files\")
        VerifyFolder(msPathTempRoot & "Cache\Documents\")
        VerifyFolder(msPathTempRoot & "Cache\Legal Notices\")
        VerifyFolder(msPathTempRoot & "Cache\Media\")
        VerifyFolder(msPathTempRoot & "Cache\MediaFile\")
        VerifyFolder(msPathTempRoot & "Cache\Media Event Docs\")
        VerifyFolder(msPathTempRoot & "Cache\Minutes\")
        VerifyFolder(msPathTempRoot & "Cache\Public Minutes\")
        VerifyFolder(msPathTempRoot & "Cache\Board Minutes\")
        VerifyFolder(msPathTempRoot & "Cache\Staff Minutes\")
        VerifyFolder(msPathTempRoot & "Cache\Minutes Item\")
        VerifyFolder(msPathTempRoot & "Cache\Resolutions\")
        VerifyFolder(msPathTempRoot & "Cache\Resolution Comments\")
        VerifyFolder(msPathTempRoot & "Cache\Resolution Discussion\")
        VerifyFolder(msPathTempRoot & "Cache\Snapshots\")
        VerifyFolder(msPathTempRoot & "Cache\Tasks\")
        VerifyFolder(msPathTempRoot & "Cache\Templates\")
        VerifyFolder(msPathTempRoot & "Cache\Template Set Items\")
        VerifyFolder(msPathTempRoot & "Cache\Temp ImportExport\")
        VerifyFolder(msPathTempRoot & "Cache\Revisions\")
        VerifyFolder(msPathTempRoot & "Cache\SpeakerSignupItemAgendaComments\")
        VerifyFolder(msPathTempRoot & "Cache\SpeakerSignupItemMinutesComments\")

        ' WorkPath is rebuilt and its folder checked on every read, so each of these lines repeats
        ' that check.
        VerifyFolder(WorkPath & "Agendas\")
        VerifyFolder(WorkPath & "Public Agendas\")
        VerifyFolder(WorkPath & "Board Agendas\")
        VerifyFolder(WorkPath & "Staff Agendas\")
        VerifyFolder(WorkPath & "Agenda Item\")
        VerifyFolder(WorkPath & "Attachments\")
        VerifyFolder(WorkPath & "Big Files\")
        VerifyFolder(WorkPath & "Communications\")
        VerifyFolder(WorkPath & "Content Files\")
        VerifyFolder(WorkPath & "Documents\")
        VerifyFolder(WorkPath & "Document Printouts\")
        VerifyFolder(WorkPath & "Legal Notices\")
        VerifyFolder(WorkPath & "Letters\")
        VerifyFolder(WorkPath & "Media\")
        VerifyFolder(WorkPath & "MediaFile\")
        VerifyFolder(WorkPath & "Media Event Docs\")
        VerifyFolder(WorkPath & "Minutes\")
        VerifyFolder(WorkPath & "Public Minutes\")
        VerifyFolder(WorkPath & "Board Minutes\")
        VerifyFolder(WorkPath & "Staff Minutes\")
        VerifyFolder(WorkPath & "Minutes Item\")
        VerifyFolder(WorkPath & "Snapshots\")
        VerifyFolder(WorkPath & "Tasks\")
        VerifyFolder(WorkPath & "Temp\")
        VerifyFolder(WorkPath & "Templates\")
        VerifyFolder(WorkPath & "Template Set Items\")
        VerifyFolder(WorkPath & "Temp ImportExport\")
        VerifyFolder(WorkPath & "Revisions\")
        VerifyFolder(WorkPath & "Resolutions\")
        VerifyFolder(WorkPath & "Resolution Printouts\")
        VerifyFolder(WorkPath & "SpeakerSignupItemAgendaComments\")
        VerifyFolder(WorkPath & "SpeakerSignupItemMinutesComments\")

        ' Saved, Temp and Backup sit directly under the temp root and match the folders that
        ' SavePath, TempPath and BackupPath return.
        VerifyFolder(msPathTempRoot & "Saved\Letters\")
        VerifyFolder(msPathTempRoot & "Saved\PDF Printer\")
        VerifyFolder(msPathTempRoot & "Temp\")
        VerifyFolder(msPathTempRoot & "Backup\")
        VerifyFolder(msPathTempRoot & "ErrorLog\")
    End Sub

    ''' <summary>
    ''' The root is computed once per instance and then reused; the first read also creates every
    ''' subfolder through VerifyPaths. For agency A on server S it is the shared MinuteTraq temp
    ''' folder plus PathClean("A@S") and a trailing separator, so each agency and server pair gets
    ''' its own tree.
    ''' </summary>
    Public ReadOnly Property TempPathRoot() As String
        Get
            If msPathTempRoot Is Nothing Then
                ' Must be assigned before VerifyPaths runs, since that method builds all its
                ' folder paths from this field.
                msPathTempRoot = MinuteTraqTempPathRoot & PathClean(ConnectedAgency & "@" & Me.ConnectedServer) & Path.DirectorySeparatorChar
                If Not Directory.Exists(msPathTempRoot) Then
                    Directory.CreateDirectory(msPathTempRoot)
                End If
                VerifyPaths()
            End If
            Return msPathTempRoot
        End Get
    End Property

    ''' <summary>
    ''' These four properties go through TempPathRoot, so reading any of them first triggers
    ''' creation of the whole folder tree.
    ''' </summary>
    Public ReadOnly Property CachePath() As String
        Get
            Return VerifyDir(TempPathRoot & "Cache\", True)
        End Get
    End Property

    ''' <summary>
    ''' Unlike the temp root, this path lives under the user's application data folder, keyed by the
    ''' application's company and product names and the same agency@server name. It is not kept in a
    ''' field.
    ''' </summary>
    Public ReadOnly Property WorkPath() As String
        Get
            Dim sWorkPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) _
                                      & "\" & Application.CompanyName _
                                      & "\" & Application.ProductName _
                                      & "\" & PathClean(ConnectedAgency & "@" & Me.ConnectedServer) & "\Work\"
            If Not Directory.Exists(sWorkPath) Then
                Directory.CreateDirectory(sWorkPath)
            End If
            Return VerifyDir(sWorkPath, True)
        End Get
    End Property

    Public ReadOnly Property SavePath() As String
        Get
            Return VerifyDir(TempPathRoot & "Saved\", True)
        End Get
    End Property

    Public ReadOnly Property TempPath() As String
        Get
            Return VerifyDir(TempPathRoot & "Temp\", True)
        End Get
    End Property

    Public ReadOnly Property BackupPath() As String
        Get
            Return VerifyDir(TempPathRoot & "Backup\", True)
        End Get
    End Property
#End Region

#Region " Temp File Retention Cleanup "
    ''' <summary>
    ''' Shared by every connection: the system temp folder plus MinuteTraq and a trailing separator,
    ''' so callers can append folder names directly.
    ''' </summary>
    Public Shared ReadOnly Property MinuteTraqTempPathRoot As String
        Get
            Return Path.Combine(Path.GetTempPath(), "MinuteTraq") & Path.DirectorySeparatorChar
        End Get
    End Property
    ''' <summary>
    ''' Does nothing until TempPathRoot has been read at least once, since msPathTempRoot stays
    ''' Nothing until then. ClearNow sets the retention to zero for work, cache and temp files, so
    ''' anything last touched before the current time is removed; backups always keep
    ''' BackupFileRetention. On Error Resume Next lets the later folders be cleared even if an
    ''' earlier one fails.
    ''' </summary>
    Public Sub ClearTempFiles(Optional ByVal ClearNow As Boolean = False)
        ' Attempt To Clear All Temporary Directories
        On Error Resume Next
        If msPathTempRoot Is Nothing Then Return
        ClearTempFiles(WorkPath, True, CInt(IIf(ClearNow, 0, WorkFileRetention)))
        ' Cache files are aged by last access time rather than last write time, so a cached file
        ' that is still being read is kept.
        ClearTempFiles(CachePath, False, CInt(IIf(ClearNow, 0, CacheFileRetention)))
        ClearTempFiles(TempPath, True, CInt(IIf(ClearNow, 0, TempFileRetention)))
        ClearTempFiles(BackupPath, True, BackupFileRetention)
    End Sub
    ''' <summary>
    ''' A file expires when its timestamp plus RetentionDays is earlier than the current local time
    ''' from TimeSyncManager. With 7 retention days, a file written 8 days ago is deleted and one
    ''' written 6 days ago is kept. Only files are removed; the subfolders themselves remain, so the
    ''' layout from VerifyPaths survives.
    ''' </summary>
    Private Sub ClearTempFiles(ByVal sPath As String, ByVal UseLastWriteTime As Boolean, ByVal RetentionDays As Integer)
        ' Clear This Directory Of Expired Files
        If Directory.Exists(sPath) Then
            For Each sFile As String In Directory.GetFiles(sPath)
                Try
                If UseLastWriteTime Then
                    If File.GetLastWriteTime(sFile).AddDays(RetentionDays) < M2Common.TimeSyncManager.GetCurrentLocalTime() Then File.Delete(sFile)
                Else
                    If File.GetLastAccessTime(sFile).AddDays(RetentionDays) < M2Common.TimeSyncManager.GetCurrentLocalTime() Then File.Delete(sFile)
                End If
                Catch
                    ' A file that is locked or open is skipped and left for a later cleanup.
                End Try
            Next
            ' Recurse Into SubFolders
            For Each sSubPath As String In Directory.GetDirectories(sPath)
                ' Recursion passes the same mode and retention, so nested folders such as
                ' Saved\Letters follow the rules of their top folder.
                ClearTempFiles(sSubPath, UseLastWriteTime, RetentionDays)
            Next
        End If
    End Sub
#End Region

#Region " Temp File Management "

    ''' <summary>
    ''' With no Name the result is the Temp folder itself, ending in a separator, so callers can
    ''' append their own file name.
    ''' </summary>
    Public Function GetTempWorkFilePath(Optional ByVal Name As String = "") As String
        Return VerifyDir(WorkPath & "Temp\", True) & Name
    End Function

    ''' <summary>
    ''' File.Create truncates any existing file of that name, and the stream is closed at once so
    ''' the caller gets an empty, unlocked file.
    ''' </summary>
    Public Function CreateNewTempWorkFile(ByVal Name As String, Optional ByVal Overwrite As Boolean = True) As String
        ' Return the full path and filename of the new temporary file
        Dim NewWorkFilePath As String
        NewWorkFilePath = GetTempWorkFilePath(Name)
        System.IO.File.Create(NewWorkFilePath).Close()
        Return NewWorkFilePath
    End Function

    ''' <summary>
    ''' The file name is the numeric ID plus a dot and FileFormat, so FileFormat is passed without a
    ''' leading dot. For example, ResolutionDiscussion with ID 42 and format rtf gives WorkPath
    ''' &amp; "Resolutions\42 Discussion.rtf", next to the resolution's own 42.rtf. Types not listed
    ''' throw.
    ''' </summary>
    Public Function GetWorkFilePath(ByVal FileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String) As String
        Dim FilePath As String
        Select Case FileType
            Case DataFileType.Agenda : FilePath = WorkPath & "Agendas\" & ID & "." & FileFormat
            Case DataFileType.BoardAgenda : FilePath = WorkPath & "Board Agendas\" & ID & "." & FileFormat
            Case DataFileType.StaffAgenda : FilePath = WorkPath & "Staff Agendas\" & ID & "." & FileFormat
            Case DataFileType.AgendaItem : FilePath = WorkPath & "Agenda Item\" & ID & "." & FileFormat
            Case DataFileType.Attachment : FilePath = WorkPath & "Attachments\" & ID & "." & FileFormat
            Case DataFileType.Communication : FilePath = WorkPath & "Communications\" & ID & "." & FileFormat
            Case DataFileType.ContentFile : FilePath = WorkPath & "Content Files\" & ID & "." & FileFormat
            Case DataFileType.Document : FilePath = WorkPath & "Documents\" & ID & "." & FileFormat
            Case DataFileType.LegalNotice : FilePath = WorkPath & "Legal Notices\" & ID & "." & FileFormat
            Case DataFileType.Media : FilePath = WorkPath & "Media\" & ID & "." & FileFormat
            Case DataFileType.MediaEventDoc : FilePath = WorkPath & "Media Event Docs\" & ID & "." & FileFormat
            Case DataFileType.Minutes : FilePath = WorkPath & "Minutes\" & ID & "." & FileFormat
            Case DataFileType.BoardMinutes : FilePath = WorkPath & "Board Minutes\" & ID & "." & FileFormat
            Case DataFileType.StaffMinutes : FilePath = WorkPath & "Staff Minutes\" & ID & "." & FileFormat
            Case DataFileType.MinutesItem : FilePath = WorkPath & "Minutes Item\" & ID & "." & FileFormat
            Case DataFileType.PublicAgenda : FilePath = WorkPath & "Public Agendas\" & ID & "." & FileFormat
            Case DataFileType.PublicMinutes : FilePath = WorkPath & "Public Minutes\" & ID & "." & FileFormat
            Case DataFileType.ResolutionFile : FilePath = WorkPath & "Resolutions\" & ID & "." & FileFormat
            Case DataFileType.ResolutionDiscussion : FilePath = WorkPath & "Resolutions\" & ID & " Discussion." & FileFormat
            Case DataFileType.ResolutionComments : FilePath = WorkPath & "Resolutions\" & ID & " Comments." & FileFormat
            Case DataFileType.Snapshot : FilePath = WorkPath & "Snapshots\" & ID & "." & FileFormat
            Case DataFileType.Task : FilePath = WorkPath & "Tasks\" & ID & "." & FileFormat
            Case DataFileType.Template : FilePath = WorkPath & "Templates\" & ID & "." & FileFormat
            Case DataFileType.TemplateItemFile : FilePath = WorkPath & "Template Set Items\" & ID & "." & FileFormat
            Case DataFileType.TempVersionFile : FilePath = WorkPath & "Temp ImportExport\" & ID & "." & FileFormat
            Case DataFileType.DocumentPrintout : FilePath = WorkPath & "Document Printouts\" & ID & "." & FileFormat
            Case DataFileType.Letter : FilePath = WorkPath & "Letters\" & ID & "." & FileFormat
            Case DataFileType.ResolutionPrintout : FilePath = WorkPath & "Resolution Printouts\" & ID & "." & FileFormat
            Case DataFileType.SpeakerSignupItemAgendaComments : FilePath = WorkPath & "SpeakerSignupItemAgendaComments\" & ID & "." & FileFormat
            Case DataFileType.SpeakerSignupItemMinutesComments : FilePath = WorkPath & "SpeakerSignupItemMinutesComments\" & ID & "." & FileFormat
            ' An agenda or minutes item's clerk comments share the item's work folder and differ by
            ' suffix, as a resolution's do; a speaker sign-up item's go to its comments folder.
            Case DataFileType.DotNetRTF : FilePath = WorkPath & "Agenda Item\" & ID & " Comments." & FileFormat
            Case DataFileType.MinutesItemClerkApproval : FilePath = WorkPath & "Minutes Item\" & ID & " Comments." & FileFormat
            ' These two resolve to the same files as SpeakerSignupItemAgendaComments and
            ' SpeakerSignupItemMinutesComments for the same ID.
            Case DataFileType.AgendaItemClerkCommentsFile : FilePath = WorkPath & "SpeakerSignupItemAgendaComments\" & ID & "." & FileFormat
            Case DataFileType.MinutesItemClerkCommentsFile : FilePath = WorkPath & "SpeakerSignupItemMinutesComments\" & ID & "." & FileFormat
            Case Else : Throw New Exception("Invalid Document Type passed to GetWorkFilePath.")
        End Select
        ' Paths are built with backslashes and converted to the platform separator here, which
        ' leaves them unchanged on Windows.
        Return FilePath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' File.Create truncates an existing work file for this ID. Rich text files get the seven bytes
    ''' of a minimal RTF document and both Word formats get the Blank resource, so the editor opens
    ''' a valid empty document. Any other format is left at zero bytes.
    ''' </summary>
    Public Function CreateNewWorkFile(ByVal FileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String) As String
        ' Return the full path and filename of the new work file
        Dim NewWorkFilePath As String
        Dim NewWorkFile As FileStream
        NewWorkFilePath = GetWorkFilePath(FileType, ID, FileFormat)
        NewWorkFile = System.IO.File.Create(NewWorkFilePath)
        Select Case FileFormat
            Case FileFormatRichText
                ' The count 7 is the length of "{\rtf1}" in bytes.
                NewWorkFile.Write(System.Text.Encoding.Default.GetBytes("{\rtf1}"), 0, 7)
            Case FileFormatWord
                NewWorkFile.Write(My.Resources.Blank, 0, My.Resources.Blank.Length)
            Case FileFormatWord2008
                NewWorkFile.Write(My.Resources.Blank, 0, My.Resources.Blank.Length)
        End Select
        NewWorkFile.Close()
        NewWorkFile = Nothing
        Return NewWorkFilePath
    End Function

    ''' <summary>
    ''' Null or empty data becomes the minimal RTF bytes for both rich text and Word formats and an
    ''' empty array for anything else, so something is always written.
    ''' </summary>
    Public Function CreateWorkFile(ByVal FileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String, ByVal FileData() As Byte) As String
        Dim NewWorkFilePath As String
        NewWorkFilePath = GetWorkFilePath(FileType, ID, FileFormat)
        If (FileData Is Nothing) OrElse (FileData.Length = 0) Then
            Select Case FileFormat
                Case FileFormatRichText, FileFormatWord
                    FileData = System.Text.Encoding.Default.GetBytes("{\rtf1}")
                Case Else
                    FileData = CType(Array.CreateInstance(GetType(Byte), 0), Byte())
            End Select
        End If
        ' Clearing the read-only flag lets the write replace a file left read-only. Errors here
        ' are ignored and surface, if at all, from WriteBinaryFile.
        Try
            If System.IO.File.Exists(NewWorkFilePath) Then
                Dim fi As New IO.FileInfo(NewWorkFilePath)
                If fi.IsReadOnly Then
                    fi.IsReadOnly = False
                End If
            End If
        Catch
        End Try
        M2Common.Util.WriteBinaryFile(NewWorkFilePath, FileData)
        Return NewWorkFilePath
    End Function

    ''' <summary>
    ''' The format comes from the source file's extension through GetFileFormat. A Nothing source
    ''' returns Nothing. A missing source still returns the target path, but after the delete step
    ''' no file is left there.
    ''' </summary>
    Public Function CreateWorkFile(ByVal FileType As DataFileType, ByVal ID As Long, ByVal SourceFile As String) As String
        If SourceFile Is Nothing Then Return Nothing
        Dim FileFormat As String = GetFileFormat(SourceFile)
        Dim NewWorkFilePath As String = GetWorkFilePath(FileType, ID, FileFormat)
        Try
            If System.IO.File.Exists(NewWorkFilePath) Then
                Dim fi As New IO.FileInfo(NewWorkFilePath)
                If fi.IsReadOnly Then
                    fi.IsReadOnly = False
                End If
            End If
        Catch
        End Try
        ' Passes DeleteFiles the target's base name with any extension, for example "42.*" for ID
        ' 42, so an older copy of the same ID in another format is removed before the copy. For
        ' ResolutionDiscussion the pattern is "42 Discussion.*", which leaves 42.rtf alone.
        M2Common.Util.DeleteFiles(System.IO.Path.GetDirectoryName(NewWorkFilePath), System.IO.Path.GetFileNameWithoutExtension(NewWorkFilePath) & ".*")
        If File.Exists(SourceFile) Then
            ' The copy can carry over the source's read-only attribute, so the flag is cleared
            ' again afterwards.
            File.Copy(SourceFile, NewWorkFilePath, True)
            Dim fi As New IO.FileInfo(NewWorkFilePath)
            If fi.IsReadOnly Then
                fi.IsReadOnly = False
            End If
        End If
        Return NewWorkFilePath
    End Function

    ''' <summary>
    ''' Turns the big-file data into its file path with BigFileDataToPath and creates a blank work
    ''' file for the type and ID. It then overwrites that file with the big file's contents and
    ''' returns the new work file's data from BigFileDataFromPath.
    ''' </summary>
    Public Function CreateWorkFileFromCachedBigFile(ByVal CachedBigFilePath() As Byte, _
                                                    ByVal iId As Long, _
                                                    ByVal sFileFormat As String, _
                                                    ByVal iDataFileType As DataFileType) As Byte()
        Dim sBigFilePath As String = BigFileDataToPath(CachedBigFilePath)
        Dim sNewWorkFilePath As String = CreateNewWorkFile(iDataFileType, iId, sFileFormat)
        If System.IO.File.Exists(sNewWorkFilePath) Then
            Dim fi As New IO.FileInfo(sNewWorkFilePath)
            If fi.IsReadOnly Then
                fi.IsReadOnly = False
            End If
        End If
        System.IO.File.Copy(sBigFilePath, sNewWorkFilePath, True)
        Return BigFileDataFromPath(sNewWorkFilePath)
    End Function

    ''' <summary>
    ''' An explicit WorkFilePath wins. Otherwise the work path is the cached path with the CachePath
    ''' text replaced by WorkPath, plus the extension when it is missing. For example, CachePath
    ''' &amp; "Agendas\17" with format docx becomes WorkPath &amp; "Agendas\17.docx".
    ''' </summary>
    Public Function CreateWorkFileFromCached(ByVal CachedPath As String, ByVal FileFormat As String, Optional ByVal WorkFilePath As String = "") As String
        ' Return the full path and filename of the new work file
        Dim NewWorkFilePath As String
        If Not Empty(WorkFilePath) Then
            NewWorkFilePath = WorkFilePath
        Else
            NewWorkFilePath = CachedPath.Replace(CachePath, WorkPath)
            If Not NewWorkFilePath.EndsWith("." & FileFormat) Then NewWorkFilePath = NewWorkFilePath & "." & FileFormat
        End If
        ' If the file is already in use, tell the user
        If Util.IsFileOpen(NewWorkFilePath) Then
            ' Checked before anything is changed, so an open document is never overwritten and the
            ' caller gets a message it can show.
            Throw New Exception( _
                "The MinuteTraq work file """ & NewWorkFilePath & """ is already open and cannot be overwritten." & vbNewLine & _
                "Please first close the document in Microsoft Word and then try again.")
        End If
        ' If it is read-only, make the existing work file writable
        Try
            If System.IO.File.Exists(NewWorkFilePath) Then
                Dim fi As New IO.FileInfo(NewWorkFilePath)
                If fi.IsReadOnly Then
                    fi.IsReadOnly = False
                End If
            End If
        Catch ex2 As Exception
            ExLog(ex2, MTErrorLevel.Warning, True)
        End Try
        ' Copy failures are logged as warnings instead of thrown, so the path is returned even if
        ' the work file was not refreshed. A missing cache file leaves any existing work file
        ' untouched.
        Try
            ' If the cache file exists, copy it to the work file
            If System.IO.File.Exists(CachedPath) Then System.IO.File.Copy(CachedPath, NewWorkFilePath, True)
        Catch ex2 As Exception
            ExLog(ex2, MTErrorLevel.Warning, True)
        End Try
        Return NewWorkFilePath
    End Function

    ''' <summary>
    ''' Only letters have a save location, under the Saved\Letters folder created by VerifyPaths;
    ''' every other type throws.
    ''' </summary>
    Public Function GetSaveFilePath(ByVal FileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String) As String
        Dim FilePath As String
        Select Case FileType
            Case DataFileType.Letter : FilePath = SavePath & "Letters\" & ID & "." & FileFormat
            Case Else : Throw New Exception("Invalid Document Type passed to GetSaveFilePath.")
        End Select
        Return FilePath
    End Function

    ''' <summary>
    ''' The file is created empty, truncating an existing one, and closed before the path is
    ''' returned.
    ''' </summary>
    Public Function CreateNewSaveFile(ByVal FileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String) As String
        ' Return the full path and filename of the new work file
        Dim NewWorkFilePath As String
        NewWorkFilePath = GetSaveFilePath(FileType, ID, FileFormat)
        System.IO.File.Create(NewWorkFilePath).Close()
        Return NewWorkFilePath
    End Function

    ''' <summary>
    ''' Uses a timestamp down to hundredths of a second as the prefix, giving names like
    ''' &lt;stamp&gt;_&lt;guid&gt;.tmp in TempPath.
    ''' </summary>
    Public Function CreateTempFile() As String
        Return CreateTempFile(".tmp", DateTime.Now.ToString("yyMMddHHmmssff"))
    End Function

    ''' <summary>
    ''' Keeps the source file's extension and copies its contents when the source exists; no prefix
    ''' is added.
    ''' </summary>
    Public Function CreateTempFile(ByVal SourceFile As String) As String
        Dim sExt As String = GetFileFormat(SourceFile)
        Return CreateTempFile(sExt, Nothing, SourceFile)
    End Function

    Public Function CreateTempFile(ByVal FileFormat As String, ByVal Prefix As String) As String
        Return CreateTempFile(FileFormat, Prefix, Nothing)
    End Function

    ''' <summary>
    ''' The name is the optional prefix and an underscore, followed by a new GUID, with the format
    ''' set as the extension by Path.ChangeExtension, which adds the dot when missing. For prefix
    ''' Print and format pdf the result is TempPath\Print_&lt;guid&gt;.pdf. The copy does not
    ''' overwrite, so a name clash would throw rather than replace an existing file.
    ''' </summary>
    Public Function CreateTempFile(ByVal fileFormat As String, ByVal prefix As String, ByVal sourceFile As String) As String

        ':DESCRIPTION	:this implements a locking mechanism to ensure that each temp file creation is unique to the 
        ':				 3rd process and there non at the same time.
        ':PARAMETERS	:prefix As String		prefix to assign to the filename.  Generally indicates the calling process
        ':				:fileFormat As String	extension of the filename
        ':				:sourceFile As String	file to copy into the new temp file, if it exists
        ':PRECONDITION	:none
        ':POSTCONDITION	:a file with a unique name is created in the Temp directory
        ':RETURN VALUE	:String		fully expanded and unique filename
        SyncLock syncObj
            'temporarily store filename
            Dim tmpFileName As String
            Dim isSrcFileValid As Boolean = False

            'ensure preconditions are met for parameters (field char value for txtName seperator and filetype)
            If ((Not prefix Is Nothing) AndAlso (prefix.Length > 0)) Then
                prefix = prefix & "_"
            Else
                prefix = String.Empty
            End If
            If (fileFormat Is Nothing OrElse fileFormat.Length < 1) Then
                fileFormat = String.Empty
            End If
            If (Not sourceFile Is Nothing AndAlso sourceFile.Length > 0) Then
                isSrcFileValid = System.IO.File.Exists(sourceFile)
            End If

            'create initial full filename string
            tmpFileName = System.IO.Path.ChangeExtension(System.IO.Path.Combine(Me.TempPath, prefix & (Guid.NewGuid.ToString)), fileFormat)

            'create file
            If (isSrcFileValid) Then
                System.IO.File.Copy(sourceFile, tmpFileName, False)
            Else
                System.IO.File.Create(tmpFileName).Dispose()
            End If

            Return tmpFileName
        End SyncLock
    End Function

    ''' <summary>
    ''' Exposes the in-memory data cache that CacheMerge and CacheDeleteRowByKey update.
    ''' </summary>
    Public ReadOnly Property Cache() As DB
        Get
            Return moDataCache
        End Get
    End Property

    ''' <summary>
    ''' Exposes the separate work cache; nothing in this file changes it.
    ''' </summary>
    Public ReadOnly Property WorkCache() As DB
        Get
            Return moWorkCache
        End Get
    End Property

    ''' <summary>
    ''' Rows from dsReturn are merged and accepted first. Then the rows marked Deleted in dsOriginal
    ''' are merged, so the cache marks its matching rows deleted, and AcceptChanges removes them.
    ''' Either data set may be Nothing.
    ''' </summary>
    Private Sub CacheMerge(ByVal dsOriginal As DataSet, ByVal dsReturn As DataSet)
        Dim bEnforceConstraints As Object = moDataCache.EnforceConstraints
        Try
            ' Merge The Cached Rows With The Data In The DataSet
            ' Constraints are turned off so merged rows that arrive before their parents, or that
            ' briefly break keys, do not throw. The earlier setting is restored after both merges.
            moDataCache.EnforceConstraints = False
            If Not dsReturn Is Nothing Then
                moDataCache.Merge(dsReturn)
                moDataCache.AcceptChanges()
            End If
            If Not dsOriginal Is Nothing Then
                Dim tmpDeletedSet As DataSet = dsOriginal.GetChanges(DataRowState.Deleted)
                If Not tmpDeletedSet Is Nothing Then
                    moDataCache.Merge(tmpDeletedSet)
                    moDataCache.AcceptChanges()
                End If
            End If
            ' The setting is kept as Object and converted back with CBool, so the value in force
            ' before the call is what gets restored.
            moDataCache.EnforceConstraints = CBool(bEnforceConstraints)
        Catch obErr As Exception
            ' Errors On The Merge Are Logged And The Earlier Setting Is Restored
            ExLog(obErr, MTErrorLevel.Warning, True)
            Try
                moDataCache.EnforceConstraints = CBool(bEnforceConstraints)
            Catch obErr2 As Exception
                ExLog(obErr2, MTErrorLevel.Warning, True)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Table must have a primary key for Rows.Find, and a key that is not found leaves the cache
    ''' unchanged. Accepting changes first makes a newly added row unchanged, so Delete marks it and
    ''' the second AcceptChanges removes it. Both calls commit every pending change in the whole
    ''' cache, not just this table.
    ''' </summary>
    Public Sub CacheDeleteRowByKey(ByVal Table As DataTable, ByVal Key As Long)
        Dim bDuplicate As Boolean
        Dim oRow As DataRow = Table.Rows.Find(Key)
        If oRow Is Nothing Then Exit Sub
        moDataCache.AcceptChanges()
        Try
            oRow.Delete()
            moDataCache.AcceptChanges()
        Catch obErr As DeletedRowInaccessibleException
            ' A DeletedRowInaccessibleException on the first attempt triggers one more Delete and
            ' AcceptChanges. Any error on that second attempt is shown to the user in a message
            ' box instead of being thrown.
            bDuplicate = True
        End Try
        If bDuplicate Then
            Try
                oRow.Delete()
                moDataCache.AcceptChanges()
            Catch obErr As Exception
                MsgBox(obErr.Message, MsgBoxStyle.Exclamation, "Error Removing Row From Data Cache")
            End Try
        End If
    End Sub

#End Region

End Class

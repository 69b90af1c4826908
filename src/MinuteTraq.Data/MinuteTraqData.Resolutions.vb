' Wraps the resolution, resolution category and save reason calls of MinuteTraqService.Data_1_0 so
' that results also feed a local cache and UI refresh events. Most wrappers follow the same order:
' merge the service result into a fresh DB, merge it into the cache with CacheMerge, then raise a
' Refresh event, so handlers find the cache already updated. Resolution file payloads (main file,
' comments and discussion) are written to files on disk under TempPathRoot, and each file's last
' write time is set to the server's update time. That timestamp is read back by
' GetCachedResolutionDate and sent as GetFileDataIfNewerThan, so a later get can use it to skip
' file data the client already has. Failures are routed to ExRethrow.
Imports System.IO
Imports M2Common

Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

#Region " Cache "

#End Region

#Region " Resolution "

    Public Overloads Function ResolutionGetMeetingHistory(ByVal ResolutionID As Long) As DB
        ResolutionGetMeetingHistory = New DB
        Try
            ' Building a new DB and merging into it keeps the caller's result separate from the
            ' service's DataSet; if ExRethrow returns instead of throwing, the caller gets
            ' whatever was merged before the failure.
            ResolutionGetMeetingHistory.Merge(MyBase.ResolutionGetMeetingHistory(ResolutionID))
            CacheMerge(Nothing, ResolutionGetMeetingHistory)
            ' Raised only after CacheMerge, so handlers reading the cache already see the merged
            ' history.
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGetMeetingHistory, ResolutionGetMeetingHistory)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionApprovalUpdate(
            ByVal ResolutionApprovalID As Long,
            ByVal ResolutionApprovalStatusID As Integer,
            ByVal Comment As String,
            ByVal OriginalUpdated As Date,
            Optional ByVal ToApprovalID As Long = 0,
            Optional ByVal ResetApprovals As Boolean = False) As DB
        ResolutionApprovalUpdate = New DB
        Try

            ' ToApprovalID and ResetApprovals keep their defaults of 0 and False unless the caller
            ' supplies them, and are forwarded unchanged to the service.
            ResolutionApprovalUpdate.Merge(MyBase.ResolutionApprovalUpdate(ResolutionApprovalID, ResolutionApprovalStatusID, Comment, OriginalUpdated, ToApprovalID, ResetApprovals))
            CacheMerge(Nothing, ResolutionApprovalUpdate)
            ' Both the resolution and the approval listeners are notified, each with the
            ' ResolutionUpdate action and the same merged result.
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionUpdate, ResolutionApprovalUpdate)
            RaiseEvent RefreshResolutionApprovals(MTDataAction.ResolutionUpdate, ResolutionApprovalUpdate)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionSubmit(ByVal ResolutionID As Long) As DB
        ResolutionSubmit = New DB
        Try
            ResolutionSubmit.Merge(MyBase.ResolutionSubmit(ResolutionID))
            CacheMerge(Nothing, ResolutionSubmit)
            ' The event carries Nothing rather than the result, so handlers must read the new
            ' state from the cache that CacheMerge has just updated.
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionSubmit, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionReset(ByVal ResolutionID As Long) As DB
        ResolutionReset = New DB
        Try
            ResolutionReset.Merge(MyBase.ResolutionReset(ResolutionID))
            CacheMerge(Nothing, ResolutionReset)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionReset, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Sub ResolutionLock(ByVal ResolutionID As Long)
        Dim ds As New DB
        Try
            ' The lock result is merged into the cache but not returned; callers see the new lock
            ' state only through the cache and the RefreshResolutions event.
            ds.Merge(MyBase.ResolutionLock(ResolutionID))
            CacheMerge(Nothing, ds)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionLock, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Sub

    Public Overloads Sub ResolutionUnlock(ByVal ResolutionID As Long)
        Dim ds As New DB
        Try
            ds.Merge(MyBase.ResolutionUnlock(ResolutionID))
            CacheMerge(Nothing, ds)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionUnlock, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' To allow weaker roles access to unlock weaker roles locks, when adding a
    ''' resolution to a meeting
    ''' </summary>
    Public Overloads Function ResolutionClerkLock(ByVal ResolutionIDs As String, ByVal MeetingID As Long) As DB
        ResolutionClerkLock = New DB
        Try
            ' ResolutionIDs is forwarded as the single string the caller built; this wrapper does
            ' not parse or check it.
            ResolutionClerkLock.Merge(MyBase.ResolutionClerkLock(ResolutionIDs, MeetingID))
            CacheMerge(Nothing, ResolutionClerkLock)
            ' Reuses the ordinary ResolutionLock action, so listeners cannot tell a clerk lock
            ' from a normal lock by the action alone.
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionLock, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionClerkUnlock(ByVal ResolutionIDs As String, ByVal fKeepMeetingID As Boolean) As DB
        ResolutionClerkUnlock = New DB
        Try
            ' fKeepMeetingID is passed straight through to the service's ResolutionClerkUnLock.
            ResolutionClerkUnlock.Merge(MyBase.ResolutionClerkUnLock(ResolutionIDs, fKeepMeetingID))
            CacheMerge(Nothing, ResolutionClerkUnlock)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionUnlock, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Sub ResolutionAbandon(ByVal ResolutionID As Long)
        Dim ds As New DB
        Try
            ds.Merge(MyBase.ResolutionAbandon(ResolutionID))
            CacheMerge(Nothing, ds)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionAbandon, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Sub

    Public Overloads Sub ResolutionComplete(ByVal ResolutionID As Long)
        Dim ds As New DB
        Try
            ' Rather than calling a completion method, this refetches the resolution, passing the
            ' same fallback date that GetCachedResolutionDate returns when nothing is cached. The
            ' result goes into the cache only; no files are written to disk here.
            ds.Merge(MyBase.ResolutionGet(ResolutionID, #1/2/0001#))
            CacheMerge(Nothing, ds)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionCompleted, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Sub

    Public Overloads Function ResolutionUpdate(ByVal ds As DB) As DB
        ResolutionUpdate = New DB
        Try

            ' Large payloads are uploaded before the row set is sent, one call per file column
            ' (main, comments, discussion) plus attachments, so the ResolutionUpdate call that
            ' follows carries the rows after UploadBigFileIfNeeded has processed them.
            UploadBigFileIfNeeded(DataFileType.ResolutionFile, ds.Resolution)
            UploadBigFileIfNeeded(DataFileType.ResolutionCommentFile, ds.Resolution, "FileDataComments")
            UploadBigFileIfNeeded(DataFileType.ResolutionDiscussionFile, ds.Resolution, "FileDataDiscussion")
            UploadBigFileIfNeeded(DataFileType.Attachment, ds.Attachment)

            ResolutionUpdate.Merge(MyBase.ResolutionUpdate(ds))
            ' The submitted set is passed as the first argument, so CacheMerge can relate the rows
            ' the client sent to the rows the server returned.
            CacheMerge(ds, ResolutionUpdate)
            ' Writes the files the client just sent into the disk cache, stamped with the server's
            ' returned update times, so GetCachedResolutionDate matches the server afterwards.
            UpdateCachedResolutionDateTimes(ds, ResolutionUpdate)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionUpdate, ResolutionUpdate)

        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionGet(ByVal ResolutionID As Long, Optional ByVal fOnlyDownloadResoWithID As Boolean = False) As DB
        ' The last write time of the cached main file serves as the version stamp sent to the
        ' server.
        Return ResolutionGet(ResolutionID, GetCachedResolutionDate(ResolutionID), fOnlyDownloadResoWithID)
    End Function

    Public Overloads Function ResolutionGet(ByVal ResolutionID As Long, ByVal GetFileDataIfNewerThan As Date, ByVal fOnlyDownloadResoWithID As Boolean) As DB
        ResolutionGet = New DB
        Try
            ' An ID of 0 empties the cached Resolution table before the reload, so rows the server
            ' no longer returns do not stay in the cache.
            If ResolutionID = 0 Then
                moDataCache.Resolution.Clear()
            End If
            ResolutionGet.Merge(MyBase.ResolutionGet(ResolutionID, GetFileDataIfNewerThan))

            ' Only the first returned row goes through SaveCachedResolution, and only its main
            ' FileData is cleared here; the comment and discussion columns are left for the
            ' SaveCachedFiles calls below.
            If ResolutionGet.Resolution.Count > 0 Then
                SaveCachedResolution(ResolutionGet.Resolution(0))
                ResolutionGet.Resolution(0).SetFileDataNull()
            End If

            ' When fOnlyDownloadResoWithID is True the last argument is a row filter expression,
            ' e.g. ID 42 gives "ResolutionID=42"; otherwise Nothing is passed. The three calls
            ' differ only in the file type and the data and timestamp column names.
            SaveCachedFiles(DataFileType.ResolutionFile, ResolutionGet, "Resolution", "FileData", "FileUpdated", "ResolutionID", If(fOnlyDownloadResoWithID, "ResolutionID=" & ResolutionID, Nothing))
            SaveCachedFiles(DataFileType.ResolutionCommentFile, ResolutionGet, "Resolution", "FileDataComments", "FileUpdatedComments", "ResolutionID", If(fOnlyDownloadResoWithID, "ResolutionID=" & ResolutionID, Nothing))
            SaveCachedFiles(DataFileType.ResolutionDiscussionFile, ResolutionGet, "Resolution", "FileDataDiscussion", "FileUpdatedDiscussion", "ResolutionID", If(fOnlyDownloadResoWithID, "ResolutionID=" & ResolutionID, Nothing))

            ' The cache merge comes after the file handling so it works on rows whose FileData has
            ' already been cleared.
            CacheMerge(Nothing, ResolutionGet)

            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, ResolutionGet)

        Catch ex As Exception
            ExRethrow(ex, False)
        End Try

    End Function

    Public Overloads Function BeginResolutionGet(ByVal ResolutionID As Long, ByVal Callback As AsyncCallback, ByVal AsyncState As Object) As IAsyncResult
        ' Supplies the cached file date to the base Begin overload, just as the synchronous
        ' ResolutionGet does.
        Return BeginResolutionGet(ResolutionID, GetCachedResolutionDate(ResolutionID), Callback, AsyncState)
    End Function

    Public Overloads Function EndResolutionGet(ByVal AsyncResult As IAsyncResult) As DB
        EndResolutionGet = New DB
        Try
            EndResolutionGet.Merge(MyBase.EndResolutionGet(AsyncResult))
            ' Unlike ResolutionGet, every returned row with main FileData is written to disk and
            ' cleared before the cache merge.
            SaveCachedResolutions(EndResolutionGet)
            CacheMerge(Nothing, EndResolutionGet)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, EndResolutionGet)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    ''' <summary>
    ''' Checks for a newer resolution on the server that the client, but the client does not yet know about
    ''' Also checks the client's lock status to see if it changed (unlocked).
    ''' </summary>
    Public Overloads Function ResolutionCheck(ByVal ResolutionID As Long) As DB
        ResolutionCheck = New DB
        Try
            ' The whole check result is merged into the cache, unlike EndResolutionCheck, which
            ' copies only the lock columns.
            ResolutionCheck.Merge(MyBase.ResolutionCheck(ResolutionID))
            CacheMerge(Nothing, ResolutionCheck)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, ResolutionCheck)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function


    Public Overloads Function EndResolutionCheck(ByVal AsyncResult As IAsyncResult) As DB
        EndResolutionCheck = New DB
        Dim dsResults As New DB
        Try
            ' Server rows are kept in a separate DB and never merged into the cache directly; only
            ' their lock columns are copied onto cached rows.
            dsResults.Merge(MyBase.EndResolutionCheck(AsyncResult))

            For Each meetingResolution As DB.ResolutionRow In dsResults.Resolution
                Dim cacheResolution As DB.ResolutionRow = Cache.Resolution.FindByResolutionID(meetingResolution.ResolutionID)
                ' Rows the server returns for resolutions that are not in the cache are skipped,
                ' so they never appear in the result.
                If cacheResolution IsNot Nothing Then
                    ' Each lock column mirrors the server exactly, including null, so a lock
                    ' released on the server clears the cached value instead of leaving a stale
                    ' one.
                    If meetingResolution.IsLockedNull() Then
                        cacheResolution.SetLockedNull()
                    Else
                        cacheResolution.Locked = meetingResolution.Locked
                    End If
                    If meetingResolution.IsLockedUserIDNull Then
                        cacheResolution.SetLockedUserIDNull()
                    Else
                        cacheResolution.LockedUserID = meetingResolution.LockedUserID
                    End If
                    If meetingResolution.IsClerkLockedNull Then
                        cacheResolution.SetClerkLockedNull()
                    Else
                        cacheResolution.ClerkLocked = meetingResolution.ClerkLocked
                    End If
                    If meetingResolution.IsClerkLockedUserIDNull Then
                        cacheResolution.SetClerkLockedUserIDNull()
                    Else
                        cacheResolution.ClerkLockedUserID = meetingResolution.ClerkLockedUserID
                    End If
                    If meetingResolution.IsClerkLockedMeetingIDNull Then
                        cacheResolution.SetClerkLockedMeetingIDNull()
                    Else
                        cacheResolution.ClerkLockedMeetingID = meetingResolution.ClerkLockedMeetingID
                    End If
                    cacheResolution.SuperLocked = meetingResolution.SuperLocked 'for the client hide info thing.

                    ' The returned DB holds the cached rows (all their cached columns plus the
                    ' refreshed locks), not the server rows.
                    MTSCUtil.MergeRow(EndResolutionCheck, cacheResolution)
                End If
            Next

            ' Marks the copied values as unchanged so they do not show up as pending edits in the
            ' returned set.
            EndResolutionCheck.AcceptChanges()
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, EndResolutionCheck)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionGet_FromIDList(ByVal ResolutionIDs As String) As DB
        ResolutionGet_FromIDList = New DB
        Try
            ResolutionGet_FromIDList.Merge(MyBase.ResolutionGet_FromIDList(ResolutionIDs))
            ' All returned rows are saved, with no filter, for all three file columns.
            SaveCachedFiles(DataFileType.ResolutionFile, ResolutionGet_FromIDList, "Resolution", "FileData", "FileUpdated", "ResolutionID", Nothing)
            SaveCachedFiles(DataFileType.ResolutionCommentFile, ResolutionGet_FromIDList, "Resolution", "FileDataComments", "FileUpdatedComments", "ResolutionID", Nothing)
            SaveCachedFiles(DataFileType.ResolutionDiscussionFile, ResolutionGet_FromIDList, "Resolution", "FileDataDiscussion", "FileUpdatedDiscussion", "ResolutionID", Nothing)
            CacheMerge(Nothing, ResolutionGet_FromIDList)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, ResolutionGet_FromIDList)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionGetHistory(ByVal ResolutionID As Long) As DB
        ResolutionGetHistory = New DB
        Try
            ResolutionGetHistory.Merge(MyBase.ResolutionGetHistory(ResolutionID))
            CacheMerge(Nothing, ResolutionGetHistory)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, ResolutionGetHistory)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    ''' <summary>
    ''' Every search argument is passed to the service unchanged; this overload adds only the cache
    ''' merge and the ResolutionFind event.
    ''' </summary>
    Public Overloads Function ResolutionFind(
                ByVal TextFields As MinuteTraqService.ResolutionFindTextFields,
                ByVal Text As String,
                ByVal Status As String,
                ByVal DateFields As MinuteTraqService.ResolutionFindDateFields,
                ByVal DateFrom As Date,
                ByVal DateTo As Date,
                ByVal Department As String,
                ByVal UserFields As MinuteTraqService.ResolutionFindUserFields,
                ByVal User As String,
                ByVal Category As String,
                ByVal Project As String,
                ByVal FunctionalCategory As String,
                ByVal Meetings As String,
                ByVal MeetingStatus As String,
                ByVal Limit As Integer,
                ByVal DocType As String,
                ByVal MeetingGroup As String,
                ByVal Tags As String,
                ByVal VoteResult As String) As DB
        ResolutionFind = New DB
        Try
            ResolutionFind.Merge(MyBase.ResolutionFind(TextFields, Text, Status, DateFields, DateFrom, DateTo, Department,
                        UserFields, User, Category, Project, FunctionalCategory,
                        Meetings, MeetingStatus, Limit, DocType, MeetingGroup, Tags, VoteResult))
            CacheMerge(Nothing, ResolutionFind)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionFind, ResolutionFind)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionMeetingFind(ByVal MeetingID As Integer, ByVal Status As String, ByVal MeetingStatus As String, ByVal MeetingGroup As String) As DB
        ResolutionMeetingFind = New DB
        Try
            ResolutionMeetingFind.Merge(MyBase.ResolutionMeetingFind(MeetingID, Status, MeetingStatus, MeetingGroup))
            CacheMerge(Nothing, ResolutionMeetingFind)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionFind, ResolutionMeetingFind)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Function GetCachedResolutionPath(ByVal ResolutionID As Long) As String
        ' The directory is passed through Util.VerifyDir with True before the ID is appended as
        ' the file name, so each resolution's main file is a bare file named after its ID.
        Return Util.VerifyDir(TempPathRoot & "Cache\Resolutions\", True) & ResolutionID
    End Function

    Public Function GetCachedResolutionDiscussionPath(ByVal ResolutionID As Integer) As String
        Return Util.VerifyDir(TempPathRoot & "Cache\Resolution Discussion\", True) & ResolutionID
    End Function

    Public Function GetCachedResolutionCommentsPath(ByVal ResolutionID As Integer) As String
        Return Util.VerifyDir(TempPathRoot & "Cache\Resolution Comments\", True) & ResolutionID
    End Function

    ''' <summary>
    ''' Comments and discussion have their own paths; this date reflects only the main resolution
    ''' file.
    ''' </summary>
    Public Function GetCachedResolutionDate(ByVal ResolutionID As Integer) As Date
        Dim sFilePath As String = GetCachedResolutionPath(ResolutionID)
        If System.IO.File.Exists(sFilePath) Then
            ' SaveCachedResolution sets this time to the server's FileUpdated value, which makes
            ' it usable as a version stamp.
            Return System.IO.File.GetLastWriteTime(sFilePath)
        End If
        ' Fallback date returned when no cached file exists.
        Return #1/2/0001#
    End Function

    Public Sub SaveCachedResolutions(ByVal dsReturn As DB)
        For Each oReso As DB.ResolutionRow In dsReturn.Resolution
            ' Rows are handled only when main FileData is present; after saving, main FileData is
            ' cleared so the following cache merge does not hold the bytes.
            If Not oReso.IsFileDataNull Then
                SaveCachedResolution(oReso)
                oReso.SetFileDataNull()
            End If
        Next
    End Sub

    Private Sub SaveCachedResolution(ByVal oRes As DB.ResolutionRow)
        ' Each payload is saved separately to its own path with its own timestamp, so a row may
        ' update one, two or all three cached files.
        If Not oRes.IsFileDataNull Then SaveCachedResolution(oRes.ResolutionID, GetCachedResolutionPath(oRes.ResolutionID), oRes.FileData, oRes.FileUpdated)
        If Not oRes.IsFileDataCommentsNull Then SaveCachedResolution(oRes.ResolutionID, GetCachedResolutionCommentsPath(oRes.ResolutionID), oRes.FileDataComments, oRes.FileUpdatedComments)
        If Not oRes.IsFileDataDiscussionNull Then SaveCachedResolution(oRes.ResolutionID, GetCachedResolutionDiscussionPath(oRes.ResolutionID), oRes.FileDataDiscussion, oRes.FileUpdatedDiscussion)
    End Sub

    Public Sub SaveCachedResolution(ByVal ResolutionID As Integer, ByVal CachePath As String, ByVal FileData As Byte(), ByVal Updated As Date)
        If FileData IsNot Nothing Then
            ' A non-empty path from BigFileDataToPath means the bytes point to a file already on
            ' disk, which is copied; otherwise the bytes themselves are written, replacing any
            ' existing cache file.
            Dim sBigFilePath As String = BigFileDataToPath(FileData)
            If MTSCUtil.Empty(sBigFilePath) Then
                Using fsReso As New IO.FileStream(CachePath, System.IO.FileMode.Create)
                    fsReso.Write(FileData, 0, FileData.Length)
                End Using
            Else
                ' If the referenced big file is missing, nothing is copied, and the existence
                ' check below then decides whether a timestamp can be set.
                If File.Exists(sBigFilePath) Then File.Copy(sBigFilePath, CachePath, True)
            End If
        End If

        ' With FileData Nothing, or when no file was produced, only an existing cache file gets
        ' its timestamp updated; without a file the method stops here, because SetLastWriteTime
        ' needs an existing file.
        If Not File.Exists(CachePath) Then Exit Sub
        File.SetLastWriteTime(CachePath, Updated)
    End Sub

    Public Sub UpdateCachedResolutionDateTimes(ByVal dsFileData As DB, ByVal dsReturn As DB)

        For iRow As Integer = 0 To dsReturn.Resolution.Count - 1
            Dim oRes As DB.ResolutionRow = dsReturn.Resolution(iRow)
            ' Each returned row is matched to the submitted row by ID; when the IDs differ, e.g.
            ' the server returns ID 42 for a row sent under another ID, the submitted row at the
            ' same index is used instead.
            Dim oReso As DB.ResolutionRow = dsFileData.Resolution.FindByResolutionID(oRes.ResolutionID)
            If oReso Is Nothing AndAlso iRow < dsFileData.Resolution.Count Then oReso = dsFileData.Resolution(iRow)
            If oReso IsNot Nothing Then
                ' A file is written only when the client sent that payload and the server returned
                ' its update time; these paths come from GetCachedFilePath rather than the
                ' GetCachedResolution*Path helpers.
                If Not oReso.IsFileDataNull AndAlso Not oRes.IsFileUpdatedNull Then SaveCachedResolution(oRes.ResolutionID, GetCachedFilePath(DataFileType.ResolutionFile, oRes.ResolutionID, Nothing), oReso.FileData, oRes.FileUpdated)
                If Not oReso.IsFileDataCommentsNull AndAlso Not oRes.IsFileUpdatedCommentsNull Then SaveCachedResolution(oRes.ResolutionID, GetCachedFilePath(DataFileType.ResolutionCommentFile, oRes.ResolutionID, Nothing), oReso.FileDataComments, oRes.FileUpdatedComments)
                If Not oReso.IsFileDataDiscussionNull AndAlso Not oRes.IsFileUpdatedDiscussionNull Then SaveCachedResolution(oRes.ResolutionID, GetCachedFilePath(DataFileType.ResolutionDiscussionFile, oRes.ResolutionID, Nothing), oReso.FileDataDiscussion, oRes.FileUpdatedDiscussion)
            End If
            ' A submitted row with no file data, format or update time removes the cached main
            ' file; File.Delete does not throw when that file does not exist.
            If oReso IsNot Nothing AndAlso oReso.IsFileDataNull AndAlso oReso.IsFileFormatNull AndAlso oReso.IsFileUpdatedNull Then
                File.Delete(GetCachedResolutionPath(oRes.ResolutionID))
            End If
        Next

    End Sub

#End Region ' Resolution

#Region " ResolutionCategory "

    Public Overloads Sub ResolutionCategoryDelete(ByVal ResolutionCategoryID As Integer)
        Try
            ' The cached row is removed only after the service call succeeds; if it throws, the
            ' cache is left unchanged.
            MyBase.ResolutionCategoryDelete(ResolutionCategoryID)
            MTSCUtil.RemoveRowByKey(moDataCache.ResolutionCategory, ResolutionCategoryID)
            ' The delete event carries Nothing; the removed row is already gone from the cache
            ' when handlers run.
            RaiseEvent RefreshResolutionCategories(MTDataAction.ResolutionCategoryDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Sub

    Public Overloads Function ResolutionCategoryUpdate(ByVal ds As DB) As DB
        ResolutionCategoryUpdate = New DB
        Try
            ResolutionCategoryUpdate.Merge(MyBase.ResolutionCategoryUpdate(ds))
            ' As with ResolutionUpdate, the submitted set is passed to CacheMerge along with the
            ' server's result.
            CacheMerge(ds, ResolutionCategoryUpdate)
            RaiseEvent RefreshResolutionCategories(MTDataAction.ResolutionCategoryUpdate, ResolutionCategoryUpdate)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

    Public Overloads Function ResolutionCategoryGet(Optional ByVal ResolutionCategoryID As Integer = 0) As DB
        ResolutionCategoryGet = New DB
        Try
            ' An ID of 0 reloads the whole list, so the cached table is emptied first to drop
            ' categories the server no longer returns.
            If ResolutionCategoryID = 0 Then moDataCache.ResolutionCategory.Clear()
            ResolutionCategoryGet.Merge(MyBase.ResolutionCategoryGet(ResolutionCategoryID))
            CacheMerge(Nothing, ResolutionCategoryGet)
            RaiseEvent RefreshResolutionCategories(MTDataAction.ResolutionCategoryGet, ResolutionCategoryGet)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

#End Region ' ResolutionCategory

#Region " ResolutionSaveReason "

    Public Overloads Sub ResolutionSaveReasonDelete(ByVal ResolutionSaveReasonID As Integer)
        Try
            MyBase.ResolutionSaveReasonDelete(ResolutionSaveReasonID)
            ' Follows the same order as ResolutionCategoryDelete: delete on the server, remove the
            ' cached row by key, then notify with no payload.
            MTSCUtil.RemoveRowByKey(moDataCache.ResolutionSaveReason, ResolutionSaveReasonID)
            RaiseEvent RefreshResolutionSaveReasons(MTDataAction.ResolutionSaveReasonDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Sub

    Public Overloads Function ResolutionSaveReasonUpdate(ByVal ds As DB) As DB
        ResolutionSaveReasonUpdate = New DB
        Try
            ResolutionSaveReasonUpdate.Merge(MyBase.ResolutionSaveReasonUpdate(ds))
            ' The submitted and returned sets are both handed to CacheMerge before listeners are
            ' told about the update.
            CacheMerge(ds, ResolutionSaveReasonUpdate)
            RaiseEvent RefreshResolutionSaveReasons(MTDataAction.ResolutionSaveReasonUpdate, ResolutionSaveReasonUpdate)
        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
    End Function

#End Region ' ResolutionSaveReason

End Class

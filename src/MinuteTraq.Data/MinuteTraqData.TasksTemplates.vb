' Client-side wrappers around the inherited data calls for resolution save reasons, saved views,
' snapshots, tags, Taiden configs, tasks, templates and template sets. Each wrapper forwards to
' the base implementation, merges the result into a new DB, folds that DB into the shared
' moDataCache through CacheMerge, and most wrappers then raise a Refresh event so listeners can
' redraw. Task, template and snapshot file bytes are kept as files under TempPathRoot's Cache
' folder. The last-write time of each file is passed back on later gets, and the bytes are written
' to disk rather than kept in cached rows. Errors inside the Try blocks go to ExUtil.ExRethrow.
Imports System.IO
Imports System.Web.Services.Protocols
Imports M2Common


Partial Public Class MinuteTraqData
	
    Inherits MinuteTraqService.Data_1_0
    
    ''' <summary>
    ''' An ID of 0 asks for every reason, so the cached table is cleared first and rows missing from
    ''' the new result do not linger; a nonzero ID only merges that one row over what is already
    ''' cached.
    ''' </summary>
    Public Overloads Function ResolutionSaveReasonGet(Optional ByVal ResolutionSaveReasonID As Integer = 0) As DB
        Dim rds As DB = New DB
        
        Try
            
            If ResolutionSaveReasonID = 0 Then
                moDataCache.ResolutionSaveReason.Clear()
            End If
            
            rds.Merge(MyBase.ResolutionSaveReasonGet(ResolutionSaveReasonID))
            ' Gets pass Nothing as CacheMerge's first argument, while updates pass the submitted
            ' set as well as the returned one.
            CacheMerge(Nothing, rds)
            
            RaiseEvent RefreshResolutionSaveReasons(MTDataAction.ResolutionSaveReasonGet, rds)
            
        Catch ex As Exception
            ' The method only reaches its Return after an exception if ExRethrow returns rather
            ' than throws; rds then holds whatever was merged before the failure.
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' The cache row is removed only after the base delete returns. If that delete throws, the
    ''' cache is left as it was and no event is raised.
    ''' </summary>
    Public Overloads Sub SavedViewDelete(ByVal SavedViewID As Integer)
        Try
            MyBase.SavedViewDelete(SavedViewID)
            MTSCUtil.RemoveRowByKey(moDataCache.SavedView, SavedViewID)
            ' Deletes pass Nothing to listeners because there is no returned data to show.
            RaiseEvent RefreshSavedViews(MTDataAction.SavedViewDelete, Nothing)
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
    End Sub
    
    Public Overloads Function SavedViewUpdate(ByVal ds As DB) As DB
        Dim rds As New DB
        
        Try
            rds.Merge(MyBase.SavedViewUpdate(ds))
            CacheMerge(ds, rds)
            RaiseEvent RefreshSavedViews(MTDataAction.SavedViewUpdate, rds)
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' Returns Nothing, without fetching, when the view is not cached at all. A cached row whose
    ''' Layout is null is refreshed through SavedViewGet and then looked up again, so the caller
    ''' gets the row as it stands after the merge.
    ''' </summary>
    Public Function SavedViewGetIfNeeded(ByVal SavedViewID As Integer) As DB.SavedViewRow
        Dim dr As DB.SavedViewRow = Cache.SavedView.FindBySavedViewID(SavedViewID)
        If dr Is Nothing Then Return Nothing
        If dr.IsLayoutNull = True Then
            SavedViewGet(dr.SavedViewID)
            dr = Cache.SavedView.FindBySavedViewID(SavedViewID)
        End If
        Return dr
    End Function
    
    Public Overloads Function SavedViewGet(ByVal SavedViewID As Integer) As DB
        Dim rds As New DB
        
        Try
            
            ' ID 0 is a full reload, so the cached SavedView table is emptied before the merge.
            If SavedViewID = 0 Then
                moDataCache.SavedView.Clear()
            End If
            
            rds.Merge(MyBase.SavedViewGet(SavedViewID))
            CacheMerge(Nothing, rds)
            RaiseEvent RefreshSavedViews(MTDataAction.SavedViewGet, rds)
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' Builds the cached snapshot file name from the ID alone, with no extension; for example, ID
    ''' 42 gives TempPathRoot &amp; "Cache\Snapshots\42".
    ''' </summary>
    Function GetCachedSnapshotPath(ByVal SnapshotID As Integer) As String
        Return Util.VerifyDir(Me.TempPathRoot & "Cache\Snapshots\", True) & SnapshotID
    End Function
    
    ''' <summary>
    ''' Picks the date handed to the six-argument SnapshotGet, then writes any returned file bytes
    ''' to disk before the rows are merged into the cache.
    ''' </summary>
    Public Overloads Function SnapshotGet(ByVal SnapshotID As Integer, ByVal AgendaID As Integer, ByVal MinutesID As Integer, ByVal AttachmentIDCSV As String, _
            ByVal CommunicationIDCSV As String) As DB
        Dim rds As New DB
        Try
            Dim dt As DateTime
            ' ID 0 gets one fixed date and a snapshot with no cached file gets a different fixed
            ' date. Only a snapshot with a file on disk uses the date recorded for it by
            ' GetCachedFileDate.
            If SnapshotID = 0 Then
                dt = New DateTime(3155377248000000000L)
            ElseIf File.Exists(GetCachedSnapshotPath(SnapshotID)) = False Then
                dt = New DateTime(864000000000L)
            Else
                dt = GetCachedFileDate(DataFileType.Snapshot, SnapshotID)
            End If
            
            rds.Merge(Me.SnapshotGet(SnapshotID, AgendaID, MinutesID, dt, AttachmentIDCSV, CommunicationIDCSV))
            ' Hands the Snapshot table's FileData and FileUpdated columns to SaveCachedFiles
            ' before CacheMerge runs.
            Me.SaveCachedFiles(DataFileType.Snapshot, rds, "Snapshot", "FileData", "FileUpdated", Nothing, "")
            CacheMerge(Nothing, rds)
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        Return rds
    End Function
    
    ''' <summary>
    ''' Trims SnapshotUsage rows for the agenda items in ds. With no appendix, every matching usage
    ''' row is deleted. With an appendix but printouts kept out of it, only usage rows whose agenda
    ''' item has a ResolutionID are deleted. Otherwise nothing changes.
    ''' </summary>
    Public Sub CleanupAgendaSnapshots(ByVal ds As DB, ByVal fHasAppendix As Boolean, ByVal fPrintoutsInAppendix As Boolean)
        
        ' Util.SQLIn builds the Select filter from the AgendaItemID values in ds, so usage rows
        ' for items not in this set are never touched.
        Dim a() As DataRow = ds.SnapshotUsage.Select(Util.SQLIn(ds.AgendaItem.AgendaItemIDColumn))
        Dim i As Integer
        ' The loop runs over the array returned by Select, not over the table, so rows can be
        ' marked deleted during the loop. They stay as Deleted rows until changes are accepted or
        ' saved.
        For i = 0 To a.Length - 1
            Dim dr As DB.SnapshotUsageRow = CType(a(i), DB.SnapshotUsageRow)
            If fHasAppendix = False Then
                dr.Delete()
            ElseIf fPrintoutsInAppendix = False AndAlso Not dr.AgendaItemRow.IsResolutionIDNull() Then
                dr.Delete()
            End If
        Next
        
    End Sub
    
    ''' <summary>
    ''' Same rules as CleanupAgendaSnapshots, applied to usage rows matched through the MinutesItem
    ''' table and each row's MinutesItemRow.
    ''' </summary>
    Public Sub CleanupMinutesSnapshots(ByVal ds As DB, ByVal fHasAppendix As Boolean, ByVal fPrintoutsInAppendix As Boolean)
        
        Dim a() As DataRow = ds.SnapshotUsage.Select(Util.SQLIn(ds.MinutesItem.MinutesItemIDColumn))
        Dim i As Integer
        For i = 0 To a.Length - 1
            Dim dr As DB.SnapshotUsageRow = CType(a(i), DB.SnapshotUsageRow)
            If fHasAppendix = False Then
                dr.Delete()
            ElseIf fPrintoutsInAppendix = False AndAlso Not dr.MinutesItemRow.IsResolutionIDNull() Then
                dr.Delete()
            End If
        Next
        
    End Sub
    
    ''' <summary>
    ''' Cache removal and the event happen only after the base delete succeeds.
    ''' </summary>
    Public Overloads Sub TagDelete(ByVal TagID As Integer)
        Try
            
            MyBase.TagDelete(TagID)
            MTSCUtil.RemoveRowByKey(moDataCache.Tag, TagID)
            RaiseEvent RefreshTags(MTDataAction.TagDelete, Nothing)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
    End Sub
    
    ''' <summary>
    ''' The submitted set and the returned set both go to CacheMerge before listeners are told.
    ''' </summary>
    Public Overloads Function TagUpdate(ByVal ds As DB) As DB
        Dim rds As New DB
        
        Try
            
            rds.Merge(MyBase.TagUpdate(ds))
            
            CacheMerge(ds, rds)
            
            RaiseEvent RefreshTags(MTDataAction.TagUpdate, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TagGet(Optional ByVal TagID As Integer = 0) As DB
        Dim rds As New DB
        
        Try
            
            ' Tag ID 0 reloads the whole list, so stale cached tags are cleared first.
            If TagID = 0 Then
                moDataCache.Tag.Clear()
            End If
            
            rds.Merge(MyBase.TagGet(TagID))
            
            CacheMerge(Nothing, rds)
            
            RaiseEvent RefreshTags(MTDataAction.TagGet, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' Follows the same delete-then-uncache order as the other delete wrappers.
    ''' </summary>
    Public Overloads Sub TaidenConfigDelete(ByVal TaidenConfigID As Integer)
        Try
            
            MyBase.TaidenConfigDelete(TaidenConfigID)
            MTSCUtil.RemoveRowByKey(moDataCache.TaidenConfig, TaidenConfigID)
            RaiseEvent RefreshTaidenConfigs(MTDataAction.TaidenConfigDelete, Nothing)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
    End Sub
    
    Public Overloads Function TaidenConfigUpdate(ByVal ds As DB) As DB
        Dim rds As New DB
        
        Try
            
            rds.Merge(MyBase.TaidenConfigUpdate(ds))
            
            CacheMerge(ds, rds)
            
            RaiseEvent RefreshTaidenConfigs(MTDataAction.TaidenConfigUpdate, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TaidenConfigGet(ByVal TaidenConfigID As Integer) As DB
        Dim rds As New DB
        
        Try
            
            ' ID 0 clears every cached Taiden config before the full reload is merged in.
            If TaidenConfigID = 0 Then
                moDataCache.TaidenConfig.Clear()
            End If
            
            rds.Merge(MyBase.TaidenConfigGet(TaidenConfigID))
            
            CacheMerge(Nothing, rds)
            
            RaiseEvent RefreshTaidenConfigs(MTDataAction.TaidenConfigGet, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Sub TaskDelete(ByVal TaskID As Integer)
        Try
            
            MyBase.TaskDelete(TaskID)
            MTSCUtil.RemoveRowByKey(moDataCache.Task, TaskID)
            RaiseEvent RefreshTasks(MTDataAction.TaskDelete, Nothing)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
    End Sub
    
    ''' <summary>
    ''' The last-write time of the task's cached file is sent with the request. GetCachedTaskDate
    ''' runs outside the Try, so its failures skip ExRethrow. No RefreshTasks event is raised here.
    ''' </summary>
    Public Overloads Function TaskGet(ByVal TaskID As Integer) As DB
        Dim rds As New DB
        Dim dt As DateTime = Me.GetCachedTaskDate(TaskID)
        
        Try
            
            rds.Merge(Me.TaskGet(TaskID, dt))
            CacheMerge(Nothing, rds)
            ' Only the first returned row's bytes are written to disk, and they are stored under
            ' the requested TaskID. The column is then nulled so the returned set does not carry
            ' the file contents.
            If rds.Task.Count > 0 Then
                If rds.Task(0).IsFileDataNull = False Then
                    SaveCachedTask(TaskID, rds.Task(0).FileData, rds.Task(0).FileUpdated)
                    rds.Task(0).SetFileDataNull()
                End If
            End If
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TaskFind(ByVal SearchTxt As String, _
            ByVal DateFrom As DateTime, _
            ByVal DateTo As DateTime, _
            ByVal TaskStatusID As String, _
            ByVal AssignedUser As String, _
            ByVal CreatedUser As String, _
            ByVal DepartmentID As Integer _
        ) As DB
        Dim rds As New DB
        
        Try
            
            ' The Task cache is always cleared, so after a search it holds only the rows this
            ' search returned.
            moDataCache.Task.Clear()
            
            rds.Merge(MyBase.TaskFind(SearchTxt, DateFrom, DateTo, TaskStatusID, AssignedUser, CreatedUser, DepartmentID))
            CacheMerge(Nothing, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TaskUpdate(ByVal ds As DB) As DB
        Dim rds As New DB
        
        Try
            
            rds.Merge(MyBase.TaskUpdate(ds))
            
            CacheMerge(ds, rds)
            
            ' Runs after CacheMerge. It writes the submitted file bytes to disk, stamped with the
            ' Updated time of the returned row, so the next TaskGet reports that time for the
            ' cached file.
            UpdateCachedTaskDateTimes(ds, rds)
            
            RaiseEvent RefreshTasks(MTDataAction.TaskUpdate, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' Task file path is the Tasks cache folder plus the bare ID, for example "Cache\Tasks\7" for
    ''' task 7.
    ''' </summary>
    Function GetCachedTaskPath(ByVal TaskID As Integer) As String
        Return Util.VerifyDir(Me.TempPathRoot & "Cache\Tasks\", True) & TaskID
    End Function
    
    ''' <summary>
    ''' The cached file's last-write time stands for the version held locally. A missing file yields
    ''' a fixed early date instead.
    ''' </summary>
    Function GetCachedTaskDate(ByVal TaskID As Integer) As DateTime
        Dim sPath As String = GetCachedTaskPath(TaskID)
        If File.Exists(sPath) = True Then
            Return System.IO.File.GetLastWriteTime(sPath)
        Else
            Return New DateTime(864000000000)
        End If
    End Function
    
    ''' <summary>
    ''' FileMode.Create overwrites any earlier copy. If FileData is Nothing, an existing file is
    ''' only re-stamped and a missing file stays missing. The stamp matters because
    ''' GetCachedTaskDate reads it back as the cached version's date.
    ''' </summary>
    Sub SaveCachedTask(ByVal TaskID As Integer, ByVal FileData() As Byte, ByVal Updated As DateTime)
        Dim sPath As String = GetCachedTaskPath(TaskID)
        If FileData IsNot Nothing Then
            Using stm As New IO.FileStream(sPath, IO.FileMode.Create)
                stm.Write(FileData, 0, FileData.Length)
            End Using
        End If
        If IO.File.Exists(sPath) Then
            IO.File.SetLastWriteTime(sPath, Updated)
        End If
    End Sub
    
    ''' <summary>
    ''' Pairs each returned task with the submitted row that holds its bytes. It matches on TaskID
    ''' first and falls back to the same position. For example, a submitted row with TaskID -1 at
    ''' index 0 and a returned row with TaskID 57 at index 0 give no ID match, so the bytes of
    ''' submitted row 0 are saved as Tasks\57.
    ''' </summary>
    Sub UpdateCachedTaskDateTimes(ByVal dsFileData As DB, ByVal dsReturn As DB)
        Dim i As Integer
        For i = 0 To dsReturn.Task.Count - 1
            Dim rowReturn As DB.TaskRow = dsReturn.Task(i)
            Dim rowFileData As DB.TaskRow = dsFileData.Task.FindByTaskID(rowReturn.TaskID)
            If rowFileData Is Nothing AndAlso i < dsFileData.Task.Count Then
                rowFileData = dsFileData.Task(i)
            End If
            ' Rows submitted without FileData leave their cached file untouched.
            If rowFileData IsNot Nothing AndAlso rowFileData.IsFileDataNull = False Then
                SaveCachedTask(rowReturn.TaskID, rowFileData.FileData, rowReturn.Updated)
            End If
        Next
    End Sub
    
    ''' <summary>
    ''' When RemoveRow is True, rows failing the check are deleted and AcceptChanges makes those
    ''' deletions final, so the table keeps only readable rows. AcceptChanges also commits any other
    ''' pending edits on the table. When RemoveRow is False, it returns False at the first failure
    ''' without accepting changes. When ThrowException is True, the first failure throws instead.
    ''' </summary>
    Function CanRead(ByVal oTasks As DB.TaskDataTable, Optional ByVal ThrowException As Boolean = True, Optional ByVal RemoveRow As Boolean = True) As Boolean
        For Each dr As DB.TaskRow In oTasks
            If CanRead(dr, ThrowException) = False Then
                If RemoveRow = True Then
                    dr.Delete()
                Else
                    Return False
                End If
            End If
        Next
        oTasks.AcceptChanges()
        Return True
    End Function
    
    ''' <summary>
    ''' Read access is decided by the same rules as write access.
    ''' </summary>
    Function CanRead(ByVal oTask As DB.TaskRow, Optional ByVal ThrowException As Boolean = True) As Boolean
        Return Me.CanWrite(oTask, ThrowException)
    End Function
    
    ''' <summary>
    ''' Stops at the first row that fails. With ThrowException left True, that row's check throws.
    ''' </summary>
    Overloads Function CanWrite(ByVal oTasks As DB.TaskDataTable, Optional ByVal ThrowException As Boolean = True) As Boolean
        For Each dr As DB.TaskRow In oTasks
            If Me.CanWrite(dr, ThrowException) = False Then Return False
        Next
        Return True
    End Function
    
    Overloads Function CanWrite(ByVal oTask As DB.TaskRow, Optional ByVal ThrowException As Boolean = True) As Boolean
        
        ' Any user type other than NormalUser is refused before any ownership check.
        If Main.Master.CurrentUser.UserTypeID <> UserType.NormalUser Then
            If ThrowException Then
                Throw New Exception("Only Normal Users can create and edit tasks.")
            Else
                Return False
            End If
        End If
        
        Dim UserID As Integer = Main.Master.CurrentUser.UserID
        Dim ds As New DB
        ' The row and its dataset's TaskAssignment table are copied into a new typed DB, so the
        ' Select runs on the typed TaskAssignment table and the caller's data is not filtered in
        ' place.
        MTSCUtil.MergeRow(ds, oTask)
        ds.Merge(oTask.Table.DataSet.Tables("TaskAssignment"))
        ' For TaskID 12 and UserID 5 the filter is "TaskID = 12 AND UserID=5". Any matching
        ' assignment grants access.
        If ds.TaskAssignment.Select("TaskID = " & oTask.TaskID & " AND UserID=" & UserID).Length > 0 Then Return True
        ' Failing an assignment, access is granted only to the task's creator when that user is
        ' also a clerk.
        If oTask.CreatedUserID = UserID AndAlso Main.Master.CurrentUser.Clerk = True Then Return True
        
        If ThrowException Then
            Throw New Exception("You must be the Owner, Assigned User or Clerk that created the Task to edit it.")
        Else
            Return False
        End If
        
    End Function
    
    ''' <summary>
    ''' Removes the template from the server, then from the cache, then notifies listeners.
    ''' </summary>
    Public Overloads Sub TemplateDelete(ByVal TemplateID As Integer)
        Try
            
            MyBase.TemplateDelete(TemplateID)
            MTSCUtil.RemoveRowByKey(moDataCache.Template, TemplateID)
            RaiseEvent RefreshTemplates(MTDataAction.TemplateDelete, Nothing)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
    End Sub
    
    ''' <summary>
    ''' The copy comes back from the server and is merged into the cache like any fetched template.
    ''' </summary>
    Public Overloads Function TemplateDuplicate(ByVal TemplateID As Integer, ByVal NewName As String) As DB
        Dim rds As New DB
        
        Try
            
            rds.Merge(MyBase.TemplateDuplicate(TemplateID, NewName))
            
            CacheMerge(Nothing, rds)
            
            RaiseEvent RefreshTemplates(MTDataAction.TemplateDuplicate, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TemplateUpdate(ByVal ds As DB) As DB
        Dim rds As New DB
        
        Try
            rds.Merge(MyBase.TemplateUpdate(ds))
            
            CacheMerge(ds, rds)
            
            ' After caching, submitted template bytes are written to disk, stamped with the
            ' server's returned Updated time.
            UpdateCachedTemplateDateTimes(ds, rds)
            
            RaiseEvent RefreshTemplates(MTDataAction.TemplateUpdate, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' Uses the cached file's date, so the three-argument overload can pass it as
    ''' GetFileDataIfNewerThan.
    ''' </summary>
    Public Overloads Function TemplateGet(ByVal TemplateID As Integer, ByVal TemplateType As String) As DB
        Return TemplateGet(TemplateID, TemplateType, GetCachedTemplateDate(TemplateID))
    End Function
    
    Public Overloads Function TemplateGet(ByVal TemplateID As Integer, ByVal TemplateType As String, ByVal GetFileDataIfNewerThan As DateTime) As DB
        Dim rds As New DB
        
        Try
            
            ' ID 0 clears the whole Template cache before reloading.
            If TemplateID = 0 Then
                moDataCache.Template.Clear()
            End If
            
            rds.Merge(MyBase.TemplateGet(TemplateID, TemplateType, GetFileDataIfNewerThan))
            
            ' The bytes are saved to disk and nulled before CacheMerge, so the cached Template
            ' rows never hold file contents. Only the first returned row is checked.
            If rds.Template.Count > 0 AndAlso rds.Template(0).IsFileDataNull = False Then
                SaveCachedTemplate(TemplateID, rds.Template(0).FileData, rds.Template(0).Updated)
                rds.Template(0).SetFileDataNull()
            End If
            
            CacheMerge(Nothing, rds)
            
            RaiseEvent RefreshTemplates(MTDataAction.TemplateGet, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TemplateGet_FromIDList(ByVal TemplateIDs As String) As DB
        Dim rds As New DB
        
        Try
            rds.Merge(MyBase.TemplateGet_FromIDList(TemplateIDs))
            ' For a list of IDs, file bytes for every returned row go through SaveCachedFiles
            ' using the ListTemplate table name, rather than through the first-row-only path in
            ' TemplateGet. The cache is not cleared first.
            Me.SaveCachedFiles(DataFileType.Template, rds, ListTemplate, "FileData", "FileUpdated", Nothing, Nothing)
            CacheMerge(Nothing, rds)
            RaiseEvent RefreshTemplates(MTDataAction.TemplateGet, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    ''' <summary>
    ''' Template files sit in the Templates cache folder, named by bare ID.
    ''' </summary>
    Function GetCachedTemplatePath(ByVal TemplateID As Integer) As String
        Return Util.VerifyDir(Me.TempPathRoot & "Cache\Templates\", True) & TemplateID
    End Function
    
    ''' <summary>
    ''' A missing file gives the same fixed early date used for tasks.
    ''' </summary>
    Function GetCachedTemplateDate(ByVal TemplateID As Integer) As DateTime
        Dim sPath As String = GetCachedTemplatePath(TemplateID)
        If File.Exists(sPath) = True Then
            Return System.IO.File.GetLastWriteTime(sPath)
        Else
            Return New DateTime(864000000000)
        End If
    End Function
    
    ''' <summary>
    ''' Same write-then-stamp steps as SaveCachedTask. The stamp is what GetCachedTemplateDate later
    ''' reports.
    ''' </summary>
    Sub SaveCachedTemplate(ByVal TemplateID As Integer, ByVal FileData() As Byte, ByVal Updated As DateTime)
        Dim sPath As String = GetCachedTemplatePath(TemplateID)
        If FileData IsNot Nothing Then
            Using stm As New IO.FileStream(sPath, IO.FileMode.Create)
                stm.Write(FileData, 0, FileData.Length)
            End Using
        End If
        If IO.File.Exists(sPath) Then
            IO.File.SetLastWriteTime(sPath, Updated)
        End If
    End Sub
    
    ''' <summary>
    ''' Same ID-then-position pairing as UpdateCachedTaskDateTimes, applied to Template rows.
    ''' </summary>
    Sub UpdateCachedTemplateDateTimes(ByVal dsFileData As DB, ByVal dsReturn As DB)
        Dim i As Integer
        For i = 0 To dsReturn.Template.Count - 1
            Dim rowReturn As DB.TemplateRow = dsReturn.Template(i)
            Dim rowFileData As DB.TemplateRow = dsFileData.Template.FindByTemplateID(rowReturn.TemplateID)
            If rowFileData Is Nothing AndAlso i < dsFileData.Template.Count Then
                rowFileData = dsFileData.Template(i)
            End If
            If rowFileData IsNot Nothing AndAlso rowFileData.IsFileDataNull = False Then
                SaveCachedTemplate(rowReturn.TemplateID, rowFileData.FileData, rowReturn.Updated)
            End If
        Next
    End Sub
    
    ''' <summary>
    ''' Three template types map to a chosen default variant. Any other type is converted to the
    ''' DefaultTemplates member with the same underlying value, so the two enums must keep matching
    ''' values for those types.
    ''' </summary>
    Shared Function DefaultTemplateFromType(ByVal TemplateType As TemplateType) As DefaultTemplates
        Select Case TemplateType
            Case TemplateType.ResolutionPrintout
                Return DefaultTemplates.ResolutionPrintoutExecutive
            Case TemplateType.ResolutionInsert
                Return DefaultTemplates.ResolutionInsertExecutive
            Case TemplateType.PublicHearingHeading
                Return DefaultTemplates.PublicHearingHeadingDetailed
            Case Else
                Return TemplateType
        End Select
    End Function
    
    Public Overloads Sub TemplateSetDelete(ByVal TemplateSetID As Integer)
        Try
            
            MyBase.TemplateSetDelete(TemplateSetID)
            MTSCUtil.RemoveRowByKey(moDataCache.TemplateSet, TemplateSetID)
            RaiseEvent RefreshTemplateSets(MTDataAction.TemplateSetDelete, Nothing)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
    End Sub
    
    Public Overloads Function TemplateSetUpdate(ByVal ds As DB) As DB
        Dim rds As New DB
        
        Try
            
            rds.Merge(MyBase.TemplateSetUpdate(ds))
            
            CacheMerge(ds, rds)
            
            ' Template bytes nested in the set are stamped through the generic
            ' UpdateCachedFileDateTimes, using the ListTemplate table name.
            UpdateCachedFileDateTimes(DataFileType.Template, ds, rds, ListTemplate, "FileData", "FileUpdated", Nothing)
            
            RaiseEvent RefreshTemplateSets(MTDataAction.TemplateSetUpdate, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
    Public Overloads Function TemplateSetGet(ByVal TemplateSetID As Integer, ByVal GetFileData As Boolean) As DB
        Dim rds As New DB
        
        Try
            
            ' Set ID 0 clears the cached template sets before the full reload.
            If TemplateSetID = 0 Then
                moDataCache.TemplateSet.Clear()
            End If
            
            rds.Merge(MyBase.TemplateSetGet(TemplateSetID, GetFileData))
            
            ' File bytes are written to disk only when they were requested; otherwise the set's
            ' rows are merged without touching cached files.
            If GetFileData = True Then
                SaveCachedFiles(DataFileType.Template, rds, ListTemplate, "FileData", "FileUpdated", Nothing, Nothing)
            End If
            
            CacheMerge(Nothing, rds)
            
            RaiseEvent RefreshTemplateSets(MTDataAction.TemplateSetGet, rds)
            
        Catch ex As Exception
            ExUtil.ExRethrow(ex, False)
        End Try
        
        Return rds
    End Function
    
End Class

' Wraps each inherited service call for agency settings, agendas, attachments, large files and
' budget sources, and keeps the local cache in step with what the server returns. Most methods
' follow one path: call the base method, merge its result into a fresh DB, fold that into the
' cache with CacheMerge, raise a Refresh event so listeners can react, and send any exception to
' ExUtil.ExRethrow. Update calls that carry file columns upload those files before the base update
' and then refresh the cached file dates. Get calls pass the locally cached file dates so the
' server sends only newer file data, which SaveCachedFiles then writes to the local file cache
' before the cache merge.
Imports MinuteTraq.MinuteTraqService
Imports System.Web.Services.Protocols
Imports M2Common

Partial Public Class MinuteTraqData
  Inherits MinuteTraqService.Data_1_0

  ''' <summary>
  ''' Loads the full agency setting set from the service and merges it into the cache. Gets pass
  ''' Nothing as the first CacheMerge argument, while updates pass the dataset they submitted.
  ''' </summary>
  Public Function AgencySettingGet() As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AgencySettingGet())
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAgencySettings(MTDataAction.AgencySettingGet, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Sends only the pending edits in the cached AgencySetting table. GetChanges returns Nothing
  ''' when no row is added, modified or deleted, so an empty DB comes back without any service call.
  ''' </summary>
  Public Function AgencySettingUpdate() As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Dim chgTable As DataTable = Cache.AgencySetting.GetChanges
    If chgTable Is Nothing Then
      Return dsChanges
    Else
      ' Merging the change table into a new DB wraps it in the typed dataset that the overload
      ' below sends to the service.
      dsChanges.Merge(chgTable)
      Return AgencySettingUpdate(dsChanges)
    End If
  End Function

  Public Function AgencySettingUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsChanges As New M2Common.DB()
    Try
      ' The server result is merged into a new DB, so the caller gets a separate copy rather than
      ' the service's own dataset.
      dsChanges.Merge(MyBase.AgencySettingUpdate(ds))
      CacheMerge(ds, dsChanges)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsChanges

  End Function


  ''' <summary>
  ''' Takes the same pending AgencySetting changes as AgencySettingUpdate but sends them through the
  ''' base AgencySettingUpdateUnrestricted call. The empty-change case returns an empty DB in the
  ''' same way.
  ''' </summary>
  Public Function AgencySettingUpdateUnrestricted() As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Dim chgTable As DataTable = Cache.AgencySetting.GetChanges
    If chgTable Is Nothing Then
      Return dsChanges
    Else
      dsChanges.Merge(chgTable)
      Return AgencySettingUpdateUnrestricted(dsChanges)
    End If
  End Function

  ''' <summary>
  ''' Mirrors AgencySettingUpdate(ds) apart from the base method it calls. No RefreshAgencySettings
  ''' event is raised here, and none in the other update overloads either.
  ''' </summary>
  Public Function AgencySettingUpdateUnrestricted(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsChanges As New M2Common.DB()
    Try
      dsChanges.Merge(MyBase.AgencySettingUpdateUnrestricted(ds))
      CacheMerge(ds, dsChanges)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsChanges

  End Function

  ''' <summary>
  ''' Reads a setting from the cache only, with no service call. It returns DefaultValue when the
  ''' cache or its UserSetting table is Nothing, when no row has that name, or when the stored value
  ''' is DBNull.
  ''' </summary>
  Public Function AgencySettingGetCached(ByVal SettingName As String, Optional ByVal DefaultValue As Object = Nothing) As Object
    If (moDataCache Is Nothing) OrElse (moDataCache.UserSetting Is Nothing) Then
      Return DefaultValue
    Else
      Dim rowSetting As DB.AgencySettingRow = moDataCache.AgencySetting.FindBySettingName(SettingName)
      ' IsSettingValueNull is tested first because reading a null column through a typed dataset
      ' property throws. OrElse short-circuits, so that read is never reached for a null value.
      If rowSetting Is Nothing OrElse rowSetting.IsSettingValueNull Then
        Return DefaultValue
      Else
        Return rowSetting.SettingValue
      End If
    End If
  End Function

  ''' <summary>
  ''' Changes the cache only. The change goes to the server on the next parameterless
  ''' AgencySettingUpdate call, which picks it up through GetChanges. Value is stored as a string,
  ''' so passing 5 stores "5".
  ''' </summary>
  Public Sub AgencySettingSetCached(ByVal SettingName As String, ByVal Value As Object)
    Dim rowSetting As DB.AgencySettingRow = moDataCache.AgencySetting.FindBySettingName(SettingName)
    If rowSetting Is Nothing Then
      moDataCache.AgencySetting.AddAgencySettingRow(SettingName, CType(Value, String))
    Else
      ' The row is written only when its value really differs. A setting set to the value it
      ' already has stays Unchanged and is not sent as an edit.
      If rowSetting.IsSettingValueNull OrElse rowSetting.SettingValue <> CType(Value, String) Then
        rowSetting.SettingValue = CType(Value, String)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The Agency Settings manager for the Web Service
  ''' </summary>
  Public ReadOnly Property AgencySettings() As M2Common.AgencySettingsHelperBase
    Get
      Return Main.Master.AgencySettings
    End Get
  End Property


  ''' <summary>
  ''' Deletes the agenda on the server first, then prunes the cache. No dataset comes back, so
  ''' RefreshAgendas is raised with Nothing.
  ''' </summary>
  Public Overloads Sub AgendaDelete(ByVal AgendaID As Long)
    Try
      MyBase.AgendaDelete(AgendaID)
      'Remove Items with no parent
      For Each row As DB.AgendaItemRow In moDataCache.AgendaItem.Select("ParentItemID IS NULL AND AgendaID=" & AgendaID)
        AgendaDeleteItem(row)
      Next
      CacheDeleteRowByKey(moDataCache.Agenda, AgendaID)
      RaiseEvent RefreshAgendas(MTDataAction.AgendaDelete, Nothing)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
  End Sub


  ''' <summary>
  ''' Walks the item tree depth-first, removing every descendant before the item itself. Delete
  ''' followed by AcceptChanges drops the row from the table outright. The removal therefore never
  ''' shows up in GetChanges and is never sent back to the server as a deletion.
  ''' </summary>
  Private Sub AgendaDeleteItem(ByVal oItem As DB.AgendaItemRow)
    'Remove children of this item
    For Each row As DB.AgendaItemRow In moDataCache.AgendaItem.Select("ParentItemID=" & oItem.AgendaItemID, String.Empty, DataViewRowState.CurrentRows)
      AgendaDeleteItem(row)
    Next
    'Delete item
    CType(oItem, DataRow).Delete()
    CType(oItem, DataRow).AcceptChanges()
  End Sub

  ''' <summary>
  ''' Uploads file columns before the base update, so the server already holds the files when the
  ''' rows are saved. UploadHeaderAndSnapshotsSeparately chooses between two modes. The true mode
  ''' sends header and meta parts for each of the four agenda variants, plus snapshot files. The
  ''' false mode sends only the four main file columns.
  ''' </summary>
  Public Overloads Function AgendaUpdate(ByVal ds As M2Common.DB, ByVal UploadHeaderAndSnapshotsSeparately As Boolean) As M2Common.DB
    Dim dsChanges As M2Common.DB = New M2Common.DB
    Try
      'upload files first
      If UploadHeaderAndSnapshotsSeparately = True Then
        UploadAgendaBigFile(DataFileType.Agenda, DataFileType.AgendaHeader, DataFileType.AgendaMeta, ds.Agenda, "FileData", "FileDataHeader", "FileDataMeta")
        UploadAgendaBigFile(DataFileType.AgendaPublic, DataFileType.AgendaPublicHeader, DataFileType.AgendaMetaPublic, ds.Agenda, "FileDataPublic", "FileDataHeaderPublic", "FileDataMetaPublic")
        UploadAgendaBigFile(DataFileType.AgendaBoard, DataFileType.AgendaBoardHeader, DataFileType.AgendaMetaBoard, ds.Agenda, "FileDataBoard", "FileDataHeaderBoard", "FileDataMetaBoard")
        UploadAgendaBigFile(DataFileType.AgendaStaff, DataFileType.AgendaStaffHeader, DataFileType.AgendaMetaStaff, ds.Agenda, "FileDataStaff", "FileDataHeaderStaff", "FileDataMetaStaff")
        ' Snapshot rows are keyed by the first primary-key column, so ds.Snapshot must have a
        ' primary key. Without one, PrimaryKey(0) throws.
        UploadBigFileIfNeededMulti(DataFileType.Snapshot, ds.Snapshot, ds.Snapshot.PrimaryKey(0).ColumnName, "FileData")
      Else
        UploadBigFileIfNeeded(DataFileType.Agenda, ds.Agenda, "FileData")
        UploadBigFileIfNeeded(DataFileType.AgendaPublic, ds.Agenda, "FileDataPublic")
        UploadBigFileIfNeeded(DataFileType.AgendaBoard, ds.Agenda, "FileDataBoard")
        UploadBigFileIfNeeded(DataFileType.AgendaStaff, ds.Agenda, "FileDataStaff")
      End If


      dsChanges.Merge(MyBase.AgendaUpdate(ds))

      CacheMerge(ds, dsChanges)
      ' Each agenda variant keeps its own file column and timestamp column. All four are refreshed
      ' so that later AgendaGet calls compare against the server's new file times.
      UpdateCachedFileDateTimes(DataFileType.Agenda, ds, dsChanges, "Agenda", "FileData", "FileUpdated", Nothing)
      UpdateCachedFileDateTimes(DataFileType.AgendaPublic, ds, dsChanges, "Agenda", "FileDataPublic", "FileUpdatedPublic", Nothing)
      UpdateCachedFileDateTimes(DataFileType.AgendaBoard, ds, dsChanges, "Agenda", "FileDataBoard", "FileUpdatedBoard", Nothing)
      UpdateCachedFileDateTimes(DataFileType.AgendaStaff, ds, dsChanges, "Agenda", "FileDataStaff", "FileUpdatedStaff", Nothing)

      ' Snapshots go through the Fixed variant of the date update rather than
      ' UpdateCachedFileDateTimes.
      UpdateCachedFileDateTimesFixed(DataFileType.Snapshot, ds, dsChanges, "Snapshot", "FileData", "FileUpdated", Nothing)


      RaiseEvent RefreshAgendas(MTDataAction.AgendaUpdate, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Looks up the cached date of each of the four agenda files so the server returns file data only
  ''' for files newer than the local copies.
  ''' </summary>
  Public Overloads Function AgendaGet(ByVal AgendaID As Long, ByVal MeetingID As Integer) As M2Common.DB
    Dim GetFileDataIfNewerThan As DateTime = GetCachedFileDate(DataFileType.Agenda, AgendaID)
    Dim GetPublicFileDataIfNewerThan As DateTime = GetCachedFileDate(DataFileType.AgendaPublic, AgendaID)
    Dim GetBoardFileDataIfNewerThan As DateTime = GetCachedFileDate(DataFileType.AgendaBoard, AgendaID)
    Dim GetStaffFileDataIfNewerThan As DateTime = GetCachedFileDate(DataFileType.AgendaStaff, AgendaID)
    Return AgendaGet(AgendaID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan, GetBoardFileDataIfNewerThan, GetStaffFileDataIfNewerThan)

  End Function

  ''' <summary>
  ''' Asks for file data of just one variant; the other three get CDateNoFileData, which the full
  ''' overload treats as "do not save". With FileType = AgendaPublic, only the public date is real.
  ''' IIf evaluates both branches, so GetCachedFileDate runs on every line whatever FileType is.
  ''' MeetingID is always 0 here.
  ''' </summary>
  Public Overloads Function AgendaGet(ByVal AgendaID As Long, ByVal FileType As M2Common.DataFileType) As M2Common.DB
    Dim GetPrivateFileDataIfNewerThan As DateTime = IIf(FileType = DataFileType.Agenda, GetCachedFileDate(FileType, AgendaID), CDateNoFileData)
    Dim GetPublicFileDataIfNewerThan As DateTime = IIf(FileType = DataFileType.AgendaPublic, GetCachedFileDate(FileType, AgendaID), CDateNoFileData)
    Dim GetBoardFileDataIfNewerThan As DateTime = IIf(FileType = DataFileType.AgendaBoard, GetCachedFileDate(FileType, AgendaID), CDateNoFileData)
    Dim GetStaffFileDataIfNewerThan As DateTime = IIf(FileType = DataFileType.AgendaStaff, GetCachedFileDate(FileType, AgendaID), CDateNoFileData)
    Return AgendaGet(AgendaID, 0, GetPrivateFileDataIfNewerThan, GetPublicFileDataIfNewerThan, GetBoardFileDataIfNewerThan, GetStaffFileDataIfNewerThan)

  End Function

  Public Overloads Function AgendaGet(ByVal AgendaID As Long, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As DateTime, ByVal GetPublicFileDataIfNewerThan As DateTime, ByVal GetBoardFileDataIfNewerThan As DateTime, ByVal GetStaffFileDataIfNewerThan As DateTime) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      ' Only the private and public dates reach the base service. The board and staff dates decide
      ' just whether their file columns are saved locally.
      dsChanges.Merge(MyBase.AgendaGet(AgendaID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan))

      ' Builds the row filter for SaveCachedFiles. AgendaID wins when both IDs are positive:
      ' AgendaID 7 with MeetingID 3 gives "AgendaID=7". Both at 0 leaves the filter empty.
      Dim Filter As String = ""
      If MeetingID > 0 Then
        Filter = "MeetingID=" & MeetingID
      End If
      If AgendaID > 0 Then
        Filter = "AgendaID=" & AgendaID
      End If

      ' A variant whose date is CDateNoFileData is skipped, so a file the caller did not ask for
      ' is never written to the file cache.
      If GetFileDataIfNewerThan <> CDateNoFileData Then
        SaveCachedFiles(DataFileType.Agenda, dsChanges, "Agenda", "FileData", "FileUpdated", Nothing, Filter)
      End If
      If GetPublicFileDataIfNewerThan <> CDateNoFileData Then
        SaveCachedFiles(DataFileType.AgendaPublic, dsChanges, "Agenda", "FileDataPublic", "FileUpdatedPublic", Nothing, Filter)
      End If
      If GetBoardFileDataIfNewerThan <> CDateNoFileData Then
        SaveCachedFiles(DataFileType.AgendaBoard, dsChanges, "Agenda", "FileDataBoard", "FileUpdatedBoard", Nothing, Filter)
      End If
      If GetStaffFileDataIfNewerThan <> CDateNoFileData Then
        SaveCachedFiles(DataFileType.AgendaStaff, dsChanges, "Agenda", "FileDataStaff", "FileUpdatedStaff", Nothing, Filter)
      End If

      ' Files are saved before the cache merge.
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAgendas(MTDataAction.AgendaGet, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Saves all four file columns unconditionally. The optional Filter is passed straight to
  ''' SaveCachedFiles and is Nothing unless the caller supplies one.
  ''' </summary>
  Public Overloads Function AgendaGet_FromIDList(ByVal AgendaIDs As String, Optional ByVal Filter As String = Nothing) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AgendaGet_FromIDList(AgendaIDs))
      SaveCachedFiles(DataFileType.Agenda, dsChanges, "Agenda", "FileData", "FileUpdated", Nothing, Filter)
      SaveCachedFiles(DataFileType.AgendaPublic, dsChanges, "Agenda", "FileDataPublic", "FileUpdatedPublic", Nothing, Filter)
      SaveCachedFiles(DataFileType.AgendaBoard, dsChanges, "Agenda", "FileDataBoard", "FileUpdatedBoard", Nothing, Filter)
      SaveCachedFiles(DataFileType.AgendaStaff, dsChanges, "Agenda", "FileDataStaff", "FileUpdatedStaff", Nothing, Filter)

      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAgendas(MTDataAction.AgendaGet, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function


  ''' <summary>
  ''' The wizard result spans several tables, so five Refresh events are raised after a single cache
  ''' merge: agendas, resolutions, public hearings, communications and minutes.
  ''' </summary>
  Public Overloads Function AgendaGet_Wizard(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AgendaGet_Wizard(AgendaID, MeetingID, ResStatus, MeetingFilter))
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAgendas(MTDataAction.AgendaGet, dsChanges)
      RaiseEvent RefreshResolutions(MTDataAction.ResolutionFind, dsChanges)
      RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingGet, dsChanges)
      RaiseEvent RefreshCommunications(MTDataAction.CommunicationFind, dsChanges)
      RaiseEvent RefreshMinutes(MTDataAction.MinutesGetUnaccepted, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Completes the asynchronous wizard call. Constraints are switched off while the result is
  ''' merged and restored afterwards. Unlike the synchronous version, it also saves MinutesItem file
  ''' data under the AgendaItem file type.
  ''' </summary>
  Public Function EndAgendaGet_Wizard(ByVal ar As System.IAsyncResult) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      Dim OrigEnforce = dsChanges.EnforceConstraints
      dsChanges.EnforceConstraints = False
      dsChanges.Merge(MyBase.EndAgendaGet_Wizard(ar))
      dsChanges.EnforceConstraints = OrigEnforce
      SaveCachedFiles(DataFileType.AgendaItem, dsChanges, "MinutesItem", "FileData", "FileUpdated", Nothing, Nothing)
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAgendas(MTDataAction.AgendaGet, dsChanges)
      RaiseEvent RefreshResolutions(MTDataAction.ResolutionFind, dsChanges)
      RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingGet, dsChanges)
      RaiseEvent RefreshCommunications(MTDataAction.CommunicationFind, dsChanges)
      RaiseEvent RefreshMinutes(MTDataAction.MinutesGetUnaccepted, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' The dataset returned by publishing goes straight into the cache without being copied.
  ''' RefreshAgendas is raised with Nothing, so listeners must read the cache for the new state.
  ''' </summary>
  Public Overloads Sub AgendaPublish(ByVal AgendaID As Integer, _
                  ByVal FinalizeDate As Date, ByVal PublishDate As Date, _
                  ByVal WebUploadVersions As Byte, _
                  ByVal DistributionListID_Full As Integer, _
                  ByVal DistributionListID_Public As Integer, _
                  ByVal DistributionListID_Board As Integer, _
                  ByVal DistributionListID_Staff As Integer, _
                  ByVal DistributionMessage As String, _
                  ByVal AttachDocuments As Boolean)
    Try
      CacheMerge(Nothing, MyBase.AgendaPublish(AgendaID, FinalizeDate, _
                        PublishDate, WebUploadVersions, DistributionListID_Full, _
                        DistributionListID_Public, DistributionListID_Board, _
                        DistributionListID_Staff, DistributionMessage, AttachDocuments))

      RaiseEvent RefreshAgendas(MTDataAction.AgendaUpdate, Nothing)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  ''' <summary>
  ''' Returns the local file-cache path of the private agenda file; GetCachedAgendaPublicPath below
  ''' does the same for the public file.
  ''' </summary>
  Public Function GetCachedAgendaPath(ByVal AgendaID As Integer) As String
    Return GetCachedFilePath(DataFileType.Agenda, AgendaID, Nothing)
  End Function

  Public Function GetCachedAgendaPublicPath(ByVal AgendaID As Integer) As String
    Return GetCachedFilePath(DataFileType.AgendaPublic, AgendaID, Nothing)
  End Function

  ''' <summary>
  ''' Removes the attachment on the server and then from the cache by key. The deleted ID travels as
  ''' the event's third argument because there is no dataset to pass.
  ''' </summary>
  Public Overloads Sub AttachmentDelete(ByVal AttachmentID As Long)
    Try
      MyBase.AttachmentDelete(AttachmentID)
      MTSCUtil.RemoveRowByKey(moDataCache.Attachment, AttachmentID)
      RaiseEvent RefreshAttachments(MTDataAction.AttachmentDelete, Nothing, AttachmentID)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Function AttachmentUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      'upload file before making update to invalidate cache
      UploadBigFileIfNeeded(DataFileType.Attachment, ds.Attachment)
      dsChanges.Merge(MyBase.AttachmentUpdate(ds))
      ' Updates pass the submitted dataset to CacheMerge along with the server result.
      CacheMerge(ds, dsChanges)

      ' Refreshes the cached file date so the next AttachmentGet does not download the file that
      ' was just uploaded.
      UpdateCachedFileDateTimes(DataFileType.Attachment, ds, dsChanges, "Attachment", "FileData", "FileUpdated", Nothing)

      RaiseEvent RefreshAttachments(MTDataAction.AttachmentUpdate, dsChanges, 0)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Uses the cached file date so the server sends file data only if its copy is newer.
  ''' </summary>
  Public Overloads Function AttachmentGet(ByVal AttachmentID As Long) As M2Common.DB
    Dim GetFileDataIfNewerThan As DateTime = GetCachedFileDate(DataFileType.Attachment, AttachmentID)
    Return AttachmentGet(AttachmentID, GetFileDataIfNewerThan)
  End Function

  Public Overloads Function AttachmentGet(ByVal AttachmentID As Long, ByVal GetFileDataIfNewerThan As DateTime) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AttachmentGet(AttachmentID, GetFileDataIfNewerThan))
      ' The filter limits file saving to the requested attachment row.
      SaveCachedFiles(DataFileType.Attachment, dsChanges, "Attachment", "FileData", "FileUpdated", Nothing, "AttachmentID=" & AttachmentID)

      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAttachments(MTDataAction.AttachmentGet, dsChanges, 0)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Completes an asynchronous attachment get. Unlike the synchronous overload, no file data is
  ''' written to the file cache.
  ''' </summary>
  Public Function EndAttachmentGet(ByVal AsyncResult As System.IAsyncResult) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.EndAttachmentGet(AsyncResult))
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAttachments(MTDataAction.AttachmentGet, dsChanges, 0)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' Saves file data for every returned attachment, since no filter is given.
  ''' </summary>
  Public Overloads Function AttachmentGet_FromIDList(ByVal AttachmentIDs As String) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AttachmentGet_FromIDList(AttachmentIDs))
      SaveCachedFiles(DataFileType.Attachment, dsChanges, "Attachment", "FileData", "FileUpdated", Nothing, Nothing)
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAttachments(MTDataAction.AttachmentGet, dsChanges, 0)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' The lock result is merged into the cache, but RefreshAttachments is raised with Nothing and ID
  ''' 0, so listeners must read the cache. AttachmentUnlock below follows the same pattern.
  ''' </summary>
  Public Overloads Sub AttachmentLock(ByVal AttachmentID As Long)
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AttachmentLock(AttachmentID))
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAttachments(MTDataAction.AttachmentLock, Nothing, 0)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Sub AttachmentUnlock(ByVal AttachmentID As Long)
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.AttachmentUnlock(AttachmentID))
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshAttachments(MTDataAction.AttachmentUnlock, Nothing, 0)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Property IgnoreFileDownloadIssues As Boolean

  ''' <summary>
  ''' The large-file methods only copy the base result into a new DB. They have no Try block, touch
  ''' no cache and raise no events, so exceptions reach the caller unchanged.
  ''' </summary>
  Public Overloads Function BigFileGetUploadInfo(ByVal FileType As M2Common.DataFileType, ByVal ID As Long) As M2Common.DB
    Dim dsResult As New M2Common.DB
    dsResult.Merge(MyBase.BigFileGetUploadInfo(FileType, ID))
    Return dsResult
  End Function

  Public Overloads Sub BigFileDelete(ByVal FileType As M2Common.DataFileType, ByVal ID As Long)
    MyBase.BigFileDelete(FileType, ID)
  End Sub

  Public Overloads Function BigFileAppend(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResult As New M2Common.DB
    dsResult.Merge(MyBase.BigFileAppend(ds))
    Return dsResult
  End Function

  Public Overloads Function BigFileGetDownloadInfo(ByVal FileType As M2Common.DataFileType, ByVal ID As Long) As M2Common.DB
    Dim dsResult As New M2Common.DB
    dsResult.Merge(MyBase.BigFileGetDownloadInfo(FileType, ID))
    Return dsResult
  End Function

  Public Overloads Function BigFileGetDownloadInfoFromIDList(ByVal FileType As M2Common.DataFileType, ByVal IDs As String) As M2Common.DB
    Dim dsResult As New M2Common.DB
    dsResult.Merge(MyBase.BigFileGetDownloadInfoFromIDList(FileType, IDs))
    Return dsResult
  End Function

  ''' <summary>
  ''' Returns one chunk of the file described by ds, starting at Offset and Length bytes long.
  ''' </summary>
  Public Overloads Function BigFileDownload(ByVal ds As M2Common.DB, ByVal Offset As Long, ByVal Length As Long) As M2Common.DB
    Dim dsResult As New M2Common.DB
    dsResult.Merge(MyBase.BigFileDownload(ds, Offset, Length))
    Return dsResult
  End Function

#Region " BudgetSource Methods "

  ''' <summary>
  ''' Deletes on the server first, then removes the row from the cache by key.
  ''' </summary>
  Public Overloads Sub BudgetSourceDelete(ByVal BudgetSourceID As Integer)
    Try
      MyBase.BudgetSourceDelete(BudgetSourceID)
      MTSCUtil.RemoveRowByKey(moDataCache.BudgetSource, BudgetSourceID)
      RaiseEvent RefreshBudgetSources(MTDataAction.BudgetSourceDelete, Nothing)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Function BudgetSourceUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      dsChanges.Merge(MyBase.BudgetSourceUpdate(ds))
      CacheMerge(ds, dsChanges)
      RaiseEvent RefreshBudgetSources(MTDataAction.BudgetSourceUpdate, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

  ''' <summary>
  ''' A BudgetSourceID of 0 means all sources. In that case the cached table is cleared before the
  ''' call, so rows deleted on the server do not linger locally. If the call then fails, the cached
  ''' table stays empty.
  ''' </summary>
  Public Overloads Function BudgetSourceGet(Optional ByVal BudgetSourceID As Integer = 0) As M2Common.DB
    Dim dsChanges As New M2Common.DB
    Try
      If BudgetSourceID = 0 Then
        moDataCache.BudgetSource.Clear()
      End If
      dsChanges.Merge(MyBase.BudgetSourceGet(BudgetSourceID))
      CacheMerge(Nothing, dsChanges)
      RaiseEvent RefreshBudgetSources(MTDataAction.BudgetSourceGet, dsChanges)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try
    Return dsChanges
  End Function

#End Region

End Class

' Wraps the base service's media, meeting, meeting location, meeting type, mini packet and minutes
' calls so that each result also updates the local data cache, moDataCache, and notifies
' listeners. Most wrappers follow one path. The base call runs first and its returned rows are
' merged into a fresh M2Common.DB. That set goes to CacheMerge, and then the matching Refresh
' event is raised with it, or with Nothing after a delete. File columns are handled around that
' path: large files are uploaded before an update is sent, file dates are refreshed after it, and
' fetched file data is saved before the cache merge. Any exception is handed to ExUtil.ExRethrow,
' so steps after the failing call are skipped.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports M2Common.DB_1_0
Imports M2Common
Imports System.IO
Imports M2Common.Validation
Imports MinuteTraq.MinuteTraqService
Imports M2Common.Reporting
Imports System.Linq
Imports M2Common.Interfaces
Imports M2Common.WebServices
Imports M2Common.WebServices.Session
Imports M2Common.WebServices.Session.Translation
Imports System.ComponentModel
Imports M2Common.WebServices.ServiceResponse

Partial Public Class MinuteTraqData
  Inherits MinuteTraqService.Data_1_0

#Region " Security "
  ''' <summary>
  ''' Checks the rows one at a time and stops at the first refusal. An empty table returns True.
  ''' With ThrowException True, the first refused row raises the exception instead of returning
  ''' False.
  ''' </summary>
  Public Overloads Function CanWrite(ByVal oMedias As M2Common.DB_1_0.MediaDataTable, Optional ByVal ThrowException As Boolean = True) As Boolean
    For Each oMedia As M2Common.DB_1_0.MediaRow In oMedias
      If Not CanWrite(oMedia, ThrowException) Then Return False
    Next
    Return True
  End Function
  ''' <summary>
  ''' The row is not inspected. Permission depends only on the current user's MediaManager flag, so
  ''' every row in a table gets the same answer.
  ''' </summary>
  Public Overloads Function CanWrite(ByVal oMedia As M2Common.DB_1_0.MediaRow, Optional ByVal ThrowException As Boolean = True) As Boolean
    If Master.CurrentUser.MediaManager Then
      Return True
    Else
      If ThrowException Then
        Throw New Exception("You must be a Media Manager to edit Media Records.")
      Else
        Return False
      End If
    End If

  End Function
  ''' <summary>
  ''' Unlike the media overloads, this never throws. When CurrentUserIsManager(0) is True, every
  ''' list is writable. Otherwise a list with no owning department is refused, and an owned list
  ''' needs the user to be a manager of that department.
  ''' </summary>
  Public Overloads Function CanWrite(ByVal oDistributionList As M2Common.DB_1_0.DistributionListRow) As Boolean
    If Master.CurrentUserIsManager(0) Then
      Return True
    ElseIf oDistributionList.IsOwnerDepartmentIDNull Then
      Return False
    ElseIf Master.CurrentUserIsManager(oDistributionList.OwnerDepartmentID) Then
      Return True
    Else
      Return False
    End If
  End Function
#End Region

  ''' <summary>
  ''' Media storage is chosen per agency. A null MediaFTPServer gives Local, and any non-null value
  ''' gives Remote.
  ''' </summary>
  Public ReadOnly Property MediaStorage() As MediaStorageType
    Get
      If Master.CurrentAgency.IsMediaFTPServerNull Then
        Return MediaStorageType.Local
      Else
        Return MediaStorageType.Remote
      End If
    End Get
  End Property


#Region "MediaEncoder"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMediaEncoders event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MediaEncoderDelete(ByVal MediaEncoderID As Integer)
    Try
      ' The server delete runs first. If it throws, control jumps to the Catch, so the cached row
      ' is removed only after the server accepted the delete.
      MyBase.MediaEncoderDelete(MediaEncoderID)
      MTSCUtil.RemoveRowByKey(moDataCache.MediaEncoder, MediaEncoderID)
      RaiseEvent RefreshMediaEncoders(MTDataAction.MediaEncoderDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  ''' <summary>
  ''' The base call returns the saved rows, which land in a new set. CacheMerge receives both the
  ''' submitted set and that result, and listeners get only the result.
  ''' </summary>
  Public Overloads Function MediaEncoderUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MediaEncoderUpdate(ds))
      CacheMerge(ds, dsCache)
      RaiseEvent RefreshMediaEncoders(MTDataAction.MediaEncoderUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  ''' <summary>
  ''' An Integer parameter defaulting to Nothing is 0. With 0, the cached table is emptied before
  ''' the reload, so rows the server no longer returns do not survive. A nonzero ID merges over the
  ''' existing cache. dHistoryLimit is passed to the base call unchanged.
  ''' </summary>
  Public Overloads Function MediaEncoderGet(Optional ByVal MediaEncoderID As Integer = Nothing, Optional ByVal dHistoryLimit As DateTime = #1/2/0001#) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      If MediaEncoderID = 0 Then
        moDataCache.MediaEncoder.Clear()
      End If
      dsCache.Merge(MyBase.MediaEncoderGet(MediaEncoderID, dHistoryLimit))
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMediaEncoders(MTDataAction.MediaEncoderGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  ''' <summary>
  ''' Fills the cache like MediaEncoderGet, but raises no refresh event and never clears the cached
  ''' table first.
  ''' </summary>
  Public Overloads Function MediaEncoderStartupData() As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MediaEncoderStartupData)
      CacheMerge(Nothing, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function

#End Region

#Region "Media Events"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMediaEvents event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MediaEventDelete(ByVal MediaEventID As Integer)
    Try
      MyBase.MediaEventDelete(MediaEventID)
      ' Any transcript the cache links to this event is removed along with it. The lookup runs
      ' while the MediaEvent row is still cached, because that row is removed a step later.
      Dim oTranscript As TranscriptRow = moDataCache.Util.GetTranscriptFromMediaEventID(MediaEventID)
      If oTranscript IsNot Nothing Then
        Call CacheDeleteRowByKey(moDataCache.Transcript, oTranscript.TranscriptID)
      End If
      MTSCUtil.RemoveRowByKey(moDataCache.MediaEvent, MediaEventID)
      RaiseEvent RefreshMediaEvents(MTDataAction.MediaEventDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub
  Public Overloads Function MediaEventUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Large file data is uploaded before the record goes to the service. The cached file dates
      ' are refreshed only after the server result has been merged into the cache.
      UploadBigFileIfNeeded(DataFileType.MediaEventDoc, ds.MediaEvent)
      dsCache.Merge(MyBase.MediaEventUpdate(ds))
      CacheMerge(ds, dsCache)
      Call UpdateCachedFileDateTimes(DataFileType.MediaEventDoc, ds, dsCache, "MediaEvent", "FileData", "FileUpdated", Nothing)
      RaiseEvent RefreshMediaEvents(MTDataAction.MediaEventUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  Public Overloads Function MediaEventGet(Optional ByVal MediaEventID As Integer = 0) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Zero reloads the whole table after clearing it, and a nonzero ID merges a single event
      ' over the cache.
      If MediaEventID = 0 Then
        moDataCache.MediaEvent.Clear()
      End If
      dsCache.Merge(MyBase.MediaEventGet(MediaEventID))
      ' File data is saved only for a single-event fetch. A full reload with ID 0 stores no files.
      If MediaEventID <> 0 Then
        ' A MediaEvent row carries no update stamp (no FileUpdated column).
        Call SaveCachedFiles(DataFileType.MediaEventDoc, dsCache, "MediaEvent", "FileData", Nothing, Nothing, Nothing)
      End If
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMediaEvents(MTDataAction.MediaEventGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region

#Region "MediaEventType"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMediaEventTypes event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MediaEventTypeDelete(ByVal MediaEventTypeID As Integer)
    Try
      MyBase.MediaEventTypeDelete(MediaEventTypeID)
      MTSCUtil.RemoveRowByKey(moDataCache.MediaEventType, MediaEventTypeID)
      RaiseEvent RefreshMediaEventTypes(MTDataAction.MediaEventTypeDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub
  Public Overloads Function MediaEventTypeUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Same update pattern as the other record types: server result first, then cache merge, then
      ' the refresh event.
      dsCache.Merge(MyBase.MediaEventTypeUpdate(ds))
      CacheMerge(ds, dsCache)
      RaiseEvent RefreshMediaEventTypes(MTDataAction.MediaEventTypeUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  Public Overloads Function MediaEventTypeGet(Optional ByVal MediaEventTypeID As Integer = 0) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Zero clears the cached types before the reload, and a nonzero ID merges over what is
      ' cached.
      If MediaEventTypeID = 0 Then
        moDataCache.MediaEventType.Clear()
      End If
      dsCache.Merge(MyBase.MediaEventTypeGet(MediaEventTypeID))
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMediaEventTypes(MTDataAction.MediaEventTypeGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region

#Region "MediaRouting"

  Public Overloads Function MediaRoutingUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Routing has no delete wrapper here, only update and get.
      dsCache.Merge(MyBase.MediaRoutingUpdate(ds))
      CacheMerge(ds, dsCache)
      RaiseEvent RefreshMediaRoutings(MTDataAction.MediaRoutingUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  Public Overloads Function MediaRoutingGet() As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MediaRoutingGet)
      ' Unlike the other Get methods, the clear happens after the server call returns. If the call
      ' throws, the existing cached routings stay in place.
      moDataCache.MediaRouting.Clear()
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMediaRoutings(MTDataAction.MediaRoutingGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region


#Region "Meeting"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMeetings event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MeetingDelete(ByVal MeetingID As Integer)
    Try
      MyBase.MeetingDelete(MeetingID)
      ' The cached row is removed only after the server delete succeeds.
      MTSCUtil.RemoveRowByKey(moDataCache.Meeting, MeetingID)
      RaiseEvent RefreshMeetings(MTDataAction.MeetingDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub
  Public Overloads Function MeetingUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MeetingUpdate(ds))
      CacheMerge(ds, dsCache)
      RaiseEvent RefreshMeetings(MTDataAction.MeetingUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  ''' <summary>
  ''' The cache is never cleared here. Matching meetings are merged over existing rows, so meetings
  ''' outside the requested range or status stay cached.
  ''' </summary>
  Public Overloads Function MeetingGet(ByVal MeetingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MeetingGet(MeetingID, DateFrom, DateTo, MeetingStatus, DepartmentID))
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMeetings(MTDataAction.MeetingGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region



#Region "MeetingLocation"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMeetingLocations event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MeetingLocationDelete(ByVal MeetingLocationID As Integer)
    Try
      MyBase.MeetingLocationDelete(MeetingLocationID)
      ' The cached row is removed only after the server delete succeeds.
      MTSCUtil.RemoveRowByKey(moDataCache.MeetingLocation, MeetingLocationID)
      RaiseEvent RefreshMeetingLocations(MTDataAction.MeetingLocationDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub
  Public Overloads Function MeetingLocationUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MeetingLocationUpdate(ds))
      CacheMerge(ds, dsCache)
      RaiseEvent RefreshMeetingLocations(MTDataAction.MeetingLocationUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  Public Overloads Function MeetingLocationGet(Optional ByVal MeetingLocationID As Integer = 0) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Zero clears the cached locations before the reload, and a nonzero ID merges a single row.
      If MeetingLocationID = 0 Then
        moDataCache.MeetingLocation.Clear()
      End If
      dsCache.Merge(MyBase.MeetingLocationGet(MeetingLocationID))
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMeetingLocations(MTDataAction.MeetingLocationGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region

#Region "MeetingType"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMeetingTypes event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MeetingTypeDelete(ByVal MeetingTypeID As Integer)
    Try
      MyBase.MeetingTypeDelete(MeetingTypeID)
      MTSCUtil.RemoveRowByKey(moDataCache.MeetingType, MeetingTypeID)
      RaiseEvent RefreshMeetingTypes(MTDataAction.MeetingTypeDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub
  ''' <summary>
  ''' The cache is updated either way. fRaiseRefreshEvent only controls whether listeners are told,
  ''' so a caller saving several types can pass False and refresh once at the end.
  ''' </summary>
  Public Overloads Function MeetingTypeUpdate(ByVal ds As M2Common.DB, ByVal fRaiseRefreshEvent As Boolean) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MeetingTypeUpdate(ds))
      CacheMerge(ds, dsCache)
      If fRaiseRefreshEvent Then
        RaiseEvent RefreshMeetingTypes(MTDataAction.MeetingTypeUpdate, dsCache)
      End If

    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  Public Overloads Function MeetingTypeUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    ' The one-argument form always raises the refresh event.
    Return MeetingTypeUpdate(ds, True)
  End Function
  Public Overloads Function MeetingTypeGet(Optional ByVal MeetingTypeID As Integer = 0) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      ' Zero clears the cached meeting types before the reload.
      If MeetingTypeID = 0 Then
        moDataCache.MeetingType.Clear()
      End If
      dsCache.Merge(MyBase.MeetingTypeGet(MeetingTypeID))
      CacheMerge(Nothing, dsCache)
      RaiseEvent RefreshMeetingTypes(MTDataAction.MeetingTypeGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region


#Region "MiniPacket"
  ''' <summary>
  ''' ResolutionIDs is passed to the service as given. Each resolution can carry three file columns,
  ''' each saved under its own file type and keyed by ResolutionID. Attachment files are saved, and
  ''' RefreshAttachments is raised, only when fIncludeAttachment is True.
  ''' </summary>
  Public Overloads Function MiniPacketGet_FromIDList(ByVal ResolutionIDs As String, ByVal fIncludeAttachment As Boolean) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try
      dsCache.Merge(MyBase.MiniPacketGet_FromIDList(ResolutionIDs, fIncludeAttachment))

      ' Resolutions
      Call SaveCachedFiles(DataFileType.ResolutionFile, dsCache, "Resolution", "FileData", "FileUpdated", "ResolutionID", Nothing)
      ' Comments and discussion have their own data and date columns, so each is cached separately
      ' from the main resolution file.
      Call SaveCachedFiles(DataFileType.ResolutionComments, dsCache, "Resolution", "FileDataComments", "FileUpdatedComments", "ResolutionID", Nothing)
      Call SaveCachedFiles(DataFileType.ResolutionDiscussion, dsCache, "Resolution", "FileDataDiscussion", "FileUpdatedDiscussion", "ResolutionID", Nothing)

      ' Attachments
      If fIncludeAttachment Then
        Call SaveCachedFiles(DataFileType.Attachment, dsCache, "Attachment", "FileData", "FileUpdated", Nothing, Nothing)
      End If

      ' Update Cache
      CacheMerge(Nothing, dsCache)

      ' The resolution refresh is raised even when no attachments were requested.
      RaiseEvent RefreshResolutions(MTDataAction.ResolutionGet, dsCache)
      If fIncludeAttachment Then
        RaiseEvent RefreshAttachments(MTDataAction.AttachmentGet, dsCache, Nothing)
      End If

    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region

#Region "Minutes"

  ''' <summary>
  ''' Removes the record from the database cache and raises the RefreshMinutes event with a value of Nothing.
  ''' </summary>
  Public Overloads Sub MinutesDelete(ByVal MinutesID As Long)
    ' The cache cleanup order matters. The MeetingID lookup reads the cached Minutes row, so that
    ' row must be removed last. If it were removed first, FindInteger would fall back to 0 and the
    ' wrong attendance rows would be selected.
    Try
      MyBase.MinutesDelete(MinutesID)

      ' Remove MinutesItems
      Dim rows As DataRow() = moDataCache.MinutesItem.Select("ParentItemID IS NULL AND MinutesID=" & MinutesID)
      For MinutesItems As Integer = 0 To rows.Length - 1
        Dim oItem As MinutesItemRow = rows(MinutesItems)
        Call MinutesDeleteItem(oItem)
      Next

      ' Delete the Attendance Items Matching the Minutes.MeetingID value
      Dim nMeetingID As Integer = MTSCUtil.FindInteger(moDataCache.Minutes, "MeetingID", "MinutesID=" & MinutesID, 0)
      For Each oAttendance As AttendanceRow In moDataCache.Attendance.Select("MeetingID=" & nMeetingID)
        ' Delete followed by AcceptChanges drops the row from the cache outright. It is not left
        ' as a pending deletion that a later change set would send to the service.
        oAttendance.Delete()
        oAttendance.AcceptChanges()
      Next

      ' Remove the Minutes Master record
      Call CacheDeleteRowByKey(moDataCache.Minutes, MinutesID)
      RaiseEvent RefreshMinutes(MTDataAction.MinutesDelete, Nothing)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
  End Sub
  ''' <summary>
  ''' Removes the item tree depth first, children before parents. For example, item 5 with child 8,
  ''' which has child 9, is removed in the order 9, 8, 5. The CurrentRows filter skips rows that are
  ''' already deleted.
  ''' </summary>
  Private Sub MinutesDeleteItem(ByVal oItem As MinutesItemRow)
    For Each oChild As MinutesItemRow In moDataCache.MinutesItem.Select("ParentItemID=" & oItem.MinutesItemID, String.Empty, DataViewRowState.CurrentRows)
      Call MinutesDeleteItem(oChild)
    Next
    oItem.Delete()
    oItem.AcceptChanges()
  End Sub
  Public Overloads Function MinutesUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try

      ' Upload/Process File Data before packaging
      UploadBigFileIfNeeded(DataFileType.Minutes, ds.Minutes)
      ' Each public, board and staff file column is uploaded under its own file type. The Snapshot
      ' table's file data is handled in the same pass.
      UploadBigFileIfNeeded(DataFileType.MinutesPublic, ds.Minutes, "FileDataPublic")
      UploadBigFileIfNeeded(DataFileType.MinutesBoard, ds.Minutes, "FileDataBoard")
      UploadBigFileIfNeeded(DataFileType.MinutesStaff, ds.Minutes, "FileDataStaff")
      UploadBigFileIfNeeded(DataFileType.Snapshot, ds.Snapshot, "FileData")

      ' Send to WebService
      dsCache.Merge(MyBase.MinutesUpdate(MTSCUtil.GetChanges(ds)))
      CacheMerge(ds, dsCache)

      ' Update FileData Dates
      Call UpdateCachedFileDateTimes(DataFileType.Minutes, ds, dsCache, "Minutes", "FileData", "FileUpdated", Nothing)
      Call UpdateCachedFileDateTimes(DataFileType.MinutesPublic, ds, dsCache, "Minutes", "FileDataPublic", "FileUpdatedPublic", Nothing)
      Call UpdateCachedFileDateTimes(DataFileType.MinutesBoard, ds, dsCache, "Minutes", "FileDataBoard", "FileUpdatedBoard", Nothing)
      Call UpdateCachedFileDateTimes(DataFileType.MinutesStaff, ds, dsCache, "Minutes", "FileDataStaff", "FileUpdatedStaff", Nothing)

      RaiseEvent RefreshMinutes(MTDataAction.MinutesUpdate, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
  Public Overloads Function MinutesGet(ByVal MinutesID As Long, ByVal MeetingID As Integer) As M2Common.DB

    ' Passes the cached date of every file version, so each version is requested relative to what
    ' is already stored locally.
    Return MinutesGet(MinutesID, _
                      MeetingID, _
                      GetCachedFileDate(DataFileType.Minutes, MinutesID), _
                      GetCachedFileDate(DataFileType.MinutesPublic, MinutesID), _
                      GetCachedFileDate(DataFileType.MinutesBoard, MinutesID), _
                      GetCachedFileDate(DataFileType.MinutesStaff, MinutesID))
  End Function
  ''' <summary>
  ''' Fetches one file version of one minutes record, with MeetingID 0. IIf evaluates both branches,
  ''' so GetCachedFileDate runs for every type, but only the matching type keeps a real date. The
  ''' other three get CDateNoFileData, and their saves are skipped below.
  ''' </summary>
  Public Overloads Function MinutesGet(ByVal MinutesID As Long, _
                                       ByVal FileType As DataFileType) As M2Common.DB

    Return MinutesGet(MinutesID, _
                      0, _
                      IIf(FileType = DataFileType.Minutes, GetCachedFileDate(FileType, MinutesID), CDateNoFileData), _
                      IIf(FileType = DataFileType.MinutesPublic, GetCachedFileDate(FileType, MinutesID), CDateNoFileData), _
                      IIf(FileType = DataFileType.MinutesBoard, GetCachedFileDate(FileType, MinutesID), CDateNoFileData), _
                      IIf(FileType = DataFileType.MinutesStaff, GetCachedFileDate(FileType, MinutesID), CDateNoFileData))
  End Function

  ''' <summary>
  ''' Only the main and public dates reach the service. The board and staff dates only decide
  ''' whether those columns are saved locally. CInt throws an OverflowException when MinutesID
  ''' exceeds the Integer range.
  ''' </summary>
  Public Overloads Function MinutesGet(ByVal MinutesID As Long, _
                                       ByVal MeetingID As Integer, _
                                       ByVal GetFileDataIfNewerThan As Date, _
                                       ByVal GetPublicFileDataIfNewerThan As Date, _
                                       ByVal GetBoardFileDataIfNewerThan As Date, _
                                       ByVal GetStaffFileDataIfNewerThan As Date) As M2Common.DB
    Dim dsCache As New M2Common.DB
    Try

      ' Send to WebService
      dsCache.Merge(MyBase.MinutesGet(CInt(MinutesID), _
                                      MeetingID, _
                                      GetFileDataIfNewerThan, _
                                      GetPublicFileDataIfNewerThan))

      ' Save Files
      Dim sAdditionalFilter As String = ""
      ' A MinutesID filter replaces a MeetingID filter. For example, MeetingID 12 with MinutesID
      ' 40 gives "MinutesID=40". When both are zero or less, the filter stays empty.
      If MeetingID > 0 Then
        sAdditionalFilter = "MeetingID=" & MeetingID
      End If
      If MinutesID > 0 Then
        sAdditionalFilter = "MinutesID=" & MinutesID
      End If

      ' CDateNoFileData marks a version that was not requested, so its column is not written to
      ' the file cache.
      If GetFileDataIfNewerThan <> CDateNoFileData Then Call SaveCachedFiles(DataFileType.Minutes, dsCache, "Minutes", "FileData", "FileUpdated", Nothing, sAdditionalFilter)
      If GetPublicFileDataIfNewerThan <> CDateNoFileData Then Call SaveCachedFiles(DataFileType.MinutesPublic, dsCache, "Minutes", "FileDataPublic", "FileUpdatedPublic", Nothing, sAdditionalFilter)
      If GetBoardFileDataIfNewerThan <> CDateNoFileData Then Call SaveCachedFiles(DataFileType.MinutesBoard, dsCache, "Minutes", "FileDataBoard", "FileUpdatedBoard", Nothing, sAdditionalFilter)
      If GetStaffFileDataIfNewerThan <> CDateNoFileData Then Call SaveCachedFiles(DataFileType.MinutesStaff, dsCache, "Minutes", "FileDataStaff", "FileUpdatedStaff", Nothing, sAdditionalFilter)

      ' Update Cache
      CacheMerge(Nothing, dsCache)

      ' Raise Event
      RaiseEvent RefreshMinutes(MTDataAction.MinutesGet, dsCache)
    Catch ex As Exception
      Call ExUtil.ExRethrow(ex, False)
    End Try
    Return dsCache
  End Function
#End Region



End Class

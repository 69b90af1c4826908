Imports System.IO
Imports M2Common.DB_1_0.DepartmentDataTable
Imports M2Common.DB_1_0.UserDepartmentDataTable

Partial Public Class MinuteTraqData
  Inherits MinuteTraqService.Data_1_0

  Public Overloads Sub CategoryWorkItemDelete(ByVal CategoryWorkItemID As Integer)

    ' The database call comes first. If it throws, control goes straight to the catch, so the
    ' cache is left as it was and no event is raised.
    Try
      'Update the Database
      MyBase.CategoryWorkItemDelete(CategoryWorkItemID)

      'Update the Cached copy of the data
      MTSCUtil.RemoveRowByKey(moDataCache.CategoryWorkItem, CategoryWorkItemID)

      'Notify anyone who's listening
      RaiseEvent RefreshResolutionCategories(MTDataAction.CategoryWorkItemDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub
  Public Overloads Function CategoryWorkItemUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    ' The cache is merged and listeners notified only after the service call returns. Both the
    ' submitted ds and the returned rows go to CacheMerge.
    Try
      'Update the Database
      dsReturn.Merge(MyBase.CategoryWorkItemUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)

      'Notify Anyone who's listening
      RaiseEvent RefreshResolutionCategories(MTDataAction.CategoryWorkItemUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function CategoryWorkItemGet(Optional ByVal CategoryWorkItemID As Integer = 0) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (CategoryWorkItemID = 0) Then
        ' ID 0, the default, reloads the whole table. The cache table is emptied before the call
        ' so that rows no longer returned do not survive the merge. If the service call then
        ' throws, the table stays empty.
        moDataCache.CategoryWorkItem.Clear()
      End If

      'Update the Database
      dsReturn.Merge(MyBase.CategoryWorkItemGet(CategoryWorkItemID))

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshResolutionCategories(MTDataAction.CategoryWorkItemGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Sub CommunicationDelete(ByVal CommunicationID As Integer)

    Try
      'Update the Database
      MyBase.CommunicationDelete(CommunicationID)

      'Remove the Cached copy of the row
      MTSCUtil.RemoveRowByKey(moDataCache.Communication, CommunicationID)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunications(MTDataAction.CommunicationDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub
  Public Overloads Function CommunicationUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'First, upload any large data elements.
      UploadBigFileIfNeeded(M2Common.DataFileType.CommunicationFile, ds.Communication)

      'Update the Database
      dsReturn.Merge(MyBase.CommunicationUpdate(ds))

      CacheMerge(ds, dsReturn)
      ' Runs after CacheMerge and reads file bytes from ds, the submitted set, because the
      ' returned rows are not used as the source of the data.
      UpdateCachedCommunicationDateTimes(ds, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunications(MTDataAction.CommunicationUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function CommunicationGet(ByVal CommunicationID As Integer) As M2Common.DB

    ' The last write time of the local copy becomes the "newer than" threshold, so an unchanged
    ' file is not transferred again.
    Dim FileDate As Date = GetCachedCommunicationDate(CommunicationID)

    Return CommunicationGet(CommunicationID, FileDate)

  End Function
  Public Overloads Function CommunicationGet(ByVal CommunicationID As Integer, ByVal GetFileDataIfNewerThan As DateTime) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (CommunicationID = 0) Then
        ' For ID 0 the cached table is emptied first so only rows in this response remain. A
        ' failed call leaves it empty.
        moDataCache.Communication.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.CommunicationGet(CommunicationID, GetFileDataIfNewerThan))

      'If a file was returned, cache it!
      If (dsReturn.Communication.Count > 0) Then
        ' Only the first returned row is checked here, and it is saved under the row's own ID.
        If (Not dsReturn.Communication.Item(0).IsFileDataNull) Then
          'Save it then clear out the blob data from the local table!
          SaveCachedCommunication(dsReturn.Communication.Item(0).CommunicationID, dsReturn.Communication.Item(0).FileData, dsReturn.Communication.Item(0).FileUpdated)
          ' The blob is cleared once it is on disk, so neither the cached set nor event listeners
          ' hold the file bytes. It also happens before SaveCachedFiles runs over the same rows
          ' below.
          dsReturn.Communication.Item(0).SetFileDataNull()
        End If
      End If

      'Save all of the Communication content files that were returned in the get
      SaveCachedFiles(M2Common.DataFileType.CommunicationFile, dsReturn, "Communication", _
                      "FileData", "FileUpdated", _
                      "CommunicationID", Nothing)

      'Update the Cached copy of the Data()
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunications(MTDataAction.CommunicationGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Function CommunicationGet_FromIDList(ByVal CommunicationIDs As String) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      dsReturn.Merge(MyBase.CommunicationGet_FromIDList(CommunicationIDs))
      SaveCachedFiles(M2Common.DataFileType.CommunicationFile, dsReturn, "Communication",
                      "FileData", "FileUpdated",
                      Nothing, Nothing)
      CacheMerge(Nothing, dsReturn)

      ' This fetch is announced on RefreshResolutions, so RefreshCommunications listeners are not
      ' told.
      RaiseEvent RefreshResolutions(MTDataAction.CommunicationGet, dsReturn)
    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn
  End Function

  Public Overloads Function CommunicationFind(ByVal DateFrom As DateTime, ByVal DateTo As DateTime, ByVal CommunicationTypeID As Integer, ByVal Text As String, ByVal ActiveOnly As Boolean, ByVal MeetingID As Integer, ByVal Limit As Integer, ByVal MeetingGroupID As Integer) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Get the Data
      dsReturn.Merge(MyBase.CommunicationFind(DateFrom, DateTo, CommunicationTypeID, Text, ActiveOnly, MeetingID, Limit, MeetingGroupID))

      'Update the Cached copy of the Data()
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunications(MTDataAction.CommunicationFind, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

#Region "Temp Files / Caching"

  Public Function GetCachedCommunicationPath(ByVal CommunicationID As Integer) As String

    ' The file name is the bare ID with no extension, e.g. ID 42 becomes
    ' "...Cache\Communications\42".
    Return M2Common.Util.VerifyDir(TempPathRoot & "Cache\Communications\", True) & CommunicationID

  End Function
  Public Function GetCachedCommunicationDate(ByVal CommunicationID As Integer) As Date
    Dim sPath As String = GetCachedCommunicationPath(CommunicationID)

    If (File.Exists(sPath)) Then
      Return File.GetLastWriteTime(sPath)
    Else
      ' Returned when no copy is on disk. Callers pass it on as the "newer than" date, and it sits
      ' below any real FileUpdated value, so a missing file is never treated as current.
      Return #1/2/0001#
    End If
  End Function
  ''' <summary>
  ''' Writes every row that carries file data to disk and clears its blob. Rows without data are
  ''' left as they are.
  ''' </summary>
  Public Sub SaveCachedCommunications(ByVal dsReturn As M2Common.DB)
    'Save any File Data that came back in the query.
    For Each row As M2Common.DB_1_0.CommunicationRow In dsReturn.Communication
      If Not row.IsFileDataNull Then
        SaveCachedCommunication(row.CommunicationID, row.FileData, row.FileUpdated)
        ' Cleared after saving so the rows can be cached and passed on without their file data.
        row.SetFileDataNull()
      End If
    Next
  End Sub
  Public Sub SaveCachedCommunication(ByVal CommunicationID As Integer, ByVal FileData As Byte(), ByVal Updated As Date)
    Dim sPath As String = GetCachedCommunicationPath(CommunicationID)

    'If there's any data to store, and we don't have it on disk, then save a local copy
    If (Not FileData Is Nothing) Then
      ' When BigFileDataToPath yields a path, the bytes refer to a file already on disk and that
      ' file is copied in. Otherwise the bytes themselves are the content. If the referenced file
      ' does not exist, nothing is written here.
      Dim sBigFilePath As String = BigFileDataToPath(FileData)
      If (MTSCUtil.Empty(sBigFilePath)) Then
        ' FileMode.Create truncates any earlier copy, so a shorter new file leaves no old bytes
        ' behind.
        Using fs As New FileStream(sPath, FileMode.Create)
          fs.Write(FileData, 0, FileData.Length)
        End Using
      Else
        If (File.Exists(sBigFilePath)) Then
          File.Copy(sBigFilePath, sPath, True)
        End If
      End If
    End If

    'Set the Last Write Time On the disk file so we can look it up next time before retreiving the data
    If (File.Exists(sPath)) Then
      ' The disk file's write time is set to the server's FileUpdated, not the time of saving.
      ' GetCachedCommunicationDate reads it back as the threshold for the next get, so changing
      ' this would make files refetch every time or go stale. If FileData is Nothing, an existing
      ' copy is kept and only its date changes.
      File.SetLastWriteTime(sPath, Updated)
    End If
  End Sub
  Public Sub UpdateCachedCommunicationDateTimes(ByVal dsFileData As M2Common.DB, ByVal dsReturn As M2Common.DB)

    'For each file we have stored locally, make sure that the date matches the one we just got back from the DB, otherwise re-save it so we'll remember it.
    For iIndex As Integer = 0 To dsReturn.Communication.Count - 1
      ' Rows are first paired by ID. If no submitted row has the returned ID, the submitted row at
      ' the same position is used. That fallback is only right while the service returns rows in
      ' the order they were sent.
      Dim rurow = dsReturn.Communication.Item(iIndex)
      Dim frow = dsFileData.Communication.FindByCommunicationID(rurow.CommunicationID)

      If (frow Is Nothing) Then
        If (iIndex < dsFileData.Communication.Count) Then
          frow = dsFileData.Communication.Item(iIndex)
        Else
          frow = Nothing
        End If
      End If

      If (Not frow Is Nothing) Then
        If (Not frow.IsFileDataNull) Then
          ' The bytes come from the submitted row, because only it carries FileData. The date
          ' comes from the returned row, so the disk copy is stamped with the database's time.
          SaveCachedCommunication(rurow.CommunicationID, frow.FileData, rurow.FileUpdated)
        End If
      End If
    Next
  End Sub

#End Region

  Public Overloads Sub CommunicationTypeDelete(ByVal CommunicationTypeID As Integer)

    Try
      'Update the Database
      MyBase.CommunicationTypeDelete(CommunicationTypeID)

      'Remove the Cached copy of the row
      MTSCUtil.RemoveRowByKey(moDataCache.CommunicationType, CommunicationTypeID)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunicationTypes(MTDataAction.CommunicationTypeDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub
  Public Overloads Function CommunicationTypeUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Update the Database
      dsReturn.Merge(MyBase.CommunicationTypeUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunicationTypes(MTDataAction.CommunicationTypeUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function CommunicationTypeGet(Optional ByVal CommunicationTypeID As Integer = 0) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (CommunicationTypeID = 0) Then
        moDataCache.CommunicationType.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.CommunicationTypeGet(CommunicationTypeID))

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshCommunicationTypes(MTDataAction.CommunicationTypeGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Function ContentFileUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Update the Database
      dsReturn.Merge(MyBase.ContentFileUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)
      UpdateCachedContentFileDateTimes(ds, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshContentFile(MTDataAction.ContentFileUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function ContentFileGet(ByVal ContentFileID As Integer) As M2Common.DB

    ' Uses the local copy's write time as the threshold, so an unchanged file is not downloaded
    ' again.
    Dim FileDate As Date = GetCachedContentFileDate(ContentFileID)

    Return ContentFileGet(ContentFileID, FileDate)

  End Function
  Public Overloads Function ContentFileGet(ByVal ContentFileID As Integer, ByVal GetFileDateIfNewerThan As DateTime) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (ContentFileID = 0) Then
        ' For ID 0 the cached table is emptied first so only rows in this response remain. A
        ' failed call leaves it empty.
        moDataCache.ContentFile.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.ContentFileGet(ContentFileID, GetFileDateIfNewerThan))

      'If a file was returned, cache it!
      If (dsReturn.ContentFile.Count > 0) Then
        If (Not dsReturn.ContentFile.Item(0).IsFileDataNull) Then
          'Save it then clear out the blob data from the local table!
          SaveCachedContentFile(dsReturn.ContentFile.Item(0).ContentFileID, dsReturn.ContentFile.Item(0).FileData, dsReturn.ContentFile.Item(0).FileUpdated)
          ' The bytes now live on disk, so they are dropped before the rows go into the cache and
          ' out to listeners.
          dsReturn.ContentFile.Item(0).SetFileDataNull()
        End If
      End If

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshContentFile(MTDataAction.ContentFileGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Sub ContentFileDelete(ByVal ContentFileID As Integer)

    Try
      'Update the Database
      MyBase.ContentFileDelete(ContentFileID)

      'Remove the Cached copy of the row
      MTSCUtil.RemoveRowByKey(moDataCache.ContentFile, ContentFileID)

      'Notify anyone who's listening
      RaiseEvent RefreshContentFile(MTDataAction.ContentFileDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub

#Region "Temp Files / Caching"

  Public Function GetCachedContentFilePath(ByVal ContentFileID As Integer) As String

    ' The file name is the bare ID with no extension, e.g. ID 7 becomes "...Cache\Content
    ' Files\7".
    Return M2Common.Util.VerifyDir(TempPathRoot & "Cache\Content Files\", True) & ContentFileID

  End Function
  Public Function GetCachedContentFileDate(ByVal ContentFileID As Integer) As Date
    Dim sPath As String = GetCachedContentFilePath(ContentFileID)

    If (File.Exists(sPath)) Then
      Return File.GetLastWriteTime(sPath)
    Else
      Return #1/2/0001#
    End If
  End Function
  Public Sub SaveCachedContentFile(ByVal ContentFileID As Integer, ByVal FileData As Byte(), ByVal Updated As Date)
    Dim sPath As String = GetCachedContentFilePath(ContentFileID)

    'If there's any data to store, then save a local copy
    If (Not FileData Is Nothing) Then
      Using fs As New FileStream(sPath, FileMode.Create)
        fs.Write(FileData, 0, FileData.Length)
      End Using
    End If

    'Set the Last Write Time On the disk file so we can look it up next time before retreiving the data
    If (File.Exists(sPath)) Then
      ' Same rule as for communications: the write time must equal the server's FileUpdated,
      ' because GetCachedContentFileDate returns it as the threshold for the next ContentFileGet.
      File.SetLastWriteTime(sPath, Updated)
    End If
  End Sub
  Public Sub UpdateCachedContentFileDateTimes(ByVal dsFileData As M2Common.DB, ByVal dsReturn As M2Common.DB)

    'For each file we have stored locally, make sure that the date matches the one we just got back from the DB, otherwise re-save it so we'll remember it.
    For iIndex As Integer = 0 To dsReturn.ContentFile.Count - 1
      ' Same pairing as for communications: by ContentFileID first, then by position, which
      ' assumes the returned rows keep the submitted order.
      Dim rurow = dsReturn.ContentFile.Item(iIndex)
      Dim frow = dsFileData.ContentFile.FindByContentFileID(rurow.ContentFileID)

      If (frow Is Nothing) Then
        If (iIndex < dsFileData.ContentFile.Count) Then
          frow = dsFileData.ContentFile.Item(iIndex)
        End If
      End If

      If (Not frow Is Nothing) Then
        If (Not frow.IsFileDataNull) Then
          SaveCachedContentFile(rurow.ContentFileID, frow.FileData, rurow.FileUpdated)
        End If
      End If
    Next
  End Sub

#End Region

  Public Overloads Sub DepartmentDelete(ByVal DepartmentID As Integer)

    Try
      'Update the Database
      MyBase.DepartmentDelete(DepartmentID)

      'Remove the Cached copy of the row and its user links
      MTSCUtil.RemoveRowByKey(moDataCache.Department, DepartmentID)
      ' The user links for the deleted department are removed from the cache too; otherwise they
      ' would still point at a row that is gone.
      MTSCUtil.DeleteAllRows(moDataCache.UserDepartment, "DepartmentID=" & DepartmentID, True)

      'Notify anyone who's listening
      RaiseEvent RefreshDepartments(MTDataAction.DepartmentDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub
  Public Overloads Function DepartmentUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Update the Database
      dsReturn.Merge(MyBase.DepartmentUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDepartments(MTDataAction.DepartmentUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function DepartmentGet(Optional ByVal DepartmentID As Integer = 0) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (DepartmentID = 0) Then
        moDataCache.Department.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.DepartmentGet(DepartmentID))

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDepartments(MTDataAction.DepartmentGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Sub DistributionListDelete(ByVal DistributionListID As Integer)

    Try
      'Update the Database
      MyBase.DistributionListDelete(DistributionListID)

      'Remove the Cached copy of the row
      MTSCUtil.RemoveRowByKey(moDataCache.DistributionList, DistributionListID)

      'Notify anyone who's listening
      RaiseEvent RefreshDistributionLists(MTDataAction.DistributionListDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub
  Public Overloads Function DistributionListUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Update the Database
      dsReturn.Merge(MyBase.DistributionListUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDistributionLists(MTDataAction.DistributionListUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function DistributionListGet(Optional ByVal DistributionListID As Integer = 0) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (DistributionListID = 0) Then
        moDataCache.DistributionList.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.DistributionListGet(DistributionListID))

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDistributionLists(MTDataAction.DistributionListGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Function DocumentUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'First, upload any large data elements.
      UploadBigFileIfNeeded(M2Common.DataFileType.DocumentFile, ds.Document)

      'Update the Database
      dsReturn.Merge(MyBase.DocumentUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)
      UpdateCachedFileDateTimes(M2Common.DataFileType.DocumentFile, ds, dsReturn, "Document", "FileData", "FileUpdated", Nothing)

      'Notify anyone who's listening
      RaiseEvent RefreshDocuments(MTDataAction.DocumentUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function DocumentGet(ByVal DocumentID As Integer) As M2Common.DB

    ' Uses the date of the local document copy as the threshold for refetching the file.
    Dim FileDate As Date = GetCachedFileDate(M2Common.DataFileType.DocumentFile, DocumentID)

    Return DocumentGet(DocumentID, FileDate)

  End Function
  Public Overloads Function DocumentGet(ByVal DocumentID As Integer, ByVal GetFileDataIfNewerThan As DateTime) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (DocumentID = 0) Then
        moDataCache.Document.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.DocumentGet(DocumentID, GetFileDataIfNewerThan))

      'Save the Document files that were returned in the get
      If (GetFileDataIfNewerThan <> CDateNoFileData) Then
        SaveCachedFiles(M2Common.DataFileType.DocumentFile, dsReturn, "Document", "FileData", "FileUpdated", Nothing, Nothing)
      End If

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDocuments(MTDataAction.DocumentGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function DocumentFind(ByVal DocumentType As Integer, ByVal TextFields As MinuteTraqService.DocumentFindTextFields, ByVal Text As String, ByVal DateFields As MinuteTraqService.DocumentFindDateFields, ByVal DateFrom As DateTime, ByVal DateTo As DateTime, ByVal LookupFields As MinuteTraqService.DocumentFindLookupFields, ByVal Lookup As String, ByVal NumberFields As MinuteTraqService.DocumentFindNumberFields, ByVal NumberFrom As Long, ByVal NumberTo As Long, ByVal Limit As Integer) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Get the Data
      dsReturn.Merge(MyBase.DocumentFind(DocumentType, TextFields, Text, DateFields, DateFrom, DateTo, LookupFields, Lookup, NumberFields, NumberFrom, NumberTo, Limit))

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDocuments(MTDataAction.DocumentFind, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Sub DocumentTypeDelete(ByVal DocumentTypeID As Integer)

    Try
      'Update the Database
      MyBase.DocumentTypeDelete(DocumentTypeID)

      'Remove the Cached copy of the row
      MTSCUtil.RemoveRowByKey(moDataCache.DocumentType, DocumentTypeID)

      'Notify anyone who's listening
      RaiseEvent RefreshDocumentTypes(MTDataAction.DocumentTypeDelete, Nothing)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

  End Sub
  Public Overloads Function DocumentTypeUpdate(ByVal ds As M2Common.DB) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Update the Database
      dsReturn.Merge(MyBase.DocumentTypeUpdate(ds))

      'Update the Cached copy of the data
      CacheMerge(ds, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDocumentTypes(MTDataAction.DocumentTypeUpdate, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function
  Public Overloads Function DocumentTypeGet(Optional ByVal DocumentTypeID As Integer = 0) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      If (DocumentTypeID = 0) Then
        moDataCache.DocumentType.Clear()
      End If

      'Get the Data
      dsReturn.Merge(MyBase.DocumentTypeGet(DocumentTypeID))

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDocumentTypes(MTDataAction.DocumentTypeGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

  Public Overloads Function DocRevisionGet(ByVal DocRevisionID As Long) As M2Common.DB

    ' Defaults to also writing the revision files to the local cache.
    Return DocRevisionGet(DocRevisionID, True)

  End Function
  Public Overloads Function DocRevisionGet(ByVal DocRevisionID As Long, ByVal GetFile As Boolean) As M2Common.DB

    Dim dsReturn As New M2Common.DB

    Try
      'Get the Data
      dsReturn.Merge(MyBase.DocRevisionGet(DocRevisionID))

      'Save the revision files that were returned in the get
      If (GetFile) Then
        ' With GetFile False the rows are still fetched and cached; only the local file copies are
        ' skipped.
        SaveCachedFiles(M2Common.DataFileType.DocRevisionFile, dsReturn, "DocRevision", "FileData", "FileUpdated", Nothing, Nothing)
      End If

      'Update the Cached copy of the data
      CacheMerge(Nothing, dsReturn)

      'Notify anyone who's listening
      RaiseEvent RefreshDocRevisions(MTDataAction.DocRevisionGet, dsReturn)

    Catch ex As Exception
      M2Common.ExUtil.ExRethrow(ex, False)
    End Try

    Return dsReturn

  End Function

End Class

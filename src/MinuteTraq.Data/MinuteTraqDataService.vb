' Wraps the web service's data calls for the client. Each wrapper sends the request through the
' base proxy, merges the reply into a new DB, folds it into the local caches with CacheMerge,
' raises the matching Refresh event and passes failures to ExUtil.ExRethrow. Update methods give
' CacheMerge both the submitted set and the results, while Get methods pass Nothing as the
' submitted set. User MRU and user setting rows are also mirrored in moWorkCache. Local edits
' collect there as pending changes until an Update call sends only those rows and then accepts
' them. Template paths are resolved from cached template set items, fetching or writing the file
' into the local cache when needed.
Imports M2Common
Imports M2Common.Util


Partial Public Class MinuteTraqData
  Inherits MinuteTraqService.Data_1_0

#Region "Service Method Extentions"

#Region "Template"
  ''' <summary>
  ''' Resolves a local file path for a template set item in one of three ways. If no item matches,
  ''' the default template for TemplateType is used. An item with a TemplateID uses that standard
  ''' template. An item with its own FileFormat uses the file data stored in the row. Default and
  ''' standard templates are fetched with TemplateGet when their cached file is missing. An item
  ''' with neither a TemplateID nor a FileFormat yields Nothing, which callers have to handle.
  ''' </summary>
  Public Function GetTemplateSetItemTemplatePath(
                  ByVal TemplateSetID As Integer,
                  ByVal DocType As TemplateSetDocType,
                  ByVal TemplateType As TemplateType,
                  Optional ByVal LegiFileType As Integer = 0) As String

    Dim oTSI As DB_1_0.TemplateSetItemRow
    Dim sTemplatePath As String
    ' LegiFileType 0 is passed on when the caller gives none.
    oTSI = Cache.Util.GetTemplateSetItem(TemplateSetID, DocType, TemplateType, LegiFileType)
    If oTSI Is Nothing Then
      '  Using supplied Default template
      sTemplatePath = GetCachedTemplatePath(CInt(DefaultTemplateFromType(TemplateType)))
      ' Fetched from the server when not cached yet (as the forms do before they read a template's file).
      If Not IO.File.Exists(sTemplatePath) Then TemplateGet(CInt(DefaultTemplateFromType(TemplateType)), String.Empty)
    ElseIf Not oTSI.IsTemplateIDNull Then
      '  Using Standard Outline
      sTemplatePath = GetCachedTemplatePath(oTSI.TemplateID)
      If Not IO.File.Exists(sTemplatePath) Then TemplateGet(oTSI.TemplateID, String.Empty)
    ElseIf Not oTSI.IsFileFormatNull Then
      '  Using Custom Outline 
      '  Get file from cache
      '  Check for file in cache
      '  Cache it if we need to

      Dim dtTemplateFileUpdated As Date
      Dim yTemplateFileData() As Byte
      Dim TemplateFileCachePath As String
      If oTSI.IsFileUpdatedNull Then
        ' A row without an update stamp gets a fixed fallback date, so an existing cached file is
        ' rewritten only if it was last written before that date.
        dtTemplateFileUpdated = New Date(864000000000L)
      Else
        dtTemplateFileUpdated = oTSI.FileUpdated
      End If
      If oTSI.IsFileDataNull Then
        ' Null file data becomes an empty array, so if the cached file is missing it is created
        ' empty.
        yTemplateFileData = New Byte() {}   '   No file data 
      Else
        yTemplateFileData = oTSI.FileData
      End If

      '  This returns the new cachefile name based on the id's and filetype
      TemplateFileCachePath = GetCachedFilePath(DataFileType.Template,
                                                   oTSI.TemplateSetItemID,
                                                   oTSI.FileFormat)

      ' The file is rewritten when it is absent or when the row's FileUpdated is newer than the
      ' file's local write time. For example, a row stamped 10:05 against a file written at 10:00
      ' triggers a rewrite.
      If Not System.IO.File.Exists(TemplateFileCachePath) _
              OrElse
              dtTemplateFileUpdated > System.IO.File.GetLastWriteTime(TemplateFileCachePath) _
             Then
        M2Common.Util.WriteBinaryFile(TemplateFileCachePath, yTemplateFileData)
      End If

      sTemplatePath = TemplateFileCachePath

    Else
      '   If no file, no path - bad data?
      sTemplatePath = Nothing
    End If

    Return sTemplatePath

  End Function
#End Region

  Public Function GetTemplateSetSettings(ByVal TemplateSetID As Integer) As TemplateSetSettings
    ' FindByTemplateSetID returns Nothing for an unknown ID, and TemplateSetSettings receives that
    ' Nothing.
    Return New TemplateSetSettings(Cache.TemplateSet.FindByTemplateSetID(TemplateSetID), True)
  End Function

  ''' <summary>
  ''' Import runs in three steps. Big file content in the TempFile rows is uploaded first, then the
  ''' server import runs, then the single temp file is fetched for preview.
  ''' </summary>
  Public Function RecipientImportFromFile(ByVal ds As DB) As DB
    Dim dsResults As New DB
    Try
      ' Upload any big files in Temp folder.
      UploadBigFileIfNeeded(DataFileType.TempVersionFile, ds.TempFile, "FileData")
      dsResults.Merge(MyBase.RecipientImportFromFile(ds))

      Try
        ' Zero or several TempFile rows raise an exception that the inner Catch swallows, so the
        ' import result is returned without a download.
        If ds.TempFile.Count = 1 Then
          GetBigFileIfNeeded(DataFileType.TempVersionFile, ds.TempFile(0).TempFileID, Date.MinValue, ds.TempFile(0).FileFormat)
        Else
          Throw New Exception("Only one export file may be downloaded at a time.")
        End If
      Catch ex As Exception
        ' Ignore download issues here - just  means we can't preview.
      End Try

    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Function RecipientExportToFile(ByVal ds As DB) As DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.RecipientExportToFile(ds))

      ' Here the one-file rule is enforced. A set without exactly one TempFile row raises through
      ' ExRethrow, after the server export has already run.
      If ds.TempFile.Count = 1 Then
        GetBigFileIfNeeded(DataFileType.TempVersionFile, ds.TempFile(0).TempFileID, Date.MinValue, ds.TempFile(0).FileFormat)
      Else
        Throw New Exception("Only one export file may be downloaded at a time.")
      End If

    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function


#Region " Terminology "

  Public Overloads Function TerminologyUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.TerminologyUpdate(ds))
      CacheMerge(ds, dsResults)
      ' Only the Terms refresh is raised, with action Unknown.
      RaiseEvent RefreshTerms(MTDataAction.Unknown, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#Region " Transcode "

#Region " Source Media"

  Public Overloads Function Transcode_SubmitJob(ByVal MediaID As Integer) As DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.Transcode_SubmitJob(MediaID))
      CacheMerge(Nothing, dsResults)
      ' The result of submitting a transcode job is cached and announced as a media update.
      RaiseEvent RefreshMedias(MTDataAction.MediaUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#End Region

#End Region

#Region "Transcript Service methods"

#Region "Transcript"

  Public Overloads Sub TranscriptDelete(ByVal TranscriptID As Long)
    Try
      MyBase.TranscriptDelete(TranscriptID)
      ' The cached transcript row is dropped only after the server delete succeeds. The refresh
      ' carries no data.
      CacheDeleteRowByKey(moDataCache.Transcript, TranscriptID)

      RaiseEvent RefreshTranscripts(MTDataAction.TranscriptDelete, Nothing)

    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Function TranscriptUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB


    Try
      dsResults.Merge(MyBase.TranscriptUpdate(ds))
      CacheMerge(ds, dsResults)

      RaiseEvent RefreshTranscripts(MTDataAction.TranscriptUpdate, dsResults)

    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Shadows Function TranscriptGet(ByVal TranscriptID As Long, ByVal MeetingID As Integer) As DB
    Dim dsResults As New DB

    Try
      ' TranscriptID is narrowed to Integer for the base call. A value above Integer.MaxValue
      ' throws OverflowException, which goes through ExRethrow like any server error.
      dsResults.Merge(MyBase.TranscriptGet(CInt(TranscriptID), MeetingID))
      CacheMerge(Nothing, dsResults)
      RaiseEvent RefreshTranscripts(MTDataAction.TranscriptGet, dsResults)

    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Overloads Sub TranscriptPublish(ByVal TranscriptID As Integer, ByVal PublishDate As Date)
    Try
      ' The cache is left untouched; only the event signals the publish.
      MyBase.TranscriptPublish(TranscriptID, PublishDate)

      '       IMPORTANT: keep event so UI can track when transcript publishes
      '           for example to send message to user

      RaiseEvent RefreshTranscripts(MTDataAction.TranscriptUpdate, Nothing)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Function TranscriptImport(ByVal MeetingID As Integer,
                                             ByVal MediaEventID As Integer,
                                             ByVal Published As Date,
                                             ByVal FileData() As Byte,
                                             ByVal FileFormat As String) As DB
    Dim dsResults As New DB
    Try
      ' The raw file bytes go to the server. The transcript rows that come back are cached and
      ' announced.
      Dim oResults As DB_1_0 = MyBase.TranscriptImport(MeetingID, MediaEventID, Published, FileData, FileFormat)
      dsResults.Merge(oResults)
      CacheMerge(Nothing, dsResults)
      RaiseEvent RefreshTranscripts(MTDataAction.TranscriptUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#End Region

#Region " UserAccount Service methods"

#Region " Direct Agenda update on server - for public user "

  Public Overloads Function TranscodeCallbackUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.TranscodeCallbackUpdate(ds))
      CacheMerge(ds, dsResults)
    Catch ex As Exception
      ' Uses the single-argument ExRethrow overload, unlike the other wrappers here.
      ExUtil.ExRethrow(ex)
    End Try
    Return dsResults
  End Function
#End Region

#Region " UserAccount"

  Public Overloads Sub UserAccountDelete(ByVal UserAccountID As Integer)
    Try
      MyBase.UserAccountDelete(UserAccountID)
      ' The row is removed with MTSCUtil.RemoveRowByKey, not CacheDeleteRowByKey as
      ' TranscriptDelete uses.
      MTSCUtil.RemoveRowByKey(moDataCache.UserAccount, UserAccountID)
      RaiseEvent RefreshUserAccounts(MTDataAction.UserAccountDelete, Nothing)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Function UserAccountUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.UserAccountUpdate(ds))
      CacheMerge(ds, dsResults)
      RaiseEvent RefreshUserAccounts(MTDataAction.UserAccountUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Overloads Function UserAccountGet(Optional ByVal UserAccountID As Integer = 0) As DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.UserAccountGet(UserAccountID))
      ' ID 0 asks for every account. Cached accounts and connections are cleared first so rows
      ' deleted on the server do not linger. The lock on moDataCache keeps other code that locks
      ' the cache from seeing the half-empty tables.
      If UserAccountID = 0 Then
        SyncLock moDataCache
          moDataCache.UserConnection.Clear()
          moDataCache.UserAccount.Clear()
          CacheMerge(Nothing, dsResults)
        End SyncLock
      Else
        CacheMerge(Nothing, dsResults)
      End If
      RaiseEvent RefreshUserAccounts(MTDataAction.UserAccountGet, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Function UserAccountSetOwnPassword(ByVal NewPassword As String) As Object
    ' Sends the password held in ConnectionInfo as the old one. UserAccountSetPassword hashes it
    ' if it is not already in hash form.
    Return UserAccountSetPassword(M2Common.Main.Master.CurrentUser.UserID, M2Common.Main.Master.ConnectionInfo.ConnectPassword, NewPassword)
  End Function

  ''' <summary>
  ''' All checks run before any server call. The old password is hashed unless it is already an MD5
  ''' bin-hex string, and the new one is always hashed. The call fails if the new hash equals the
  ''' old one, or if the agency remembers passwords and the new hash appears in PreviousPasswords.
  ''' </summary>
  Public Overloads Function UserAccountSetPassword(ByVal UserAccountID As Integer, ByVal OldPassword As String, ByVal NewPassword As String) As DB
    Dim sPreviousPasswords As String = ""
    Dim iRememberedPasswords As Integer = 0
    Dim dsResults As New DB
    Try
      If Not MTSCUtil.IsMD5BinHex(OldPassword) Then
        OldPassword = MTSCUtil.HashMD5BinHex(OldPassword)
      End If
      Dim sNewPasswordHash As String = MTSCUtil.HashMD5BinHex(NewPassword)
      If sNewPasswordHash = OldPassword Then
        Throw New Exception("New Password can not be the same as your current Password.")
      End If
      If Not M2Common.Main.Master.CurrentUserAccount.IsPreviousPasswordsNull Then
        sPreviousPasswords = M2Common.Main.Master.CurrentUserAccount.PreviousPasswords.ToString()
      End If
      iRememberedPasswords = AgencySettings.SecurityRememberedPasswords
      ' This is a substring test on the stored history string. With SecurityRememberedPasswords at
      ' 0, the history is not checked at all.
      If iRememberedPasswords > 0 AndAlso sPreviousPasswords.Contains(sNewPasswordHash) Then
        Throw New Exception("New Password Can not be one of your last " & iRememberedPasswords.ToString() & " Passwords.")
      End If
      dsResults.Merge(MyBase.UserAccountSetPassword(UserAccountID, OldPassword, sNewPasswordHash))
      CacheMerge(Nothing, dsResults)
      If UserAccountID = M2Common.Main.Master.CurrentUser.UserID Then
        ' Keeps the plain new password for the current user, so the next Authorization header
        ' built from ConnectPassword uses it.
        M2Common.Main.Master.ConnectionInfo.ConnectPassword = NewPassword
      End If
      ' The refresh event gets its own DB holding only this account's row, with Password set to
      ' the new hash. The returned dsResults is what the server sent.
      Dim dsAccount As New DB
      MTSCUtil.MergeRow(dsAccount, dsResults.UserAccount.FindByUserID(UserAccountID))
      Dim oUserAccount As DB_1_0.UserAccountRow = dsAccount.UserAccount.FindByUserID(UserAccountID)
      If oUserAccount IsNot Nothing Then
        oUserAccount.Password = sNewPasswordHash
      End If
      RaiseEvent RefreshUserAccounts(MTDataAction.UserAccountSetPassword, dsAccount)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Overloads Sub UserAccountDisconnect(ByVal UserAccountID As Integer)
    Try
      MyBase.UserAccountDisconnect(UserAccountID)
      RaiseEvent RefreshUserAccounts(MTDataAction.UserAccountDisconnect, Nothing)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Function UserAccountSetMeetingGroup(ByVal MeetingGroupID As Integer) As DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.UserAccountSetMeetingGroup(MeetingGroupID))
      CacheMerge(Nothing, dsResults)
      ' A meeting group change is announced as a user account update.
      RaiseEvent RefreshUserAccounts(MTDataAction.UserAccountUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#Region " UserMRU"

  Public Overloads Function UserMRUGet() As DB
    Dim dsResults As New DB
    Try
      ' Both MRU tables are emptied before the reload so entries removed on the server disappear
      ' locally.
      moDataCache.UserMRU.Clear()
      moWorkCache.UserMRU.Clear()
      dsResults.Merge(MyBase.UserMRUGet())
      CacheMerge(Nothing, dsResults)
      moWorkCache.Merge(dsResults.UserMRU)
      ' AcceptChanges marks the loaded rows as unchanged, so the parameterless UserMRUUpdate does
      ' not send them back.
      moWorkCache.UserMRU.AcceptChanges()
      RaiseEvent RefreshUserMRUs(MTDataAction.UserMRUGet, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Overloads Function UserMRUUpdate() As DB
    Dim dsResults As DB
    Dim dsChanges As New DB
    ' GetChanges returns Nothing when no MRU row was added, changed or deleted. In that case an
    ' empty DB is returned and no server call is made.
    Dim dtChanges As DataTable = WorkCache.UserMRU.GetChanges()
    If dtChanges Is Nothing Then
      dsResults = dsChanges
    Else
      dsChanges.Merge(dtChanges)
      dsResults = UserMRUUpdate(dsChanges)
    End If
    Return dsResults
  End Function

  Public Overloads Function UserMRUUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.UserMRUUpdate(ds))
      CacheMerge(ds, dsResults)
      moWorkCache.Merge(dsResults.UserMRU)
      ' Accepting after the merge clears the pending state, so these rows are not sent again on
      ' the next update or at Disconnect.
      moWorkCache.UserMRU.AcceptChanges()
      RaiseEvent RefreshUserMRUs(MTDataAction.UserMRUUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  ''' <summary>
  ''' Returns Nothing when there is nothing to send, so callers must check before calling
  ''' EndUserMRUUpdate. The change set itself travels as the async state.
  ''' </summary>
  Public Overloads Function BeginUserMRUUpdate(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
    Dim oAsyncResult As IAsyncResult
    Dim dsChanges As New DB
    Dim dtChanges As DataTable = WorkCache.UserMRU.GetChanges()
    If dtChanges Is Nothing Then
      oAsyncResult = Nothing
    Else
      dsChanges.Merge(dtChanges)
      oAsyncResult = BeginUserMRUUpdate(dsChanges, callback, dsChanges)
    End If
    Return oAsyncResult
  End Function

  Public Overloads Function EndUserMRUUpdate(ByVal ar As IAsyncResult) As DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.EndUserMRUUpdate(ar))
      ' The async state set by BeginUserMRUUpdate is the submitted change set, recovered here for
      ' CacheMerge.
      CacheMerge(CType(ar.AsyncState, DataSet), dsResults)
      moWorkCache.Merge(dsResults.UserMRU)
      moWorkCache.UserMRU.AcceptChanges()
      RaiseEvent RefreshUserMRUs(MTDataAction.UserMRUUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#Region " UserSetting"

  Public Overloads Function UserSettingGet() As DB
    Dim dsResults As New DB
    Try
      ' Same reload pattern as UserMRUGet: both tables are emptied, refilled and then accepted so
      ' they show no pending changes.
      moDataCache.UserSetting.Clear()
      moWorkCache.UserSetting.Clear()
      dsResults.Merge(MyBase.UserSettingGet())
      CacheMerge(Nothing, dsResults)
      moWorkCache.Merge(dsResults.UserSetting)
      moWorkCache.UserSetting.AcceptChanges()
      RaiseEvent RefreshUserSettings(MTDataAction.UserSettingGet, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  ''' <summary>
  ''' Sends only the settings changed in the work cache, such as those written by
  ''' UserSettingSetCached. With no changes it returns an empty DB without a server call.
  ''' </summary>
  Public Overloads Function UserSettingUpdate() As DB
    Dim dsResults As DB
    Dim dsChanges As New DB
    Dim dtChanges As DataTable = WorkCache.UserSetting.GetChanges()
    If dtChanges Is Nothing Then
      dsResults = dsChanges
    Else
      dsChanges.Merge(dtChanges)
      dsResults = UserSettingUpdate(dsChanges)
    End If
    Return dsResults
  End Function

  Public Overloads Function UserSettingUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.UserSettingUpdate(ds))
      CacheMerge(ds, dsResults)
      moWorkCache.Merge(dsResults.UserSetting)
      moWorkCache.UserSetting.AcceptChanges()
      RaiseEvent RefreshUserSettings(MTDataAction.UserSettingUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  ''' <summary>
  ''' Nothing is returned when there are no changes. EndUserSettingUpdate expects the change set as
  ''' the async state.
  ''' </summary>
  Public Overloads Function BeginUserSettingUpdate(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
    Dim oAsyncResult As IAsyncResult
    Dim dsChanges As New DB
    Dim dtChanges As DataTable = WorkCache.UserSetting.GetChanges()
    If dtChanges Is Nothing Then
      oAsyncResult = Nothing
    Else
      dsChanges.Merge(dtChanges)
      oAsyncResult = BeginUserSettingUpdate(dsChanges, callback, dsChanges)
    End If
    Return oAsyncResult
  End Function

  Public Overloads Function EndUserSettingUpdate(ByVal ar As IAsyncResult) As DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.EndUserSettingUpdate(ar))
      CacheMerge(CType(ar.AsyncState, DataSet), dsResults)
      moWorkCache.Merge(dsResults.UserSetting)
      moWorkCache.UserSetting.AcceptChanges()
      RaiseEvent RefreshUserSettings(MTDataAction.UserSettingUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  ''' <summary>
  ''' Reads from the work cache only, never from the server. The default is returned when the table
  ''' is absent, when ConnectedUserID is 0 or less, or when the user has no row for SettingName.
  ''' Values come back as stored text, so callers convert them.
  ''' </summary>
  Public Function UserSettingGetCached(ByVal SettingName As String, Optional ByVal DefaultValue As Object = Nothing) As Object
    Dim oValue As Object
    If moWorkCache Is Nothing OrElse moWorkCache.UserSetting Is Nothing Then
      oValue = DefaultValue
    ElseIf M2Common.Main.Master.ConnectedUserID <= 0 Then
      oValue = DefaultValue
    Else
      Dim oSetting As DB_1_0.UserSettingRow = moWorkCache.UserSetting.FindByUserIDSettingName(M2Common.Main.Master.CurrentUser.UserID, SettingName)
      If oSetting Is Nothing Then
        oValue = DefaultValue
      Else
        oValue = oSetting.SettingValue
      End If
    End If
    Return oValue
  End Function

  ''' <summary>
  ''' Writes only to the work cache, where the row becomes a pending change that UserSettingUpdate
  ''' later sends. A new name adds a row for the current account. An existing value is assigned only
  ''' when its text differs, so setting 5 over a stored 5 leaves the row untouched.
  ''' </summary>
  Public Sub UserSettingSetCached(ByVal SettingName As String, ByVal Value As Object)
    Dim oSetting As DB_1_0.UserSettingRow = moWorkCache.UserSetting.FindByUserIDSettingName(M2Common.Main.Master.CurrentUser.UserID, SettingName)
    If oSetting Is Nothing Then
      moWorkCache.UserSetting.AddUserSettingRow(M2Common.Main.Master.CurrentUserAccount, SettingName, CStr(Value))
      Return
    End If
    If oSetting.SettingValue <> CStr(Value) Then
      oSetting.SettingValue = CStr(Value)
    End If
  End Sub

#End Region

#End Region


#Region " Vote / VoteResult "

#Region " Vote"

  Public Overloads Function VoteTermUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB

    Try
      ' Results are cached without raising any event.
      dsResults.Merge(MyBase.VoteTermUpdate(ds))
      CacheMerge(ds, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function
#End Region

#Region " VoteResult"

  Public Overloads Sub VoteResultDelete(ByVal VoteResultID As Integer)
    Try
      MyBase.VoteResultDelete(VoteResultID)
      ' The cached row is removed after the server delete; the refresh has no payload.
      MTSCUtil.RemoveRowByKey(moDataCache.VoteResult, VoteResultID)
      RaiseEvent RefreshVoteResult(MTDataAction.VoteResultDelete, Nothing)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
  End Sub

  Public Overloads Function VoteResultGet(Optional ByVal VoteResultID As Integer = 0) As DB
    Dim dsResults As New DB
    Try
      ' Unlike UserAccountGet, ID 0 does not clear the cached results before merging.
      dsResults.Merge(MyBase.VoteResultGet(VoteResultID))
      CacheMerge(Nothing, dsResults)
      RaiseEvent RefreshVoteResult(MTDataAction.VoteResultGet, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Overloads Function VoteResultUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.VoteResultUpdate(ds))
      CacheMerge(ds, dsResults)
      RaiseEvent RefreshVoteResult(MTDataAction.VoteResultUpdate, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#End Region

#Region " VotePassBasis"

  Public Overloads Function VotePassBasisGet(ByVal VotePassBasisID As Long) As DB
    Dim dsResults As New DB
    Try
      ' The ID is narrowed with CInt, so a value outside Integer range throws before the call. The
      ' refresh event carries Nothing rather than the results.
      dsResults.Merge(MyBase.VotePassBasisGet(CInt(VotePassBasisID)))
      CacheMerge(Nothing, dsResults)
      RaiseEvent RefreshVotePassBasis(Nothing)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

  Public Overloads Function VotePassBasisUpdate(ByVal ds As M2Common.DB) As M2Common.DB
    Dim dsResults As New DB
    Try
      dsResults.Merge(MyBase.VotePassBasisUpdate(ds))
      CacheMerge(ds, dsResults)
      RaiseEvent RefreshVotePassBasis(dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

#Region " AgencyFind "

  Public Overloads Function AgencyFind(ByVal Search As String) As DB
    Dim dsResults As New DB
    Try
      ' Search results are cached, but no refresh event is raised.
      dsResults.Merge(MyBase.AgencyFind(Search))
      CacheMerge(Nothing, dsResults)
    Catch ex As Exception
      ExUtil.ExRethrow(ex, False)
    End Try
    Return dsResults
  End Function

#End Region

End Class

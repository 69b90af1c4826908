' Wraps the inherited service calls for functional categories, legal notices, legal notice types,
' legislative file types, letters and media, and adds local caching and change notification around
' each one. Most wrappers follow one path: call MyBase, merge the reply into a new M2Common.DB,
' fold it into the shared moDataCache through CacheMerge, and raise the matching Refresh event so
' that listeners can redraw. Legal notice file bytes are kept outside the dataset in a per-ID disk
' cache. The file's last-write time is set to the server's FileUpdated value, and that date is
' later sent back as the GetFileDataIfNewerThan argument. The CanRead overloads decide, from row
' state and the current user, whether an agenda, minutes or media file may be shown.
Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.HttpContext
Imports System.Security.Cryptography
Imports M2Common.Util
Imports M2Common.DBUtil
Imports MinuteTraq.MinuteTraqSCUtil
Imports M2Common.DataImportExport
Imports M2Common.DB_1_0
Imports MinuteTraq.License

Partial Public Class MinuteTraqData
	Inherits MinuteTraqService.Data_1_0


	''' <summary>
	''' Forwards to the wider EmailSend overload and passes an empty string in its second position.
	''' All other arguments pass through unchanged.
	''' </summary>
	Public Overloads Sub EmailSend(ByVal From As String, ByVal Recipients As String, ByVal RecipientsCC As String, ByVal RecipientsBCC As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentName As String, ByVal Attachment As Byte(), ByVal ReadReceipt As Boolean)
		Try
			EmailSend(From, "", Recipients, RecipientsCC, RecipientsBCC, Subject, Body, AttachmentName, Attachment, ReadReceipt)
		Catch ex As Exception
			' Every wrapper in this class sends its exception to ExRethrow with False. If that
			' call returns, a function then returns whatever dsReturn holds at that point.
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Sub FunctionalCategoryDelete(ByVal FunctionalCategoryID As Integer)
		Try
			' The server delete runs first. If it throws, the cached row and the listeners are
			' left untouched.
			MyBase.FunctionalCategoryDelete(FunctionalCategoryID)
			MTSCUtil.RemoveRowByKey(moDataCache.FunctionalCategory, FunctionalCategoryID)
			' Delete events carry Nothing because no dataset comes back. Listeners have to rely on
			' the cache, which the previous line has already pruned.
			RaiseEvent RefreshFunctionalCategories(MTDataAction.FunctionalCategoryDelete, Nothing)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Function FunctionalCategoryUpdate(ByVal ds As M2Common.DB) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.FunctionalCategoryUpdate(ds))
			' The sent dataset and the server reply are both passed to CacheMerge, so the cache
			' can relate the rows that were submitted to the rows that were saved.
			CacheMerge(ds, dsReturn)
			RaiseEvent RefreshFunctionalCategories(MTDataAction.FunctionalCategoryUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function FunctionalCategoryGet(Optional ByVal FunctionalCategoryID As Integer = 0) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' An ID of 0 asks for the whole list. The cached table is emptied first so that
			' categories deleted elsewhere do not survive the merge. A single-ID fetch leaves the
			' other cached rows alone.
			If FunctionalCategoryID = 0 Then
				moDataCache.FunctionalCategory.Clear()
			End If
			dsReturn.Merge(MyBase.FunctionalCategoryGet(FunctionalCategoryID))
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshFunctionalCategories(MTDataAction.FunctionalCategoryGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Sub LegalNoticeDelete(ByVal LegalNoticeID As Integer)
		Try
			MyBase.LegalNoticeDelete(LegalNoticeID)
			MTSCUtil.RemoveRowByKey(moDataCache.LegalNotice, LegalNoticeID)
			RaiseEvent RefreshLegalNotices(MTDataAction.LegalNoticeDelete, Nothing)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Function LegalNoticeUpdate(ByVal ds As M2Common.DB) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.LegalNoticeUpdate(ds))
			CacheMerge(ds, dsReturn)
			' Runs after CacheMerge. The bytes the caller uploaded are written to the disk cache,
			' stamped with the FileUpdated time from the server reply, so the next fetch can skip
			' downloading the same file.
			UpdateCachedLegalNoticeDateTimes(ds, dsReturn)
			RaiseEvent RefreshLegalNotices(MTDataAction.LegalNoticeUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function LegalNoticeGet(ByVal LegalNoticeID As Long) As M2Common.DB
		' Sends the last-write time of the cached copy as the freshness date, which lets the
		' server reply without file bytes. If no cached file exists, the early date from
		' GetCachedLegalNoticeDate is sent instead.
		Return LegalNoticeGet(CInt(LegalNoticeID), GetCachedLegalNoticeDate(CInt(LegalNoticeID)))
	End Function

	Public Overloads Function LegalNoticeGet(ByVal LegalNoticeID As Integer, ByVal GetFileDataIfNewerThan As DateTime) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.LegalNoticeGet(LegalNoticeID, GetFileDataIfNewerThan))
			' Only the first returned row is checked for file bytes. Those bytes move to disk and
			' are then nulled in the dataset, so the file content never enters moDataCache or
			' reaches event listeners.
			If dsReturn.LegalNotice.Count > 0 AndAlso Not dsReturn.LegalNotice(0).IsFileDataNull() Then
				SaveCachedLegalNotice(LegalNoticeID, dsReturn.LegalNotice(0).FileData, dsReturn.LegalNotice(0).FileUpdated)
				dsReturn.LegalNotice(0).SetFileDataNull()
			End If
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshLegalNotices(MTDataAction.LegalNoticeGet, dsReturn)
			' A legal notice fetch also raises the meeting and resolution refresh events, so views
			' built on those tables pick up the changed notice.
			RaiseEvent RefreshMeetings(MTDataAction.LegalNoticeGet, dsReturn)
			RaiseEvent RefreshResolutions(MTDataAction.LegalNoticeGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function LegalNoticeGet_FromIDList(ByVal LegalNoticeIDs As String) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.LegalNoticeGet_FromIDList(LegalNoticeIDs))
			' Writes any file bytes in the returned LegalNotice rows to the shared file cache
			' before CacheMerge runs.
			SaveCachedFiles(M2Common.DataFileType.LegalNotice, dsReturn, "LegalNotice", "FileData", "FileUpdated", Nothing, Nothing)
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshResolutions(MTDataAction.LegalNoticeGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function LegalNoticeFind(ByVal Text As String, ByVal Status As String, ByVal DateFrom As DateTime, ByVal DateTo As DateTime, ByVal Meetings As String, ByVal Limit As Integer, ByVal Types As String) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.LegalNoticeFind(Text, Status, DateFrom, DateTo, Meetings, Limit, Types))
			' Search results are merged without clearing the cache first. Cached notices that did
			' not match the search remain cached.
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshLegalNotices(MTDataAction.LegalNoticeFind, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Function GetCachedLegalNoticePath(ByVal LegalNoticeID As Integer) As String
		' Each notice is cached as a file named by its bare ID under the Cache\Legal Notices
		' folder of TempPathRoot. For example, ID 42 is stored in a file named 42 with no
		' extension.
		Return M2Common.Util.VerifyDir(TempPathRoot & "Cache\Legal Notices\", True) & CStr(LegalNoticeID)
	End Function

	''' <summary>
	''' Returns the server's FileUpdated value for the cached copy, because SaveCachedLegalNotice
	''' copies that value onto the file's last-write time.
	''' </summary>
	Public Function GetCachedLegalNoticeDate(ByVal LegalNoticeID As Integer) As DateTime
		Dim dtFile As DateTime
		Dim sPath As String = GetCachedLegalNoticePath(LegalNoticeID)
		If File.Exists(sPath) Then
			dtFile = File.GetLastWriteTime(sPath)
		Else
			' A fixed early date stands for "no cached copy", so a missing file still gives the
			' caller a DateTime to send.
			dtFile = #1/2/0001#
		End If
		Return dtFile
	End Function

	''' <summary>
	''' Applies the same move-to-disk-and-null step as the single fetch, but to every row that
	''' carries file bytes. The rows stay in the dataset with FileData cleared.
	''' </summary>
	Public Sub SaveCachedLegalNotices(ByVal dsReturn As M2Common.DB)
		For Each oLegalNotice As M2Common.DB_1_0.LegalNoticeRow In dsReturn.LegalNotice
			If Not oLegalNotice.IsFileDataNull() Then
				SaveCachedLegalNotice(oLegalNotice.LegalNoticeID, oLegalNotice.FileData, oLegalNotice.FileUpdated)
				oLegalNotice.SetFileDataNull()
			End If
		Next
	End Sub

	Public Sub SaveCachedLegalNotice(ByVal LegalNoticeID As Integer, ByVal FileData As Byte(), ByVal Updated As DateTime)
		Dim sPath As String = GetCachedLegalNoticePath(LegalNoticeID)
		If FileData IsNot Nothing Then
			' FileMode.Create replaces any existing cached file in full, so a shorter new file
			' leaves none of the old bytes behind.
			Using fs As New FileStream(sPath, FileMode.Create)
				fs.Write(FileData, 0, FileData.Length)
			End Using
		End If
		' Runs even when FileData is Nothing, so a file that is already cached gets a new
		' timestamp without a rewrite. If there are no bytes and no file, nothing happens.
		If File.Exists(sPath) Then
			File.SetLastWriteTime(sPath, Updated)
		End If
	End Sub

	''' <summary>
	''' Pairs each row the server returned with the row that was sent, so the uploaded bytes can be
	''' cached under the saved ID.
	''' </summary>
	Public Sub UpdateCachedLegalNoticeDateTimes(ByVal dsFileData As M2Common.DB, ByVal dsReturn As M2Common.DB)
		Dim i As Integer
		Dim oReturnRow, oFileDataRow As M2Common.DB_1_0.LegalNoticeRow
		For i = 0 To dsReturn.LegalNotice.Count - 1
			oReturnRow = dsReturn.LegalNotice(i)
			' Matches by ID first. This fails for rows the server gave a new ID, so the code falls
			' back to the row at the same position. For example, if a single new row was sent with
			' ID -1 and came back as 57, the lookup for 57 finds nothing, row 0 of the sent data
			' is used, and its bytes are cached as file 57.
			oFileDataRow = dsFileData.LegalNotice.FindByLegalNoticeID(oReturnRow.LegalNoticeID)
			If oFileDataRow Is Nothing AndAlso i < dsFileData.LegalNotice.Count Then
				oFileDataRow = dsFileData.LegalNotice(i)
			End If
			' Sent rows that had no file bytes leave the cached file and its date as they were.
			If oFileDataRow IsNot Nothing AndAlso Not oFileDataRow.IsFileDataNull() Then
				SaveCachedLegalNotice(oReturnRow.LegalNoticeID, oFileDataRow.FileData, oReturnRow.FileUpdated)
			End If
		Next
	End Sub

	Public Overloads Sub LegalNoticeTypeDelete(ByVal LegalNoticeTypeID As Integer)
		Try
			MyBase.LegalNoticeTypeDelete(LegalNoticeTypeID)
			MTSCUtil.RemoveRowByKey(moDataCache.LegalNoticeType, LegalNoticeTypeID)
			RaiseEvent RefreshLegalNoticeTypes(MTDataAction.LegalNoticeTypeDelete, Nothing)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Function LegalNoticeTypeUpdate(ByVal ds As M2Common.DB) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.LegalNoticeTypeUpdate(ds))
			CacheMerge(ds, dsReturn)
			RaiseEvent RefreshLegalNoticeTypes(MTDataAction.LegalNoticeTypeUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function LegalNoticeTypeGet(Optional ByVal LegalNoticeTypeID As Integer = 0) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' An ID of 0 reloads the full type list, so the cached table is cleared first to drop
			' types that were deleted elsewhere.
			If LegalNoticeTypeID = 0 Then
				moDataCache.LegalNoticeType.Clear()
			End If
			dsReturn.Merge(MyBase.LegalNoticeTypeGet(LegalNoticeTypeID))
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshLegalNoticeTypes(MTDataAction.LegalNoticeTypeGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Sub LegiFileTypeDelete(ByVal LegiFileTypeID As Integer)
		Try
			MyBase.LegiFileTypeDelete(LegiFileTypeID)
			MTSCUtil.RemoveRowByKey(moDataCache.LegiFileType, LegiFileTypeID)
			RaiseEvent RefreshLegiFileTypes(MTDataAction.LegiFileTypeDelete, Nothing)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Function LegiFileTypeUpdate(ByVal ds As M2Common.DB, ByVal fReformatDocuments As Boolean) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' fReformatDocuments is only passed on to the base call. This wrapper itself ignores
			' it.
			dsReturn.Merge(MyBase.LegiFileTypeUpdate(ds, fReformatDocuments))
			CacheMerge(ds, dsReturn)
			RaiseEvent RefreshLegiFileTypes(MTDataAction.LegiFileTypeUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function LegiFileTypeGet(Optional ByVal LegiFileTypeID As Integer = 0) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' The cached table is not cleared before this merge, even for an ID of 0, so cached
			' types that are missing from the reply remain.
			dsReturn.Merge(MyBase.LegiFileTypeGet(LegiFileTypeID))
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshLegiFileTypes(MTDataAction.LegiFileTypeGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Sub LetterDelete(ByVal LetterID As Integer)
		Try
			MyBase.LetterDelete(LetterID)
			MTSCUtil.RemoveRowByKey(moDataCache.Letter, LetterID)
			RaiseEvent RefreshLetters(MTDataAction.LetterDelete, Nothing)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Function LetterUpdate(ByVal ds As M2Common.DB) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.LetterUpdate(ds))
			CacheMerge(ds, dsReturn)
			RaiseEvent RefreshLetters(MTDataAction.LetterUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function LetterGet(Optional ByVal LetterID As Long = 0, Optional ByVal MinutesID As Integer = 0, Optional ByVal MeetingID As Integer = 0) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' The three IDs go to the base call unchanged. With all three left at 0, the result
			' set is whatever the base call returns.
			dsReturn.Merge(MyBase.LetterGet(LetterID, MinutesID, MeetingID))
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshLetters(MTDataAction.LetterGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Sub MediaDelete(ByVal MediaID As Integer)
		Try
			MyBase.MediaDelete(MediaID)
			' The transcript is looked up before the media row leaves the cache. It is removed
			' only when it is not viewable, so viewable transcripts stay cached after their media
			' is gone.
			Dim oTranscript As M2Common.DB_1_0.TranscriptRow = moDataCache.Util.GetTranscriptFromMediaID(MediaID)
			If oTranscript IsNot Nothing AndAlso Not oTranscript.IsViewable Then
				CacheDeleteRowByKey(moDataCache.Transcript, oTranscript.TranscriptID)
			End If
			CacheDeleteRowByKey(moDataCache.Media, MediaID)
			RaiseEvent RefreshMedias(MTDataAction.MediaDelete, Nothing)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
	End Sub

	Public Overloads Function MediaUpdate(ByVal ds As M2Common.DB) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' Runs before the base update, so any large file in ds.Media has been handled before
			' the dataset itself is sent.
			UploadBigFileIfNeeded(M2Common.DataFileType.Media, ds.Media)
			dsReturn.Merge(MyBase.MediaUpdate(ds))
			CacheMerge(ds, dsReturn)
			' Caches the uploaded media bytes under the saved IDs with the server's FileUpdated
			' time, in the same way UpdateCachedLegalNoticeDateTimes does for legal notices.
			UpdateCachedFileDateTimes(M2Common.DataFileType.Media, ds, dsReturn, ListMedia, "FileData", "FileUpdated", Nothing)
			RaiseEvent RefreshMedias(MTDataAction.MediaUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function MediaVaultStartupData() As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' Startup data is merged into the cache without raising any refresh event.
			dsReturn.Merge(MyBase.MediaVaultStartupData())
			CacheMerge(Nothing, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function MediaVaultUpdate(ByVal ds As M2Common.DB) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.MediaVaultUpdate(ds))
			CacheMerge(ds, dsReturn)
			' Vault changes reuse the MediaUpdate action, so listeners cannot tell a vault update
			' from an ordinary media update.
			RaiseEvent RefreshMedias(MTDataAction.MediaUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function EndMediaVaultUpdate(ByVal AsyncResult As IAsyncResult) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.EndMediaVaultUpdate(AsyncResult))
			' Only the async result is available here, not the sent dataset, so CacheMerge gets
			' Nothing for its first argument.
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshMedias(MTDataAction.MediaUpdate, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function MediaGet(ByVal MediaID As Long) As M2Common.DB
		' Resolves to the Long and DateTime overload, passing the cached file's date as the
		' freshness marker.
		Return MediaGet(MediaID, GetCachedFileDate(M2Common.DataFileType.Media, MediaID))
	End Function

	Public Overloads Function MediaGet(ByVal MediaID As Integer, ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal fRetrieveTranscript As Boolean) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			dsReturn.Merge(MyBase.MediaGet(MediaID, MeetingID, MediaEventID, fRetrieveTranscript))
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshMedias(MTDataAction.MediaGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	Public Overloads Function MediaGet(ByVal MediaID As Long, ByVal GetFileDataIfNewerThan As DateTime) As M2Common.DB
		Dim dsReturn As New M2Common.DB
		Try
			' The base fetch never gets the freshness date. That date only decides, on the next
			' step, whether returned file bytes are written to the local file cache.
			dsReturn.Merge(MyBase.MediaGet(CInt(MediaID), 0, 0, False))
			If GetFileDataIfNewerThan <> CDateNoFileData Then
				SaveCachedFiles(M2Common.DataFileType.Media, dsReturn, ListMedia, "FileData", "FileUpdated", Nothing, Nothing)
			End If
			CacheMerge(Nothing, dsReturn)
			RaiseEvent RefreshMedias(MTDataAction.MediaGet, dsReturn)
		Catch ex As Exception
			M2Common.ExUtil.ExRethrow(ex, False)
		End Try
		Return dsReturn
	End Function

	''' <summary>
	''' Returns False when no row is given, when the requested version has no format or update time,
	''' or when the user fails that version's check. File types not listed in the Select return
	''' True.
	''' </summary>
	Public Function CanRead(ByVal oAgenda As M2Common.DB_1_0.AgendaRow, ByVal FileType As M2Common.DataFileType) As Boolean
		If oAgenda Is Nothing Then
			Return False
		End If
		' WebUpload counts only once its time has arrived on the synchronised clock. For example,
		' a WebUpload set one hour ahead leaves fWebUploaded False, and any user whose UserTypeID
		' is not 10 is refused the Agenda and AgendaPublic versions.
		Dim fWebUploaded As Boolean = Not oAgenda.IsWebUploadNull() AndAlso Not (oAgenda.WebUpload > M2Common.TimeSyncManager.GetCurrentLocalTime())
		Dim iGroupID As Integer
		' The group comes from the linked meeting's DepartmentID when that row is loaded.
		' Otherwise the cache looks it up. Only the board case uses it.
		If oAgenda.MeetingRow IsNot Nothing Then
			iGroupID = oAgenda.MeetingRow.DepartmentID
		Else
			iGroupID = Cache.Util.GetMeetingGroupID(oAgenda)
		End If
		Select Case FileType
			Case M2Common.DataFileType.Agenda
				If oAgenda.IsFileFormatNull() OrElse oAgenda.IsFileUpdatedNull() Then
					Return False
				End If
				If M2Common.Main.Master.CurrentUser.UserTypeID <> 10 Then
					' For the full agenda, a WebUploadVersions value of 20 refuses access even
					' after upload. The public case on a later line refuses on a value of 10
					' instead.
					If Not fWebUploaded OrElse oAgenda.WebUploadVersions = 20 Then
						Return False
					End If
				End If
			Case M2Common.DataFileType.AgendaPublic
				If oAgenda.IsFileFormatPublicNull() OrElse oAgenda.IsFileUpdatedPublicNull() Then
					Return False
				End If
				If M2Common.Main.Master.CurrentUser.UserTypeID <> 10 Then
					If Not fWebUploaded OrElse oAgenda.WebUploadVersions = 10 Then
						Return False
					End If
				End If
			Case M2Common.DataFileType.AgendaBoard
				If oAgenda.IsFileFormatBoardNull() OrElse oAgenda.IsFileUpdatedBoardNull() Then
					Return False
				End If
				' Board versions are open to clerks and to members of the meeting's group,
				' whatever the upload state.
				If Not M2Common.Main.Master.CurrentUserIsClerk(0) AndAlso Not M2Common.Main.Master.CurrentUser.IsMember(iGroupID) Then
					Return False
				End If
			Case M2Common.DataFileType.AgendaStaff
				If oAgenda.IsFileFormatStaffNull() OrElse oAgenda.IsFileUpdatedStaffNull() Then
					Return False
				End If
				If Not M2Common.Main.Master.CurrentUserIsActiveNormalUser Then
					Return False
				End If
		End Select
		Return True
	End Function

	''' <summary>
	''' Follows the same rules as the agenda overload with one difference. The upload and version
	''' gate for the full and public minutes is skipped for any active normal user, instead of
	''' depending on UserTypeID.
	''' </summary>
	Public Function CanRead(ByVal oMinutes As M2Common.DB_1_0.MinutesRow, ByVal FileType As M2Common.DataFileType) As Boolean
		If oMinutes Is Nothing Then
			Return False
		End If
		Dim fWebUploaded As Boolean = Not oMinutes.IsWebUploadNull() AndAlso Not (oMinutes.WebUpload > M2Common.TimeSyncManager.GetCurrentLocalTime())
		Dim iGroupID As Integer
		If oMinutes.MeetingRowByMeetingMinutes IsNot Nothing Then
			iGroupID = oMinutes.MeetingRowByMeetingMinutes.DepartmentID
		Else
			iGroupID = Cache.Util.GetMeetingGroupID(oMinutes)
		End If
		Select Case FileType
			Case M2Common.DataFileType.Minutes
				If oMinutes.IsFileFormatNull() OrElse oMinutes.IsFileUpdatedNull() Then
					Return False
				End If
				If Not M2Common.Main.Master.CurrentUserIsActiveNormalUser Then
					If Not fWebUploaded OrElse oMinutes.WebUploadVersions = 20 Then
						Return False
					End If
				End If
			Case M2Common.DataFileType.MinutesPublic
				If oMinutes.IsFileFormatPublicNull() OrElse oMinutes.IsFileUpdatedPublicNull() Then
					Return False
				End If
				If Not M2Common.Main.Master.CurrentUserIsActiveNormalUser Then
					If Not fWebUploaded OrElse oMinutes.WebUploadVersions = 10 Then
						Return False
					End If
				End If
			Case M2Common.DataFileType.MinutesBoard
				If oMinutes.IsFileFormatBoardNull() OrElse oMinutes.IsFileUpdatedBoardNull() Then
					Return False
				End If
				If Not M2Common.Main.Master.CurrentUserIsClerk(0) AndAlso Not M2Common.Main.Master.CurrentUser.IsMember(iGroupID) Then
					Return False
				End If
			Case M2Common.DataFileType.MinutesStaff
				If oMinutes.IsFileFormatStaffNull() OrElse oMinutes.IsFileUpdatedStaffNull() Then
					Return False
				End If
				If Not M2Common.Main.Master.CurrentUserIsActiveNormalUser Then
					Return False
				End If
		End Select
		Return True
	End Function

	''' <summary>
	''' Checks each media row through the per-row overload. With RemoveRow set, failing rows are
	''' deleted and True is returned. Without it, the method returns False at the first failing row.
	''' </summary>
	Public Function CanRead(ByVal oMedias As M2Common.DB_1_0.MediaDataTable, Optional ByVal ThrowException As Boolean = True, Optional ByVal RemoveRow As Boolean = True) As Boolean
		For Each oMedia As M2Common.DB_1_0.MediaRow In oMedias
			If Not CanRead(oMedia, ThrowException) Then
				If RemoveRow Then
					oMedia.Delete()
				Else
					Return False
				End If
			End If
		Next
		' Commits the deletions so the failing rows leave the table rather than staying in the
		' Deleted state. On the early False path this step is skipped.
		oMedias.AcceptChanges()
		Return True
	End Function

	Public Function CanRead(ByVal oMedia As M2Common.DB_1_0.MediaRow, Optional ByVal ThrowException As Boolean = True) As Boolean
		Return True
	End Function

End Class

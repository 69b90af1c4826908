' Wraps the minutes, wizard, archive, web upload, org group type, project, public hearing,
' recipient and resolution calls of the inherited Data_1_0 base so that results also reach the
' shared local cache and its listeners. Most fetch and update wrappers follow one path: build a
' fresh DB, merge the base call's DataSet into it, sometimes write file columns to disk with
' SaveCachedFiles, fold the result into the cache with CacheMerge, then raise the matching Refresh
' event. Delete and merge wrappers call the base first and only then remove the row from
' moDataCache, so the cache changes only after the service call returns. Get wrappers called with
' an ID of 0 empty the cached table before reloading it. Most wrappers pass failures to ExRethrow,
' while the vote check and the year lookup return a fallback value instead.
Imports MinuteTraq.MinuteTraqService
Imports M2Common

Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

    '-----------------------------------------------------------------------------
    '----------------Data Cache------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Data Cache"

    '-----------------------------------------------------------------------------

#End Region

    '-----------------------------------------------------------------------------
    '----------------Events ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Events"

    '-----------------------------------------------------------------------------

#End Region

    '-----------------------------------------------------------------------------
    '----------------Minutes ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Minutes"


    '------------------------------------------------------------------------------
    Public Overloads Function MinutesGet_FromIDList(ByVal MinutesIDs As String, ByVal FileType As M2Common.DataFileType) As DB

        ' The result starts as an empty DB, so if an exception is caught before any merge, the
        ' caller sees no rows unless ExRethrow throws.
        MinutesGet_FromIDList = New DB
        Try

            ' The base result is first held in a scratch DB so its Minutes rows can be checked
            ' against the requested IDs before anything is copied into the returned DB.
            Dim db2 As New DB ' need a merge of the dataset to determine what minutes exist 
            db2.Merge(MyBase.MinutesGet_FromIDList(MinutesIDs))
            ' MinutesIDs is parsed as a CSV of integers, so "3,7" becomes {3, 7}.
            Dim aMinutesIDs() As Integer = ArrayFromCSVInt(MinutesIDs)
            ' Only Minutes rows are copied; other tables in db2 are not merged into the result.
            ' For example, if IDs are "3,7" and the base returns minutes 3, 7 and 9, the result
            ' holds only rows 3 and 7.
            For Each mrow In db2.Minutes
                If aMinutesIDs.Contains(mrow.MinutesID) Then
                    ' Select returns the matching DataRow array, which Merge adds to the Minutes
                    ' table of the result.
                    MinutesGet_FromIDList.Merge(db2.Minutes.Select("MinutesID=" & mrow.MinutesID))
                End If
            Next

            ' Only the file columns for the requested FileType are written to disk. Any FileType
            ' other than these four writes no file but still updates the cache and raises the
            ' event.
            Select Case FileType
                Case M2Common.DataFileType.Minutes
                    Me.SaveCachedFiles(M2Common.DataFileType.Minutes, MinutesGet_FromIDList, "Minutes", "FileData", "FileUpdated", Nothing, Nothing)
                Case M2Common.DataFileType.MinutesPublic
                    Me.SaveCachedFiles(M2Common.DataFileType.MinutesPublic, MinutesGet_FromIDList, "Minutes", "FileDataPublic", "FileUpdatedPublic", Nothing, Nothing)
                Case M2Common.DataFileType.MinutesBoard
                    Me.SaveCachedFiles(M2Common.DataFileType.MinutesBoard, MinutesGet_FromIDList, "Minutes", "FileDataBoard", "FileUpdatedBoard", Nothing, Nothing)
                Case M2Common.DataFileType.MinutesStaff
                    Me.SaveCachedFiles(M2Common.DataFileType.MinutesStaff, MinutesGet_FromIDList, "Minutes", "FileDataStaff", "FileUpdatedStaff", Nothing, Nothing)
            End Select

            ' Nothing is passed as the first argument because no submitted dataset exists for a
            ' read; only the fetched rows are merged into the cache.
            CacheMerge(Nothing, MinutesGet_FromIDList)
            ' The event is raised only after the cache has been updated, so listeners that read
            ' the cache see the new rows.
            RaiseEvent RefreshMinutes(MTDataAction.MinutesGet, MinutesGet_FromIDList)

        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '------------------------------------------------------------------------------
    Public Overloads Function MinutesGet_FromIDList(ByVal MinutesIDs As String, Optional ByVal Filter As String = Nothing) As DB

        ' Unlike the FileType overload, this one keeps every table and row the base returns, with
        ' no filtering by the requested IDs.
        MinutesGet_FromIDList = New DB
        Try
            CType(MinutesGet_FromIDList, System.Data.DataSet).Merge(CType(MyBase.MinutesGet_FromIDList(MinutesIDs), System.Data.DataSet))
            ' All four file variants (full, public, board, staff) are written for the same rows.
            ' Filter is passed through to each call unchanged and defaults to Nothing.
            Me.SaveCachedFiles(M2Common.DataFileType.Minutes, MinutesGet_FromIDList, "Minutes", "FileData", "FileUpdated", Nothing, Filter)
            Me.SaveCachedFiles(M2Common.DataFileType.MinutesPublic, MinutesGet_FromIDList, "Minutes", "FileDataPublic", "FileUpdatedPublic", Nothing, Filter)
            Me.SaveCachedFiles(M2Common.DataFileType.MinutesBoard, MinutesGet_FromIDList, "Minutes", "FileDataBoard", "FileUpdatedBoard", Nothing, Filter)
            Me.SaveCachedFiles(M2Common.DataFileType.MinutesStaff, MinutesGet_FromIDList, "Minutes", "FileDataStaff", "FileUpdatedStaff", Nothing, Filter)
            ' The cache merge follows the file writes, matching the order used by the FileType
            ' overload.
            CacheMerge(Nothing, MinutesGet_FromIDList)
            RaiseEvent RefreshMinutes(MTDataAction.MinutesGet, MinutesGet_FromIDList)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function
#End Region

    '-----------------------------------------------------------------------------
    '----------------Minutes Wizard ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Minutes Wizard"


    '-----------------------------------------------------------------------------
    Public Function MinutesGet_Wizard(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MinuteTraqService.MeetingFilter) As DB

        MinutesGet_Wizard = New DB
        Try
            ' The wizard call returns one DataSet that spans minutes, resolutions, public hearings
            ' and communications, which is why four refresh events follow.
            CType(MinutesGet_Wizard, System.Data.DataSet).Merge(CType(MyBase.MinutesGet_Wizard(MinutesID, MeetingID, ResStatus, MeetingFilter), System.Data.DataSet))
            CacheMerge(Nothing, MinutesGet_Wizard)
            ' The same DB is handed to each of the four events, with a different action for each
            ' one, so each listener can pick the tables it needs.
            RaiseEvent RefreshMinutes(MTDataAction.MinutesGet, MinutesGet_Wizard)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionFind, MinutesGet_Wizard)
            RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingGet, MinutesGet_Wizard)
            RaiseEvent RefreshCommunications(MTDataAction.CommunicationFind, MinutesGet_Wizard)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '-----------------------------------------------------------------------------
    Public Overloads Function EndMinutesGet_Wizard(ByVal ar As System.IAsyncResult) As DB

        ' Completes the asynchronous form of MinutesGet_Wizard and then follows the same merge,
        ' cache and event steps as the synchronous version.
        EndMinutesGet_Wizard = New DB
        Try
            ' Turning constraint checking off before the merge means unique and foreign key rules
            ' are not enforced on the incoming rows, so a partial result set can be merged without
            ' a ConstraintException.
            EndMinutesGet_Wizard.EnforceConstraints = False
            ' The IAsyncResult must come from the matching begin call of the base; the base End
            ' call returns the wizard DataSet.
            CType(EndMinutesGet_Wizard, System.Data.DataSet).Merge(CType(MyBase.EndMinutesGet_Wizard(ar), System.Data.DataSet))
            CacheMerge(Nothing, EndMinutesGet_Wizard)
            RaiseEvent RefreshMinutes(MTDataAction.MinutesGet, EndMinutesGet_Wizard)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionFind, EndMinutesGet_Wizard)
            RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingGet, EndMinutesGet_Wizard)
            RaiseEvent RefreshCommunications(MTDataAction.CommunicationFind, EndMinutesGet_Wizard)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

#End Region

    '-----------------------------------------------------------------------------
    '----------------Minutes ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Minutes"

    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Sub MinutesPublish(ByVal MinutesID As Integer, ByVal FinalizeDate As System.DateTime, ByVal PublishDate As System.DateTime, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean)

        Try
            ' The DataSet returned by the base publish call is merged straight into the cache
            ' without a local copy, so the caller gets nothing back.
            CacheMerge(Nothing, MyBase.MinutesPublish(MinutesID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments))
            ' Nothing is sent with the event, so listeners must read the updated minutes from the
            ' cache instead of from the event argument.
            RaiseEvent RefreshMinutes(MTDataAction.MinutesUpdate, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Sub

    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Function MinutesGetItemHistory(ByVal iType As M2Common.MinutesItemType, ByVal ID As Long) As DB

        MinutesGetItemHistory = New DB
        Try
            ' iType and ID are passed through unchanged; the history rows returned are merged into
            ' a fresh DB.
            CType(MinutesGetItemHistory, System.Data.DataSet).Merge(CType(MyBase.MinutesGetItemHistory(iType, ID), System.Data.DataSet))
            CacheMerge(Nothing, MinutesGetItemHistory)
            ' The MinutesGetItemHistory action lets listeners tell history loads apart from
            ' ordinary minutes fetches.
            RaiseEvent RefreshMinutes(MTDataAction.MinutesGetItemHistory, MinutesGetItemHistory)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Function MinutesGetUnaccepted() As DB

        MinutesGetUnaccepted = New DB
        Try
            ' The base call takes no arguments; whatever it returns is cached and announced as an
            ' ordinary MinutesGet.
            CType(MinutesGetUnaccepted, System.Data.DataSet).Merge(CType(MyBase.MinutesGetUnaccepted(), System.Data.DataSet))
            CacheMerge(Nothing, MinutesGetUnaccepted)
            RaiseEvent RefreshMinutes(MTDataAction.MinutesGet, MinutesGetUnaccepted)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function
    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Function MinutesFind(ByVal TextFields As MinutesFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As MinutesFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserFields As MinutesFindUserFields, ByVal User As String, ByVal OtherFields As MinutesFindOtherFields, ByVal Other As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer) As DB

        MinutesFind = New DB
        Try
            ' All thirteen search arguments, including Limit, are forwarded to the base in the
            ' same order.
            CType(MinutesFind, System.Data.DataSet).Merge(CType(MyBase.MinutesFind(TextFields, Text, Status, DateFields, DateFrom, DateTo, UserFields, User, OtherFields, Other, Meetings, MeetingStatus, Limit), System.Data.DataSet))
            CacheMerge(Nothing, MinutesFind)
            RaiseEvent RefreshMinutes(MTDataAction.MinutesFind, MinutesFind)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Function MinutesItemFind(ByVal Text As String, ByVal SearchFullText As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal VideoOnly As Boolean) As DB

        MinutesItemFind = New DB
        Try
            CType(MinutesItemFind, System.Data.DataSet).Merge(CType(MyBase.MinutesItemFind(Text, SearchFullText, DateFrom, DateTo, VideoOnly), System.Data.DataSet))
            CacheMerge(Nothing, MinutesItemFind)
            ' This raises RefreshMinutesItem rather than RefreshMinutes, because the result is
            ' made of minutes items.
            RaiseEvent RefreshMinutesItem(MTDataAction.MinutesItemFind, MinutesItemFind)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '----------------------------------------------------------------------------------------
    Public Function MinutesItemVoteRequired(ByVal oItem As DB.MinutesItemRow, Optional ByVal db As DB = Nothing) As Boolean

        Try
            ' Item type 10 is checked through its legislative file type. Every other type is
            ' checked through the RequireVote flag of its MinutesItemType row.
            If oItem.MinutesItemTypeID = 10 Then
                ' Only this branch falls back to the shared cache when no DB is given; the other
                ' branch returns False in that case.
                If db Is Nothing Then db = Me.Cache
                Dim oLegiFileType As DB.LegiFileTypeRow = db.Util.GetLegiFileType(oItem)
                ' With no matching file type the vote cannot be required, so the method returns
                ' False.
                If oLegiFileType Is Nothing Then Return False
                ' A vote is required when at least one active VoteResult row exists for the file
                ' type. For example, LegiFileTypeID 4 builds "LegiFileTypeID=4 AND Inactive =
                ' false", and one matching row gives True.
                Return db.VoteResult.Select("LegiFileTypeID=" & CType(oLegiFileType.LegiFileTypeID, String) & " AND Inactive = false").Length > 0
            Else
                ' The typed parent row is present only when the item's row is in a dataset that
                ' also holds its MinutesItemType row.
                If oItem.MinutesItemTypeRow IsNot Nothing Then
                    'wouldn't come in here unless the parent record was populated too
                    Return oItem.MinutesItemTypeRow.RequireVote
                Else
                    ' With no parent row and no DB supplied, there is nothing to look up, so False
                    ' is returned.
                    If db Is Nothing Then Return False

                    ' If no MinutesItemType row matches, indexing (0) throws and the Catch below
                    ' turns that into False.
                    Return DirectCast(db.MinutesItemType.Select("MinutesItemTypeID=" & oItem.MinutesItemTypeID)(0), DB.MinutesItemTypeRow).RequireVote

                End If
            End If

        Catch

            ' Any failure in any branch, including null rows or a missing lookup row, is swallowed
            ' here rather than passed to ExRethrow.
            Return False 'if we could not make the determination then do not require the vote

        End Try

    End Function

#End Region


    '-----------------------------------------------------------------------------
    'Added for accessing cached path for viewing a file on regular/tempp.mdb
    '-----------------------------------------------------------------------------
#Region "GetCachedPath"

    Public Function GetCachedMinutesPath(ByVal MinutesID As Integer) As String
        ' The third argument is Nothing for each of these path helpers; each one differs only in
        ' the DataFileType and in the ID it passes.
        Return GetCachedFilePath(M2Common.DataFileType.Minutes, MinutesID, Nothing)
    End Function

    Public Function GetCachedMinutesPublicPath(ByVal MinutesID As Integer) As String
        Return GetCachedFilePath(M2Common.DataFileType.MinutesPublic, MinutesID, Nothing)
    End Function

    Public Function GetCachedMinutesItemPath(ByVal MinutesItemID As Integer) As String
        ' The ID given here is a MinutesItemID, not a MinutesID, paired with
        ' DataFileType.MinutesItem.
        Return GetCachedFilePath(M2Common.DataFileType.MinutesItem, MinutesItemID, Nothing)
    End Function
#End Region

    '-----------------------------------------------------------------------------
    '----------------MinutesArchive ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "MinutesArchive"

    '-----------------------------------------------------------------------------
    Public Function MinutesIndexArchive(ByVal StartDate As Date, ByVal EndDate As Date, ByVal MeetingGroupID As Long) As DB

        MinutesIndexArchive = New DB

        Try

            ' The index archive is only fetched: it is not written to disk, not merged into the
            ' cache, and raises no event.
            CType(MinutesIndexArchive, System.Data.DataSet).Merge(CType(MyBase.MinutesIndexArchive(StartDate, EndDate, MeetingGroupID), System.Data.DataSet))

        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '-----------------------------------------------------------------------------
    Public Function MinutesArchive(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeUnfinalized As Boolean, ByVal MeetingGroupID As Long) As DB


        MinutesArchive = New DB
        Try
            CType(MinutesArchive, System.Data.DataSet).Merge(CType(MyBase.MinutesArchive(StartDate, EndDate, IncludeUnfinalized, MeetingGroupID), System.Data.DataSet))

            ' SQLIn is built from the archive's Meeting table and is passed as the filter to every
            ' SaveCachedFiles call below, so files are saved only for the archived meetings.
            Dim sMeetingIDs As String = SQLIn(MinutesArchive.Meeting)
            ' Only the full and public minutes files are saved for the archive; board and staff
            ' versions are not written here.
            SaveCachedFiles(M2Common.DataFileType.Minutes, MinutesArchive, "Minutes", "FileData", "FileUpdated", Nothing, sMeetingIDs)
            SaveCachedFiles(M2Common.DataFileType.MinutesPublic, MinutesArchive, "Minutes", "FileDataPublic", "FileUpdatedPublic", Nothing, sMeetingIDs)

            ' Agenda files are saved in addition to minutes files so that linked attachments are
            ' available from the archive.
            SaveCachedFiles(M2Common.DataFileType.Agenda, MinutesArchive, "Agenda", "FileData", "FileUpdated", Nothing, sMeetingIDs) 'Attachments are linked to the Agenda, not the Minutes.
            SaveCachedFiles(M2Common.DataFileType.AgendaPublic, MinutesArchive, "Agenda", "FileDataPublic", "FileUpdatedPublic", Nothing, sMeetingIDs)

            ' Resolution, communication and legal notice files are saved before the cache merge,
            ' with the same DB as their source.
            SaveCachedResolutions(MinutesArchive)
            SaveCachedCommunications(MinutesArchive)
            SaveCachedLegalNotices(MinutesArchive)
            ' No refresh event is raised after the archive is cached.
            CacheMerge(Nothing, MinutesArchive)

        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

#End Region

    '-----------------------------------------------------------------------------
    '----------------Web ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Web"

    '-----------------------------------------------------------------------------
    Public Shadows Sub MinutesWebUpload(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal Recipients As String)

        Try
            ' The upload is passed straight to the base, with no cache update and no event.
            MyBase.MinutesWebUpload(MinutesID, MeetingID, Recipients)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Sub

    '-----------------------------------------------------------------------------
    Public Shadows Sub EndMinutesWebUpload(ByVal asyncResult As System.IAsyncResult)

        Try
            ' Completes the asynchronous upload. The IAsyncResult must come from the matching
            ' begin call of the base.
            MyBase.EndMinutesWebUpload(asyncResult)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Sub

#End Region

    '-----------------------------------------------------------------------------
    '----------------OrgGroupType ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "OrgGroupType"

    '-----------------------------------------------------------------------------
    Public Shadows Sub OrgGroupTypeDelete(ByVal OrgGroupTypeID As Integer)
        Try
            ' If the server delete throws, control jumps to Catch before the cached row is
            ' removed, so the cache is left as it was.
            MyBase.OrgGroupTypeDelete(OrgGroupTypeID)
            ' Removing the row by key keeps the cache in step with the server without reloading
            ' the whole table.
            RemoveRowByKey(moDataCache.OrgGroupType, OrgGroupTypeID)
            ' Delete events carry Nothing because no rows remain to send.
            RaiseEvent RefreshOrgGroupTypes(MTDataAction.OrgGroupTypeDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    Public Shadows Function OrgGroupTypeUpdate(ByVal ds As DB) As DB

        OrgGroupTypeUpdate = New DB
        Try
            CType(OrgGroupTypeUpdate, System.Data.DataSet).Merge(CType(MyBase.OrgGroupTypeUpdate(ds), System.Data.DataSet))
            ' The submitted ds is passed along with the server's result, so CacheMerge can
            ' reconcile the client's copy with what the server returned.
            CacheMerge(ds, OrgGroupTypeUpdate)
            RaiseEvent RefreshOrgGroupTypes(MTDataAction.OrgGroupTypeUpdate, OrgGroupTypeUpdate)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function
    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Function OrgGroupTypeGet(Optional ByVal OrgGroupTypeID As Integer = 0) As DB

        OrgGroupTypeGet = New DB
        Try
            ' An ID of 0 means a full reload, so the cached table is emptied first and rows
            ' deleted on the server do not linger. The clearing happens before the fetch, so if
            ' the fetch fails the cached table stays empty.
            If OrgGroupTypeID = 0 Then moDataCache.OrgGroupType.Clear()
            CType(OrgGroupTypeGet, System.Data.DataSet).Merge(CType(MyBase.OrgGroupTypeGet(OrgGroupTypeID), System.Data.DataSet))
            CacheMerge(Nothing, OrgGroupTypeGet)
            RaiseEvent RefreshOrgGroupTypes(MTDataAction.OrgGroupTypeGet, OrgGroupTypeGet)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

#End Region

    '-----------------------------------------------------------------------------
    '----------------Project ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Project"

    '-----------------------------------------------------------------------------
    Public Shadows Sub ProjectDelete(ByVal ProjectID As Integer)
        Try
            MyBase.ProjectDelete(ProjectID)
            ' Same order as the other deletes: the server call runs first and the cache row is
            ' removed only if it succeeds.
            RemoveRowByKey(moDataCache.Project, ProjectID)
            RaiseEvent RefreshProjects(MTDataAction.ProjectDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    Public Shadows Function ProjectUpdate(ByVal ds As DB) As DB

        ProjectUpdate = New DB
        Try
            CType(ProjectUpdate, System.Data.DataSet).Merge(CType(MyBase.ProjectUpdate(ds), System.Data.DataSet))
            ' Passes both the submitted ds and the returned rows to CacheMerge, as the other
            ' update wrappers do.
            CacheMerge(ds, ProjectUpdate)
            RaiseEvent RefreshProjects(MTDataAction.ProjectUpdate, ProjectUpdate)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function
    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Function ProjectGet(Optional ByVal ProjectID As Integer = 0) As DB

        ProjectGet = New DB
        Try
            ' A ProjectID of 0 clears the cached Project table before a full reload, as
            ' OrgGroupTypeGet does.
            If ProjectID = 0 Then moDataCache.Project.Clear()
            CType(ProjectGet, System.Data.DataSet).Merge(CType(MyBase.ProjectGet(ProjectID), System.Data.DataSet))
            CacheMerge(Nothing, ProjectGet)
            RaiseEvent RefreshProjects(MTDataAction.ProjectGet, ProjectGet)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

#End Region

    '-----------------------------------------------------------------------------
    '----------------PublicHearing ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "PublicHearing"

    '-----------------------------------------------------------------------------
    Public Shadows Sub PublicHearingDelete(ByVal PublicHearingID As Integer)
        Try
            MyBase.PublicHearingDelete(PublicHearingID)
            ' The public hearing row is removed from the cache only after the base delete returns.
            RemoveRowByKey(moDataCache.PublicHearing, PublicHearingID)
            RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    Public Shadows Function PublicHearingUpdate(ByVal ds As DB) As DB

        PublicHearingUpdate = New DB
        Try
            CType(PublicHearingUpdate, System.Data.DataSet).Merge(CType(MyBase.PublicHearingUpdate(ds), System.Data.DataSet))
            CacheMerge(ds, PublicHearingUpdate)
            RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingUpdate, PublicHearingUpdate)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '-----------------------------------------------------------------------------
    Public Overloads Function PublicHearingGet(ByVal PublicHearingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal PublicHearingStatus As String, ByVal MeetingID As Integer) As DB

        PublicHearingGet = New DB
        Try
            ' Only PublicHearingID decides whether the cache is cleared. A call with ID 0 but
            ' narrowed by dates, status or meeting still empties the whole cached table and then
            ' refills it with only the filtered rows.
            If PublicHearingID = 0 Then moDataCache.PublicHearing.Clear()
            CType(PublicHearingGet, System.Data.DataSet).Merge(CType(MyBase.PublicHearingGet(PublicHearingID, DateFrom, DateTo, PublicHearingStatus, MeetingID), System.Data.DataSet))
            CacheMerge(Nothing, PublicHearingGet)
            RaiseEvent RefreshPublicHearings(MTDataAction.PublicHearingGet, PublicHearingGet)
            ' Meetings and resolutions listeners are told as well, because the fetched DataSet can
            ' carry related meeting and resolution rows.
            RaiseEvent RefreshMeetings(MTDataAction.PublicHearingGet, PublicHearingGet)
            RaiseEvent RefreshResolutions(MTDataAction.PublicHearingGet, PublicHearingGet)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

#End Region

    '-----------------------------------------------------------------------------
    '----------------Recipient ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Recipient"

    '-----------------------------------------------------------------------------
    Public Shadows Sub RecipientDelete(ByVal RecipientID As Integer)
        Try
            MyBase.RecipientDelete(RecipientID)
            RemoveRowByKey(moDataCache.Recipient, RecipientID)
            RaiseEvent RefreshRecipients(MTDataAction.RecipientDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    Public Shadows Function RecipientUpdate(ByVal ds As DB) As DB

        RecipientUpdate = New DB
        Try
            CType(RecipientUpdate, System.Data.DataSet).Merge(CType(MyBase.RecipientUpdate(ds), System.Data.DataSet))
            CacheMerge(ds, RecipientUpdate)
            RaiseEvent RefreshRecipients(MTDataAction.RecipientUpdate, RecipientUpdate)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function
    '-----------------------------------------------------------------------------
    'Overload 1
    '-----------------------------------------------------------------------------
    Public Shadows Function RecipientGet(Optional ByVal RecipientID As Integer = 0) As DB

        RecipientGet = New DB
        Try
            If RecipientID = 0 Then moDataCache.Recipient.Clear()
            CType(RecipientGet, System.Data.DataSet).Merge(CType(MyBase.RecipientGet(RecipientID), System.Data.DataSet))
            CacheMerge(Nothing, RecipientGet)
            RaiseEvent RefreshRecipients(MTDataAction.RecipientGet, RecipientGet)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

    '-----------------------------------------------------------------------------
    'Overload 1
    Public Overloads Function RecipientFind(Optional ByVal Text As String = Nothing, Optional ByVal Department As String = Nothing, Optional ByVal ShowInactive As Boolean = False, Optional ByVal DistributionList As String = Nothing) As DB

        RecipientFind = New DB
        Try
            ' This call has no MyBase qualifier and passes DistributionList before ShowInactive,
            ' which is a different order from this method's own parameters. It binds to whichever
            ' overload matches that order, so keep the order in step with the target signature.
            CType(RecipientFind, System.Data.DataSet).Merge(CType(RecipientFind(Text, Department, DistributionList, ShowInactive), System.Data.DataSet))
            CacheMerge(Nothing, RecipientFind)
            RaiseEvent RefreshRecipients(MTDataAction.RecipientFind, RecipientFind)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function
    '-----------------------------------------------------------------------------
    Public Shadows Sub RecipientMerge(ByVal RecipientID As Integer, ByVal RecipientName As String)
        Try
            ' After the server merges recipients, the row for RecipientID is removed from the
            ' cache rather than updated. Listeners get Nothing and must refetch to see the merged
            ' result.
            MyBase.RecipientMerge(RecipientID, RecipientName)
            RemoveRowByKey(moDataCache.Recipient, RecipientID)
            RaiseEvent RefreshRecipients(MTDataAction.RecipientMerge, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try
    End Sub

#End Region

    '-----------------------------------------------------------------------------
    '----------------Resolution ------------------------------------------------
    '-----------------------------------------------------------------------------
#Region "Resolution"

    Public Function ResolutionGetResolutionNums(ByVal iStartNum As Long, ByVal iEndNum As Long) As System.Data.DataSet
        Try
            ' The result is taken directly from ResolutionGetResolutionNumsFromRange and is not
            ' merged into the cache, and no event is raised.
            ResolutionGetResolutionNums = ResolutionGetResolutionNumsFromRange(iStartNum, iEndNum)
        Catch ex As Exception
            ExRethrow(ex)
            ' This line runs only if ExRethrow returns instead of throwing, and it makes the
            ' result Nothing.
            ResolutionGetResolutionNums = Nothing
        End Try
    End Function

    '-----------------------------------------------------------------------------
    ' New MT Extension 2.6.0.0: add resolution's year.
    ' Get next available ResolutionNum
    '-----------------------------------------------------------------------------
    Public Shadows Function GetHighestResYear() As String
        Try
            ' The base value is returned as a string without checking it.
            GetHighestResYear = MyBase.GetHighestResYear()
        Catch ex As Exception
            ' Any failure falls back to the current local year from TimeSyncManager, written as a
            ' year string, so callers always get a value and never an exception.
            GetHighestResYear = M2Common.TimeSyncManager.GetCurrentLocalTime.Year.ToString
        End Try
    End Function

    '-----------------------------------------------------------------------------
    Public Shadows Sub ResolutionDelete(ByVal ResolutionID As Long)
        Try
            MyBase.ResolutionDelete(ResolutionID)
            ' Uses the Long key directly, which matches the Long ResolutionID taken by this
            ' method.
            RemoveRowByKey(moDataCache.Resolution, ResolutionID)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionDelete, Nothing)
        Catch ex As Exception
            ExRethrow(ex)
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    Public Shadows Function ResolutionGetLinkHistory(ByVal ResolutionID As Long) As DB

        ResolutionGetLinkHistory = New DB
        Try
            CType(ResolutionGetLinkHistory, System.Data.DataSet).Merge(CType(MyBase.ResolutionGetLinkHistory(ResolutionID), System.Data.DataSet))
            ' Link history rows are merged into the cache like any other fetch, so they stay
            ' visible to later cache readers.
            CacheMerge(Nothing, ResolutionGetLinkHistory)
            RaiseEvent RefreshResolutions(MTDataAction.ResolutionGetLinkHistory, ResolutionGetLinkHistory)
        Catch ex As Exception
            ExRethrow(ex)
        End Try

    End Function

#End Region

End Class

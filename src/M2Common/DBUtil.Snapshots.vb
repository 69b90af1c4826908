' Tracks which stored snapshot of a resolution, attachment or communication file each agenda or
' minutes item uses, reading and adding rows in the DS table set. It also works out vote outcomes,
' item order numbers, positions and file column names. The AddSnapshotIfNeeded overloads pass
' their IDs to the form that takes seven arguments, with zeros in the unused slots. GetSnapshot
' and the SnapshotGet lookups read SnapshotUsage rows and then Snapshot rows, and
' SnapshotUsageGetMeeting walks a usage up to its meeting. MinutesItemSuccessfulVote draws on
' MinutesItemGetVotePassBasis and QuorumCount through GetQuorumCountAndSuccessPercent.
Option Compare Text
Imports System.Data.Common
Imports System.IO
Imports System.Text
Imports System.Web
Partial Public Class DBUtil
    ''' <summary>
    ''' Each wrapper fills only its own file slot and item slot, in the order attachment,
    ''' communication, resolution, agenda item, minutes item, then path and update time, and passes
    ''' 0 for every other ID. An attachment or communication whose FileFormat is null adds nothing.
    ''' </summary>
    Public Sub AddSnapshotIfNeeded(oFileRow As DB_1_0.CommunicationRow, oAgendaRow As DB_1_0.AgendaItemRow, sGeneratedFilePath As String)
        If Not oFileRow.IsFileFormatNull Then
            AddSnapshotIfNeeded(0, oFileRow.CommunicationID, 0, oAgendaRow.AgendaItemID, 0, sGeneratedFilePath, oFileRow.FileUpdated)
        End If
    End Sub
    ''' <summary>
    ''' The resolution overloads return the resulting row and make no FileFormat check.
    ''' Communications pass FileUpdated, while resolutions and attachments pass Updated.
    ''' </summary>
    Public Function AddSnapshotIfNeeded(oFileRow As DB_1_0.ResolutionRow, oAgendaRow As DB_1_0.AgendaItemRow, sGeneratedFilePath As String) As DB_1_0.SnapshotRow
        Return AddSnapshotIfNeeded(0, 0, oFileRow.ResolutionID, oAgendaRow.AgendaItemID, 0, sGeneratedFilePath, oFileRow.Updated)
    End Function
    Public Sub AddSnapshotIfNeeded(oFileRow As DB_1_0.AttachmentRow, oMinutesRow As DB_1_0.MinutesItemRow, sGeneratedFilePath As String)
        If Not oFileRow.IsFileFormatNull Then
            AddSnapshotIfNeeded(oFileRow.AttachmentID, 0, 0, 0, oMinutesRow.MinutesItemID, sGeneratedFilePath, oFileRow.Updated)
        End If
    End Sub
    Public Sub AddSnapshotIfNeeded(oFileRow As DB_1_0.CommunicationRow, oMinutesRow As DB_1_0.MinutesItemRow, sGeneratedFilePath As String)
        If Not oFileRow.IsFileFormatNull Then
            AddSnapshotIfNeeded(0, oFileRow.CommunicationID, 0, 0, oMinutesRow.MinutesItemID, sGeneratedFilePath, oFileRow.FileUpdated)
        End If
    End Sub
    Public Function AddSnapshotIfNeeded(oFileRow As DB_1_0.ResolutionRow, oMinutesRow As DB_1_0.MinutesItemRow, sGeneratedFilePath As String) As DB_1_0.SnapshotRow
        Return AddSnapshotIfNeeded(0, 0, oFileRow.ResolutionID, 0, oMinutesRow.MinutesItemID, sGeneratedFilePath, oFileRow.Updated)
    End Function
    ''' <summary>
    ''' A snapshot is reused only when it exists and the attachment has a FileUpdated time no later
    ''' than the snapshot's Created time. The PDF title must also be non-empty and equal to the
    ''' attachment Title. Example: FileUpdated 10:05 against Created 10:00 gives False, while equal
    ''' times pass.
    ''' </summary>
    Public Function CanUseSnapshot(oAttachment As DB_1_0.AttachmentRow, sTitleFromPDF As String, oSnapshot As DB_1_0.SnapshotRow) As Boolean
        If oSnapshot Is Nothing Then Return False
        If oAttachment.IsFileUpdatedNull Then Return False
        If oAttachment.FileUpdated > oSnapshot.Created Then Return False
        If Util.Empty(sTitleFromPDF) Then Return False
        ' Under Option Compare Text this comparison ignores case, so "Budget" matches "BUDGET".
        If sTitleFromPDF <> oAttachment.Title Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Uses the agenda item ID when it is non-zero, otherwise the minutes item ID. Usage rows added
    ''' since the last AcceptChanges are searched first, so a usage made in this session wins. Only
    ''' when none is found are current rows searched, highest SnapShotUsageID first. Returns Nothing
    ''' when no usage is found or its snapshot row is absent.
    ''' </summary>
    Private Function GetSnapshot(iAgendaItemId As Long, iMinutesItemID As Long) As DB_1_0.SnapshotRow
        Dim usage As DB_1_0.SnapshotUsageRow = Util.FindRow(DS.SnapshotUsage, IIf(iAgendaItemId <> 0, "AgendaItemID=" & iAgendaItemId, "MinutesItemID=" & iMinutesItemID), Nothing, DataViewRowState.Added)
        If usage Is Nothing Then usage = Util.FindRow(DS.SnapshotUsage, IIf(iAgendaItemId <> 0, "AgendaItemID=" & iAgendaItemId, "MinutesItemID=" & iMinutesItemID), "SnapShotUsageID DESC", DataViewRowState.CurrentRows)
        If usage Is Nothing Then Return Nothing
        Return DS.Snapshot.FindBySnapshotID(usage.SnapshotID)
    End Function
    Public Function GetSnapshot(oAgendaItem As DB_1_0.AgendaItemRow) As DB_1_0.SnapshotRow
        Return GetSnapshot(oAgendaItem.AgendaItemID, 0)
    End Function
    Public Function GetSnapshot(oMinutesItem As DB_1_0.MinutesItemRow) As DB_1_0.SnapshotRow
        Return GetSnapshot(0, oMinutesItem.MinutesItemID)
    End Function
    ''' <summary>
    ''' Looks for a usage of the file's snapshot inside one meeting. The first agenda and the first
    ''' minutes found for the meeting set the scope, and a row matches on any of the three file IDs.
    ''' Returns Nothing when the meeting has neither an agenda nor minutes, or when no row matches.
    ''' </summary>
    Public Function SnapshotGetFromMeeting(iResolutionID As Integer, iAttachmentId As Integer, iCommunicationID As Integer, iMeetingID As Integer) As DB_1_0.SnapshotUsageRow
        Dim oAgendaRow As DB_1_0.AgendaRow = Util.FindRow(DS.Agenda, "MeetingID=" & iMeetingID, Nothing, DataViewRowState.CurrentRows)
        Dim oMinutesRow As DB_1_0.MinutesRow = Util.FindRow(DS.Minutes, "MeetingID=" & iMeetingID, Nothing, DataViewRowState.CurrentRows)
        If (oAgendaRow Is Nothing) AndAlso (oMinutesRow Is Nothing) Then Return Nothing

        ' Lookup rows hold -1 where a snapshot's ID is null, so a 0 passed for an unused slot does
        ' not match those columns.
        Dim fileCrit As String = "(ResolutionID = " & iResolutionID & " OR " &
                    "AttachmentID = " & iAttachmentId & " OR " &
                    "CommunicationID=" & iCommunicationID & ")"

        Dim oLookupTable As DataTable = _SnapshotGetFromMeetingCalcLookupTable(oAgendaRow, oMinutesRow)

        ' Example: minutes 7 and agenda 3 give "(MinutesID=7 OR AgendaID=3)". Minutes alone give
        ' "MinutesID=7", which still combines correctly with the AND below.
        Dim sMeetingCriteria As String = ""
        If Not oMinutesRow Is Nothing Then sMeetingCriteria = "MinutesID=" & oMinutesRow.MinutesID
        If Not oAgendaRow Is Nothing Then
            If Not Util.Empty(sMeetingCriteria) Then sMeetingCriteria &= " OR "
            sMeetingCriteria &= "AgendaID=" & oAgendaRow.AgendaID
            sMeetingCriteria = "(" & sMeetingCriteria & ")"
        End If

        Dim oRow = Util.FindRow(oLookupTable, sMeetingCriteria & " AND " & fileCrit, Nothing, DataViewRowState.CurrentRows)
        If Not oRow Is Nothing Then
            ' The lookup row holds only the ID, so the typed usage row is fetched again from DS,
            ' and a usage missing there yields Nothing.
            Dim oUsageRow As DB_1_0.SnapshotUsageRow = DS.SnapshotUsage.FindBySnapshotUsageID(CInt(oRow("SnapshotUsageID")))
            If Not oUsageRow Is Nothing Then Return oUsageRow
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds a flat table with one row per usage of the meeting's minutes items and agenda items,
    ''' each joined to its snapshot's file IDs. One filter expression can then test the meeting and
    ''' the file together. Null file IDs become -1, and the AgendaID or MinutesID column on the
    ''' other side is 0. Usages whose snapshot row is missing are left out.
    ''' </summary>
    Private Function _SnapshotGetFromMeetingCalcLookupTable(oAgenda As DB_1_0.AgendaRow, oMinutes As DB_1_0.MinutesRow) As DataTable
        ' The lookup table is kept in DS under this name. It is built again on each call so that
        ' it matches the meeting and usages passed in.
        Dim oTable As DataTable = DS.Tables("SnapshotGetFromMeeting_Lookup")
        ' Removing the old table first keeps the Add below from failing on a duplicate table name.
        If Not oTable Is Nothing Then DS.Tables.Remove(oTable) : oTable = Nothing
        If oTable Is Nothing Then
            oTable = DS.Tables.Add("SnapshotGetFromMeeting_Lookup")
            oTable.Columns.Add("SnapshotUsageID", GetType(Integer))
            oTable.Columns.Add("AgendaID", GetType(Integer))
            oTable.Columns.Add("MinutesID", GetType(Integer))
            oTable.Columns.Add("ResolutionID", GetType(Integer))
            oTable.Columns.Add("AttachmentID", GetType(Integer))
            oTable.Columns.Add("CommunicationID", GetType(Integer))

            If Not oMinutes Is Nothing Then
                ' Util.SQLIn is given the MinutesItem table and this minutes' filter, and its
                ' result is the Select filter on SnapshotUsage.
                For Each usageRow As DB_1_0.SnapshotUsageRow In DS.SnapshotUsage.Select(Util.SQLIn(DS.MinutesItem, "MinutesID=" & oMinutes.MinutesID))
                    Dim oSnapshotRow As DB_1_0.SnapshotRow = DS.Snapshot.FindBySnapshotID(usageRow.SnapshotID)
                    If Not oSnapshotRow Is Nothing Then
                        Dim iResID As Integer = -1
                        Dim iAttID As Integer = -1
                        Dim iCommID As Integer = -1
                        If Not oSnapshotRow.IsResolutionIDNull Then iResID = oSnapshotRow.ResolutionID
                        If Not oSnapshotRow.IsCommunicationIDNull Then iCommID = oSnapshotRow.CommunicationID
                        If Not oSnapshotRow.IsAttachmentIDNull Then iAttID = oSnapshotRow.AttachmentID
                        ' Values follow the Columns.Add order above: usage, agenda 0, minutes,
                        ' resolution, attachment, communication.
                        oTable.Rows.Add(usageRow.SnapshotUsageID, 0, oMinutes.MinutesID, iResID, iAttID, iCommID)
                    End If
                Next
            End If

            If Not oAgenda Is Nothing Then
                For Each usageRow As DB_1_0.SnapshotUsageRow In DS.SnapshotUsage.Select(Util.SQLIn(DS.AgendaItem, "AgendaID=" & oAgenda.AgendaID))
                    Dim oSnapshotRow As DB_1_0.SnapshotRow = DS.Snapshot.FindBySnapshotID(usageRow.SnapshotID)
                    If Not oSnapshotRow Is Nothing Then
                        Dim iResID As Integer = -1
                        Dim iAttID As Integer = -1
                        Dim iCommID As Integer = -1
                        If Not oSnapshotRow.IsResolutionIDNull Then iResID = oSnapshotRow.ResolutionID
                        If Not oSnapshotRow.IsCommunicationIDNull Then iCommID = oSnapshotRow.CommunicationID
                        If Not oSnapshotRow.IsAttachmentIDNull Then iAttID = oSnapshotRow.AttachmentID
                        oTable.Rows.Add(usageRow.SnapshotUsageID, oAgenda.AgendaID, 0, iResID, iAttID, iCommID)
                    End If
                Next
            End If
        End If

        Return oTable
    End Function
    ''' <summary>
    ''' Goes through every snapshot of the file and every usage of each, keeping the usage whose
    ''' meeting has the latest MeetingDate. Usages with no reachable meeting are skipped. On equal
    ''' dates the first one seen stays, because the test is strictly greater. Returns Nothing if no
    ''' usage reaches a meeting.
    ''' </summary>
    Public Function SnapshotGetMostRecent(iResolutionID As Integer, iAttachmentId As Integer, iCommunicationID As Integer) As DB_1_0.SnapshotUsageRow
        ' Unlike the lookup table, Snapshot holds nulls rather than -1 here, and a comparison with
        ' null does not match in a Select filter.
        Dim fileCrit As String = "ResolutionID = " & iResolutionID & " Or " &
                    "AttachmentID = " & iAttachmentId & " Or " &
                    "CommunicationID = " & iCommunicationID

        Dim mostRecentMeeting As DB_1_0.MeetingRow = Nothing
        Dim mostRecentSnapshotUsage As DB_1_0.SnapshotUsageRow = Nothing
        For Each oSnapshotRow As DB_1_0.SnapshotRow In DS.Snapshot.Select(fileCrit)
            For Each oSnapshotUsageRow As DB_1_0.SnapshotUsageRow In DS.SnapshotUsage.Select("SnapshotID=" & oSnapshotRow.SnapshotID)
                Dim numMtg As DB_1_0.MeetingRow = SnapshotUsageGetMeeting(oSnapshotUsageRow)
                If Not numMtg Is Nothing Then
                    If mostRecentMeeting Is Nothing OrElse numMtg.MeetingDate > mostRecentMeeting.MeetingDate Then
                        mostRecentMeeting = numMtg
                        mostRecentSnapshotUsage = oSnapshotUsageRow
                    End If
                End If
            Next
        Next
        Return mostRecentSnapshotUsage
    End Function

    ''' <summary>
    ''' Uses the same file match as SnapshotGetMostRecent but returns every usage, grouped by
    ''' snapshot, with no meeting filter. Returns an empty array when nothing matches.
    ''' </summary>
    Public Function SnapshotGetAllUsages(iResolutionID As Integer, iAttachmentID As Integer, iCommunicationID As Integer) As DB_1_0.SnapshotUsageRow()
        Dim result As New Generic.List(Of DB_1_0.SnapshotUsageRow)

        Dim fileCrit As String = "ResolutionID = " & iResolutionID & " Or " &
                    "AttachmentID = " & iAttachmentID & " Or " &
                    "CommunicationID = " & iCommunicationID

        For Each oSnapshotRow As DB_1_0.SnapshotRow In DS.Snapshot.Select(fileCrit)
            For Each oSnapshotUsageRow As DB_1_0.SnapshotUsageRow In DS.SnapshotUsage.Select("SnapshotID=" & oSnapshotRow.SnapshotID)
                result.Add(oSnapshotUsageRow)
            Next
        Next
        Return result.ToArray
    End Function

    ''' <summary>
    ''' The agenda item is checked before the minutes item, so a usage that has both IDs resolves
    ''' through its agenda. Each parent link is tested so that a missing row yields Nothing instead
    ''' of an exception.
    ''' </summary>
    Public Function SnapshotUsageGetMeeting(oSnapshotUsage As DB_1_0.SnapshotUsageRow) As DB_1_0.MeetingRow
        If oSnapshotUsage Is Nothing Then Return Nothing
        If Not oSnapshotUsage.IsAgendaItemIDNull Then
            If oSnapshotUsage.AgendaItemRow Is Nothing Then Return Nothing
            If oSnapshotUsage.AgendaItemRow.AgendaRow Is Nothing Then Return Nothing
            Return oSnapshotUsage.AgendaItemRow.AgendaRow.MeetingRow
        ElseIf Not oSnapshotUsage.IsMinutesItemIDNull Then
            If oSnapshotUsage.MinutesItemRow Is Nothing Then Return Nothing
            If oSnapshotUsage.MinutesItemRow.MinutesRow Is Nothing Then Return Nothing
            Return oSnapshotUsage.MinutesItemRow.MinutesRow.MeetingRowByMeetingMinutes
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Takes the first VotePassBasisID that is set, in this order: the resolution's file type, its
    ''' category, the meeting type, then the department. If none is set, it returns the row with ID
    ''' 10. The resolution steps are tried only when the minutes item has a ResolutionID.
    ''' </summary>
    Public Function MinutesItemGetVotePassBasis(oMinutesItem As DB_1_0.MinutesItemRow) As DB_1_0.VotePassBasisRow
        If Not oMinutesItem.IsResolutionIDNull Then
            Dim oResRow As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(oMinutesItem.ResolutionID)
            ' The resolution, its file type and its category must all be present in DS for these
            ' steps.
            Dim oFileTypeRow As DB_1_0.LegiFileTypeRow = DS.LegiFileType.FindByLegiFileTypeID(oResRow.LegiFileTypeID)
            Dim oCategoryRow As DB_1_0.ResolutionCategoryRow = DS.ResolutionCategory.FindByResolutionCategoryID(oResRow.ResolutionCategoryID)
            If Not oFileTypeRow.IsVotePassBasisIDNull Then Return DS.VotePassBasis.FindByVotePassBasisID(oFileTypeRow.VotePassBasisID)
            If Not oCategoryRow.IsVotePassBasisIDNull Then Return DS.VotePassBasis.FindByVotePassBasisID(oCategoryRow.VotePassBasisID)
        End If

        Dim oMeetingRow As DB_1_0.MeetingRow = oMinutesItem.MinutesRow.MeetingRowByMeetingMinutes
        Dim oDeptRow As DB_1_0.DepartmentRow = DS.Department.FindByDepartmentID(oMeetingRow.DepartmentID)
        Dim oMeetingTypeRow As DB_1_0.MeetingTypeRow = DS.MeetingType.FindByMeetingTypeID(oMeetingRow.MeetingTypeID)
        If Not oMeetingTypeRow.IsVotePassBasisIDNull Then Return DS.VotePassBasis.FindByVotePassBasisID(oMeetingTypeRow.VotePassBasisID)
        If Not oDeptRow.IsVotePassBasisIDNull Then Return DS.VotePassBasis.FindByVotePassBasisID(oDeptRow.VotePassBasisID)
        Return DS.VotePassBasis.FindByVotePassBasisID(10)
    End Function
    ''' <summary>
    ''' CountMembers 1 maps to AllPresent, 2 to AyeNaysOnly and any other value to AllMembers, which
    ''' QuorumCount turns into a head count. With no basis row, the caller's option and a 50 percent
    ''' threshold are used.
    ''' </summary>
    Private Function GetQuorumCountAndSuccessPercent(minutesItem As DB_1_0.MinutesItemRow, meetingId As Integer, ByVal defaultVoteOption As UnanimousVoteOption) As Tuple(Of Integer, Decimal)
        Dim votePassBasis = MinutesItemGetVotePassBasis(minutesItem)
        Dim quorumPercent = 50D
        Dim voteOption = defaultVoteOption
        If votePassBasis IsNot Nothing Then
            If votePassBasis.CountMembers = 1 Then
                voteOption = UnanimousVoteOption.AllPresent
            ElseIf votePassBasis.CountMembers = 2 Then
                voteOption = UnanimousVoteOption.AyeNaysOnly
            Else
                voteOption = UnanimousVoteOption.AllMembers
            End If
            quorumPercent = votePassBasis.PassPercent
        End If

        Dim quorumVotes = QuorumCount(meetingId, minutesItem.MinutesItemID, voteOption, DS)
        Return New Tuple(Of Integer, Decimal)(quorumVotes, quorumPercent)
    End Function
    ''' <summary>
    ''' Yes votes are counted from MinutesItemVote rows with VoteID=10 unless the caller supplies
    ''' iYesCount. The aye share is yes votes over the quorum count, times 100. Exactly 100 is
    ''' Unanimous, strictly above the pass percent is Successful_NotUnanimous, and anything else is
    ''' Unsuccessful. Example: 4 of 6 is 66.67 and passes a 50 percent basis, while 3 of 6 is
    ''' exactly 50 and fails.
    ''' </summary>
    Public Function MinutesItemSuccessfulVote(oMinutesItem As DB_1_0.MinutesItemRow, iMeetingID As Integer, iUnanimousVoteOption As UnanimousVoteOption, Optional iYesCount As Integer = -1) As VoteSuccess
        Dim resultForNumbers = GetQuorumCountAndSuccessPercent(oMinutesItem, iMeetingID, iUnanimousVoteOption)
        Dim quorumCount = resultForNumbers.Item1
        Dim quorumPercent = resultForNumbers.Item2

        If iYesCount = -1 Then iYesCount = Util.Nz(DS.MinutesItemVote.Compute("COUNT(MinutesItemVoteID)", "MinutesItemID=" & oMinutesItem.MinutesItemID & " AND VoteID=10"), 0)
        ' This guard keeps the division below from dividing by a zero quorum, and zero yes votes
        ' fail outright.
        If iYesCount = 0 Or quorumCount = 0 Then Return VoteSuccess.Unsuccessful

        ' Integer division with / yields a Double, so 2 of 3 gives 66.67. If yes votes exceed the
        ' quorum, say 7 of 6, the result is 116.67, which is not 100 and so counts as
        ' Successful_NotUnanimous.
        Dim iPercentAye As Decimal = (iYesCount / quorumCount) * 100
        If iPercentAye = 100 Then Return VoteSuccess.Unanimous
        If iPercentAye > quorumPercent Then Return VoteSuccess.Successful_NotUnanimous
        Return VoteSuccess.Unsuccessful ' NOT over quorumPercent
    End Function

    ''' <summary>
    ''' Names are not case-sensitive here, so ds in this method is the parameter and not the class
    ''' field DS; every count reads from the table set passed in, or from the class field when none is passed.
    ''' </summary>
    Public Function QuorumCount(iMeetingID As Integer, iMinutesItemId As Integer, iUnanimousVoteOption As UnanimousVoteOption, Optional ds As DB = Nothing) As Integer
        If ds Is Nothing Then ds = Me.DS
        ' AllMembers counts every voter in the meeting's attendance. AyeNaysOnly counts voters
        ' with at least one vote row on this minutes item. Any other option counts voters whose
        ' AttendanceStatusID is neither 30 nor 40.
        If iUnanimousVoteOption = UnanimousVoteOption.AllMembers Then
            Return Util.Nz(ds.Attendance.Compute("COUNT(AttendanceID)", "MeetingID=" & iMeetingID & " AND Voter=True"), 0)
        ElseIf iUnanimousVoteOption = UnanimousVoteOption.AyeNaysOnly Then
            ' Distinct on AttendanceID keeps a voter with several vote rows on the item from being
            ' counted twice.
            Return (From a In ds.Attendance
                    Join m In ds.MinutesItemVote On (a.UserID) Equals (m.UserID)
                    Where a.MeetingID = iMeetingID AndAlso a.Voter = True AndAlso m.MinutesItemID = iMinutesItemId
                    Select a.AttendanceID Distinct).Count()
        Else
            Return Util.Nz(ds.Attendance.Compute("COUNT(AttendanceID)", "MeetingID=" & iMeetingID & " AND Voter=True AND AttendanceStatusID <> 30 AND AttendanceStatusID <> 40"), 0)
        End If
    End Function

    ''' <summary>
    ''' A positive stored Sort is kept. Otherwise the result is one more than the value from
    ''' MAX(Sort) over the same minutes; for example, sorts 1, 2 and 5 give 6. The raw Item read
    ''' avoids the typed property, which throws on null.
    ''' </summary>
    Public Function ComputeMinutesItemSort(oMinutesItem As DB_1_0.MinutesItemRow) As Integer
        If Not Convert.IsDBNull(oMinutesItem.Item("Sort")) AndAlso oMinutesItem.Sort > 0 Then Return oMinutesItem.Sort
        Return CInt(Util.Ne(DS.MinutesItem.Compute("MAX(Sort)", "MinutesID=" & oMinutesItem.MinutesID), 0)) + 1
    End Function
    ''' <summary>
    ''' A positive stored ItemNum is kept. Top-level items are numbered among the top-level items of
    ''' the same minutes, and child items among siblings with the same ParentItemID. Example:
    ''' siblings numbered 1 and 2 give 3 for a new child.
    ''' </summary>
    Public Function ComputeMinutesItemNum(oMinutesItem As DB_1_0.MinutesItemRow) As Integer
        If Not Convert.IsDBNull(oMinutesItem.Item("ItemNum")) AndAlso oMinutesItem.ItemNum > 0 Then Return oMinutesItem.ItemNum
        If oMinutesItem.IsParentItemIDNull Then
            Return CInt(Util.Ne(DS.MinutesItem.Compute("MAX(ItemNum)", "MinutesID=" & oMinutesItem.MinutesID & " AND ParentItemID is NULL"), 0)) + 1
        Else
            Return CInt(Util.Ne(DS.MinutesItem.Compute("MAX(ItemNum)", "ParentItemID=" & oMinutesItem.ParentItemID), 0)) + 1
        End If
    End Function

    ''' <summary>
    ''' First searches the DS table named after the enum value, matching on its first primary key
    ''' column. If that table is absent or no row matches, the enum name decides the fallback:
    ''' Resolution, then Agenda, then Minutes, so a type such as ResolutionBody falls back to
    ''' Resolution. Contains stays case-sensitive despite Option Compare Text.
    ''' </summary>
    Public Function LoadRowByTypeAndID(iType As DataFileType, id As Long) As DataRow
        Dim oTable As DataTable = DS.Tables(iType.ToString)
        If Not oTable Is Nothing Then
            Dim results As DataRow() = oTable.Select(oTable.PrimaryKey(0).ColumnName & "=" & id)
            If Not results Is Nothing AndAlso results.Length > 0 Then Return results(0)
        End If
        If iType.ToString.Contains("Resolution") Then
            Return DS.Resolution.FindByResolutionID(id)
        ElseIf iType.ToString.Contains("Agenda") Then
            Return DS.Agenda.FindByAgendaID(id)
        ElseIf iType.ToString.Contains("Minutes") Then
            Return DS.Minutes.FindByMinutesID(id)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Calls DataFileFieldNames only for its update-time output.
    ''' </summary>
    Public Function GetFileUpdatedFieldName(FileType As DataFileType) As String
        Dim updatedFieldName As String = ""
        DataFileFieldNames(FileType, Nothing, Nothing, Nothing, updatedFieldName)
        Return updatedFieldName
    End Function

    ''' <summary>
    ''' Each column name is a base name plus a suffix chosen by type, and other types get no suffix.
    ''' For example, MinutesBoard gives FileFormatBoard, FileDataBoard, FileUpdatedBoard,
    ''' FileSizeBoard and the ID MinutesID. ResolutionBody gives plain FileFormat and the ID
    ''' ResolutionID. The ID defaults to the enum name plus ID, and the second Select overrides it.
    ''' </summary>
    Public Sub DataFileFieldNames(FileType As DataFileType, Optional ByRef IDField As String = Nothing, Optional ByRef FileFormatField As String = Nothing, Optional ByRef FileDataField As String = Nothing, Optional ByRef FileUpdatedField As String = Nothing, Optional ByRef FileSizeField As String = Nothing)
        Dim Suffix As String = String.Empty
        Select Case FileType
            Case DataFileType.PublicAgenda : Suffix = "Public"
            Case DataFileType.PublicMinutes : Suffix = "Public"
            Case DataFileType.AgendaStaff : Suffix = "Staff"
            Case DataFileType.AgendaBoard : Suffix = "Board"
            Case DataFileType.MinutesStaff : Suffix = "Staff"
            Case DataFileType.MinutesBoard : Suffix = "Board"
            Case DataFileType.ResolutionDiscussion : Suffix = "Discussion"
            Case DataFileType.ResolutionComments : Suffix = "Comments"
        End Select
        FileFormatField = "FileFormat" & Suffix
        FileDataField = "FileData" & Suffix
        FileUpdatedField = "FileUpdated" & Suffix
        FileSizeField = "FileSize" & Suffix

        IDField = FileType.ToString & "ID"
        Select Case FileType
            Case DataFileType.AgendaStaff, DataFileType.AgendaBoard, DataFileType.PublicAgenda : IDField = "AgendaID"
            Case DataFileType.PublicMinutes, DataFileType.MinutesBoard, DataFileType.MinutesStaff : IDField = "MinutesID"
            Case DataFileType.MediaEventDoc : IDField = "MediaEventID"
            Case DataFileType.ResolutionBody : IDField = "ResolutionID"
            Case DataFileType.ResolutionDiscussion : IDField = "ResolutionID"
            Case DataFileType.ResolutionComments : IDField = "ResolutionID"
        End Select
    End Sub

    ''' <summary>
    ''' Reads one resolution's rows through ResolutionApprovalIndex, keeping those the predicate
    ''' accepts, or all rows when no predicate is given.
    ''' </summary>
    Public Function ResolutionApprovalSelect(iResolutionID As Integer, oPredicate As Predicate(Of DB_1_0.ResolutionApprovalRow)) As DB_1_0.ResolutionApprovalRow()
        Dim result As New Generic.List(Of DB_1_0.ResolutionApprovalRow)
        For Each rv As DataRowView In ResolutionApprovalIndex.FindRows(iResolutionID)
            If oPredicate Is Nothing OrElse oPredicate.Invoke(rv.Row) = True Then
                result.Add(rv.Row)
            End If
        Next
        Return result.ToArray
    End Function
    ''' <summary>
    ''' Skips rows marked Deleted and orders the result with CompareApproval, not by index order.
    ''' </summary>
    Public Function ResolutionApprovalSelectOriginalRows(iResolutionID As Integer) As DB_1_0.ResolutionApprovalRow()
        Dim result As New Generic.List(Of DB_1_0.ResolutionApprovalRow)
        For Each rv As DataRowView In ResolutionApprovalOriginalRowsIndex.FindRows(iResolutionID)
            If rv.Row.RowState <> DataRowState.Deleted Then result.Add(rv.Row)
        Next
        result.Sort(AddressOf CompareApproval)
        Return result.ToArray
    End Function

    ''' <summary>
    ''' The position is one more than the number of items in the same agenda, under the same parent,
    ''' whose ItemNum is lower. Top-level items are keyed by Convert.DBNull. Example: siblings
    ''' numbered 1, 2 and 4 give position 3 for the item numbered 4.
    ''' </summary>
    Public Function AgendaItemComputePosition(oItem As DB_1_0.AgendaItemRow) As Integer
        Return AgendaItemsIndexByParentID.FindRows(If(oItem.IsParentItemIDNull, Convert.DBNull, oItem.ParentItemID)).Where(Function(p) p.Row.Item("AgendaID") = oItem.AgendaID AndAlso p.Row.Item("ItemNum") < oItem.ItemNum).Count + 1
    End Function

End Class

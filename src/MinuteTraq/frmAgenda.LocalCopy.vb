' Backs the agenda form with helpers for merging agenda fields into Word, reading and writing
' per-version page numbers on agenda items, publishing the agenda to the Tallerio Platform, and
' building the EDMS local copy of a meeting's files. CopyLocal empties the meeting folder that
' LocalDMSFolder resolves, then passes each agenda print, header and appendix-bearing item to
' AddLocalCopy, which adds one row to a shared DMSLocalCopy and copies the file. The index files
' are written from that same DMSLocalCopy. ProgressUpdate keeps a weighted running total in
' mdProgress and mdProgressTotal that a negative-increment reset must set before weighted steps
' are reported. Option Compare Text makes the "=" string comparisons here ignore case.
Option Compare Text

Imports System.IO
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports MinuteTraqMisc.Enums
Imports M2Common
Imports M2Table = M2Common.M2Table
Imports TemplateSetDocType = M2Common.TemplateSetDocType
Imports M2Common.DB_1_0
Imports TalraLix
Imports DataFileType = M2Common.DataFileType
Imports MinutesItemType = M2Common.MinutesItemType

Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form

#Region " UI "

#Region " Tab Actions "

#Region " Treeview Helpers "

#End Region

#Region " Actions & Attachments "

    '==================================================== Word Utility Functions ======================================================


    Private Sub MergeAgendaFields(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oMeeting As MeetingRow, ByVal oLocation As MeetingLocationRow)
        ' The weights are shares of mdProgressTotal, not percentages. They only mean something
        ' after a reset call to ProgressUpdate has set the total.
        ProgressUpdate("Merging Meeting Information", 30)
        WordUtil.Word_MergeMeeting(oDoc, oMeeting)
        ' Both agenda fields are replaced on either branch, so a draft document never keeps an
        ' unmerged AgendaFinalized placeholder. Drafts get a fixed DateTime built from a constant
        ' tick count instead of a real finalized date.
        If moRecord.IsFinalizedNull Then
            WordUtil.Word_ReplaceField(oDoc, "AgendaDraftFinal", "Draft")
            WordUtil.Word_ReplaceField(oDoc, "AgendaFinalized", New DateTime(864000000000))
        Else
            WordUtil.Word_ReplaceField(oDoc, "AgendaDraftFinal", "Final")
            WordUtil.Word_ReplaceField(oDoc, "AgendaFinalized", moRecord.Finalized)
        End If

        ProgressUpdate("Merging Agency Info", 3)
        WordUtil.Word_MergeAgencyInfo(oDoc)
        WordUtil.Word_MergeMeetingGroupInfo(oDoc, oMeeting.DepartmentID)
    End Sub

    Private Function GetTemplatePath(ByVal TemplateType As TemplateType, Optional ByVal LegiFileType As Integer = 0) As String
        ' The path depends on both miTemplateSetID and miVersion, so the same TemplateType can
        ' resolve to different templates for the full, public, board and staff versions.
        Return Main.Data.GetTemplateSetItemTemplatePath(miTemplateSetID, miVersion, TemplateType, LegiFileType)
    End Function

    Private Function GetItemPageNum(ByVal oItem As AgendaItemRow, ByVal Appendix As Boolean) As Integer
        ' The column name comes from the current miVersion plus the Appendix flag. 0 is the
        ' fallback passed to NzI, which matches SetItemPageNum storing page numbers of 0 or less
        ' as DBNull.
        Dim colName As String = MTUtil.GetPageNumColName(miVersion, Appendix)
        Return M2Common.Util.NzI(oItem(colName), 0)
    End Function

    Private Sub SetItemPageNum(ByVal oItem As AgendaItemRow, ByVal Appendix As Boolean, ByVal PageNum As Integer, Optional ByVal iVersion As TemplateSetDocType = Nothing)
        ' Nothing for an enum is its zero value. So passing the zero-valued TemplateSetDocType
        ' explicitly also falls back to miVersion.
        If iVersion = Nothing Then iVersion = miVersion
        Dim colName As String = MTUtil.GetPageNumColName(iVersion, Appendix)
        ' Zero or negative page numbers clear the column rather than storing a number. An
        ' already-null column is left as is.
        If PageNum <= 0 Then
            If Not oItem.IsNull(colName) Then
                oItem(colName) = DBNull.Value
            End If
        ElseIf oItem.IsNull(colName) OrElse CInt(oItem(colName)) <> PageNum Then
            oItem(colName) = PageNum
        End If
    End Sub

    Private Function FindDupItemPageNum(ByVal oItem As AgendaItemRow, ByVal Appendix As Boolean) As Integer
        Dim colName As String = MTUtil.GetPageNumColName(miVersion, Appendix)
        ' The filter excludes this item by AgendaItemID and keeps rows with the same
        ' MinutesItemTypeID and the same key, using the column name DBUtil chooses for this item.
        ' It also requires a non-null page column in the current version. For example, if items 12
        ' and 20 both point at the same attachment and item 20 has page 9, the result for item 12
        ' is 9. With no match the fallback 0 is returned, and deleted rows are ignored because of
        ' CurrentRows.
        Return M2Common.Util.FindValueT(Of Integer)(dsMain.AgendaItem, colName, "AgendaItemID <> " & oItem.AgendaItemID & " AND MinutesItemTypeID = " & oItem.MinutesItemTypeID & " AND " & DBUtil.GetItemKeyName(oItem) & " = " & DBUtil.GetItemKey(oItem) & " AND (" & colName & " IS NOT NULL)", colName, DataViewRowState.CurrentRows, 0)
    End Function

#End Region

#Region " Communications "

    Public Sub ConnectGPClient()
        ' The client is created once and reused on later calls. Missing TallerioSystemSettings
        ' raises msMisconfigurationError before any connection is attempted.
        If moGPClient Is Nothing Then
            If Main.App.TallerioSystemSettings Is Nothing Then Throw New Exception(msMisconfigurationError)
            moGPClient = TallerioPlatformClient.GPDataClient.CreateAndConnect(Main.App.TallerioSystemSettings.TallerioPlatformHost, Main.App.TallerioSystemSettings.MemaPresharedKey, Main.App.TallerioSystemSettings.MemaPresharedKeyType)
        End If
    End Sub

    Private Sub SyncAgendaWithTallerioPlatform()
        Try
            ' When integration is disabled, the method does nothing.
            If Main.App.TallerioPlatformIntegrationEnabled Then
                Dim gpBackgroundWorker As New BackgroundWorkerWithProgress(Nothing)
                ' The handler runs on the worker's thread and calls the overload that reports
                ' through that worker. It then holds DoWork open for two seconds after the sync
                ' returns.
                AddHandler gpBackgroundWorker.DoWork, Sub(sender, e)
                                                          Dim worker = CType(sender, BackgroundWorkerWithProgress)
                                                          SyncAgendaWithTallerioPlatform(worker)
                                                          Thread.Sleep(2000)
                                                      End Sub

                Dim gpProgress As New frmGPProgress("Publishing Agenda to Tallerio Platform ...", gpBackgroundWorker, 2, 10)
                ' ShowDialog blocks this form until the progress dialog closes. The surrounding
                ' Try only catches setup errors, because sync errors are caught inside the worker
                ' overload.
                gpProgress.ShowDialog(Me)
            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, "An error occurred while initiating the sync: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This runs on the background worker thread and reads moRecord.AgendaID from the form. Every
    ''' failure is turned into a progress report carrying RunException instead of being thrown, so
    ''' the dialog, not the caller, presents the error.
    ''' </summary>
    Private Sub SyncAgendaWithTallerioPlatform(worker As BackgroundWorkerWithProgress)
        Dim workerLocal = worker
        Try
            workerLocal.ReportProgress("Connecting to Tallerio Platform")
            ' ConnectGPClient must run before the transfer utility is built, because moGPClient is
            ' passed into it.
            ConnectGPClient()
            Dim mtDataClient As New MinutetraqDataClient.MTDataClient(Main.ClientMasterData, Main.Data)
            Dim gpTransferUtility As New MinutetraqGPTransferUtility.MTGPTransferUtility(mtDataClient, moGPClient, Main.Data.TempPath)
            ' Transfer progress events are forwarded straight to the worker, so the dialog shows
            ' the utility's own step messages.
            AddHandler gpTransferUtility.RaiseProgressChangedEvent, AddressOf workerLocal.HandleProgressUpdate
            gpTransferUtility.OneWaySyncMeetingAndAgendaToEvent(moRecord.AgendaID, 0)
        Catch ex As Exception
            workerLocal.ReportProgress(New BackgroundWorkerWithProgress.WorkerProgress() With {
                                           .ProgressMessage = "An error occurred while synchronizing the agenda with Tallerio Platform: " + ex.Message,
                                           .RunException = ex})
        End Try
    End Sub

#End Region

#End Region

#Region " Resolution"
    Private Sub ResolutionUpdateTitle(ByVal sTitle As String, ByVal oItem As AgendaItemRow)
        ' A typed title equal to the item's computed title is stored as null, so the item keeps
        ' following the derived title. Because of Option Compare Text, "budget review" matches a
        ' computed "Budget Review". The computed side is trimmed, the typed side is not.
        If Main.Data.Cache.Util.GetItemTitle(oItem, ViewFullTitle, False, True).Trim = sTitle Then
            oItem.SetTitleNull()
        Else
            ' An empty title also clears the column and does not store an empty string.
            If sTitle.Length = 0 Then
                oItem.SetTitleNull()
            Else
                oItem.Title = sTitle
            End If
        End If
    End Sub
#End Region

#Region " Editable Grid Actions "

#Region " Speaker Signup "

    Private Sub DeleteSpeakerSignup(ByVal iSpeakerSignupID As Integer)
        Dim oRow As SpeakerSignupRow = dsMain.SpeakerSignup.FindBySpeakerSignupID(iSpeakerSignupID)
        If Not oRow Is Nothing Then
            ' With YesNo buttons, anything other than No means Yes. Deleting marks the row in
            ' dsMain, and RequerySpeakerSignup(False) refreshes the grid without fetching from the
            ' database.
            If MessageBox.Show("Are you sure you want to delete this speaker signup request?", "Delete Speaker Signup", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.No Then
                oRow.Delete()
                RequerySpeakerSignup(False)
            End If
        End If
    End Sub

#End Region

#Region " Tasks "

    Private Sub NewTask()
        ' AsAgendaItem can yield Nothing, for example when no agenda item is selected. In that
        ' case, or when the item has no ResolutionID, the task opens without a resolution link (0,
        ' 0).
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetSelectedItem())
        If Not oItem Is Nothing AndAlso Not oItem.IsResolutionIDNull Then
            Main.App.OpenTask(0, oItem.ResolutionID)
        Else
            Main.App.OpenTask(0, 0)
        End If
    End Sub

#End Region

    Private Sub SetTabText(ByVal oTab As UltraTab, ByVal number As Integer)
        Dim sText As String = oTab.Text
        ' Any count suffix is removed from the first "(" onward before the new count is appended.
        ' "Speakers (3)" with number 5 becomes "Speakers (5)", and with 0 becomes "Speakers".
        If sText.Contains("(") Then
            sText = sText.Substring(0, sText.IndexOf("(")).Trim
        End If
        If number = 0 Then
            oTab.Text = sText
        Else
            oTab.Text = sText & " (" & number & ")"
        End If
    End Sub

    Private Sub gridSpeakers_DoubleClickCell(sender As Object, e As DoubleClickCellEventArgs)
        ' A double click only adds the row when the cell is in edit mode. The tree selection is
        ' cleared first, and the row is added with no target node and the OnNode drop position.
        If e.Cell.IsInEditMode Then
            treeMain.SelectedNodes.Clear()
            AddGridRowToTree(e.Cell.Row, Nothing, MTCUtil.DropLinePositionEnum.OnNode)
        End If
    End Sub

#End Region

#End Region

#Region " DMSLocalCopy "

    Public Sub CopyLocal()
        ' One DMSLocalCopy collects every copied file plus the meeting row. It is the single
        ' source for all three index files written at the end.
        Dim dt As New DMSLocalCopy
        Try
            ' LocalDMSFolder returns Nothing when the EDMS base folder setting is empty or the
            ' folder is missing, so the copy is skipped silently. Each access rebuilds the path
            ' and calls VerifyFolder again, including the later uses after the delete below.
            If LocalDMSFolder Is Nothing Then Exit Sub
            Try
                ' The previous copy for this meeting is removed first, so the folder only holds
                ' files from this run. If the delete fails, the whole copy stops with an
                ' explanatory message.
                If Directory.Exists(LocalDMSFolder) Then
                    M2Common.Util.DeleteDirectory(LocalDMSFolder, 5, 200, False)
                End If
            Catch ex As Exception
                ExUtil.ExBox(ex, "EDMS Copy failed. This is probably due to another process reading MinuteTraq files while MinuteTraq tries to update them. It is best to schedule such tasks to run while users will not be generating documents.", MsgBoxStyle.Exclamation, "Error Performing EDMS Local Copy")
                Exit Sub
            End Try

            ' Each audience's print and header are copied only when that audience's FileFormat
            ' column is set.
            If Not moRecord.IsFileFormatNull Then
                AddLocalCopy(dt, DataFileType.AgendaPrint, moRecord.AgendaID, WorkPath)
                AddLocalCopy(dt, DataFileType.AgendaHdr, moRecord.AgendaID, WorkPathHeader)
            End If

            If Not moRecord.IsFileFormatPublicNull Then
                AddLocalCopy(dt, DataFileType.AgendaPrintPublic, moRecord.AgendaID, WorkPathPublic)
                AddLocalCopy(dt, DataFileType.AgendaHdrPublic, moRecord.AgendaID, WorkPathPublicHeader)
            End If

            If Not moRecord.IsFileFormatBoardNull Then
                AddLocalCopy(dt, DataFileType.AgendaPrintBoard, moRecord.AgendaID, WorkPathBoard)
                AddLocalCopy(dt, DataFileType.AgendaHdrBoard, moRecord.AgendaID, WorkPathBoardHeader)
            End If

            If Not moRecord.IsFileFormatStaffNull Then
                AddLocalCopy(dt, DataFileType.AgendaPrintStaff, moRecord.AgendaID, WorkPathStaff)
                AddLocalCopy(dt, DataFileType.AgendaHdrStaff, moRecord.AgendaID, WorkPathStaffHeader)
            End If

            ' Exactly one MeetingInfo row is added; the CSV export is given "MeetingInfo_File" as
            ' a relation name.
            dt.MeetingInfo.AddMeetingInfoRow(moMeeting.MeetingID, moMeeting.MeetingDate, Main.Data.Cache.Util.GetMeetingGroupName(moMeeting, "Unknown"), Main.Data.Cache.Util.GetMeetingTypeName(moMeeting.MeetingTypeID, "Unknown"))

            ' Only items of this agenda with a page number in at least one appendix column are
            ' copied. They are ordered by Sort, so files are added in agenda order.
            Dim rowItems() As AgendaItemRow = dsMain.AgendaItem.Select("AgendaID=" & CStr(moRecord.AgendaID) & " AND (PageNumAppendix IS NOT NULL OR PageNumPublicAppendix IS NOT NULL OR PageNumBoardAppendix IS NOT NULL OR PageNumStaffAppendix IS NOT NULL)", "Sort").Cast(Of AgendaItemRow).ToArray
            For Each rowItem As AgendaItemRow In rowItems
                Dim iFileType As DataFileType = 0
                Dim iFileID As Long = 0
                Dim sPath As String = Nothing
                Dim sExtension As String = Nothing

                Select Case CType(rowItem.MinutesItemTypeID, MinutesItemType)
                    Case MinutesItemType.ResolutionMotion
                        iFileType = DataFileType.ResolutionPrint
                        iFileID = rowItem.ResolutionID
                        ' Resolution items look first for the staff-version packet snapshot on
                        ' disk.
                        sPath = mPacketSnapshots.GetLocalPath(rowItem.ResolutionID, M2Table.tResolution, TemplateSetDocType.Staff)
                        ' When the disk copy is missing, snapshot rows are tried in ascending
                        ' SnapshotID order. Added rows use the path of their in-memory file data,
                        ' Unchanged rows use the cached snapshot file, and the loop stops at the
                        ' first path that exists. sExtension forces the copied name to end in
                        ' ".pdf" whatever the found path's extension. If nothing exists, File.Copy
                        ' in AddLocalCopy throws and the outer Catch ends the run.
                        If Not File.Exists(sPath) Then
                            'No work/disk copy

                            sExtension = ".pdf"
                            For Each rowSnapshot As SnapshotRow In dsMain.Snapshot.Select("ResolutionID=" & iFileID, "SnapShotID ASC")
                                If rowSnapshot.RowState = DataRowState.Added Then
                                    sPath = Main.Data.BigFileDataToPath(rowSnapshot.FileData)
                                End If
                                If Not File.Exists(sPath) Then
                                    If rowSnapshot.RowState = DataRowState.Unchanged Then
                                        sPath = Main.Data.GetCachedFilePath(DataFileType.SnapshotPrint, rowSnapshot.SnapshotID, Nothing)
                                    End If
                                End If
                                If File.Exists(sPath) Then
                                    'Found.
                                    Exit For
                                End If
                            Next rowSnapshot
                        End If
                    Case MinutesItemType.Discussion
                        ' Minutes acceptance items copy either the full or the public minutes
                        ' print, depending on the agency's MinutesAcceptanceInclude setting. There
                        ' is no snapshot fallback for them.
                        iFileType = M2Common.Util.IifT(M2Common.Main.Master.AgencySettings.MinutesAcceptanceInclude = MinutesAcceptanceInclude.FullMinutes, DataFileType.MinutesPrint, DataFileType.MinutesPrintPublic)
                        iFileID = rowItem.AcceptMinutesID
                        sPath = Main.Data.GetWorkFilePath(iFileType, rowItem.AcceptMinutesID, "pdf")
                    Case MinutesItemType.PublicComment
                        iFileType = DataFileType.SpeakerSignupPacket
                        iFileID = rowItem.CommunicationID
                        sPath = Main.Data.GetWorkFilePath(iFileType, rowItem.CommunicationID, "pdf")
                        ' Same snapshot fallback as for resolutions, keyed by CommunicationID.
                        If Not File.Exists(sPath) Then
                            'No work/disk copy

                            sExtension = ".pdf"
                            For Each rowSnapshot As SnapshotRow In dsMain.Snapshot.Select("CommunicationID=" & iFileID, "SnapShotID ASC")
                                If rowSnapshot.RowState = DataRowState.Added Then
                                    sPath = Main.Data.BigFileDataToPath(rowSnapshot.FileData)
                                End If
                                If Not File.Exists(sPath) Then
                                    If rowSnapshot.RowState = DataRowState.Unchanged Then
                                        sPath = Main.Data.GetCachedFilePath(DataFileType.SnapshotPrint, rowSnapshot.SnapshotID, Nothing)
                                    End If
                                End If
                                If File.Exists(sPath) Then
                                    'Found.
                                    Exit For
                                End If
                            Next rowSnapshot
                        End If
                    Case MinutesItemType.Attachment
                        iFileType = DataFileType.Attachment
                        iFileID = rowItem.AttachmentID
                        sPath = Main.Data.GetWorkFilePath(iFileType, rowItem.AttachmentID, "pdf")
                        ' Same snapshot fallback as for resolutions, keyed by AttachmentID.
                        If Not File.Exists(sPath) Then
                            'No work/disk copy

                            sExtension = ".pdf"
                            For Each rowSnapshot As SnapshotRow In dsMain.Snapshot.Select("AttachmentID=" & iFileID, "SnapShotID ASC")
                                If rowSnapshot.RowState = DataRowState.Added Then
                                    sPath = Main.Data.BigFileDataToPath(rowSnapshot.FileData)
                                End If
                                If Not File.Exists(sPath) Then
                                    If rowSnapshot.RowState = DataRowState.Unchanged Then
                                        sPath = Main.Data.GetCachedFilePath(DataFileType.SnapshotPrint, rowSnapshot.SnapshotID, Nothing)
                                    End If
                                End If
                                If File.Exists(sPath) Then
                                    'Found.
                                    Exit For
                                End If
                            Next rowSnapshot
                        End If
                    Case Else
                        ' Any other item type with an appendix page number aborts the entire copy
                        ' through the outer Catch. Files already copied stay in the folder, but no
                        ' index is written.
                        Throw New Exception("Unhandled Item Type when performing Local Copy.")
                End Select

                AddLocalCopy(dt, iFileType, iFileID, sPath, rowItem, sExtension)
            Next rowItem

            ' Index files are written only when at least one file row exists. The .lst file also
            ' receives dsMain for its lookups.
            If dt.File.Count > 0 Then
                dt.WriteXml(LocalDMSFolder & "Index.xml")
                M2Common.Util.SaveDataTableToEdmsCSV(dt.File, LocalDMSFolder & "Index.csv", Nothing, Nothing, "MeetingInfo_File", dt.File.DataFileTypeColumn)
                Main.App.SaveEDMSDataToLaserFicheList(dt, dsMain, LocalDMSFolder & "Index.lst")
            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Performing EDMS Local Copy")
        End Try
    End Sub

    Public Sub AddLocalCopy(ByVal oDMSLocalCopy As DMSLocalCopy, ByVal iFileType As DataFileType, ByVal iFileID As Long, ByVal sPath As String, Optional ByVal oItem As AgendaItemRow = Nothing, Optional ByVal sExtension As String = Nothing)
        ' DataFileType.None is rejected, which catches item rows whose Select Case never set
        ' iFileType.
        If iFileType = DataFileType.None Then Throw New Exception("Unhandled File Type when performing Local Copy.")

        Dim oRow As DMSLocalCopy.FileRow = oDMSLocalCopy.File.NewFileRow()
        ' FileType holds the enum member name, so UniqueFileID reads like "Attachment-42".
        oRow.FileType = (System.Enum.GetName(GetType(DataFileType), iFileType))
        oRow.FileID = iFileID
        oRow.DataFileType = iFileType
        If oItem IsNot Nothing Then
            oRow.ItemID = oItem.AgendaItemID
            oRow.ItemSort = oItem.Sort
            oRow.ItemNumDecimal = MTUtil.GetOutlineNumFull(oItem, ".", True)
            oRow.ItemNumFormatted = MTUtil.GetOutlineNumFull(oItem, ".", False)
            oRow.FullTitle = dsMain.Util.GetItemTitle(oItem, True, True, False)
            oRow.ShortTitle = dsMain.Util.GetItemTitle(oItem, False, False, False)
            If Not oItem.IsParentItemIDNull Then
                oRow.ParentItemID = oItem.ParentItemID
            End If
        End If
        oRow.UniqueFileID = oRow.FileType & "-" & oRow.FileID
        oRow.UniqueInstanceID = oRow.UniqueFileID
        ' Rows tied to an agenda item get an instance id such as "Attachment-42-AgendaItem-17".
        ' The same file listed under two items therefore has two instance ids.
        If Not oRow.IsItemIDNull Then
            oRow.UniqueInstanceID &= "-AgendaItem-" & oRow.ItemID
        End If
        oRow.MeetingID = moRecord.MeetingID

        ' The item is wrapped even when oItem is Nothing, as for the agenda prints and headers.
        Dim oDepartment As DepartmentRow = Main.App.EDMSGetDepartmentForLocalCopy(dsMain, iFileType, iFileID, New AgendaOrMinutesItem(oItem, dsMain, False))
        If oDepartment IsNot Nothing Then
            oRow.DepartmentID = oDepartment.DepartmentID
            oRow.DepartmentName = oDepartment.DepartmentFormalName
        End If

        Dim sDesc As String
        ' Item files are named from their decimal outline number, for example "Item 3.2". Rows
        ' without an item fall through to type-based names such as the header variants.
        If Not oRow.IsItemNumDecimalNull AndAlso Not M2Common.Util.Empty(oRow.ItemNumDecimal) Then
            sDesc = "Item " + oRow.ItemNumDecimal
        Else
            Select Case iFileType
                Case DataFileType.AgendaPrint
                    sDesc = Main.App.Terminology.FullAgenda
                Case DataFileType.AgendaPrintPublic
                    sDesc = Main.App.Terminology.PublicAgenda
                Case DataFileType.AgendaPrintBoard
                    sDesc = Main.App.Terminology.BoardAgenda
                Case DataFileType.AgendaPrintStaff
                    sDesc = Main.App.Terminology.StaffAgenda
                Case DataFileType.AgendaHdr
                    sDesc = Main.App.Terminology.FullAgenda + " Header"
                Case DataFileType.AgendaHdrPublic
                    sDesc = Main.App.Terminology.PublicAgenda + " Header"
                Case DataFileType.AgendaHdrBoard
                    sDesc = Main.App.Terminology.BoardAgenda + " Header"
                Case DataFileType.AgendaHdrStaff
                    sDesc = Main.App.Terminology.StaffAgenda + " Header"
                Case DataFileType.ResolutionPrint
                    sDesc = M2Common.Main.Master.Terminology.LegislativeFilePrintOut & " " & oRow.FileID
                Case Else
                    sDesc = oRow.FileType & " " & oRow.FileID
            End Select
        End If
        If Not oRow.IsShortTitleNull Then
            ' The short title is escaped for LaserFiche, passed through PathClean with " " and 50,
            ' and double spaces are collapsed. This gives names like "Item 3.2 - Budget
            ' Review.pdf".
            sDesc = sDesc & " - " & M2Common.Util.PathClean(Main.App.EscapeLaserFicheText(oRow.ShortTitle), " ", 50).Replace("  ", " ")
        End If
        ' An explicit extension wins; otherwise the source file's extension is kept.
        If sExtension IsNot Nothing Then
            sDesc = sDesc & sExtension
        Else
            sDesc = sDesc & Path.GetExtension(sPath)
        End If

        oRow.FileName = sDesc
        oRow.FullPath = Path.Combine(LocalDMSFolder, oRow.FileName)

        ' File names must be unique within the copy. When a row with the same name already exists,
        ' this file is neither indexed nor copied, so the first file with that name wins.
        If M2Common.Util.FindRow(oDMSLocalCopy.File, "FileName=" & M2Common.Util.SQLStr(oRow.FileName), Nothing, DataViewRowState.CurrentRows) Is Nothing Then
            If oRow.RowState = DataRowState.Detached Then
                oDMSLocalCopy.File.AddFileRow(oRow)
            End If
            ' File.Copy does not overwrite, which relies on CopyLocal having emptied the folder
            ' beforehand.
            File.Copy(sPath, oRow.FullPath)
        End If
    End Sub

    Public ReadOnly Property LocalDMSFolder() As String
        Get
            Dim sBasePath As String = Main.Data.AgencySettings.EDMSLocalCopyFolder
            If M2Common.Util.Empty(sBasePath) OrElse Not Directory.Exists(sBasePath) Then Return Nothing

            Dim sPath As String
            ' The folder name combines the meeting date and time (12-hour with AM/PM), group name,
            ' meeting type and MeetingID, for example "<base>\<date time> - Agenda - Council -
            ' Regular [MeetingID 88]\". The trailing backslash lets callers append "Index.xml"
            ' directly.
            sPath = sBasePath & "\" & moMeeting.MeetingDate.ToString("yyyy-MM-dd hh-mm tt") & " - Agenda - " & Main.Data.Cache.Util.GetMeetingGroupName(moMeeting, "Unknown") & " - " & Main.Data.Cache.Util.GetMeetingTypeName(moMeeting.MeetingTypeID, "Unknown") & " [MeetingID " & moMeeting.MeetingID & "]\"
            M2Common.Util.VerifyFolder(sPath)
            Return sPath
        End Get
    End Property

#End Region

    Private Sub ProgressUpdate(ByVal Status As String, ByVal ProgressWeightIncrement As Decimal)
        ' A negative increment starts a new job and recomputes the total. -2 uses a fixed total of
        ' 13, and any other negative value uses 64 plus a weight per agenda item.
        If ProgressWeightIncrement < 0 Then
            'Reset total.
            mdProgress = 0
            mdProgressTotal = 0
            If ProgressWeightIncrement = -2 Then
                mdProgressTotal += 13
            Else
                mdProgressTotal += 64
                ' For example, two ResolutionMotion items and one Attachment (Case Else) give 64 +
                ' 15 + 15 + 1 = 95.
                For Each Item As AgendaItemRow In moRecord.GetAgendaItemRows
                    Select Case CType(Item.MinutesItemTypeID, MinutesItemType)
                        Case MinutesItemType.PublicComment
                            mdProgressTotal += 2
                        Case MinutesItemType.Discussion
                            mdProgressTotal += 3
                        Case MinutesItemType.OldBusiness, MinutesItemType.NewBusiness
                            mdProgressTotal += 1
                        Case MinutesItemType.Approval
                            mdProgressTotal += 3
                        Case MinutesItemType.ResolutionMotion
                            mdProgressTotal += 15
                        Case MinutesItemType.NoItemsReported
                            mdProgressTotal += 1
                        Case MinutesItemType.NoActionNeeded
                            mdProgressTotal += 1
                        Case MinutesItemType.AdjournMeeting
                            mdProgressTotal += 1
                        Case Else
                            mdProgressTotal += 1
                    End Select
                Next
            End If
            Main.App.MainForm.ProgressJobUpdate(Status, 0)
        ElseIf ProgressWeightIncrement = 0 Then
            Main.App.MainForm.ProgressJobUpdate(Status)
        Else
            ' Weighted steps need a prior reset so mdProgressTotal is nonzero. With a total of 95,
            ' the 30 from MergeAgendaFields gives 30 / 95 = 31.6, which rounds to 32 percent.
            mdProgress += ProgressWeightIncrement
            ' Clamping keeps the reported percentage at 100 when the weights add up to more than
            ' the total.
            If mdProgress > mdProgressTotal Then
                'Should not happen...weights not set up well.
                mdProgress = mdProgressTotal
            End If
            Dim iPercent As Integer = Convert.ToInt32((mdProgress / mdProgressTotal) * 100)
            Main.App.MainForm.ProgressJobUpdate(Status, iPercent)
        End If
    End Sub

    Private Sub ProgressUpdate(ByVal Status As String)
        Main.App.MainForm.ProgressJobUpdate(Status)
    End Sub

#Region " Agenda Update Requests "

    Private ReadOnly Property IsRequestsTabOpen As Boolean
        Get
            Return pgeAgendaUpdateRequests.Tab.Selected
        End Get
    End Property

    Private Sub CloseAgendaUpdateRequests()
        ' This falls back to the Add Items tab when no earlier tab was recorded.
        If moLastTab Is Nothing Then moLastTab = Me.pgeAddItems.Tab
        Me.tabOuter.SelectedTab = moLastTab
    End Sub
    Private Sub ViewAgendaUpdateRequests()
        ' The current tab is remembered before switching so that CloseAgendaUpdateRequests can
        ' return to it.
        moLastTab = Me.tabOuter.SelectedTab

        Me.tabOuter.SelectedTab = Me.pgeAgendaUpdateRequests.Tab
        Me.gridUpdateRequests.DataBind()
    End Sub

    Private Sub gridUpdateRequests_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridUpdateRequests.InitializeRow
        ' The request row is looked up by the grid cell's id, so every bound row must exist in
        ' dsMain.AgendaUpdateRequest. CreatedBy and Item are filled for display from the user
        ' cache and the agenda item.
        Dim rowRequest As AgendaUpdateRequestRow = dsMain.AgendaUpdateRequest.FindByAgendaUpdateRequestID(CInt(e.Row.Cells("AgendaUpdateRequestID").Value))
        e.Row.Cells("CreatedBy").Value = Main.Data.Cache.Util.GetUserFullName(rowRequest.CreatedUserID, "Unknown")

        If rowRequest.IsAgendaItemIDNull Then
            ' Requests not tied to an agenda item show "n\a" instead of an outline number and
            ' title.
            e.Row.Cells("Item").Value = "n\a"
        Else
            Dim rowItem As AgendaItemRow = dsMain.AgendaItem.FindByAgendaItemID(rowRequest.AgendaItemID)
            ' The item is shown as its formatted outline number joined with " · ", followed by the
            ' item title.
            e.Row.Cells("Item").Value = MTUtil.GetOutlineNumFullWithSeparator(rowItem, " · ", False) & dsMain.Util.GetItemTitle(rowItem, False, False, True)
        End If
    End Sub
    Public Sub RequeryAgendaUpdateRequests(Optional ByVal GetData As Boolean = True)
        If GetData Then
            ' Fresh requests are loaded into a scratch DB and passed through RemoveWorkingData.
            ' Only the AgendaUpdateRequest table is then merged into dsMain.
            Dim oDS As New DB
            oDS.Merge(Main.Data.AgendaUpdateRequestGet(moRecord.AgendaID, 0))
            oDS = RemoveWorkingData(oDS)
            dsMain.Merge(oDS.AgendaUpdateRequest)
        End If
        ' Rebinding alone may leave existing rows with stale display cells, so all grid rows are
        ' reinitialized afterwards.
        Me.gridUpdateRequests.DataBind()
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(Me.gridUpdateRequests)
    End Sub

#End Region

End Class

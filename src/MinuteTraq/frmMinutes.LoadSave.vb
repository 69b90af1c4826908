' Loads one minutes record into the form and saves the form back to it. SaveRecord first settles
' whether a save may happen and prompts the user. It then copies the controls, work files and
' outline tree into moRecord through SaveFields, validates, and sends the changes through
' Data.MinutesUpdate. Afterwards it merges the server's copy back into dsMain and rebuilds the
' form through LoadFields, with the dataset listeners stopped and mfLoading set. The WorkPath
' properties fetch each kind of minutes file once into a work folder and keep its path and write
' time. ResetWorkFiles clears them so the next read fetches the file again.
Option Compare Text

#Region " Imports "

Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports M2Common
Imports M2Common.ExUtil
Imports M2Common.Util
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Math
Imports System.Windows.Forms
Imports ceTe.BelleTor
Imports Infragistics.Win.UltraWinToolbars
Imports MinutetraqGPTransferUtility
Imports Infragistics.Win.UltraWinTree
Imports M2Common.Server
Imports MinuteTraq.ConstructIntegration
Imports MeetingStatusType = M2Common.MeetingStatus

#End Region

Partial Public Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop

#Region " Form Methods "

    ''' <summary>
    ''' Returns Yes when the record was saved, or when saving is not allowed and no prompt was
    ''' asked. Returns No when there is no record, the form is read-only, or the user declines.
    ''' Returns Cancel when validation, the user, or the update stops the save. When saving is not
    ''' allowed and Prompt is True, the user's answer is returned as it is and nothing is written.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult

        ' Commits the value still being typed in a speakers cell into dsMain, so SaveFields and
        ' GetChanges see it.
        gridSpeakers.PerformAction(UltraGridAction.AcceptValue)

        SaveAndCloseLegalNoticeForm(Nothing)

        ' Returns before any prompt, so the auto backup is kept in these cases.
        If moRecord Is Nothing OrElse [ReadOnly] Then Return MsgBoxResult.No

        ' Nothing can be written, so the backup is dropped and Yes lets the caller carry on as if
        ' the record were handled.
        If Not CanSave AndAlso Not Prompt Then
            DeleteAutoBackup()
            Return MsgBoxResult.Yes

        ElseIf Not CanSave AndAlso Prompt Then
            Dim result As MsgBoxResult = MTCUtil.PromptSave("Minutes Record", Prompt)
            If result = MsgBoxResult.No Then
                DeleteAutoBackup()
            End If
            Return result
        End If

        Dim result2 As MsgBoxResult
        ' Any answer other than Yes ends the save here. No also drops the auto backup, because the
        ' edits are being abandoned.
        result2 = MTCUtil.PromptSave("Minutes Record", Prompt)
        If result2 = MsgBoxResult.No Then
            DeleteAutoBackup()
        End If
        If result2 <> MsgBoxResult.Yes Then Return result2


        ' The fields, the generated documents and the items go into the record first, as the autosave puts them.
        SaveFields()
        ' Each of these three checks runs after SaveFields. A Cancel leaves moRecord holding the
        ' copied field values, but nothing has been sent to the server.
        If Not ValidateAll() Then Return MsgBoxResult.Cancel
        If HasErrors Then
            MsgBox("The Minutes can not be saved because of the following error:" & vbCrLf & vbCrLf & GetFirstError, MsgBoxStyle.Exclamation, "Fix Errors Before Save")
            Return MsgBoxResult.Cancel
        End If
        If Main.App.PromptBeforeSaveDocumentWithErrors(Nothing, moRecord, mLastGenerateError) = Windows.Forms.DialogResult.Cancel Then
            Return MsgBoxResult.Cancel
        End If

        'Confirm
        If moRecord.HasVersion(DataRowVersion.Original) AndAlso Not moRecord.IsNull(dsMain.Minutes.Columns("Finalized"), DataRowVersion.Original) Then
            ' An Original version exists only for a row loaded from the database, so a new record
            ' skips this check. A non-null original Finalized means the record was finalized
            ' before this edit. With the agency lock on, the save is refused. Without it, an
            ' OK/Cancel box with Cancel as the default must be answered OK.
            If M2Common.Main.Master.AgencySettings.MinutesLockFinalized = True Then
                MsgBox("You can NOT save the Minutes because they have been Finalized and the Global settings prevent changes to Finalized Minutes.", MsgBoxStyle.Exclamation, "Minutes are Locked")
                Return MsgBoxResult.Cancel
            ElseIf MsgBox("WARNING: The Minutes has already been finalized on " & CDate(moRecord("Finalized", DataRowVersion.Original)).ToString("M/d/yyyy h:mm tt") & " and should not be modified unless there was a mistake." & vbCrLf & "Are you sure you would like to save your changes and overwrite the finalized Minutes?", MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, "Overwrite Finalized Minutes?") = MsgBoxResult.Cancel Then
                Return MsgBoxResult.Cancel
            End If
        End If


        ' Row errors on these two tables are cleared before the changes are taken from dsMain.
        ClearErrors(dsMain.MinutesItem)
        ClearErrors(dsMain.Attendance)
        ' Stays Nothing without an EB client; the IsEmpty check after the merge then skips
        ' restoring the current items.
        Dim minutesItemIDs() As Long = Nothing
        Dim savedDS As M2Common.DB
        Try

            'Fix the case where user saves then saves/closes without moving a field which triggered an update
            moRecord.Updated = Date.Now

            mSpeakerSignupHandler.BeforeSave(dsMain)

            ' The returned dataset is the server's version of what was saved. It is used both to
            ' map temporary item IDs and as the merge source below.
            savedDS = Data.MinutesUpdate(M2Common.Util.GetChanges(dsMain, moRecord))

            'server is a truth source, but for instance the record end time should be same as start time and the RecordingTimestampEndTime
            'should be 0 (in the database). Resulted in an overwrite in web app during inspection
            If Main.App.EncoderRemoteControl.LocalRecordingStartTime IsNot Nothing Then
                Main.App.EncoderRemoteControl.UpdateRecordingTimestampStart(moRecord.MeetingID, Main.App.EncoderRemoteControl.LocalRecordingStartTime.Value, Main.App.EncoderRemoteControl.ServerTimeDelta)
            End If

            If moEBClient IsNot Nothing Then
                ' Items the EB client shows as current may still carry negative temporary IDs.
                ' Each one is mapped to the key the server assigned, so the client can be pointed
                ' at the saved rows after the reload.
                minutesItemIDs = M2Common.Util.SelectArray(moEBClient.MinutesCurrentItems, Function(id As Long)
                                                                                               Return FindNewMinutesItemID(id, savedDS)
                                                                                           End Function)
            End If
            mSpeakerSignupHandler.AfterSave()

            MTCUtil.PlaySound(ApplicationSound.Save)

            mLastGenerateError = String.Empty

            DeleteAutoBackup()


            ' Emptied only after the update succeeded; a failed update leaves these rows in place.
            moAddedReferralItems.Clear()
            moAddedReferralItems.AcceptChanges()

        Catch ex As Exception
            ' dsMain has not accepted its changes at this point, so a later save sends the same
            ' changes again.
            ExBox(ex, MsgBoxStyle.Critical, "Error Saving Minutes")
            Return MsgBoxResult.Cancel
        End Try


        ' From here on the server already holds the data, and a failure only affects the local
        ' reload. The Finally restores the listeners and clears mfLoading on both paths.
        Try
            mfLoading = True
            StopDatasetListeners()

            RemoveAddedAndDeletedRows(dsMain.PublicHearing)
            RemoveAddedAndDeletedRows(dsMain.LegalNotice)
            RemoveAddedAndDeletedRows(dsMain.UserComment)

            RemoveAddedAndDeletedRows(dsMain.SpeakerSignup)
            RemoveAddedAndDeletedRows(dsMain.SnapshotUsage)
            RemoveAddedAndDeletedRows(dsMain.Snapshot)

            RemoveAddedAndDeletedRows(dsMain.ResolutionApproval)
            RemoveAddedAndDeletedRows(dsMain.Annotation)
            RemoveAddedAndDeletedRows(dsMain.AnnotationGroup)
            ' Added rows come back under the keys the server gave them: the rows under temporary keys make way.
            M2Common.Util.RemoveRowsSavedUnderNewKeys(dsMain, savedDS)

            ' Accepting first makes every local row Unchanged, so the merge with preserveChanges
            ' False lets the server's values overwrite them by primary key. Accepting again leaves
            ' the merged rows Unchanged, so the next GetChanges holds only new edits.
            dsMain.AcceptChanges()
            dsMain.Merge(savedDS, False)
            dsMain.AcceptChanges()

            ' moRecord is looked up again by meeting ID because the merge can leave a different
            ' row object holding the saved Minutes.
            moRecord = Util.FindRowT(Of DB_1_0.MinutesRow)(dsMain.Minutes, "MeetingID=" & moMeeting.MeetingID)
            ' The numbering helper held the record as it was before the save: it is made again on this one.
            moNumberingHelper = Nothing

            ' Read before LoadFields rebuilds the form, so the Speakers tab can be set up again
            ' afterwards.
            Dim fSelectSpeakers As Boolean = ActiveFilter = "Speakers"

            If IsMinutesPublished Then
                SyncMinutesWithTallerioPlatform()
            End If

            ' Uses the IDs mapped before the merge, so the EB client points at the rows under
            ' their server keys.
            If moEBClient IsNot Nothing AndAlso Not IsEmpty(minutesItemIDs) Then
                moEBClient.SetCurrentAgendaItems(minutesItemIDs)
            End If

            ' Refreshed before LoadFields, because LoadFields reloads the time grid from
            ' GetTreeOutlineItems.
            GetTreeOutlineItems.ForceRefresh()
            LoadFields()


            If fSelectSpeakers Then
                SetupTab("Speakers", "Speakers.png", "Add Public Speakers", "Double-click or Right click on the Speakers that you want to add.")
            End If

            If dsMain.UserComment.Count > 0 And moEBServer IsNot Nothing Then
                moEBServer.RefreshStickyNotes(dsMain)
            End If


            EBSendAgendaOrVoteUpdate(False, True)

            Main.App.AddMRU(moRecord)

            Main.App.EncoderRemoteControl.ReloadData()

            mSpeakerSignupHandler.AcceptChangesOnLoad()


            If AudienceDisplay IsNot Nothing Then AudienceDisplay.CopyTree(treeMain, dsMain)

        Catch ex As Exception
            ' The save has reached the server even though Cancel is returned here; only the
            ' refresh of the form failed.
            MsgBox("There was an error refreshing the Minutes. You may need to close and reopen the Minutes Maker." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error Reloading Minutes")
            Return MsgBoxResult.Cancel
        Finally
            InitDatasetListeners()
            mfLoading = False
        End Try

        Return MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' Finds the minutes itemid in the original ds (from savedmergeds) that has the same original
    ''' minutesitemid but with a potential new (final) minutesitemid
    ''' </summary>
    ''' <param name="oldID"></param>
    ''' <param name="ds"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FindNewMinutesItemID(ByVal oldID As Long, ByVal ds As M2Common.DB) As Long
        ' Non-negative IDs are already server keys. Only negative, temporary IDs are searched for.
        If oldID >= 0 Then
            Return oldID
        End If

        ' In the saved dataset a row's Original version keeps the ID it was sent with, and the
        ' current version holds the server's key. For example, a row sent as -2 and saved as 875
        ' maps -2 to 875. Deleted rows are skipped. An ID that is not found comes back unchanged.
        For Each row As DB_1_0.MinutesItemRow In ds.MinutesItem
            If row.RowState <> DataRowState.Deleted AndAlso CLng(row("MinutesItemID", DataRowVersion.Original)) = oldID Then
                Return row.MinutesItemID
            End If
        Next

        Return oldID

    End Function

    ''' <summary>
    ''' GetData is only forwarded to the Requery methods. The method needs moRecord to be set,
    ''' because the steps below read it without a null check.
    ''' </summary>
    Private Sub LoadFields(Optional ByVal GetData As Boolean = False)
        Dim isnew As Boolean

        If moRecord IsNot Nothing Then
            isnew = moRecord.RowState = DataRowState.Added
        Else
            isnew = True
        End If


        Try
            ' The cached lookup tables are merged into dsMain so the grids and value lists bound
            ' to it can resolve their IDs.
            dsMain.Merge(Data.Cache.VotePassBasis)
            dsMain.Merge(Data.Cache.LegiFileType)
            dsMain.Merge(Data.Cache.ResolutionCategory)
            dsMain.Merge(Data.Cache.Department)
            dsMain.Merge(Data.Cache.MeetingType)
            dsMain.Merge(Data.Cache.UserDepartment)

            ' Every BeginUpdate and SuspendLayout here has a matching call in the Finally, so
            ' drawing resumes even if a step below throws.
            SuspendLayout()
            tbForm.BeginUpdate()
            gridResolutions.BeginUpdate()
            gridCommunications.BeginUpdate()
            gridPublicHearings.BeginUpdate()

            gridMinutes.BeginUpdate()
            gridTime.BeginUpdate()
            gridAttendance.BeginUpdate()
            gridMinutesItemVote.BeginUpdate()


            ' These column defaults give rows added later this meeting, these minutes and the
            ' current user without setting them by hand.
            dsMain.Minutes.Columns("MeetingID").DefaultValue = moRecord.MeetingID
            dsMain.MinutesItem.Columns("MinutesID").DefaultValue = moRecord.MinutesID

            dsMain.Minutes.Columns("UpdatedUserID").DefaultValue = M2Common.Main.Master.CurrentUser.UserID

            If Not moRecord.IsOpenedNull Then dsMain.Minutes.Columns("Opened").DefaultValue = moRecord.Opened

            dsMain.Attendance.Columns("MeetingID").DefaultValue = moRecord.MeetingID

            ' The attendance grid is filtered down to this meeting's rows; the old filters are
            ' cleared first so they do not stack up.
            gridAttendance.DisplayLayout.Bands(0).ColumnFilters.ClearAllFilters()
            gridAttendance.DisplayLayout.Bands(0).ColumnFilters("MeetingID").FilterConditions.Add(FilterComparisionOperator.Equals, moRecord.MeetingID)

            AttendanceCheckOffChairperson()

            RefreshValueLists()

            If mTimeGridHelper IsNot Nothing Then
                mTimeGridHelper.ReloadData(GetTreeOutlineItems)
            End If
            If mTimeGridHelper IsNot Nothing Then
                RefreshTimeDimensionTotalLabels()
            End If


            'include department in heading
            Dim mtgGroupName As String = Data.Cache.Util.GetDepartmentName(CurrentMeetingGroupID, "")
            ' A name longer than 20 characters is replaced by the department's initials, with the
            ' full name as the fallback. A 31-character department name, for example, shows as its
            ' initials in the heading.
            If mtgGroupName.Length > 20 Then
                mtgGroupName = Data.Cache.Util.GetDepartmentInitials(CurrentMeetingGroupID, mtgGroupName)
            End If
            lblHeading.Text = "Minutes Maker - " & Data.Cache.Util.GetMeetingDate(moRecord.MeetingID, "Unknown", "dddd, MMMM d, yyyy h:mm tt") & " - " & mtgGroupName


            Text = Data.Cache.Util.GetMeetingDate(moRecord.MeetingID, "Unknown", "M/d/yyyy h:mm tt") & " Minutes"


            ' Null database values show as empty controls. SaveFields turns empty controls back
            ' into nulls.
            If moRecord.IsOpenedNull Then
                txtOpened.Value = String.Empty
            Else
                txtOpened.Value = moRecord.Opened
            End If
            If moRecord.IsOpenedUserIDNull Then
                cboOpenedUserID.Value = String.Empty
            Else
                cboOpenedUserID.Value = moRecord.OpenedUserID
            End If
            If moRecord.IsClosedNull Then
                txtClosed.Value = String.Empty
            Else
                txtClosed.Value = moRecord.Closed
            End If
            ' The line needs both the time and the user; if either is null it is blank.
            If moRecord.IsUpdatedNull OrElse moRecord.IsUpdatedUserIDNull Then
                lblUpdated.Text = String.Empty
            Else
                lblUpdated.Text = "Last Updated " & moRecord.Updated.ToString("dddd, MMMM d, yyyy @ h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(moRecord.UpdatedUserID, "Unknown")
            End If


            lblMeetingCancelledAlert.Visible = moRecord.MeetingRowByMeetingMinutes.MeetingStatusID = MeetingStatusType.Cancelled
            lblMeetingCancelledAlert2.Visible = moRecord.MeetingRowByMeetingMinutes.MeetingStatusID = MeetingStatusType.Cancelled

            ' The work-file paths are cleared so the next WorkPath read fetches the files from the
            ' record as it is now, for example after a save has merged new file data.
            ResetWorkFiles()

            LoadTree()
            RefreshToolbar()

            RequeryResolutions(GetData)
            RequeryPublicHearings(GetData, True)
            RequeryCommunications(GetData)
            RequeryMinutes(GetData)

            RequerySpeakers(True)

            RefreshMainForm()


            OpenEditor()


            ' The form is read-only when the user is not a clerk of this meeting's group, or when
            ' the minutes are finalized and the agency lock is on. A clerk editing finalized
            ' minutes with the lock off can still edit.
            [ReadOnly] = Not M2Common.Main.Master.CurrentUserIsClerk(CurrentMeetingGroupID) OrElse (Not moRecord.IsFinalizedNull AndAlso M2Common.Main.Master.AgencySettings.MinutesLockFinalized)

            ' CanSave is read after ReadOnly has been set on the line above.
            tbForm.Tools("FileSave").SharedProps.Enabled = CanSave
            tbForm.Tools("MinutesSaveClose").SharedProps.Enabled = CanSave
            tbForm.Tools("MinutesDelete").SharedProps.Enabled = CanSave
            tbForm.Tools("MinutesGenerate").SharedProps.Enabled = CanSave
            tbForm.Tools("MinutesGenerate2").SharedProps.Enabled = CanSave
            tbForm.Tools("MinutesFinalize").SharedProps.Enabled = CanSave
            tbForm.Tools("MinutesCancelMeeting").SharedProps.Enabled = CanSave

            gridResolutions.DisplayLayout.Bands(0).Columns("Functions").Header.Caption = Main.App.Terminology.Function

            ' The lambda lets the remote service check Data.Connected each time it needs to. The
            ' meeting it returns is kept in moSyncedEvent.
            Dim gip As New ElteVia.RemoteClient.TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Data.Connected)
            moSyncedEvent = gip.GetMeeting(moRecord.MeetingID)
        Finally
            ' The grids are released in the reverse of the order they were suspended.
            gridMinutesItemVote.EndUpdate()
            gridAttendance.EndUpdate()
            gridTime.EndUpdate()
            gridMinutes.EndUpdate()

            gridPublicHearings.EndUpdate()
            gridCommunications.EndUpdate()
            gridResolutions.EndUpdate()

            tbForm.EndUpdate()
            ResumeLayout()

        End Try
    End Sub

    ''' <summary>
    ''' The selected node's key is kept across the rebuild and selected again only if a node with
    ''' that key still exists.
    ''' </summary>
    Private Sub LoadTree()
        Dim selectedKey As String = Nothing
        mCurrentItem = Nothing

        mCurrentItem = Nothing


        If Not InfragisticsUtil.IsNullOrEmpty(treeMain.SelectedNodes) Then
            selectedKey = treeMain.SelectedNodes(0).Key
        End If

        ' The size counters are zeroed before the tree is rebuilt; SetEstimateSize reads them.
        mLargeTotalCount = 0
        mLargeTotalSize = 0
        mTotalSize = 0

        treeMain.Nodes.Clear()
        RefreshEntireTree()

        If selectedKey IsNot Nothing Then
            Dim node As UltraTreeNode = treeMain.GetNodeByKey(selectedKey)
            If node IsNot Nothing Then
                node.Selected = True
            End If
        End If


    End Sub


    '#######################################################################
    'Control
    '#######################################################################

    Private Sub SetEstimateSize()
        ' Total size over 1,000,000,000 bytes shows Fail, whatever the large-file count. Otherwise
        ' more than one large file shows Warning, and anything else shows Pass. For example, 1.2e9
        ' bytes shows Fail, two large files totalling 500 MB show Warning, and one large file
        ' shows Pass.
        If mTotalSize > 1000 * 1000 * 1000 Then
            btnWarning.Visible = False
            btnFail.Visible = True
            btnPass.Visible = False
        ElseIf mLargeTotalCount > 1 Then
            btnWarning.Visible = True
            btnFail.Visible = False
            btnPass.Visible = False
        Else
            btnWarning.Visible = False
            btnFail.Visible = False
            btnPass.Visible = True
        End If

        mEstPacketSize = GetEstimatedPacketSize()

        lblEstSize.Text = "Est Packet Size: " & FileSizeString(mEstPacketSize, "n0")
    End Sub


    ''' <summary>
    ''' Copies the controls, files, editors and tree into moRecord with the dataset listeners
    ''' stopped. SaveRecord calls it before validating. Any exception is rethrown to the caller
    ''' after the listeners are restarted.
    ''' </summary>
    Private Sub SaveFields()

        Try
            StopDatasetListeners()
            ' Validates the focused control so its pending value is committed before the fields
            ' are read.
            Validate()

            If txtOpened.IsEmpty Then
                moRecord.SetOpenedNull()
            Else
                ' Only the time from the text box is used; Util.DateTimeMerge combines it with the
                ' meeting's date from the cache.
                moRecord.Opened = Util.DateTimeMerge(Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID).MeetingDate, txtOpened.ValueDateTime)
            End If

            If cboOpenedUserID.IsEmpty Then
                moRecord.SetOpenedUserIDNull()
            Else
                moRecord.OpenedUserID = CInt(cboOpenedUserID.SelectedValueLong)
            End If

            If txtClosed.IsEmpty Then
                moRecord.SetClosedNull()
            Else
                moRecord.Closed = Util.DateTimeMerge(Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID).MeetingDate, txtClosed.ValueDateTime)
            End If

            ' Order: file data, then editors, then the tree, and FixData last over the filled
            ' record.
            SaveFileData()

            SaveEditorAll(False)

            SaveTree()

            FixData(moRecord, Nothing, False)

        Catch ex As Exception
            Throw
        Finally
            InitDatasetListeners()
        End Try
    End Sub


#Region "File Data"
    ''' <summary>
    ''' Each kind of file is written to the record only when its work file changed. Its write time
    ''' becomes the Updated value for that kind.
    ''' </summary>
    Private Sub SaveFileData()
        If IsWorkFileModified Then
            moRecord.FileUpdated = File.GetLastWriteTime(WorkPath)
            moRecord.FileData = BigFileDataFromPath(WorkPath)
            moRecord.FileFormat = Util.GetFileFormat(WorkPath)

        End If
        If IsWorkFilePublicModified Then
            moRecord.FileUpdatedPublic = File.GetLastWriteTime(WorkPathPublic)
            moRecord.FileDataPublic = BigFileDataFromPath(WorkPathPublic)

            ' The check runs after FileDataPublic is assigned, so on a mismatch moRecord already
            ' holds the new bytes. The exception leaves SaveFields and SaveRecord. The same order
            ' applies to Board and Staff.
            If moRecord.FileFormat <> Util.GetFileFormat(WorkPathPublic) Then Throw New Exception("The Public Minutes File Format must match the Full Minutes format.")
            moRecord.FileFormatPublic = Util.GetFileFormat(WorkPathPublic)
        End If
        If IsWorkFileBoardModified Then
            moRecord.FileUpdatedBoard = File.GetLastWriteTime(WorkPathBoard)

            moRecord.FileDataBoard = BigFileDataFromPath(WorkPathBoard)
            If moRecord.FileFormat <> Util.GetFileFormat(WorkPathBoard) Then Throw New Exception("The Board Minutes File Format must match the Full Minutes format.")
            moRecord.FileFormatBoard = Util.GetFileFormat(WorkPathBoard)
        End If
        If IsWorkFileStaffModified Then
            moRecord.FileUpdatedStaff = File.GetLastWriteTime(WorkPathStaff)

            moRecord.FileDataStaff = BigFileDataFromPath(WorkPathStaff)
            If moRecord.FileFormat <> Util.GetFileFormat(WorkPathStaff) Then Throw New Exception("The Staff Minutes File Format must match the Full Minutes format.")
            moRecord.FileFormatStaff = Util.GetFileFormat(WorkPathStaff)
        End If
    End Sub
#End Region

    Private Sub SaveTree()
        ' The running order starts at 1 and is handed to SaveNode for each top-level node. The
        ' parent cache is refreshed once all nodes are saved.
        Dim order As Short = 1

        For Each node As UltraTreeNode In treeMain.Nodes
            SaveNode(node, Nothing, order)
        Next


        mOutline.RefreshParentCache()

    End Sub

#Region "Minutes Files"

#Region "Work Files"


    Private ReadOnly Property WorkPath() As String
        Get
            ' Fetched at most once between resets. The cached copy is downloaded again when it is
            ' missing or older than FileUpdated. Returns Nothing when the record has no file
            ' format, or when no cached file exists after the download. In that case msWorkPath
            ' stays Nothing and the next read tries again.
            If msWorkPath Is Nothing AndAlso Not moRecord.IsFileFormatNull Then

                'Get File (the full minutes are cached and fetched as Minutes)
                Dim tmpFilePath As String = Data.GetCachedFilePath(DataFileType.Minutes, moRecord.MinutesID, Nothing)
                If Not File.Exists(tmpFilePath) OrElse moRecord.FileUpdated > File.GetLastWriteTime(tmpFilePath) Then
                    Data.MinutesGet(moRecord.MinutesID, DataFileType.Minutes)
                End If
                If Not File.Exists(tmpFilePath) Then Return Nothing

                'Copy File to Work Folder
                msWorkPath = Data.CreateWorkFileFromCached(tmpFilePath, moRecord.FileFormat, "")
                ' Records the work copy's write time right after it is created.
                mdWorkPathModified = File.GetLastWriteTime(msWorkPath)
            End If
            Return msWorkPath
        End Get
    End Property

    Private ReadOnly Property WorkPathPublic() As String
        Get
            ' Same steps as WorkPath, using the PublicMinutes cache and the public file columns.
            If msWorkPathPublic Is Nothing AndAlso Not moRecord.IsFileFormatPublicNull Then
                'Get File
                Dim tmpFilePath As String = Data.GetCachedFilePath(DataFileType.PublicMinutes, moRecord.MinutesID, Nothing)
                If Not File.Exists(tmpFilePath) OrElse moRecord.FileUpdatedPublic > File.GetLastWriteTime(tmpFilePath) Then
                    Data.MinutesGet(moRecord.MinutesID, DataFileType.PublicMinutes)
                End If
                If Not File.Exists(tmpFilePath) Then Return Nothing

                'Copy File to Work Folder
                msWorkPathPublic = Data.CreateWorkFileFromCached(tmpFilePath, moRecord.FileFormatPublic, "")
                mdWorkPathPublicModified = File.GetLastWriteTime(msWorkPathPublic)
            End If
            Return msWorkPathPublic
        End Get
    End Property

    Private ReadOnly Property WorkPathBoard() As String
        Get
            ' Same steps as WorkPath, using the BoardMinutes cache and the board file columns.
            If msWorkPathBoard Is Nothing AndAlso Not moRecord.IsFileFormatBoardNull Then
                'Get File
                Dim tmpFilePath As String = Data.GetCachedFilePath(DataFileType.BoardMinutes, moRecord.MinutesID, Nothing)
                If Not File.Exists(tmpFilePath) OrElse moRecord.FileUpdatedBoard > File.GetLastWriteTime(tmpFilePath) Then
                    Data.MinutesGet(moRecord.MinutesID, DataFileType.BoardMinutes)
                End If
                If Not File.Exists(tmpFilePath) Then Return Nothing

                'Copy File to Work Folder
                msWorkPathBoard = Data.CreateWorkFileFromCached(tmpFilePath, moRecord.FileFormatBoard, "")
                mdWorkPathBoardModified = File.GetLastWriteTime(msWorkPathBoard)
            End If
            Return msWorkPathBoard
        End Get
    End Property

    Private ReadOnly Property WorkPathStaff() As String
        Get
            ' Same steps as WorkPath, using the StaffMinutes cache and the staff file columns.
            If msWorkPathStaff Is Nothing AndAlso Not moRecord.IsFileFormatStaffNull Then
                'Get File
                Dim tmpFilePath As String = Data.GetCachedFilePath(DataFileType.StaffMinutes, moRecord.MinutesID, Nothing)
                If Not File.Exists(tmpFilePath) OrElse moRecord.FileUpdatedStaff > File.GetLastWriteTime(tmpFilePath) Then
                    Data.MinutesGet(moRecord.MinutesID, DataFileType.StaffMinutes)
                End If
                If Not File.Exists(tmpFilePath) Then Return Nothing

                'Copy File to Work Folder
                msWorkPathStaff = Data.CreateWorkFileFromCached(tmpFilePath, moRecord.FileFormatStaff, "")
                mdWorkPathStaffModified = File.GetLastWriteTime(msWorkPathStaff)
            End If
            Return msWorkPathStaff
        End Get
    End Property


#End Region

#Region "Header Files"
    Public ReadOnly Property WorkPathHeader() As String
        Get
            ' Reading this can trigger the WorkPath fetch. For example, C:\Work\abc.docx becomes
            ' C:\Work\abc.pdf and then C:\Work\abc_header.pdf. Replace acts on every ".pdf" in the
            ' whole path, not only on the extension.
            Return System.IO.Path.ChangeExtension(Ne(WorkPath, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    Public ReadOnly Property WorkPathPublicHeader() As String
        Get
            Return System.IO.Path.ChangeExtension(Ne(WorkPathPublic, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    Public ReadOnly Property WorkPathStaffHeader() As String
        Get
            Return System.IO.Path.ChangeExtension(Ne(WorkPathStaff, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    Public ReadOnly Property WorkPathBoardHeader() As String
        Get
            Return System.IO.Path.ChangeExtension(Ne(WorkPathBoard, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

#End Region

#Region "Reset Files"
    ''' <summary>
    ''' Clearing the paths makes the next WorkPath read fetch the files again. The modified dates
    ''' are all set back to the same fixed early date.
    ''' </summary>
    Private Sub ResetWorkFiles()
        msWorkPath = Nothing
        msWorkPathPublic = Nothing
        msWorkPathBoard = Nothing
        msWorkPathStaff = Nothing

        mdWorkPathModified = #1/2/0001#
        mdWorkPathPublicModified = #1/2/0001#
        mdWorkPathBoardModified = #1/2/0001#
        mdWorkPathStaffModified = #1/2/0001#
    End Sub


#End Region


#End Region
#End Region
End Class

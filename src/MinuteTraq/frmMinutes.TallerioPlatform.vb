' Implements the minutes form's outline, timestamper, vote-refresher and cancel interfaces. It
' refreshes media positions, runs diagnostic script commands and controls the EB stress timer. It
' pushes the minutes to the remote platform and downloads the meeting's video from it, cancels the
' meeting, and highlights large attachments. Most members work on the shared typed dataset dsMain,
' together with moRecord (the minutes row) and moMeeting. The two platform operations follow the
' same order: a UI-thread wrapper creates a BackgroundWorkerWithProgress, attaches a DoWork lambda
' that calls the worker overload, and shows frmGPProgress modally. Each worker overload first
' calls ConnectGPClient, which creates moGPClient on first use and keeps it for later calls.
' TreeValidationCache maps each section or subsection row to its child rows so that validation can
' look them up.
Imports MinuteTraq
Imports log4net
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Model.Logic
Imports MinuteTraqMisc
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.GarnoDor.Controls
Imports Infragistics.Win.Printing
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports MinuteTraq.MinuteTraqService
Imports MinuteTraq.GarnoDor.Controls.PrintButton
Imports MinuteTraq.GarnoDor.Reporting
Imports MinuteTraq.GarnoDor.Controls.ToolBarsManager
Imports ceTe.BelleTor.PageElements
Imports MinuteTraq.ToolBarHelper
Imports MinuteTraq.GarnoDor.Reporting.Fields
Imports TallerioPlatformClient

Namespace Global.MinuteTraq
Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher, IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop








    ''' <summary>
    ''' Rows in the Added state have not been saved yet, so their positions cannot be looked up by
    ''' MinutesItemID. In that case the user is asked to save first, and after the save the time
    ''' dimensions are opened instead of refreshing here. Otherwise the positions are fetched from
    ''' the data layer and merged into dsMain.
    ''' </summary>
    Private Sub lnkRefreshMediaPoints_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If dsMain.MinutesItem.Select("", "", DataViewRowState.Added).Length > 0 Then
            If MsgBox("The Minutes must be saved before you can refresh the Media positions. Would you like to save the Minutes now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                SaveRecord(False)

                OpenTimeDimensions()
            End If
        Else
            ' The returned dataset is read as two tables. "Media" is merged into dsMain as a
            ' whole. "MinutesItem" only supplies MediaPosition values per MinutesItemID.
            Dim ds As DataSet = Main.Data.MinutesGetMediaPositions(moRecord.MinutesID)
            dsMain.Media.Merge(ds.Tables("Media"))

            For Each drMinuteItem As DataRow In ds.Tables("MinutesItem").Rows
                Dim miid As Long = CLng(drMinuteItem("MinutesItemID"))
                If Not drMinuteItem.IsNull("MediaPosition") Then
                    Dim mir As MinutesItemRow = dsMain.MinutesItem.FindByMinutesItemID(miid)
                    ' Items missing from the local dataset are skipped, as are rows that
                    ' Util.HasChanges reports as changed. A refresh therefore leaves positions the
                    ' user has edited but not yet saved untouched.
                    If mir IsNot Nothing AndAlso Not Util.HasChanges(mir) Then
                        mir.MediaPosition = CLng(drMinuteItem("MediaPosition"))
                    End If
                End If
            Next

            ' The grid is redrawn once, after every position has been copied.
            mTimeGridHelper.RefreshTimeDimensionGrid()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Added-row test as the media refresh, but returns False when dsMain has not
    ''' been created yet instead of failing.
    ''' </summary>
    Private ReadOnly Property NewMinutesItemsAdded As Boolean
        Get
            If dsMain Is Nothing Then
                Return False
            End If
            Return dsMain.MinutesItem.Select("", "", DataViewRowState.Added).Length > 0
        End Get
    End Property

#Region "EB Specific Code"

    ''' <summary>
    ''' Call back for when Digital Board room fires a MediaNowAvailable event.
    ''' </summary>
    Private Sub RemoteControl_MediaNowAvailable()
        ' This method runs on MediaApi's thread not necessarily our UI thread,
        ' so we need to handle the InvokeRequired dance.
        MTCUtil.StandardUtil.InvokeIfNeeded(Me, New Action(Sub() mTimeGridHelper.CalcMediaIndexes(Nothing, True)))
    End Sub

#End Region


    ' Execute a Diagnostic Script the USER gave us.
    Friend Function ExecuteCommand(ByVal iCommand As DiagnosticScriptCommand, ByVal sArgs() As String) As Boolean Implements IDiagnosticScriptHandler.ExecuteCommand

        ' Each recognised command ends by returning True, some directly and the rest through the
        ' final Return. Only an unrecognised command reaches Case Else and returns False.
        Select Case iCommand
            Case DiagnosticScriptCommand.GetSpeakerDiagnostic
                ' Writes one console line that lists every unfiltered speaker in the EB client's
                ' queue as "Key-UserName", one speaker per line.
                frmDiagnosticConsole.AddLine({Join((From s In moEBClient.SpeakerQueue.GetUnfilteredSpeakers Select s.Key & "-" & s.UserName).ToArray,
                                                   vbNewLine)})
            Case DiagnosticScriptCommand.AutoFillFromAgenda
                AutoFillFromAgenda()
            Case DiagnosticScriptCommand.StartEB
                StartEBoardroom()
            Case DiagnosticScriptCommand.OutputAnnotsInfo
                frmDiagnosticConsole.AddLine({dsMain.OutputAnnotsInfo})
            Case DiagnosticScriptCommand.GetEBStartScript
                ' Get a scrip that you can paste into a startup script to return you to your current state
                frmDiagnosticConsole.AddLine({"OpenMinutes 0," & moMeeting.MeetingID & ";AutoFillFromAgenda;StartEB;LaunchConsole;"})
            Case DiagnosticScriptCommand.EBStress
                ' Each call flips the flag, so running the command twice restores the normal
                ' refresh interval.
                EBStressMode = Not EBStressMode
                frmDiagnosticConsole.AddLine({"EBStressMode", Util.IifT(EBStressMode, "ON", "OFF")})
                Return True ' Never Quit when you execute this command
            Case DiagnosticScriptCommand.CancelMeeting
                frmMeetingCancel.ShowForm(moRecord.MeetingRowByMeetingMinutes, Me, "Back to Minutes")
                Return True ' Never Quit when you execute this command
            Case DiagnosticScriptCommand.AddManySpeakers
                ' sArgs(0) and sArgs(1) are parsed as integers. Fewer than two arguments, or
                ' non-numeric text, throws out of ExecuteCommand.
                DigitalBoardroomUnitTests.AddABunchOfSpeakers(moRecord, mSpeakerSignupHandler, Integer.Parse(sArgs(0)), Integer.Parse(sArgs(1)))
            Case Else
                Return False
        End Select

        Return True ' Return if we want to quit executing the script.
    End Function



    ''' <summary>
    ''' While Stress mode is on, we display many speakers, they are sort of lifeless
    ''' </summary>
    ''' <remarks></remarks>
    Private Property EBStressMode As Boolean
        Get
            Return mEBStressMode
        End Get
        Set(ByVal value As Boolean)
            ' The Static local keeps the timer's original interval between Set calls. A value of 0
            ' means it has not been captured yet, so turning stress mode off before it was ever on
            ' leaves the interval alone.
            Static miDefaultTimEBRefreshInterval As Integer
            If value Then
                ' The interval is captured only while the saved value is still 0. Turning stress
                ' mode on a second time therefore cannot record the 1 ms stress interval as the
                ' default.
                If miDefaultTimEBRefreshInterval = 0 Then
                    miDefaultTimEBRefreshInterval = timEBRefresh.Interval
                End If
                timEBRefresh.Interval = 1 ' 1ms. Timer controller slows to max 100 ms interveal time
            Else
                If miDefaultTimEBRefreshInterval > 0 Then
                    timEBRefresh.Interval = miDefaultTimEBRefreshInterval
                End If
            End If
            mEBStressMode = value
        End Set
    End Property


    ''' <summary>
    ''' On close, the encoder remote control is told that the minutes maker for this meeting has
    ''' closed, using the meeting ID converted to Integer. This step is skipped if no meeting was
    ''' loaded. Any open cancel dialog is closed as well.
    ''' </summary>
    Private Sub frmMinutes_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If moMeeting IsNot Nothing Then
            Main.App.EncoderRemoteControl.OnMinutesMakerClosed(M2Common.CommonUtil.CommonUtilMod.ToInt(moMeeting.ID))
        End If

        frmMeetingCancel.CloseActiveForm()
    End Sub

    ''' <summary>
    ''' The same tbForm toolbar is exposed under both the timestamper and the outline interfaces.
    ''' </summary>
    Public ReadOnly Property ToolbarManager As MinuteTraq.GarnoDor.Controls.ToolBarsManager Implements ITimestamperForm.ToolbarManager, IFormWithOutline.ToolbarManager
        Get
            Return tbForm
        End Get
    End Property

    Public ReadOnly Property TableType() As MinuteTraqMisc.Enums.M2Table Implements IFormWithOutline.TableType
        Get
            Return MinuteTraqMisc.Enums.M2Table.Minutes
        End Get

    End Property

    ''' <summary>
    ''' Reads moMeeting directly, so a meeting must be loaded before the outline asks for it.
    ''' </summary>
    Public ReadOnly Property CurrentMeetingID() As Integer Implements IFormWithOutline.CurrentMeetingID
        Get
            Return moMeeting.MeetingID
        End Get
    End Property

    Public Function GetNodeByKey(ByVal key As String) As UltraTreeNode Implements IFormWithOutline.GetNodeByKey
        Return treeMain.GetNodeByKey(key)
    End Function

    Private Overloads Sub RefreshTree() Implements IFormWithOutline.RefreshTree

        ' The "d" format writes the enum as its numeric value, so the DataTable filter compares
        ' MinutesItemTypeID as an integer.
        Dim item_type_filter As String = String.Format("MinutesItemTypeID = {0}", Enums.MinutesItemType.Speaker.ToString("d"))
        ' By Item, the speakers stand under the items they signed up for (SpeakerSignupPresenter's nodes): every item is refreshed.
        RefreshEntireTree(If(M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = Enums.SpeakerSignupAutofillDefault.ByItem, Nothing, item_type_filter))
    End Sub

    ''' <summary>
    ''' Builds a filter from the parents of the given items. For example, parents with IDs 5, 5 and
    ''' 9 give "ParentItemID in (5,5,9)"; the repeated ID is harmless inside IN.
    ''' </summary>
    Private Sub RefreshSpeakersInTree(items As IEnumerable(Of IOutlineItem)) _
            Implements IFormWithOutline.RefreshSpeakersInTree
        If items IsNot Nothing AndAlso items.Any Then
            Dim parent_ids = String.Join(",", (From x In items Where x.Parent IsNot Nothing Select ParentID = x.Parent.ID.ToString))
            ' The string is empty when every item is top-level. In that case, or when no items are
            ' passed, the tree is not refreshed at all.
            If parent_ids.Length > 0 Then
                Dim filter As String = String.Format("ParentItemID in ({0})", parent_ids)

                RefreshEntireTree(filter)
            End If
        End If
    End Sub

#Region "logic for SpeakerSignup Handler"


#End Region

    ''' <summary>
    ''' mLoading stays True while the grids are wired up, so handlers that check it, such as
    ''' splitTree_Move, skip their work until setup ends.
    ''' </summary>
    Protected Sub frmMinutes_Load(ByVal sender As Object, ByVal e As EventArgs)
        mLoading = True

        mSpeakerSignupGridHandler.SetupGrid(gridSpeakers)

        mTimeGridHelper.AttachEvents(gridTime, Me)

        RefreshEBToolbarButton()
        mLoading = False
    End Sub

#Region "Media Pane Logic"

    ''' <summary>
    ''' AddNewItem(type, False) may return Nothing. In that case a placeholder row is added with
    ''' type Speaker whatever type was requested, with -1 for SpeakerSignupID and ItemNum and the
    ''' title "Speaker".
    ''' </summary>
    Private Function AddNewOutlineItem(type As Enums.MinutesItemType) As IOutlineItem Implements IFormWithOutline.AddNewItem
        Dim sir As MinutesItemRow = AddNewItem(type, False)

        If sir Is Nothing Then
            sir = dsMain.MinutesItem.NewMinutesItemRow
            sir.MinutesItemTypeID = Enums.MinutesItemType.Speaker
            sir.SpeakerSignupID = -1
            sir.ItemNum = -1

            sir.Title = "Speaker"

            dsMain.MinutesItem.AddMinutesItemRow(sir)
        End If
        GetTreeOutlineItems.ForceRefresh() ' the outline takes the new row, as the wizard's AddNewItem refreshes it: Auto-Fill All finds the speakers' section it has just added

        ' The row is returned wrapped as an IOutlineItem, so callers of the outline interface
        ' never see the MinutesItemRow directly.
        Return AgendaItemWrapperUtil.Wrap(sir)
    End Function

    ''' <summary>
    ''' Only SpeakerSignup changes are handled here. The typed dataset is refreshed before the tree,
    ''' so the tree reads the new rows. When a speaker-queue sync helper exists, it is flagged to
    ''' sync from the speaker list.
    ''' </summary>
    Private Overloads Sub OnDataChanged(ParamArray tables() As MinuteTraqMisc.Enums.M2Table) Implements IWithLegacyDataset.OnDataChanged
        If tables.Contains(MinuteTraqMisc.Enums.M2Table.SpeakerSignup) Then
            mSpeakerSignupHandler.RefreshTypedDataset(dsMain)

            If mSpeakerQueueSyncHelper IsNot Nothing Then
                mSpeakerQueueSyncHelper.SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.SpeakerList)
            End If

            RefreshTreeForSpeakers()
        End If
    End Sub


    Private ReadOnly Property CurrentItem As IOutlineItem Implements IFormWithOutline.CurrentItem
        Get
            Return mCurrentItem
        End Get
    End Property


    ''' <summary>
    ''' The Tree Icon number for a Speaker
    ''' </summary>
    Private ReadOnly Property GetTreeIconSpeaker() As Integer Implements IFormWithOutline.TreeIconSpeaker
        Get
            ' These icon numbers index the tree's image list: 12 for a speaker, 14 for an approved
            ' request and 13 for a disapproved one. IterateNodes uses 15 for large items.
            Return 12
        End Get
    End Property


    ''' <summary>
    ''' The Tree Icon number for an approved Speaker Request
    ''' </summary>
    Private ReadOnly Property GetTreeIconSpeakerApproved() As Integer Implements IFormWithOutline.TreeIconSpeakerApproves
        Get
            Return 14
        End Get
    End Property


    ''' <summary>
    ''' The Tree Icon number for a disapproved Speaker Request
    ''' </summary>
    Private ReadOnly Property GetTreeIconSpeakerDisapproves() As Integer Implements IFormWithOutline.TreeIconSpeakerDisapproves
        Get
            Return 13
        End Get
    End Property


    Private ReadOnly Property IsMinutesPublished() As Boolean
        Get
            ' The minutes count as published only when a WebUpload time is set and is not later
            ' than now. A future upload time, or no record at all, gives False.
            Return moRecord IsNot Nothing AndAlso Not moRecord.IsWebUploadNull AndAlso moRecord.WebUpload <= Date.Now
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Connect to tallerio platform to make sure that we have an available connection.
    ''' </summary>
    Public Sub ConnectGPClient()
        ' The client is created once and reused by later syncs and downloads on this form; it
        ' throws the misconfiguration message when no Tallerio settings are loaded.
        If moGPClient Is Nothing Then
            If Main.App.TallerioSystemSettings Is Nothing Then
                Throw New Exception(msMisconfigurationError)
            End If

            ' moGPClient is assigned only after CreateAndConnect returns. If the connection fails,
            ' the field stays Nothing and the next call tries again.
            moGPClient = GPDataClient.CreateAndConnect(Main.App.TallerioSystemSettings.TallerioPlatformHost, Main.App.TallerioSystemSettings.MemaPresharedKey, Main.App.TallerioSystemSettings.MemaPresharedKeyType)
        End If
    End Sub


    ''' <summary>
    ''' Begin synchronizing this minutes with Tallerio Platform if Minutes integration is available
    ''' </summary>
    ''' <remarks>
    ''' The Sync is ran asynchronously with the SyncMinutesWithTallerioPlatform worker method
    ''' which can be cancelled safely in the BackgroundWorkerWithProgress progress forms.
    ''' </remarks>
    Private Sub SyncMinutesWithTallerioPlatform()
        ' Errors raised while setting up or showing the dialog reach ExBox here. Errors inside the
        ' sync itself are caught in the worker overload and reported as progress instead.
        Try
            If Main.App.TallerioPlatformIntegrationEnabled Then
                Dim w As New BackgroundWorkerWithProgress(Nothing)
                ' The DoWork lambda runs on the worker thread. The 2-second sleep after the sync
                ' delays the worker's completion by that amount.
                AddHandler w.DoWork, Sub(sender, a)
                                         Dim worker As BackgroundWorkerWithProgress = CType(sender, BackgroundWorkerWithProgress)
                                         SyncMinutesWithTallerioPlatform(worker)
                                         Threading.Thread.Sleep(2000)
                                     End Sub


                Dim frmProgress As New frmGPProgress("Publishing Minutes to Tallerio Platform ...", w, 2, 10)
                ' ShowDialog blocks this method until the progress dialog closes.
                frmProgress.ShowDialog(Me)


            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, "An error occurred while initiating the sync: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Synchronizes this minutes with Tallerio Platform by sending appropriate message to the queue
    ''' </summary>
    Private Sub SyncMinutesWithTallerioPlatform(ByVal worker As BackgroundWorkerWithProgress)
        ' Runs on the worker thread. Connecting comes first because the transfer utility is built
        ' around moGPClient.
        Try
            worker.ReportProgress("Connecting to Tallerio Platform")
            ConnectGPClient()

            ' The transfer utility combines the local data client, the connected moGPClient and
            ' the data layer's temp path. It relays its own progress messages through the handler
            ' below.
            Dim dataClient = New MinutetraqDataClient.MTDataClient(Main.ClientMasterData, Main.Data)
            Dim transferUtil As New MinutetraqGPTransferUtility.MTGPTransferUtility(dataClient, moGPClient, Main.Data.TempPath)

            AddHandler transferUtil.RaiseProgressChangedEvent, Sub(s, e)
                                                                   ' no need for total progress here since WorkerProgress doesn't
                                                                   ' share anything with the passed in parameters
                                                                   worker.ReportProgress(e.Message, Nothing, 0, 0, 0)
                                                               End Sub

            transferUtil.OneWaySyncMeetingAndMinutesToEventAndClip(moRecord.MinutesID, 0, False)

        Catch ex As Exception
            ' Exceptions are not rethrown out of DoWork. They are sent on the worker's progress
            ' channel as RunException along with a message.
            worker.ReportProgress(New BackgroundWorkerWithProgress.WorkerProgress() With {
                                  .ProgressMessage = "An error occurred while synchronizing the Minutes with Tallerio Platform: " & ex.Message,
                                  .RunException = ex})
        End Try
    End Sub


    ''' <summary>
    ''' The downloading flag covers the whole operation, including the modal dialog. It is cleared
    ''' after the Try block, so it is reset both on success and after ExBox reports an error.
    ''' </summary>
    Private Sub DownloadTallerioVideoAndOpen()
        mCurrentlyDownloadingTallerioVideo = True
        Try
            If Main.App.TallerioPlatformIntegrationEnabled Then
                Dim w As New BackgroundWorkerWithProgress(Nothing)
                Dim frmProgress As New frmGPProgress("Downloading video from Tallerio Platform ...", w, 2, 10)

                AddHandler w.DoWork, Sub(sender, a)
                                         Dim worker As BackgroundWorkerWithProgress = CType(sender, BackgroundWorkerWithProgress)
                                         DownloadTallerioVideoAndOpen(worker, a)
                                         Threading.Thread.Sleep(2000)
                                     End Sub

                ' The worker sets e.Result to the cached file path only when a clip was found and
                ' stored. After a caught error the Result stays Nothing and no viewer opens. The
                ' viewer also opens only if the file exists on disk.
                AddHandler w.RunWorkerCompleted,
                    Sub(sender, e)
                        If e IsNot Nothing AndAlso e.Result IsNot Nothing Then
                            Dim ResultFileName As String = e.Result.ToString
                            If IO.File.Exists(ResultFileName) Then
                                Main.App.MainForm.OpenMediaViewerForLocalFile(ResultFileName, 0, MediaViewerMode.SideBar)
                            End If
                        End If
                    End Sub

                frmProgress.ShowDialog(Me)

            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, "An error occurred while downloading the video: " & ex.Message)
        End Try

        mCurrentlyDownloadingTallerioVideo = False
    End Sub


    ''' <summary>
    ''' Downloads the corresponding video from Tallerio Platform as part of active sync
    ''' </summary>
    Private Sub DownloadTallerioVideoAndOpen(ByVal worker As BackgroundWorkerWithProgress, ByVal a As System.ComponentModel.DoWorkEventArgs)
        ' Lookup order is as follows. First the clip recorded in the sync details is fetched by
        ' its ID. If there is none, or it cannot be fetched, the synced event is fetched and a
        ' clip is searched for by the event's folder and UID. If neither step gives a clip, an
        ' exception is thrown and the catch below turns it into a progress report.
        Try

            worker.ReportProgress("Connecting to Tallerio Platform")
            ConnectGPClient()

            Dim dataClient = New MinutetraqDataClient.MTDataClient(Main.ClientMasterData, Main.Data)
            Dim clipToDownload As Tallerio.MediaManager.SDK.ClipData = Nothing

            worker.ReportProgress("Checking if event/clip are synced")
            Dim syncDetails = dataClient.GetMeetingSyncDetails(moMeeting.MeetingID)

            If syncDetails IsNot Nothing AndAlso syncDetails.ClipSyncDetails IsNot Nothing Then
                worker.ReportProgress("Retrieving details of synced clip " & syncDetails.ClipSyncDetails.GPRemoteID)
                ' GPRemoteID is converted with CInt, so a value that cannot be read as an integer
                ' throws and ends in the catch.
                clipToDownload = moGPClient.GetClipByID(CInt(syncDetails.ClipSyncDetails.GPRemoteID))
                If clipToDownload Is Nothing Then
                    worker.ReportProgress("Failed to retrieve details of synced clip " & syncDetails.ClipSyncDetails.GPRemoteID)
                End If
            End If

            ' The test that clipToDownload is still Nothing makes the event route a fallback only.
            If syncDetails IsNot Nothing AndAlso syncDetails.EventSyncDetails IsNot Nothing AndAlso clipToDownload Is Nothing Then
                worker.ReportProgress("Retrieving details of synced event " & syncDetails.EventSyncDetails.GPRemoteID)
                Dim eventDetails As Tallerio.MediaManager.SDK.EventData = moGPClient.GetEventByID(CInt(syncDetails.EventSyncDetails.GPRemoteID))
                If eventDetails Is Nothing Then
                    worker.ReportProgress("Failed to retrieve details of synced event " & syncDetails.EventSyncDetails.GPRemoteID)
                Else
                    clipToDownload = moGPClient.SearchForClipByEventUID(eventDetails.FolderID, eventDetails.UID)
                End If
            End If

            If clipToDownload Is Nothing Then
                Throw New Exception("No tallerio video could be found for this meeting.")
            End If

            ' The cache path is keyed on the clip ID and the extension of the clip's original file
            ' name. A clip that has been downloaded once is then reused on later opens without
            ' another download.
            Dim newlyCachedPath As String = Main.Data.GetCachedFilePath(DataFileType.TallerioVideo, clipToDownload.ID, Path.GetExtension(clipToDownload.FileName))
            If (File.Exists(newlyCachedPath)) Then
                worker.ReportProgress("Found previously downloaed file")
            Else
                ' The download goes to a randomly named temp file and is moved into place only
                ' after DownloadClipByID returns. A download that fails partway therefore never
                ' leaves a file at the cached path that the File.Exists check relies on.
                Dim tempWorkPath As String = Main.Data.GetTempWorkFilePath(Path.GetRandomFileName)

                ' set the progress bar to mark this as data transfer with progress data for "Total Bytes Transferred" info
                Dim progressStep As Integer = 0
                ' Progress is reported as step 0 of 5, with the byte counts taken from
                ' e.NewProgress and e.NewTotal. The "N0" format adds group separators, so 1234567
                ' is shown as 1,234,567 in an English culture.
                Dim progressStepCount As Integer = 5
                AddHandler moGPClient.ProgressChanged,
                        Sub(s, e)
                            worker.ReportProgress("Bytes Transferred: " & e.NewProgress.ToString("N0"), Nothing, progressStep, progressStepCount, e.NewProgress, e.NewTotal)
                        End Sub

                moGPClient.DownloadClipByID(clipToDownload.ID, tempWorkPath)

                ' the temp path is a random name and may not have an extension, so change it to a more recognizable value
                Util.MoveFile(tempWorkPath, newlyCachedPath, True)
            End If

            ' When no DoWorkEventArgs is passed, the path is not returned anywhere.
            If a IsNot Nothing Then
                a.Result = newlyCachedPath
            End If
        Catch ex As Exception
            worker.ReportProgress(New BackgroundWorkerWithProgress.WorkerProgress() With {
                                          .ProgressMessage = "An error occurred while retrieving video from Tallerio Platform: " & ex.Message,
                                          .RunException = ex})
        End Try

    End Sub

    ''' <summary>
    ''' Force an update to the Total Meetng Time string.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshTimeDimensionTotalLabels() Implements ITimestamperForm.RefreshTimeDimensionTotalLabels
        ' A total of zero or less means there is no timeline yet, so the label becomes a prompt
        ' instead of a time range.
        If (TotalMeetingTimeMinutes <= 0) Then
            lblMeetingTime.Text = "Click for Meeting Timeline"
            Return
        End If

        ' The end time is the meeting date plus TotalMeetingTime seconds. For example, a 9:00 AM
        ' start with 5400 seconds shows "9:00 AM to 10:30 AM", followed by Util.Duration's text in
        ' brackets.
        Dim sc As DateTime = moRecord.MeetingRowByMeetingMinutes.MeetingDate
        Dim ec As DateTime = sc.AddSeconds(TotalMeetingTime)

        ' Use the total meeting's start time
        lblMeetingTime.Text = sc.ToString("h:mm tt") & " to " & ec.ToString("h:mm tt") & "  [" & Util.Duration(sc, ec, True) & "]"
    End Sub

    Private ReadOnly Property TimestamperIsDisposed As Boolean Implements ITimestamperForm.IsDisposed
        Get
            ' Maps the interface's IsDisposed onto the base Form's IsDisposed.
            Return MyBase.IsDisposed
        End Get
    End Property

    Private ReadOnly Property AreMediaPointsLocked As Boolean
        Get
            ' Gives False while mTimeGridHelper has not been created.
            Return mTimeGridHelper IsNot Nothing AndAlso
                    mTimeGridHelper.AreMediaPointsLocked
        End Get
    End Property

    ''' <summary>
    ''' These interface members unwrap the IOutlineItem into its MinutesItemRow and call the
    ''' row-based overloads. DuplicateItem then wraps the copy again.
    ''' </summary>
    Private Function CanDuplicateItem(item As IOutlineItem) As Boolean Implements ITimestamperForm.CanDuplicateItem
        Return CanDuplicateItem(AgendaItemWrapperUtil.AsMinutesItem(item))
    End Function

    Private ReadOnly Property TimestamperDataset As M2Common.DB Implements ITimestamperForm.Dataset
        Get
            Return Me.dsMain
        End Get
    End Property

    Private Property DisableTreeRefreshes As Boolean Implements ITimestamperForm.DisableTreeRefreshes
        Get
            Return mfDisableTreeRefreshes
        End Get
        Set(value As Boolean)
            ' The flag is only stored here and is read by the code that performs tree refreshes.
            mfDisableTreeRefreshes = value
        End Set
    End Property

    Private Function DuplicateItem(item As IOutlineItem) As IOutlineItem Implements ITimestamperForm.DuplicateItem
        Return AgendaItemWrapperUtil.Wrap(DuplicateItem(AgendaItemWrapperUtil.AsMinutesItem(item)))
    End Function

    Private ReadOnly Property IsTranscribing As Boolean Implements ITimestamperForm.IsTranscribing
        Get
            Return mTimeGridHelper IsNot Nothing AndAlso
                   mTimeGridHelper.Transcribing
        End Get
    End Property

    Private ReadOnly Property TimestamperMediaTranscript As ElteVia.PresentationModels.TranscriptModels.TranscriptView Implements ITimestamperForm.MediaTranscript
        Get
            Return MediaTranscript
        End Get
    End Property

    Private ReadOnly Property TimestamperMeetingMedia As ElteVia.PresentationModels.MediaModels.MediaRecordingView Implements ITimestamperForm.MeetingMedia
        Get
            Return MeetingMedia
        End Get
    End Property

    Private ReadOnly Property MinutesRow As MinutesRow Implements ITimestamperForm.MinutesRow
        Get
            Return Me.moRecord
        End Get
    End Property

    Public Function GetAttendance() As AttendanceRow() Implements IEBVoteRefresher.GetAttendance
        ' Selects the Attendance rows whose MeetingID matches the loaded meeting and returns them
        ' as typed rows.
        Return dsMain.Attendance.Select("MeetingID=" & moMeeting.ID).Cast(Of AttendanceRow).ToArray
    End Function

    ''' <summary>
    ''' Quickly and efficiently cancels an already saved/created branded Minutes which has not had any
    ''' items added.
    ''' </summary>
    ''' <param name="request">CancelMeetingRequestView details</param>
    ''' <remarks></remarks>
    Public Sub CancelMeeting(request As ElteVia.Models.PresentationModels.MeetingModels.CancelMeetingRequestView) Implements IMeetingCancelInterop.CancelMeeting
        ' AutoFill runs before the item rows are read, so any rows it adds are included in the
        ' cancellation loop.
        AutoFill()

        ' Change all minuteitems to be cancelled if a "cancel" or "no quorum" vote result
        Dim minutesItemCollection = moRecord.GetMinutesItemRows()

        Dim cnt As Integer
        ' The progress percentage is cnt divided by the item count, times 100. For example, item 3
        ' of 8 gives 37.5, which CInt rounds to 38. The division only runs inside the loop, so an
        ' empty collection never divides by zero.
        For Each itm In minutesItemCollection
            cnt += 1

            ' Remove Votes depending on flag passed
            If request.OverwriteVotes Then
                ' Clearing VoteResultID first makes the IsVoteResultIDNull check below true. With
                ' OverwriteVotes every item gets the cancelled result; without it, only items that
                ' had no result do.
                itm.SetVoteResultIDNull()

                Dim voteCollection = itm.GetMinutesItemVoteRows()
                For Each oVote In voteCollection
                    oVote.Delete()
                Next
            End If

            ' Only reset Vote Result if not set
            If itm.IsVoteResultIDNull() Then
                Dim voteResult = Main.Data.Cache.Util.GetVoteResultCancelled(itm)
                ' When the cache returns no cancelled result, the item keeps its null result but
                ' is still validated. NextMeetingID is carried over only for routings other than
                ' NoReconsideration.
                If (voteResult IsNot Nothing) Then
                    itm.VoteResultID = voteResult.VoteResultID
                    If (voteResult.VoteResultRoutingID <> M2Common.VoteResultRouting.NoReconsideration) Then
                        itm.NextMeetingID = request.NextMeetingID
                    End If
                End If

                ValidateItem(itm, True, Nothing)
            End If

            Main.App.MainForm.ProgressJobUpdate("Cancelling Items...",
                                                CInt((cnt / minutesItemCollection.Length) * 100))

        Next

        ' Cancelled Meeting
        moRecord.MeetingRowByMeetingMinutes.MeetingStatusID = Enums.MeetingStatus.Cancelled

        ' Set Floor to Reset Validation
        Dim cache = TreeValidationCache.CreatePopulatedCache(moRecord.MinutesID, dsMain)
        ' The validation cache is built after every item and the meeting status have been changed,
        ' so this whole-minutes validation sees the final state.
        ValidateItem(cache)

        ' Show Meeting as Cancelled
        lblMeetingCancelledAlert.Visible = True
        lblMeetingCancelledAlert2.Visible = True

        ' Cache Cancelled Details
        LegacyStorageHelper.StorePresentationModel(Of ElteVia.Models.PresentationModels.MeetingModels.CancelMeetingRequestView)(dsMain, request, "CancelMeetingInfo")

        ' Don't Allow Editing of Attendance
        For Each col In gridAttendance.DisplayLayout.Bands(0).Columns
            ' Every column of the attendance grid's first band switches to row selection without
            ' editing.
            col.CellClickAction = CellClickAction.RowSelect
            col.CellActivation = Activation.NoEdit
        Next

    End Sub

    Private Sub frmMinutes_LocationChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub cboVoteResultID_BeforeDropDown(sender As Object, e As CancelEventArgs) Handles cboVoteResultID.BeforeDropDown
        Dim combo As ComboTextBox = DirectCast(sender, ComboTextBox)
        ' The dropdown width is recomputed from the combo's contents each time the list opens.
        combo.DropDownListWidth = InfragisticsUtil.DropDownWidth(combo)
    End Sub

    Private Sub splitTree_Move(sender As Object, e As EventArgs)
        ' Moves that happen while the form is loading do not resize the editor.
        If mLoading Then
            Exit Sub
        End If

        AutoSizeEditor()
    End Sub

    Private Sub cboNextMeetingID_BeforeDropDown(sender As Object, e As CancelEventArgs) Handles cboNextMeetingID.BeforeDropDown
        Dim combo As ComboTextBox = DirectCast(sender, ComboTextBox)
        combo.DropDownListWidth = InfragisticsUtil.DropDownWidth(combo)
    End Sub

#Region "Handle Includes/Excludes from attachments"

    ''' <summary>
    ''' The estimate is 200,000 for each title-page item plus mTotalSize. For example, two title
    ''' pages and 1,500,000 bytes of attachments give 1,900,000. With no record the result is 0.
    ''' </summary>
    Private Function GetEstimatedPacketSize() As Long
        Dim total As Long = 0

        ' If we haven't done it already
        If (moRecord IsNot Nothing AndAlso
            total = 0) Then
            ' Make a WAG @ Minutes Title Page size
            For Each itemRow In moRecord.GetMinutesItemRows()
                If itemRow.MinutesItemTypeID = Enums.MinutesItemType.MinutesTitlePage Then
                    total += 200000 ' Arbitrary estimate of size (200k).
                End If
            Next
            total += mTotalSize ' Add in attachment sizes
        End If

        Return total
    End Function

    Public Sub ShowLargeItems()

        ' The tree is collapsed first, so only the large nodes end up brought into view.
        treeMain.CollapseAll()

        For Each node In treeMain.Nodes
            IterateNodes(node)
        Next

    End Sub

    Private Sub IterateNodes(node As UltraTreeNode)
        ' A node that IsLarge reports is scrolled into view and has its left icons replaced by
        ' icon 15. The recursion continues into its children either way.
        If (IsLarge(node)) Then
            node.BringIntoView(True)
            node.LeftImages.Clear()
            node.LeftImages.Add(15)
        End If

        For Each nodeChild In node.Nodes
            IterateNodes(nodeChild)
        Next

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ShowLargeItems()
    End Sub


#End Region

#Region "cache classes"

    Partial Public Class TreeValidationCache
        ''' <summary>
        ''' Maps each section or subsection MinutesItemID to the list of its child rows for one
        ''' minutes record. The constructor is private, so instances are created through
        ''' CreatePopulatedCache.
        ''' </summary>
        Private _minutesID As Integer
        Private _sectionChildren As Dictionary(Of Long, List(Of MinutesItemRow))

        Private Sub New(minutesID As Integer, ds As DB)
            _minutesID = minutesID
            _ds = ds
            _sectionChildren = New Dictionary(Of Long, List(Of MinutesItemRow))
        End Sub

        ''' <summary>
        ''' Returns Nothing, not an empty list, for IDs that are not sections or subsections of this
        ''' minutes. Callers must test for Nothing.
        ''' </summary>
        Public Function GetSectionChildren(ByVal minutesItemID As Long) As List(Of MinutesItemRow)
            Dim rows As List(Of MinutesItemRow) = Nothing

            If _sectionChildren.ContainsKey(minutesItemID) Then
                rows = _sectionChildren(minutesItemID)
            End If

            Return rows
        End Function

        ''' <summary>
        ''' This functions populates the SectionChildren list with the Section's children (Anythign in between it's
        ''' section heading and the next section heading (or the last item before that.  
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub PopulateSectionChildren()
            ' Only Section and SubSection rows of this minutes become keys. Dictionary.Add throws
            ' on a repeated key, which holds here because MinutesItemID identifies a single row in
            ' the table.
            Dim drs As DataRow() = _ds.MinutesItem.Select(String.Format("MinutesID = {0} and MinutesItemTypeID in ({1},{2})", _minutesID, Enums.MinutesItemType.Section.ToString("d"), Enums.MinutesItemType.SubSection.ToString("d")))
            For Each dr As MinutesItemRow In drs
                _sectionChildren.Add(dr.MinutesItemID, GetChildrenIDs(dr.MinutesItemID))
            Next

        End Sub
    End Class

#End Region

End Class
End Namespace

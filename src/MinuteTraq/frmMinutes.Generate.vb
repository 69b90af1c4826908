' Runs the minutes form's three side grids (resolutions, public hearings, other minutes) and the
' minutes generation. The grids filter and colour their rows, and they feed the outline tree by
' drag or double-click. Generate asks for parameters and stamps the finalize and web-upload fields
' on moRecord. It then loads templates, documents, snapshots, attachments, communications and
' accepted minutes into dsMain, and runs the Word and/or PDF build steps. The Retrieve methods
' read moGenerateParameters, so FillGenerationParameters must run before FillCaches. Option
' Compare Text makes string comparisons such as sMeetingFilter = "0" or FileFormat = "DOCX" ignore
' case.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports System.Windows.Forms
Imports System.Collections.Generic

Imports MinuteTraq.MTCUtil
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
Imports MinuteTraq.MTCUtil.InfragistsDataUtil
Imports Infragistics
Imports Aspose.Words
Imports Aspose.Words.Drawing
Imports MinutetraqDataClient
Imports TalraLix

Imports System.Linq
Imports System.Data


Imports M2Common.DB_1_0
Imports TemplateSetDocType = M2Common.TemplateSetDocType
Imports BuildSteps = TalraLix.GenerateBuildSteps

Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop

    ''' <summary>
    ''' Before the drag starts, clears the tree selection and the section flag. The drag data is the
    ''' grid's selected-rows collection, offered as a copy.
    ''' </summary>
    Private Sub gridResolutions_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridResolutions.SelectionDrag
        Me.treeMain.SelectedNodes.Clear()
        Me.mfSectionSelected = False

        gridResolutions.DoDragDrop(gridResolutions.Selected.Rows, DragDropEffects.Copy)
    End Sub
    ''' <summary>
    ''' Decides whether a resolution row stays visible. Some cases exit early without touching
    ''' RowFilteredOut, and the row then keeps whatever state the grid gave it.
    ''' </summary>
    Private Sub gridResolutions_FilterRow(ByVal sender As Object, ByVal e As FilterRowEventArgs) Handles gridResolutions.FilterRow
        Try
            Dim sStatus As String = M2Common.Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterStatus.Value)
            ' The status option value is a "start-end" pair of status IDs, e.g. "20-110" gives
            ' iStart 20 and iEnd 110. A value with no hyphen makes Substring throw, and the catch
            ' below absorbs it.
            Dim iStart As Integer = M2Common.Util.TryParseInteger(sStatus.Substring(0, sStatus.IndexOf("-")), 0)
            Dim iEnd As Integer = M2Common.Util.TryParseInteger(sStatus.Substring(sStatus.IndexOf("-") + 1), 0)
            ' Meeting option index 0 applies the meeting-group check further down. Index 1 and
            ' above also lets resolutions linked to this specific meeting through, and index 2 and
            ' above skips the group check.
            Dim fFilterByCurrentMeetingGroupParentID As Boolean = Main.App.MainForm.optResolutionFilterMeeting.CheckedIndex >= 2
            Dim fIncludeSpecificMeeting As Boolean = Main.App.MainForm.optResolutionFilterMeeting.CheckedIndex >= 1

            Dim sMeetingFilter As String = M2Common.Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterMeeting.Value)
            ' The resolution ID is read from the first cell by index. A null cell becomes 0, which
            ' matches no row.
            Dim Res As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(M2Common.Util.NzL(e.Row.Cells(0).Value, 0))
            If Res Is Nothing OrElse moRecord Is Nothing Then Exit Sub

            If Not GetMinutesItem(Res) Is Nothing Then 'Always allow resolutions that have lines to view
                Exit Sub
            End If

            ' A resolution linked to this meeting passes once it reaches the starting status, even
            ' if its status is above iEnd.
            Dim fAllowSpecificMeetingForUnlinked As Boolean = Main.Data.Cache.Util.IsResolutionForMeeting(Res, moRecord.MeetingID, fIncludeSpecificMeeting)
            If fAllowSpecificMeetingForUnlinked AndAlso (Res.ResolutionStatusID >= iStart) Then 'Include resolutions linked to this meeting (by specific meeting nav menu selection) regardless of status
                Exit Sub
            End If

            ' The checks run in a fixed order: meeting group, status range, missing meeting, then
            ' the meeting filter. The first failing check hides the row.
            If Not fFilterByCurrentMeetingGroupParentID AndAlso Not Res.MeetingGroupID = CurrentMeetingGroupID Then 'Filter by whether the resolution is in the list for the subcommission selector
                e.RowFilteredOut = True
                Exit Sub
            ElseIf Res.ResolutionStatusID < iStart OrElse Res.ResolutionStatusID > iEnd Then 'Filter by whether the resolution's status is within the current filter values
                e.RowFilteredOut = True
                Exit Sub
            ElseIf (Res.IsMeetingIDNull) Then
                e.RowFilteredOut = True
                Exit Sub
            ElseIf sMeetingFilter = "0" Then 'Specific Meeting Filter
                If Res.MeetingID <> moRecord.MeetingID Then
                    e.RowFilteredOut = True
                    Exit Sub
                End If
            Else 'Status or meeting type filter
                ' Otherwise the meeting option value is also a "start-end" pair, this time of
                ' meeting status IDs. For example, "10-30" hides a resolution whose meeting has
                ' status 40.
                Dim iMeetingStatusIDStart, iMeetingStatusIDEnd As Integer
                iMeetingStatusIDStart = M2Common.Util.TryParseInteger(sMeetingFilter.Substring(0, sMeetingFilter.IndexOf("-")), 0)
                iMeetingStatusIDEnd = M2Common.Util.TryParseInteger(sMeetingFilter.Substring(sMeetingFilter.IndexOf("-") + 1), 0)

                Dim Meeting As DB_1_0.MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(Res.MeetingID)
                If Meeting Is Nothing Then Exit Sub
                If Meeting.MeetingStatusID < iMeetingStatusIDStart OrElse Meeting.MeetingStatusID > iMeetingStatusIDEnd Then
                    e.RowFilteredOut = True
                    Exit Sub
                End If
            End If

            ' Set explicitly so that a row hidden by an earlier filter pass can reappear.
            e.RowFilteredOut = False
        Catch ex As Exception
            'Just eat up errors in this handler to prevent lockup :)
        End Try

    End Sub

    ''' <summary>
    ''' Fills and colours a resolution row. It needs a DataView of tagged agenda items sorted by
    ''' ResolutionID and reuses _ResDataViewCache when a caller has already built one.
    ''' </summary>
    Private Sub gridResolutions_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridResolutions.InitializeRow
        Try
            Dim fTempDataView As Boolean = _ResDataViewCache Is Nothing
            If fTempDataView Then
                _ResDataViewCache = New DataView(dsMain.AgendaItem, "TagID IS NOT NULL", "ResolutionID ASC", DataViewRowState.CurrentRows)
            End If

            MTCUtil.InfragistsDataUtil.UltraGrid_FillResolutionRow(gridResolutions, dsMain, e.Row, _ResDataViewCache)
            ' Only a view created here is discarded, so a cache set up by the caller survives
            ' across many rows.
            If fTempDataView Then
                _ResDataViewCache = Nothing
            End If

            Dim Res As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(M2Common.Util.NzL(e.Row.Cells("ResolutionID").Value, 0))
            If Res Is Nothing Then Exit Sub
            UltraGrid_ColorMinutesItemRow(Res, moRecord.MinutesID, moRecord.MeetingID, dsMain, e.Row)

        Catch ex As Exception
            'Just eat up errors in this handler to prevent lockup :)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the first selected row's resolution, or Nothing when no row is selected.
    ''' </summary>
    Private Function GetSelectedResolutionFromGrid() As M2Common.DB_1_0.ResolutionRow
        If Me.gridResolutions.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.Resolution.FindByResolutionID(gridResolutions.Selected.Rows(0).Cells("ResolutionID").Value)
    End Function


    Private Sub gridPublicHearings_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridPublicHearings.AfterSelectChange
        RefreshMainForm()
    End Sub

    Private Sub gridPublicHearings_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridPublicHearings.DoubleClick
        Me.treeMain.SelectedNodes.Clear()
        ' A null target with OnNode position is passed to AddGridRowsToTree; the same call serves
        ' the minutes grid.
        AddGridRowsToTree(gridPublicHearings.Selected.Rows, Nothing, MTCUtil.DropLinePositionEnum.OnNode)
    End Sub
    Private Sub gridPublicHearings_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridPublicHearings.MouseDown
        MTCUtil.InfragisticsUtil.Grid_MouseDown(gridPublicHearings, e, False)

    End Sub
    Private Sub gridPublicHearings_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridPublicHearings.SelectionDrag
        Me.treeMain.SelectedNodes.Clear()
        Me.mfSectionSelected = False

        gridPublicHearings.DoDragDrop(gridPublicHearings.Selected.Rows, DragDropEffects.Copy)
    End Sub
    ''' <summary>
    ''' The Resolution column shows the originating resolution's year-number format. It falls back
    ''' to the raw ID when the resolution or its number is missing.
    ''' </summary>
    Private Sub gridPublicHearings_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPublicHearings.InitializeRow
        Dim OriginResolutionID As Long = M2Common.Util.NzL(e.Row.Cells("OriginResolutionID").Value, 0)
        If OriginResolutionID <> 0 Then
            Dim Res As DB_1_0.ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(OriginResolutionID)
            If Not Res Is Nothing AndAlso Not Res.IsResolutionNumNull Then
                e.Row.Cells("Resolution").Value = M2Common.Util.YearNumFormat(Res.ResolutionNum)
            Else
                e.Row.Cells("Resolution").Value = OriginResolutionID
            End If


            ' Colouring happens only inside the OriginResolutionID check, so hearings without an
            ' origin resolution keep the default appearance.
            Try
                Dim PH As M2Common.DB_1_0.PublicHearingRow = dsMain.PublicHearing.FindByPublicHearingID(M2Common.Util.NzI(e.Row.Cells("PublicHearingID").Value, 0))
                If PH Is Nothing Then Exit Sub
                UltraGrid_ColorMinutesItemRow(PH, moRecord.MinutesID, moRecord.MeetingID, dsMain, e.Row)

            Catch ex As Exception
                'Just eat up errors in this handler to prevent lockup :)
            End Try
        End If

    End Sub
    Private Function GetSelectedPublicHearingFromGrid() As DB_1_0.PublicHearingRow
        If Me.gridPublicHearings.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.PublicHearing.FindByPublicHearingID(gridPublicHearings.Selected.Rows(0).Cells("PublicHearingID").Value)
    End Function

    Private Sub gridMinutes_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridMinutes.AfterSelectChange
        RefreshMainForm()
    End Sub
    Private Sub gridMinutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMinutes.DoubleClick
        Me.treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridMinutes.Selected.Rows, Nothing, MTCUtil.DropLinePositionEnum.OnNode)
    End Sub

    Private Sub gridMinutes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridMinutes.MouseDown
        MTCUtil.InfragisticsUtil.Grid_MouseDown(gridMinutes, e, False)
    End Sub
    Private Sub gridMinutes_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridMinutes.SelectionDrag
        Me.treeMain.SelectedNodes.Clear()
        Me.mfSectionSelected = False

        gridMinutes.DoDragDrop(gridMinutes.Selected.Rows, DragDropEffects.Copy)
    End Sub
    ''' <summary>
    ''' Shows the meeting type and colours the row. Green means the minutes are already an item
    ''' here. Royal blue means they qualify for auto-fill under the agency acceptance settings for
    ''' this meeting. Gray covers everything else.
    ''' </summary>
    Private Sub gridMinutes_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridMinutes.InitializeRow
        Try
            Dim MinutesRow As M2Common.DB_1_0.MinutesRow = Main.Data.Cache.Minutes.FindByMinutesID(M2Common.Util.NzI(e.Row.Cells("MinutesID").Value, 0))
            If MinutesRow Is Nothing Then Exit Sub
            e.Row.Cells("MeetingType").Value = MinutesRow.MeetingRowByMeetingMinutes.MeetingTypeRow.MeetingTypeName

            If GetMinutesItem(MinutesRow) IsNot Nothing Then
                e.Row.Appearance.ForeColor = Color.Green
            ElseIf Main.Data.Cache.Util.IsReadyForAutoFill(MinutesRow, moRecord.MeetingID, M2Common.Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceInclude, M2Common.Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceSameMeetingType) Then
                e.Row.Appearance.ForeColor = Color.RoyalBlue
            Else
                e.Row.Appearance.ForeColor = Color.Gray
            End If
        Catch ex As Exception
            'Just eat up errors in this handler to prevent lockup :)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other filter handlers, errors here are reported in a message box rather than
    ''' ignored.
    ''' </summary>
    Private Sub gridMinutes_FilterRow(ByVal sender As Object, ByVal e As FilterRowEventArgs) Handles gridMinutes.FilterRow
        Try
            Dim MinutesRow As M2Common.DB_1_0.MinutesRow = Main.Data.Cache.Minutes.FindByMinutesID(M2Common.Util.NzI(e.Row.Cells("MinutesID").Value, 0))
            If MinutesRow Is Nothing Then Exit Sub

            If Not GetMinutesItem(MinutesRow) Is Nothing Then 'Always show Minutes that have lines to view
                Exit Sub
            End If

            Dim meetingRow As DB_1_0.MeetingRow = MinutesRow.MeetingRowByMeetingMinutes

            ' Minutes of meetings held before the application live date are hidden. A missing
            ' meeting row skips this test.
            If meetingRow IsNot Nothing AndAlso meetingRow.MeetingDate < Main.Data.AgencySettings.ApplicationLiveDate Then
                e.RowFilteredOut = True
            Else
                ' Hides the minutes being edited and any minutes whose status lies outside 20–109.
                ' For example, status 20 and 109 stay visible, while 19 and 110 are hidden.
                e.RowFilteredOut = MinutesRow.MinutesID = moRecord.MinutesID OrElse MinutesRow.MinutesStatusID < 20 OrElse Not MinutesRow.MinutesStatusID < 110
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Filtering Minutes Acceptance Grid")
        End Try
    End Sub
    Private Function GetSelectedMinutesFromGrid() As M2Common.DB_1_0.MinutesRow
        If Me.gridMinutes.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.Minutes.FindByMinutesID(gridMinutes.Selected.Rows(0).Cells("MinutesID").Value)
    End Function

    ''' <summary>
    ''' The tool item's key is a TemplateUsageID. A non-numeric key is taken to mean no supplemental
    ''' templates exist.
    ''' </summary>
    Private Sub GenerateReport(ByVal oListToolItem As ListToolItem)
        If Not IsNumeric(oListToolItem.Key) Then
            MsgBox("There are no templates that are specified as supplemental reports. To use this feature, you must create a template and assign to it one or more additional usages.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim tmu As TemplateUsageRow = Main.Data.Cache.TemplateUsage.FindByTemplateUsageID(Integer.Parse(oListToolItem.Key))
        If tmu Is Nothing Then Exit Sub

        ' Fetches the template only when it is not already in the cache.
        If Main.Data.Cache.Template.FindByTemplateID(tmu.TemplateID) Is Nothing Then
            Main.Data.TemplateGet(tmu.TemplateID, "")
        End If

        Dim sWorkFile As String = Main.Data.CreateNewWorkFile(DataFileType.Minutes, moRecord.MinutesID, "doc")

        ProgressUpdate("Generating Minutes", -1)

        ' This is only a warning; generation still continues afterwards.
        If Not M2Common.Main.Master.AgencySettings.EnableFastGeneration Then
            MsgBox("Supplemental reports require that the Fast Generation feature is enabled. This setting can be actived from the Agency Settings screen.", MsgBoxStyle.Critical)
        End If
        ' Passing False skips the dialog and loads moGenerateParameters from the parameter form's
        ' defaults. The form is disposed at once. This must happen before FillCaches, because
        ' every Retrieve method reads those parameters.
        FillGenerationParameters(False).Item2.Dispose()

        FillCaches()

        M2Generator.GenerateSupplementalReport(New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)), sWorkFile, TemplateSetDocType.Minutes, tmu.TemplateID, tmu.ReportName, moRecord.MinutesID, dsMain)
    End Sub

    Private Sub Generate()
        ' Cleared so the Word window is maximized at the end only if something during this run
        ' sets the flag again.
        mfDocumentOpen = False
        Dim _result As Tuple(Of DialogResult, frmGenerateParameters) = FillGenerationParameters(True)
        Dim oDialogResult As DialogResult = _result.Item1
        Dim Params As frmGenerateParameters = _result.Item2
        ' The checkbox is read before Params is disposed, because the form cannot be used after
        ' Dispose.
        Dim fSaveOutlineBeforeGenerate As Boolean = Params.chkSaveOutlineBeforeGenerate.Checked
        Params.Dispose()

        Select Case oDialogResult
            Case DialogResult.OK 'The user clicked generate (DialogResult.Retry is the other option here)
                ' When the option is checked and MinutesItem or vote rows have changes (as
                ' HasChanges judges them with that column list), the record is saved first. Any
                ' result other than Yes cancels generation.
                If fSaveOutlineBeforeGenerate AndAlso ((M2Common.Util.HasChanges(dsMain.MinutesItem, "PageNum, PageNumAppendix, PageNumPublic, PageNumPublicAppendix, PageNumBoard, PageNumBoardAppendix, PageNumStaff, PageNumStaffAppendix, GUIExpanded") OrElse M2Common.Util.HasChanges(dsMain.MinutesItemVote, Nothing)) AndAlso SaveRecord(False) <> MsgBoxResult.Yes) Then
                    Exit Sub
                End If
                Try
                    Me.Cursor = Cursors.WaitCursor
                    Main.App.MainForm.ProgressJobStart()
                    WordUtil.GeneratingAgendaOrMinutes = True
                    Dim StartTime As Date = Now


                    ' Clears snapshot rows from earlier runs so that FillCaches reloads current
                    ' snapshots for this run.
                    dsMain.SnapshotUsage.Clear()
                    dsMain.Snapshot.Clear()
                    FillCaches()

                    ' WordUtil is shared state. Its template settings and generating flag last
                    ' only for this run and are reset in Finally.
                    WordUtil.TemplateSettings = moTemplateSettings

                    If oDialogResult = DialogResult.Yes OrElse oDialogResult = DialogResult.OK Then 'The user clicked generate (DialogResult.Retry is the other option here)
                        ' The Finalized time is set only the first time finalizing is chosen, and
                        ' is cleared when it is unchecked. Re-generating an already finalized
                        ' document keeps its original timestamp.
                        If moGenerateParameters.FinalizeDocument AndAlso moRecord.IsFinalizedNull Then
                            moRecord.Finalized = Now
                        ElseIf Not moGenerateParameters.FinalizeDocument AndAlso Not moRecord.IsFinalizedNull Then
                            moRecord.SetFinalizedNull()
                        End If

                        If moGenerateParameters.WebUpload AndAlso (moRecord.IsWebUploadNull OrElse moRecord.WebUpload <> moGenerateParameters.WebUploadDate) Then
                            moRecord.WebUpload = moGenerateParameters.WebUploadDate
                        ElseIf Not moGenerateParameters.WebUpload AndAlso Not moRecord.IsWebUploadNull Then
                            moRecord.SetWebUploadNull()
                        End If
                        ' CByte throws OverflowException for values outside 0–255, and the general
                        ' catch reports it.
                        moRecord.WebUploadVersions = CByte(moGenerateParameters.WebUploadVersions)

                    End If

                    ' BuildSteps is a flag set, so Word and PDF can both run in one pass. Each one
                    ' that runs updates Generated.
                    If (moGenerateParameters.BuildSteps And BuildSteps.Word) = BuildSteps.Word Then
                        GenerateWordMinutes()

                        moRecord.Generated = Now
                    End If

                    If (moGenerateParameters.BuildSteps And BuildSteps.PDFBuild) = BuildSteps.PDFBuild Then
                        GeneratePDFMinutes()

                        moRecord.Generated = Now
                    End If

                    ' Snapshot cleanup runs only after all build steps succeed.
                    Main.Data.CleanupMinutesSnapshots(dsMain, moGenerateParameters.BuildAppendixAny, moGenerateParameters.LegiFilesInAnyAppendix)
                    mLastGenerateError = String.Empty

                    MsgBox("The Minutes were successfully generated in " & M2Common.Util.Duration(StartTime, Now, False) & "." & vbCrLf & "Use the Open button on the toolbar to open the Minutes.", MsgBoxStyle.Information, "Minutes Generated")

                Catch ex As PDFPrinting.BatchTaskException
                    ' On failure, snapshot rows added during this run (still in the Added state)
                    ' are deleted so that a failed run leaves none behind. A BatchTaskException
                    ' gets a message built from its batch tasks.
                    For Each Shapshot As DB_1_0.SnapshotRow In dsMain.Snapshot.Select("", "").Cast(Of DB_1_0.SnapshotRow).ToArray
                        If Shapshot.RowState = DataRowState.Added Then
                            Shapshot.Delete()
                        End If
                    Next
                    mLastGenerateError = ex.Message
                    M2Common.ExUtil.ExBox(New Exception(Main.App.CustomizeBatchTaskExceptMessage(ex.BatchTasks, moRecord.MinutesID, dsMain, False), ex), "Error Generating Minutes")
                Catch ex As Exception
                    For Each Shapshot As DB_1_0.SnapshotRow In dsMain.Snapshot.Select("", "").Cast(Of DB_1_0.SnapshotRow).ToArray
                        If Shapshot.RowState = DataRowState.Added Then
                            Shapshot.Delete()
                        End If
                    Next
                    mLastGenerateError = ex.Message
                    M2Common.ExUtil.ExBox(ex, "Error Generating Minutes")
                Finally
                    ' Runs on success or failure, restoring the cursor, the progress display and
                    ' the shared WordUtil state.
                    Me.Cursor = Cursors.Default
                    Main.App.MainForm.ProgressJobStop()
                    WordUtil.GeneratingAgendaOrMinutes = False
                    WordUtil.TemplateSettings = Nothing
                End Try

            ' Abort exits before the Word maximize and the toolbar refresh.
            Case DialogResult.Abort 'The user clicked show large items
                ShowLargeItems()
                Exit Sub
        End Select

        If mfDocumentOpen Then
            Main.App.WordMaximize()
        End If

        RefreshToolbar()
    End Sub

    ''' <summary>
    ''' Returns the dialog result together with the parameter form, and the caller must dispose the
    ''' form. Word output is offered only when FileFormat is doc or docx. A null web-upload date is
    ''' passed as the default Date.
    ''' </summary>
    Private Function FillGenerationParameters(ByVal showPrompt As Boolean) As Tuple(Of DialogResult, frmGenerateParameters)
        Dim fWordInclude As Boolean = Not moRecord.IsFileFormatNull AndAlso (moRecord.FileFormat = "doc" Or moRecord.FileFormat = "docx")
        Dim dtWebUpload As Date
        If Not moRecord.IsWebUploadNull Then dtWebUpload = moRecord.WebUpload

        mEstPacketSize = GetEstimatedPacketSize()

        Dim Params As New frmGenerateParameters("Minutes", False, fWordInclude, Not moRecord.IsFinalizedNull, dtWebUpload, moRecord.WebUploadVersions, Me.NewMinutesItemsAdded, mLargeTotalSize, mLargeTotalCount, mEstPacketSize, False)

        ' Without a prompt the result is Yes. With a prompt, only Yes or OK copy the form's
        ' parameters into moGenerateParameters; any other result leaves the previous parameters in
        ' place.
        Dim oDialogResult As DialogResult = If(showPrompt, Params.ShowDialog(Me), DialogResult.Yes)
        If oDialogResult = DialogResult.Yes OrElse oDialogResult = DialogResult.OK Then
            moGenerateParameters = Params.GenerateParameters
        End If

        Return New Tuple(Of DialogResult, frmGenerateParameters)(oDialogResult, Params)
    End Function

    ''' <summary>
    ''' Snapshots are loaded before attachments because RetrieveAttachments checks each item's
    ''' snapshot to decide whether the attachment must be fetched.
    ''' </summary>
    Private Sub FillCaches()
        RetrieveTemplates()
        RetrieveDocuments()
        RetrieveSnapshots()
        RetrieveAttachments()
        RetrieveCommunications()
        RetrieveMinutesAcceptances()
    End Sub

    Private Sub RetrieveTemplates()
        ' A Static local keeps its value between calls on this form instance. It starts at 0, so
        ' the template set is fetched again only when the meeting's template set ID changes.
        Static iLoadedTemplateSetID As Integer
        Dim sList As String = String.Empty

        'This code block gets the templates IDs loaded
        ProgressUpdate("Retrieving Templates")
        miTemplateSetID = Main.Data.Cache.Util.GetTemplateSetID(moRecord.MeetingRowByMeetingMinutes, DefaultTemplateSets.Minutes)
        If miTemplateSetID <> iLoadedTemplateSetID Then 'Must load templates for a different template set.
            Main.Data.TemplateSetGet(miTemplateSetID, True)
            iLoadedTemplateSetID = miTemplateSetID
        End If
        moTemplateSettings = Main.Data.GetTemplateSetSettings(miTemplateSetID)

        ' Appendix templates for legislative file types are requested only when legislative files
        ' go into an appendix. Template IDs are gathered into one comma-led list for a single
        ' fetch.
        For Each Party As M2Common.DB_1_0.LegiFileTypeRow In Main.Data.Cache.LegiFileType
            If Not Party.IsAppendixTemplateIDNull Then
                If moGenerateParameters.LegiFilesInAppendix OrElse moGenerateParameters.LegiFilesInAppendixPublic Then
                    AppendTemplateIDIfNeeded(Party.AppendixTemplateID, 0, sList)
                End If
            End If
        Next

        If Not sList Is Nothing AndAlso sList.Length <> 0 Then
            MergeWithoutWorkingData(Main.Data.TemplateGet_FromIDList(sList))
        End If

    End Sub
    ''' <summary>
    ''' Adds ",id" to sCSV for each positive ID not yet in moRetrievedTemplates and records it
    ''' there. Templates fetched in earlier runs are therefore never requested again. For example,
    ''' Full 5 and Public 5 append ",5" once, and Public 0 is ignored.
    ''' </summary>
    Private Sub AppendTemplateIDIfNeeded(ByVal FullTemplateID As Integer, ByVal PublicTemplateID As Integer, ByRef sCSV As String)
        If FullTemplateID > 0 AndAlso Not moRetrievedTemplates.ContainsKey(FullTemplateID) Then
            sCSV &= "," & FullTemplateID
            moRetrievedTemplates.Add(FullTemplateID, FullTemplateID)
        End If
        If PublicTemplateID > 0 AndAlso PublicTemplateID <> FullTemplateID AndAlso Not moRetrievedTemplates.ContainsKey(PublicTemplateID) Then
            sCSV &= "," & PublicTemplateID
            moRetrievedTemplates.Add(PublicTemplateID, PublicTemplateID)
        End If
    End Sub

    Private ReadOnly Property CurrentResolutionIDCSV() As String
        Get
            ' Returns a CSV of the ResolutionIDs on this minutes' items, with rows lacking a
            ' resolution excluded by the filter. The attachment and communication properties below
            ' work the same way.
            Return M2Common.Util.CSV("ResolutionID", dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID & " AND ResolutionID Is Not Null"), Nothing)
        End Get
    End Property

    Private ReadOnly Property CurrentAttachmentIDCSV() As String
        Get
            Return M2Common.Util.CSV("AttachmentID", dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID & " AND AttachmentID Is Not Null"), Nothing)
        End Get
    End Property
    Private ReadOnly Property CurrentCommunicationCSV() As String
        Get
            Return M2Common.Util.CSV("CommunicationID", dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID & " AND CommunicationID Is Not Null"), Nothing)
        End Get
    End Property


    Private Sub RetrieveDocuments()
        ProgressUpdate("Retrieving Documents & Data")

        Dim sList As String = CurrentResolutionIDCSV
        If Not sList Is Nothing AndAlso sList.Length <> 0 Then
            MergeWithoutWorkingData(Main.Data.ResolutionGet_FromIDList(sList))
        End If
    End Sub

    ''' <summary>
    ''' Only runs when an appendix is built. It fetches only attachments whose existing snapshot
    ''' cannot be reused.
    ''' </summary>
    Private Sub RetrieveAttachments()
        If moGenerateParameters.BuildAppendixAny Then
            ProgressUpdate("Retrieving Attachments")

            'Only get attachments that do not have a snapshot
            Dim liAttachmentRowsToGet As New List(Of DB_1_0.AttachmentRow)
            For Each ar As DB_1_0.AttachmentRow In dsMain.Attachment.Select(M2Common.Util.SQLIn("AttachmentID", dsMain.MinutesItem, "MinutesID=" & moRecord.MinutesID & " AND AttachmentID Is Not Null"))

                ' Finds this minutes' item for the attachment. An attachment without a current
                ' item is skipped rather than fetched.
                Dim Item As DB_1_0.MinutesItemRow = M2Common.Util.FindRowT(Of DB_1_0.MinutesItemRow)(dsMain.MinutesItem, "MinutesID=" & moRecord.MinutesID & " AND AttachmentID=" & ar.AttachmentID, Nothing, DataViewRowState.CurrentRows)

                If Item Is Nothing Then Continue For
                Dim Shapshot As DB_1_0.SnapshotRow = dsMain.Util.GetSnapshot(Item)

                ' Snapshot reuse is judged from the attachment row, the title read from the
                ' snapshot's PDF, and the snapshot itself.
                If dsMain.Util.CanUseSnapshot(ar, TalraLix.BelleTorUtilPublic.GetTitleFromPDF(Shapshot, DataFileType.Attachment), Shapshot) Then Continue For
                liAttachmentRowsToGet.Add(ar)
            Next

            Dim sList As String = M2Common.Util.CSV("AttachmentID", liAttachmentRowsToGet.ToArray, Nothing)
            If Not sList Is Nothing AndAlso sList.Length <> 0 Then
                MergeWithoutWorkingData(Main.Data.AttachmentGet_FromIDList(sList))
            End If
        End If
    End Sub

    Private Sub RetrieveCommunications()
        If moGenerateParameters.BuildAppendixAny Then
            ProgressUpdate("Retrieving Communications")

            Dim sList As String = CurrentCommunicationCSV
            If Not sList Is Nothing AndAlso sList.Length <> 0 Then
                MergeWithoutWorkingData(Main.Data.CommunicationGet_FromIDList(sList))
            End If
        End If
    End Sub

    Private Sub RetrieveMinutesAcceptances()
        If moGenerateParameters.BuildAppendixAny Then
            ProgressUpdate("Retrieving Minutes")
            ' Collects the minutes accepted by this minutes' items. The agency setting picks
            ' whether their minutes or their supporting files are fetched, and the None setting
            ' fetches nothing.
            Dim sList As String = M2Common.Util.CSV("AcceptMinutesID", dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID & " AND AcceptMinutesID Is Not Null"), Nothing)
            If Not sList Is Nothing AndAlso sList.Length <> 0 Then

                Dim FileType As DataFileType
                Select Case M2Common.Main.Master.AgencySettings.MinutesAcceptanceInclude
                    Case MinutesAcceptanceInclude.None
                        Exit Sub
                    Case MinutesAcceptanceInclude.Minutes
                        FileType = DataFileType.Minutes
                    Case MinutesAcceptanceInclude.Supporting
                        FileType = DataFileType.MinutesSupporting
                End Select
                MergeWithoutWorkingData(Main.Data.MinutesGet_FromIDList(sList, FileType))
            End If
        End If
    End Sub

    Private Sub RetrieveSnapshots()
        ' Snapshots are requested for this minutes' own attachment and communication items.
        Dim dsSnapshot As M2Common.DB = Main.Data.SnapshotGet(0, 0, moRecord.MinutesID, CurrentAttachmentIDCSV, CurrentCommunicationCSV)
        ' Without an appendix, only the SnapshotUsage rows are merged, because placeholder
        ' replacement still needs them. The full snapshot set is merged only when an appendix is
        ' built.
        If Not moGenerateParameters.BuildAppendixAny Then 'Let's only get the snapshot usage rows in the cache now because they are needed to replace placeholders
            Dim dsWithJustSnapshotUsage As New M2Common.DB
            dsWithJustSnapshotUsage.Merge(dsSnapshot.SnapshotUsage)
            MergeWithoutWorkingData(dsWithJustSnapshotUsage)
        Else
            MergeWithoutWorkingData(dsSnapshot)
        End If
    End Sub

End Class

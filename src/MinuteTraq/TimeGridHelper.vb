' Connects an Infragistics UltraGrid of outline items to live and after-the-fact timestamping. It
' converts between an item's wall-clock start time and its media position, the seconds into the
' meeting recording. Grid handlers write edited cells, clock-button clicks and player
' double-clicks back to the items. Toolbar actions reach HandleToolClick and run bulk jobs that
' recompute, clear or shift media points. AttachEvents must run first because every member uses
' the mGrid and mForm it stores. Bulk jobs leave edit mode, suspend grid updates and set
' DisableTreeRefreshes, then undo all three in Finally; Option Compare Text makes the column-key
' and tool-key comparisons case-insensitive.
Option Compare Text

Imports M2Common.DB_1_0
Imports M2Common.Model.Abstraction
Imports M2Common.OMPlus
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia
Imports Infragistics.Win.UltraWinGrid
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaModels

''' <summary>
''' Keeps only the grid, the form and two flags of its own; items, media, transcript, encoder and
''' toolbar state are all read through ITimestamperForm each time they are needed.
''' </summary>
Friend Class TimeGridHelper
    Private mGrid As UltraGrid
    Private mForm As ITimestamperForm
    ''' <summary>
    ''' When True, OnAfterCellUpdate returns at once, so a cell change is not copied back to its
    ''' outline item.
    ''' </summary>
    Private mIgnoreCellUpdate As Boolean
    ''' <summary>
    ''' Set by the first ShowIntervalWarning call made while transcribing, whether or not a message
    ''' was shown, so the clock-offset check runs once per helper.
    ''' </summary>
    Private fHasDisplayedIntervalWarning As Boolean = False

    ''' <summary>
    ''' Call once per grid: every call adds another set of handlers, so a second call would run each
    ''' handler twice.
    ''' </summary>
    Public Sub AttachEvents(ByVal grid As UltraGrid, ByVal form As ITimestamperForm)
        mGrid = grid
        mForm = form

        AddHandler grid.InitializeLayout, AddressOf OnInitializeLayout
        AddHandler grid.ClickCellButton, AddressOf OnClickCellButton
        AddHandler grid.InitializeRow, AddressOf OnInitializeRow

        AddHandler grid.AfterCellUpdate, AddressOf OnAfterCellUpdate
        AddHandler grid.DoubleClickCell, AddressOf OnDoubleClickCell
        AddHandler grid.BeforeExitEditMode, AddressOf OnBeforeExitEditMode
        AddHandler grid.MouseDown, AddressOf OnMouseDown
        AddHandler grid.AfterSelectChange, AddressOf OnAfterSelectChange
        AddHandler grid.CellDataError, AddressOf OnCellDataError
    End Sub

#Region "Grid Events"
    ''' <summary>
    ''' The Timestamp clock-button column is created hidden; RefreshLiveModeOptions shows it only
    ''' while the MinutesTranscribing tool is checked.
    ''' </summary>
    Private Sub OnInitializeLayout(ByVal sender As Object, ByVal args As InitializeLayoutEventArgs)
        MTCUtil.InfragisticsUtil.SetUltraGridColumn(mGrid, "OutlineNum", False, "Outline #", 60, 1, 0, 40)
        Dim tsCol As UltraGridColumn = MTCUtil.InfragisticsUtil.SetUltraGridColumn(mGrid, "Timestamp", False, " ", 22, 2, 0, 22)
        With tsCol
            .Hidden = True
            .Style = ColumnStyle.Button
            .CellButtonAppearance.Image = My.Resources.clock_refresh
        End With
        MTCUtil.InfragisticsUtil.SetUltraGridColumn(mGrid, "Title", False, "Item Title", 0, 3, 0, 0)
        MTCUtil.InfragisticsUtil.SetUltraGridColumn(mGrid, "Start", True, "", 95, 4, 0, 95)
        MTCUtil.InfragisticsUtil.SetUltraGridColumn(mGrid, "Duration", True, "", 85, 5, 0, 85)
        MTCUtil.InfragisticsUtil.SetUltraGridColumn(mGrid, "MediaPoint", True, "Media Point", 75, 6, 0, 75).AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
    End Sub

    ''' <summary>
    ''' Because the restored value raises no AfterCellUpdate, an entry the grid rejects leaves the
    ''' outline item exactly as it was.
    ''' </summary>
    Private Sub OnCellDataError(ByVal sender As Object, ByVal args As CellDataErrorEventArgs)
        ' the default error message is useless.
        args.RaiseErrorEvent = False
        ' restore the original value.  This doesn't fire the AfterUpdate event.
        args.RestoreOriginalValue = True
    End Sub

    ''' <summary>
    ''' Only the clock-button column acts here. In live mode the item gets the synced current time
    ''' and a derived media position. Otherwise, if the player is playing or paused, only the media
    ''' position is set to the player position.
    ''' </summary>
    Private Sub OnClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs)
        If e.Cell.Column.Key = "Timestamp" Then
            Dim oItem As IOutlineItem = GetItemFromRow(e.Cell.Row)
            If oItem Is Nothing Then Exit Sub

            If mForm.IsTranscribing Then
                ' The time is taken before any prompt, so the stamp records the moment of the
                ' click rather than the moment the user answers.
                Dim dtNow As DateTime = TimeSyncManager.GetCurrentLocalTime()
                If oItem.StartTime.HasValue Then
                    ' the time is already filled in, warn the user
                    If mForm.CanDuplicateItem(oItem) Then
                        ' Yes stamps a new duplicate, No falls through and overwrites this item's
                        ' start time, and Cancel stops without change.
                        Select Case MsgBox("This Item already has a Start Time." & vbNewLine & "Do you want to create a duplicate item or overwrite the old start time with a new one?" & vbNewLine & vbNewLine & "Click Yes to create a duplicate item." & vbNewLine & "Click No to overwrite the existing timestamp.", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Create Duplicate Item?")
                            Case MsgBoxResult.Cancel
                                Exit Sub
                            Case MsgBoxResult.Yes
                                ' From here on oItem is the copy, so the original keeps its time;
                                ' its grid row becomes active so the user sees the new stamp.
                                oItem = mForm.DuplicateItem(oItem)
                                mGrid.ActiveRow = GetTimeRow(oItem)
                        End Select
                    Else
                        ' duplicate creation not possible (e.g. generated item)
                        If MsgBox("This Item already has a Start Time." & vbNewLine & "Do you want to overwrite the old start time with a new one?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Overwrite Start Time?") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' CalcMediaIndex replaces the media position when the form's transcript has lines.
                ' Otherwise the G1 path fills it only when it is empty, so an overwritten item
                ' without a transcript keeps its old media point.
                oItem.StartTime = dtNow

                ' calc the grid index
                CalcMediaIndex(oItem)

            ElseIf Main.App.MediaViewer IsNot Nothing AndAlso Main.App.MediaViewer.IsPlayingOrPaused Then
                ' Outside live mode the start time is left unchanged; only the media point follows
                ' the player.
                oItem.MediaPosition = Main.App.MediaViewer.CurrentPosition
            End If
        End If
    End Sub

    ''' <summary>
    ''' Headings are drawn bold and all other rows use the default font; if FromEvent returns
    ''' Nothing the row appearance is left unchanged.
    ''' </summary>
    Private Sub OnInitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
        Dim oRow As TimeGridRow = TimeGridRow.FromEvent(e, mForm.GetTreeOutlineItems, Me)
        If oRow IsNot Nothing Then
            e.Row.Appearance.FontData.Bold = M2Common.Util.IifT(Of Infragistics.Win.DefaultableBoolean)(oRow.GetOutlineItem.ItemType = Enums.MinutesItemType.Heading, Infragistics.Win.DefaultableBoolean.True, Infragistics.Win.DefaultableBoolean.Default)
        End If
    End Sub

    ''' <summary>
    ''' Copies an edited cell back to its outline item by column key, and assigns a value only when
    ''' it differs from the current one.
    ''' </summary>
    Private Sub OnAfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs)
        If mIgnoreCellUpdate Then Exit Sub

        Dim oMItem As IOutlineItem = GetItemFromRow(e.Cell.Row)
        If oMItem Is Nothing Then Exit Sub

        If e.Cell.Column.Key = "DurationMin" Then
            'Handle the duration change on the MinutesItem
            Dim iSecs As Integer = CInt(M2Common.Util.Nz(e.Cell.Value, 0)) * 60
            If iSecs <= 0 Then
                oMItem.Duration = Nothing
            ElseIf Not oMItem.Duration.HasValue OrElse oMItem.Duration.Value <> iSecs Then
                oMItem.Duration = iSecs
            End If

        ElseIf e.Cell.Column.Key = "Start" Then
            'Handle the changed StartTime
            If IsDate(e.Cell.Value) = False Then
                oMItem.MediaPosition = Nothing
            Else
                ' AdjustTimeStamp moves the entered time onto the meeting's day or the next day,
                ' so a time typed without a date lands within the meeting window.
                Dim dNewDateTime As DateTime = AdjustTimeStamp(mForm.MinutesRow.MeetingRowByMeetingMinutes.MeetingDate, CDate(e.Cell.Value))

                If oMItem.StartTime Is Nothing OrElse oMItem.StartTime.Value <> dNewDateTime Then
                    oMItem.StartTime = dNewDateTime
                End If
                ' The media point follows the new start. The empty view kept for a meeting with no
                ' recording (ID 0) has no recording start to reckon it from.
                If MeetingMedia.ID > 0 Then oMItem.MediaPosition = CalcMediaPositionFromStartTime(oMItem.StartTime.Value, True)

            End If
        ElseIf e.Cell.Column.Key = "MediaPoint" Then
            'Handle the changed MediaPosition
            Dim tsMP As TimeSpan
            ' The cell may hold a TimeSpan or text for ParseTimespan; either way the item stores
            ' total seconds, so 00:01:30 becomes 90, and zero or less clears the point.
            If e.Cell.Value.GetType Is GetType(TimeSpan) Then
                tsMP = CType(e.Cell.Value, TimeSpan)
            Else
                tsMP = M2Common.Util.ParseTimespan(e.Cell.Value)
            End If

            If tsMP.TotalSeconds <= 0 Then
                oMItem.MediaPosition = Nothing
            ElseIf oMItem.MediaPosition Is Nothing OrElse CDbl(oMItem.MediaPosition.Value) <> tsMP.TotalSeconds Then
                oMItem.MediaPosition = tsMP.TotalSeconds
            End If
        End If
    End Sub

    ''' <summary>
    ''' On MediaPoint, a double-click copies the player position when an encoder is present and it
    ''' is not G2. On Start, it stamps from the player position with an overwrite prompt and then
    ''' forces the cell out of edit mode.
    ''' </summary>
    Private Sub OnDoubleClickCell(ByVal sender As Object, ByVal e As DoubleClickCellEventArgs)
        If e.Cell.Column.Key = "MediaPoint" Then
            If Main.App.MediaViewer IsNot Nothing AndAlso _
                Main.App.MediaViewer.IsPlayingOrPaused Then
                'not easy to find the MinutesItem in list by the Outline#
                'now, Lookup the corresponding MinutesItem row in the dataset
                Dim oMItem As IOutlineItem = GetItemFromRow(e.Cell.Row)
                If oMItem IsNot Nothing AndAlso mForm.MeetingEncoder IsNot Nothing AndAlso mForm.MeetingEncoder.IsG2Encoder = False Then
                    'set the Media Point
                    oMItem.MediaPosition = Main.App.MediaViewer.CurrentPosition
                End If
            End If
        ElseIf e.Cell.Column.Key = "Start" Then
            If Main.App.MediaViewer IsNot Nothing Then
                Dim oItem As IOutlineItem = GetItemFromRow(e.Cell.Row)
                If oItem IsNot Nothing Then
                    SetTimeStampToCurrentPlayerPosition(oItem, True)

                    ' take the cell out of edit mode
                    Try
                        ' Any exception from leaving edit mode is swallowed, because the timestamp
                        ' has already been written to the item.
                        e.Cell.EditorResolved.ExitEditMode(True, True)
                    Catch ex As Exception : End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next means a missing active cell or editor, or any other failure here, is
    ''' skipped silently and edit mode still ends.
    ''' </summary>
    Private Sub OnBeforeExitEditMode(ByVal sender As Object, ByVal e As BeforeExitEditModeEventArgs)
        On Error Resume Next
        If mGrid.ActiveCell.Column.Key = "Start" Then
            ' The typed text is normalised by PrepTimeString and written back only if the result
            ' parses as a date; otherwise the editor keeps the raw text for the grid to validate.
            Dim newdate As String = M2Common.Util.PrepTimeString(mGrid.ActiveCell.EditorResolved.CurrentEditText)
            'I need to check if this is a time only vs a date format. If it is not a time but a date time then don't reset the value. This will stop the date from sometimes defaulting to 12/31/1899
            If Date.TryParse(newdate, New Date) Then
                mGrid.ActiveCell.EditorResolved.Value = newdate
            End If
        End If
    End Sub

    Private Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        'handle some weird cell change behavior
        MTCUtil.InfragisticsUtil.Grid_MouseDown(mGrid, e, False)
    End Sub

    Private Sub OnAfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs)
        MTCUtil.InfragisticsUtil.Grid_AfterSelectChange(mGrid, e)
    End Sub
#End Region

#Region "Media Position in Time Dimensions Grid"
    ''' <summary>
    ''' Wraps a dataset row so that CalcMediaIndexes can run rows through the same logic as outline
    ''' items.
    ''' </summary>
    Public Sub CalcMediaIndex(ByVal item As MinutesItemRow)
        CalcMediaIndex(AgendaItemWrapperUtil.Wrap(item))
    End Sub

    ''' <summary>
    ''' Does nothing for an item without a start time. When the form's transcript has lines, the
    ''' position comes from the transcript and always replaces the old one; its flag is True unless
    ''' the media status is Recorded. Otherwise the G1 fallback only fills an empty position.
    ''' </summary>
    Public Sub CalcMediaIndex(ByVal item As IHasTimestamp)
        If item Is Nothing Then Exit Sub
        If Not item.StartTime.HasValue Then Exit Sub

        If mForm.MediaTranscript IsNot Nothing _
            AndAlso mForm.MediaTranscript.Lines.Any Then
            'G2 encoder
            Dim p = mForm.MediaTranscript.GetMediaPositionFromTime(item.StartTime.GetValueOrDefault, mForm.MeetingMedia.Status <> Enums.MediaStatus.Recorded)
            item.MediaPosition = p
        Else
            'G1 encoder
            CalcMediaIndexG1(item)
        End If
    End Sub
    ''' <summary>
    ''' Remove media position from all agenda items in the outlinecollection and items grid
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearMediaIndexes()
        Try
            ' Leaving edit mode first keeps an open cell editor from holding a stale media point
            ' while the items change beneath it.
            mGrid.PerformAction(UltraGridAction.ExitEditMode)
            mGrid.BeginUpdate()
            ' Set only for the loop; Finally always clears it and calls EndUpdate, even when the
            ' loop throws.
            mForm.DisableTreeRefreshes = True

            Dim aItems = mForm.GetTreeOutlineItems.Where(Function(o) True)
            For i As Integer = 0 To aItems.Length - 1
                Dim item = aItems(i)
                item.MediaPosition = Nothing
            Next
            RefreshTimeDimensionGrid()

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so callers continue after a failed
            ' clear.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Clearing Media Points")
        Finally
            mForm.DisableTreeRefreshes = False
            mGrid.EndUpdate()
        End Try
    End Sub


    ''' <summary>
    ''' An existing media position is kept. A result of -1 from the overload leaves the item empty,
    ''' while 0 is accepted.
    ''' </summary>
    Private Sub CalcMediaIndexG1(ByVal item As IHasTimestamp)
        If Not item.StartTime.HasValue Then Exit Sub
        If item.MediaPosition.HasValue Then Exit Sub

        Dim curMin As Decimal = CalcMediaIndexG1(item.StartTime.GetValueOrDefault)

        If curMin >= 0 Then
            item.MediaPosition = curMin
        End If
    End Sub

    ''' <summary>
    ''' Tries three sources in order, each taking a known position and adding the seconds elapsed
    ''' since its time. The first is the latest transcript line at or before StartTime; with a line
    ''' at 10:00:00 and position 120, a start of 10:02:30 gives 270. The second is the latest
    ''' earlier tree item that has both values. The third is the meeting's media start. Returns -1
    ''' when none gives a non-negative result.
    ''' </summary>
    Private Function CalcMediaIndexG1(ByVal StartTime As Date) As Decimal
        Dim mediaPosition As Decimal

        Dim intTranscriptID As Integer = M2Common.Util.FindInteger(Main.Data.Cache.Transcript, "TranscriptID", "MeetingID=" & mForm.MinutesRow.MeetingID)
        ' Sorting by Time DESC makes the first match the nearest line at or before StartTime;
        ' lines lacking a time or position are filtered out.
        Dim tlRow As TranscriptLineRow = M2Common.Util.FindRowT(Of TranscriptLineRow)(Main.Data.Cache.TranscriptLine, "TranscriptID = " & intTranscriptID & " AND Time Is Not Null AND MediaPosition Is Not Null AND Time <= " & M2Common.Util.SQLDateTime(StartTime), "Time DESC", DataViewRowState.CurrentRows)
        If tlRow IsNot Nothing Then
            mediaPosition = CDbl(tlRow.MediaPosition) + StartTime.Subtract(tlRow.Time).TotalSeconds
        Else
            'Use the last "Time Dimensioned Item" before this time
            Dim nearestitem = mForm.GetTreeOutlineItems.Where(Function(o) o.StartTime.HasValue _
                AndAlso o.MediaPosition.HasValue _
                AndAlso o.StartTime.Value <= StartTime) _
                .OrderByDescending(Function(o) o.StartTime.Value).FirstOrDefault()
            If nearestitem IsNot Nothing Then
                mediaPosition = nearestitem.MediaPosition + StartTime.Subtract(nearestitem.StartTime.Value).TotalSeconds
            Else
                'if no earlier time dimensioned agenda items are available
                'use the offset from meeting start time
                Dim media = Main.Data.Cache.Util.GetMediaFromMeeting(mForm.MinutesRow.MeetingID)
                If media IsNot Nothing Then
                    'is the internet meeting time too different than the minutes-time?
                    If Math.Abs(media.Started.Subtract(mForm.MinutesRow.MeetingRowByMeetingMinutes.MeetingDate).TotalHours) > 1 Then
                        Return -1
                    Else
                        ' Media started at 9:58:00 and a start of 10:00:00 give 120 seconds; a
                        ' start before the media began gives a negative value and falls to -1.
                        Dim secs As Double = StartTime.Subtract(media.Started).TotalSeconds
                        Dim mp As Decimal = 0 + secs
                        If mp >= 0 Then Return mp
                    End If
                End If
                ' Also reached when the meeting has no media record.
                Return -1
            End If
        End If
        Return mediaPosition
    End Function


    ''' <summary>
    ''' Reinitialises every row, then applies the Start format chosen by the TimeDimShowDates tool,
    ''' re-sorts, locks or unlocks the MediaPoint column, sets its tooltips and re-applies live-mode
    ''' column visibility. Every bulk operation ends by calling it.
    ''' </summary>
    Public Sub RefreshTimeDimensionGrid()
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(mGrid)
        Dim tCol As UltraGridColumn = mGrid.DisplayLayout.Bands(0).Columns("Start")

        If MTCUtil.InfragisticsUtil.GetCheckTool(mForm.ToolbarManager, "TimeDimShowDates", False).Checked = True Then
            ' With dates, the cell shows a two-digit month, day and year before the 12-hour time
            ' and AM/PM; without dates, only the time.
            tCol.Format = "MM/dd/yy hh:mm:ss tt"
            tCol.MaskInput = "{date} {longtime}"
            tCol.Style = CType(14, ColumnStyle)
        Else
            tCol.Format = "hh:mm:ss tt"
            tCol.MaskInput = "{longtime}"
            tCol.Style = CType(35, ColumnStyle)
        End If
        ' Re-sorting is needed because changed start times can move rows out of order.
        mGrid.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)

        ' When points are locked the column is disabled, so media points can change only through
        ' transcript sync.
        If Not AreMediaPointsLocked Then mGrid.DisplayLayout.Bands(0).Columns("MediaPoint").CellActivation = Activation.AllowEdit Else mGrid.DisplayLayout.Bands(0).Columns("MediaPoint").CellActivation = Activation.Disabled

        ' Every MediaPoint cell gets the same tooltip, whether or not the column is currently
        ' locked.
        For Each row As UltraGridRow In mGrid.Rows
            For Each cell As UltraGridCell In row.Cells
                If cell.Column.Key = "MediaPoint" Then
                    cell.ToolTipText = "To enable/disable media point locking, " & vbNewLine & "either check or uncheck the Enable Auto Media Point Sync " & vbNewLine & "From Minutes Maker value in Settings."
                End If
            Next
        Next

        RefreshLiveModeOptions()
    End Sub

    ''' <summary>
    ''' A pass-through to the form's MeetingMedia; useOriginal is passed unchanged, and a Nothing
    ''' result means no position could be derived.
    ''' </summary>
    Public Function CalcMediaPositionFromStartTime(ByVal time As Date, ByVal useOriginal As Boolean) As Decimal?
        Return mForm.MeetingMedia.CalcMediaPositionFromStartTime(time, useOriginal)
    End Function

    ''' <summary>
    ''' Returns Nothing unless IsDataRow accepts the grid's active row.
    ''' </summary>
    Private Function GetTimeActiveItem() As IOutlineItem
        If Not MTCUtil.InfragisticsUtil.IsDataRow(mGrid) Then Return Nothing
        Return GetItemFromRow(mGrid.ActiveRow)
    End Function

    ''' <summary>
    ''' A row whose ListObject is not a TimeGridRow yields Nothing, so callers must check the result
    ''' before using it.
    ''' </summary>
    Private Function GetItemFromRow(ByVal row As UltraGridRow) As IOutlineItem
        If row Is Nothing Then Return Nothing
        Dim tRow As TimeGridRow = TryCast(row.ListObject, TimeGridRow)
        If tRow Is Nothing Then
            Return Nothing
        Else
            Return tRow.OutlineItem
        End If
    End Function

    ''' <summary>
    ''' A linear scan comparing with IsEqualTo; returns Nothing when no row holds the item, for
    ''' example before the data source is reloaded.
    ''' </summary>
    Private Function GetTimeRow(ByVal oItem As IOutlineItem) As UltraGridRow
        For Each row As UltraGridRow In mGrid.Rows
            If GetItemFromRow(row).IsEqualTo(oItem) Then Return row
        Next
        Return Nothing
    End Function

#End Region

#Region "Toolbar Events"

    ''' <summary>
    ''' Only the TimeDimensions menu is handled. When points are locked its three sync and clear
    ''' tools are disabled. When unlocked, Sync From Here additionally needs an active item with
    ''' both values and no transcript.
    ''' </summary>
    Public Sub HandleBeforeToolDropdown(ByVal tool As String)
        Dim item As IOutlineItem = Nothing

        If tool = "TimeDimensions" Then
            item = GetTimeActiveItem()
            Dim hasRow As Boolean = item IsNot Nothing
            Dim enabled As Boolean = Not AreMediaPointsLocked

            mForm.ToolbarManager.Tools("TimeDimSynchAllBlank").SharedProps.Enabled = enabled
            mForm.ToolbarManager.Tools("TimeDimClearAllMediaPoints").SharedProps.Enabled = enabled

            'Synch From Selected
            mForm.ToolbarManager.Tools("TimeDimSynchFromHere").SharedProps.Enabled = enabled
            If (enabled) Then
                Dim hasMediaPointData = False

                ' Sync From Here is offered only when the active item has a start time and a
                ' media position (the point the items after it are synced from), and
                ' CheckIfTranscriptExists returns False.
                If hasRow AndAlso item.StartTime IsNot Nothing AndAlso item.MediaPosition IsNot Nothing AndAlso Not Main.App.EncoderRemoteControl.CheckIfTranscriptExists Then hasMediaPointData = True
                mForm.ToolbarManager.Tools("TimeDimSynchFromHere").SharedProps.Enabled = hasMediaPointData
                If hasMediaPointData Then
                    ' The caption names the anchor time, for example "Re-Sync to Media (Starting
                    ' at 2:05:09 PM)".
                    mForm.ToolbarManager.Tools("TimeDimSynchFromHere").SharedProps.Caption = "Re-Sync to Media (Starting at " & item.StartTime.Value.ToString("h:mm:ss tt") & ")"
                Else
                    mForm.ToolbarManager.Tools("TimeDimSynchFromHere").SharedProps.Caption = "Re-Sync to Media (Starting Here)"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the tool key belongs to this helper and was handled, and False so the
    ''' caller can handle other tools.
    ''' </summary>
    Public Function HandleToolClick(ByVal tool As String) As Boolean
        Select Case tool
            Case "MinutesTranscribing"
                CheckLiveTimestamping()
            Case "TimeDimShowDates"
                RefreshTimeDimensionGrid()
            Case "TimeDimSynchAllBlank"
                ' Without a start item and not automatic, this may prompt before overwriting
                ' existing points.
                CalcMediaIndexes(Nothing, False)
            Case "TimeDimSynchFromHere"
                CalcMediaIndexStartingAtSelected()
            Case "TimeDimClearAllMediaPoints"
                ClearMediaIndexes()
            Case "TimeDimAddAll"
                TimeDimensionsChange(True)
            Case "TimeDimSubAll"
                TimeDimensionsChange(False)
            Case "TimeDimAddSingle"
                TimeDimensionChange(True)
            Case "TimeDimSubSingle"
                TimeDimensionChange(False)
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Runs after the MinutesTranscribing check tool is toggled. Turning it on is kept only if the
    ''' encoder is recording or paused, or platform integration is enabled; otherwise a warning is
    ''' shown and the tool is unchecked. Turning it off just hides the clock column.
    ''' </summary>
    Private Sub CheckLiveTimestamping()
        If Transcribing = True Then
            If Main.App.EncoderRemoteControl.CurrentEncoderStatus = Enums.MediaEncoderStatus.Recording _
            Or Main.App.EncoderRemoteControl.CurrentEncoderStatus = Enums.MediaEncoderStatus.Paused Then
                RefreshLiveModeOptions()
            ElseIf Main.App.TallerioPlatformIntegrationEnabled = True Then
                RefreshLiveModeOptions()
            ElseIf Transcribing Then
                'Transcribing can be 'False' when the ShowRecordingNotRunningWarning is shown and we click OK
                ShowRecordingNotRunningWarning()
                ' Unchecking the tool through the property keeps live mode off after the warning.
                Transcribing = False
            End If
        Else
            RefreshLiveModeOptions()
        End If
    End Sub

    ''' <summary>
    ''' Has no backing field; the value is the check state of the MinutesTranscribing toolbar tool,
    ''' so toggling that tool changes it directly.
    ''' </summary>
    Public Property Transcribing() As Boolean
        Get
            Return MTCUtil.InfragisticsUtil.GetCheckTool(mForm.ToolbarManager, "MinutesTranscribing", False).Checked
        End Get
        Set(ByVal value As Boolean)
            MTCUtil.InfragisticsUtil.GetCheckTool(mForm.ToolbarManager, "MinutesTranscribing", False).Checked = value
        End Set
    End Property

    ''' <summary>
    ''' The agency auto-sync setting forces points unlocked; otherwise the encoder remote control
    ''' decides from the form's encoder and media.
    ''' </summary>
    Public ReadOnly Property AreMediaPointsLocked() As Boolean
        Get
            If M2Common.Main.Master.AgencySettings.MediaEnableAutoPointSync Then
                Return False
            Else
                Return Main.App.EncoderRemoteControl.AreMediaPointsLocked(mForm.MeetingEncoder, mForm.MeetingMedia)
            End If
        End Get
    End Property

    Private ReadOnly Property DS() As M2Common.DB
        Get
            Return mForm.Dataset
        End Get
    End Property

    Private ReadOnly Property MeetingMedia() As MediaRecordingView
        Get
            Return mForm.MeetingMedia
        End Get
    End Property

#End Region

#Region "Time Grid Methods"
    ''' <summary>
    ''' Rebuilds the grid rows from the given outline items, then re-applies the clock column's
    ''' visibility for the current live mode.
    ''' </summary>
    Public Sub ReloadData(outlineItems As OutlineCollection)
        mGrid.DataSource = TimeGridRow.CreateList(outlineItems, Me)

        RefreshLiveModeOptions()
    End Sub

    Private Sub RefreshLiveModeOptions()
        Dim ts = Transcribing

        mGrid.DisplayLayout.Bands(0).Columns("Timestamp").Hidden = Not ts
    End Sub

    ''' <summary>
    ''' The clock offset is rounded to whole seconds and made absolute before the comparison: -20.4
    ''' becomes 20 and warns, while exactly 15 does not.
    ''' </summary>
    Private Sub ShowIntervalWarning()
        'show the time interval warning just once
        If Transcribing AndAlso fHasDisplayedIntervalWarning = False Then
            Dim fOffset As Double = TimeSyncManager.GetOffset().TotalSeconds
            Dim offset As Integer = CInt(Math.Abs(fOffset))
            If offset > 15 Then
                MsgBox(String.Format( _
                    "{0} has detected a time difference between the PC time and the server time of {1}. All start times entered using Live Meeting Mode will automatically be adjusted to account for this difference.", _
                    Main.ProgramName, _
                    M2Common.Util.ToReadableString(TimeSpan.FromSeconds(offset))), _
                    MsgBoxStyle.Information, "Warning: Adjusting Time Stamps")
            End If

            fHasDisplayedIntervalWarning = True
        End If
    End Sub

    Private Sub ShowRecordingNotRunningWarning()
        MsgBox("A Live Meeting Recording must be started prior to selecting 'Live Meeting Mode'.", MsgBoxStyle.Information, "Operational Information")
    End Sub

#End Region

#Region "Timestamping Grid"

    ''' <summary>
    ''' Supports 0 index for media position.
    ''' </summary>
    ''' <param name="fAutomatic">Reports errors in an unobtrusive way (e.g., Event Log).</param>
    ''' <remarks></remarks>
    Public Sub CalcMediaIndexes(Optional ByVal StartItem As IOutlineItem = Nothing, Optional ByVal fAutomatic As Boolean = False)
        If Me.mForm.IsDisposed Then Exit Sub

        Try
            mGrid.PerformAction(UltraGridAction.ExitEditMode)
            mGrid.BeginUpdate()
            mGrid.SuspendRowSynchronization()

            mForm.DisableTreeRefreshes = True

            'trigger the add of the Transcript - otherwise we have an error RefreshTimeDimensionGrid
            'obviously, when it doesn't exist yet.
            Main.App.EncoderRemoteControl.CheckIfTranscriptExists()

            ' Exit Sub inside Try still runs Finally, so the grid and tree flags are restored on
            ' this path too.
            If AreMediaPointsLocked AndAlso MeetingMedia IsNot Nothing Then
                For Each oItem As IWithMediaPoint In mForm.MinutesRow.GetMinutesItemRows
                    SyncMediaPoint(oItem, False)
                Next

                RefreshTimeDimensionGrid()
                Exit Sub
            End If

            Dim sFilter As String = "MinutesID = " & mForm.MinutesRow.MinutesID & " AND Start Is Not Null"
            Dim eResult As MsgBoxResult = MsgBoxResult.No

            ' Starting from an item needs both its start time and its media point, which anchor
            ' the recalculation.
            If StartItem IsNot Nothing Then
                If StartItem.StartTime Is Nothing OrElse StartItem.MediaPosition Is Nothing Then
                    Exit Sub
                End If

                ' Limits the work to rows starting at or after the anchor and leaves out the
                ' anchor itself, so its own point stays as the reference; Yes forces those later
                ' points to be overwritten.
                sFilter &= " AND Start >= " & M2Common.Util.SQLDateTime(StartItem.StartTime.Value) & " AND MinutesItemID <> " & AgendaItemWrapperUtil.MinutesItemID(StartItem)
                eResult = MsgBoxResult.Yes

            ElseIf mForm.MediaTranscript IsNot Nothing AndAlso CInt(M2Common.Util.Nz(DS.MinutesItem.Compute("Count(MinutesItemID)", sFilter & " AND MediaPosition Is Not Null"), 0)) > 0 Then
                ' Automatic runs never prompt and only fill blank points.
                If fAutomatic = True Then
                    eResult = MsgBoxResult.No
                Else
                    eResult = MsgBox("There are already some Media Points entered.  Do you want to overwrite ALL of these indexes?" & vbNewLine & vbNewLine & "Yes - to clear all Media Points and re-calculate them." & vbNewLine & "No - to only calculate the Blank Media Points.", MsgBoxStyle.Question _
                        Or MsgBoxStyle.YesNoCancel, "Overwrite Media Points?")
                End If
            End If

            If eResult = MsgBoxResult.Cancel Then Exit Sub
            If eResult = MsgBoxResult.Yes Then
                'Clear out the old mediaposition data
                For Each oDR As M2Common.DB_1_0.MinutesItemRow In DS.MinutesItem.Select(sFilter & " AND MediaPosition Is Not Null")
                    ' An emptied point marks the row for recalculation, because the filter applied
                    ' next picks up rows whose MediaPosition is Null or 0 (and G1 fills only empty ones).
                    oDR.SetMediaPositionNull()
                Next
            End If

            'Now, go through and update everything
            sFilter &= " AND (MediaPosition Is Null OR MediaPosition = 0)"
            ' Rows are processed in order of their Start values.
            For Each oDR As M2Common.DB_1_0.MinutesItemRow In DS.MinutesItem.Select(sFilter, "Start")
                CalcMediaIndex(oDR)
            Next
            RefreshTimeDimensionGrid()
        Catch ex As Exception
            ' Automatic runs log the error; interactive runs show a box unless the form has
            ' already been disposed.
            If fAutomatic = True Then
                M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
            Else
                If Me.mForm.IsDisposed = False Then
                    M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Synchronizing Media Points")
                End If
            End If

        Finally
            mForm.DisableTreeRefreshes = False

            mGrid.ResumeRowSynchronization()
            mGrid.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing without a transcript. An item without a start time has its media point cleared;
    ''' otherwise the point is taken from the transcript at its start time.
    ''' </summary>
    Private Sub SyncMediaPoint(ByVal minutesItem As IWithMediaPoint, ByVal useOriginalTime As Boolean)
        If mForm.MediaTranscript IsNot Nothing Then
            If minutesItem.StartTime.HasValue Then
                minutesItem.MediaPosition = mForm.MediaTranscript.GetMediaPositionFromTime(minutesItem.StartTime.GetValueOrDefault(#1/2/0001#), useOriginalTime)
            Else
                minutesItem.MediaPosition = Nothing
            End If
        End If
    End Sub

    Private Sub CalcMediaIndexStartingAtSelected()
        Dim oItem As IOutlineItem = GetTimeActiveItem()
        If oItem Is Nothing Then Exit Sub

        ' Cancel aborts; OK recalculates every point after the active item, using it as the
        ' anchor.
        If MsgBox("Are you sure you want to recalculate the Media Points after the selected item?" & vbNewLine & vbNewLine & "This will Overwrite all the Media Points starting at " & oItem.StartTime.Value.ToString("h:mm:ss tt"), MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Overwrite Media Points?") = MsgBoxResult.Cancel Then Exit Sub
        CalcMediaIndexes(oItem, False)
    End Sub

    ''' <summary>
    ''' Asks for seconds until the entry is numeric and within Integer range. An entry that
    ''' Util.Empty accepts, including a cancelled box, ends without change.
    ''' </summary>
    Private Sub TimeDimensionsChange(ByVal fAdd As Boolean)
        Dim sText As String
        If fAdd Then
            sText = "Please enter the number of seconds to add to each time stamp."
        Else
            sText = "Please enter the number of seconds to subtract from each time stamp."
        End If

        Dim vOffset As String
        Do
            vOffset = InputBox(sText, "Time Dimensions", "0")
            If M2Common.Util.Empty(vOffset) Then Exit Sub
            If IsNumeric(vOffset) AndAlso Math.Abs(CDbl(vOffset)) <= Integer.MaxValue Then Exit Do
            MessageBox.Show("Please enter a number.", "Time Dimensions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Loop

        ' A fractional entry is rounded to whole seconds.
        Dim iOffset As Integer = CInt(vOffset)
        ' Subtracting 30 becomes an offset of -30 applied to every point.
        If Not fAdd Then iOffset *= -1

        TimeDimensionsDoChange(iOffset)
    End Sub

    ''' <summary>
    ''' Shifts every item that has a media point, so 120 with an offset of 30 becomes 150. When
    ''' media exists, the start time is recalculated from the new point and the point is
    ''' recalculated from that start time. A missing result becomes 0 through GetValueOrDefault.
    ''' </summary>
    Private Sub TimeDimensionsDoChange(ByVal iOffset As Integer)
        Try
            mGrid.PerformAction(UltraGridAction.ExitEditMode)
            mGrid.BeginUpdate()
            mGrid.SuspendRowSynchronization()

            mForm.DisableTreeRefreshes = True

            Dim aItems = mForm.GetTreeOutlineItems.Where(Function(o) o.MediaPosition.HasValue)
            For i As Integer = 0 To aItems.Length - 1
                Dim item = aItems(i)
                ' Adding to a Nullable Decimal works because only items that have a value were
                ' selected.
                item.MediaPosition += iOffset
                If MeetingMedia IsNot Nothing Then
                    item.StartTime = MeetingMedia.CalcStartTimeFromMediaPosition(item.MediaPosition.Value, MeetingMedia.Status = Enums.MediaStatus.Recorded)
                    item.MediaPosition = MeetingMedia.CalcMediaPositionFromStartTime(item.StartTime.Value, Not (MeetingMedia.Status = Enums.MediaStatus.Recorded)).GetValueOrDefault()
                End If
            Next

            RefreshTimeDimensionGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Changing Time Stamps")
        Finally
            mForm.DisableTreeRefreshes = False
            mGrid.ResumeRowSynchronization()
            mGrid.EndUpdate()
        End Try
    End Sub

    Private Sub TimeDimensionChange(ByVal fAdd As Boolean)
        Dim sText As String
        If fAdd Then
            sText = "Please enter the number of seconds to add to this time stamp."
        Else
            sText = "Please enter the number of seconds to subtract from this time stamp."
        End If

        Dim vOffset As String
        Do
            vOffset = InputBox(sText, "Time Dimensions", "0")
            If M2Common.Util.Empty(vOffset) Then Exit Sub
            If IsNumeric(vOffset) AndAlso Math.Abs(CDbl(vOffset)) <= Integer.MaxValue Then Exit Do
            MessageBox.Show("Please enter a number.", "Time Dimensions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Loop

        ' A fractional entry is rounded to whole seconds.
        Dim iOffset As Integer = CInt(vOffset)
        ' Subtracting gives a negative offset, the same as the bulk form.
        If Not fAdd Then iOffset *= -1

        TimeDimensionDoChange(iOffset)
    End Sub

    ''' <summary>
    ''' The same shift as TimeDimensionsDoChange, applied only to the active row's item; an item
    ''' without a media point is left alone.
    ''' </summary>
    Private Sub TimeDimensionDoChange(ByVal iOffset As Integer)
        If mGrid.ActiveRow Is Nothing Then Exit Sub

        Dim oMItem As IOutlineItem = GetItemFromRow(mGrid.ActiveRow)
        If oMItem Is Nothing OrElse oMItem.MediaPosition Is Nothing Then Exit Sub

        Try
            mGrid.PerformAction(UltraGridAction.ExitEditMode)
            mGrid.BeginUpdate()
            mGrid.SuspendRowSynchronization()

            mForm.DisableTreeRefreshes = True

            oMItem.MediaPosition += iOffset
            If MeetingMedia IsNot Nothing Then
                oMItem.StartTime = MeetingMedia.CalcStartTimeFromMediaPosition(oMItem.MediaPosition.Value, MeetingMedia.Status = Enums.MediaStatus.Recorded)
                oMItem.MediaPosition = MeetingMedia.CalcMediaPositionFromStartTime(oMItem.StartTime.Value, Not (MeetingMedia.Status = Enums.MediaStatus.Recorded)).GetValueOrDefault()
            End If

            RefreshTimeDimensionGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Changing Time Stamp")
        Finally
            mForm.DisableTreeRefreshes = False
            mGrid.ResumeRowSynchronization()
            mGrid.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a time within a window from 1 hour before to 23 hours after the meeting time. A time
    ''' more than 23 hours away, such as one typed without a date, is first merged onto the
    ''' meeting's date. For a 19:00 meeting, 18:30 gives -0.5 hours and is kept. 01:00 gives -18,
    ''' and because hour 1 is before hour 19 it moves to the next day's 01:00.
    ''' </summary>
    Private Function AdjustTimeStamp(ByVal dMeetingTime As DateTime, ByVal dNewTime As DateTime) As DateTime
        'If the time is more than 23 hours from the Meeting Time, then just use the time portion
        If Math.Abs(dMeetingTime.Subtract(dNewTime).TotalHours) > 23 Then dNewTime = M2Common.Util.DateTimeMerge(dMeetingTime, dNewTime)

        'Check the adjusted time
        Dim dDif As Double = dNewTime.Subtract(dMeetingTime).TotalHours
        If dDif >= -1 AndAlso dDif <= 23 Then Return dNewTime

        ' An earlier hour than the meeting hour is taken to mean after midnight, so it moves to
        ' the following day; a later hour stays on the meeting day.
        If dNewTime.Hour < dMeetingTime.Hour Then
            Return M2Common.Util.DateTimeMerge(dMeetingTime.AddDays(1), dNewTime)
        Else
            Return M2Common.Util.DateTimeMerge(dMeetingTime, dNewTime)
        End If
    End Function

#End Region

#Region "Live Timestamping"

    ''' <summary>
    ''' Acts only while the player is playing or paused. The item is taken from the grid's active
    ''' row when the time grid is showing, and from the passed selection otherwise; no overwrite
    ''' prompt is shown.
    ''' </summary>
    Public Sub LinkMedia(ByVal isTimeGridShowing As Boolean, ByVal currentlySelectedItem As IOutlineItem)
        If Main.App.MediaViewer IsNot Nothing AndAlso Main.App.MediaViewer.IsPlayingOrPaused Then
            Dim oItem As IOutlineItem
            If isTimeGridShowing Then
                oItem = GetItemFromRow(mGrid.ActiveRow)
            Else
                oItem = currentlySelectedItem
            End If

            SetTimeStampToCurrentPlayerPosition(oItem, False)
        End If
    End Sub

    ''' <summary>
    ''' Two modes. If points are unlocked, or media exists without a transcript, and the encoder is
    ''' absent, not G2, or G2 with media status at least Recorded, only the media point is set to
    ''' the player position. Otherwise the start time is derived from the player position and the
    ''' point is recalculated from it.
    ''' </summary>
    Private Sub SetTimeStampToCurrentPlayerPosition(ByVal oItem As IOutlineItem, Optional ByVal fWarnOnOverWrite As Boolean = False)
        If oItem Is Nothing Then Exit Sub
        If Main.App.MediaViewer Is Nothing Then Exit Sub
        If Main.App.MediaViewer.IsPlayingOrPaused = False Then Exit Sub

        Dim mp As Decimal = Main.App.MediaViewer.CurrentPosition
        If Not AreMediaPointsLocked OrElse (MeetingMedia IsNot Nothing AndAlso mForm.MediaTranscript Is Nothing) Then
            'When using the Time Dimensioner
            If mForm.MeetingEncoder Is Nothing OrElse Not mForm.MeetingEncoder.IsG2Encoder OrElse (mForm.MeetingEncoder.IsG2Encoder AndAlso MeetingMedia IsNot Nothing AndAlso MeetingMedia.Status >= Enums.MediaStatus.Recorded) Then
                ' Include support for G2 Media Points if the meeting is not recorded - media points will be adjusted after trim
                oItem.MediaPosition = mp
                Exit Sub
            End If
        End If

        'Get the start time that we should put in the grid
        If fWarnOnOverWrite AndAlso oItem.StartTime.HasValue Then
            If MsgBox("This item already has a Start Time. Would you like to overwrite this time stamp?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Time Stamp OverWrite Warning") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Without MeetingMedia, dStart keeps this placeholder and the start time is cleared below.
        Dim dStart As Date = #1/2/0001#
        If MeetingMedia IsNot Nothing Then
            ' G2 Timestamper
            dStart = MeetingMedia.CalcStartTimeFromMediaPosition(mp, Main.App.MediaViewer Is Nothing OrElse Main.App.MediaViewer.IsShowingTrimmedVideo)
        End If

        If dStart > #1/2/0001# Then
            'Only change the values if we got a start time
            oItem.StartTime = dStart
            If MeetingMedia IsNot Nothing Then
                ' G2 Timestamper
                oItem.MediaPosition = MeetingMedia.CalcMediaPositionFromStartTime(oItem.StartTime.Value, Not Main.App.MediaViewer.IsShowingTrimmedVideo)
            Else
                oItem.MediaPosition = mp
            End If
        Else
            oItem.StartTime = Nothing
        End If

        ' Reinitialises the item's grid row so it shows the new start time and media point.
        MTCUtil.InfragisticsUtil.Grid_ReInitializeRow(GetTimeRow(oItem))
    End Sub
#End Region

End Class

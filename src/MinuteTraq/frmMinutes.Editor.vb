' Drives the minutes editor form's toolbar, meeting list, grid rows and item editor from the
' loaded minutes record (moRecord) and the selected outline item (mCurrentItem, mCurrentItems).
' Control handlers on the editor panel save their field as soon as it is validated or changed.
' OpenEditor first saves the edits of the item being left, and only then does SetupTabMinutesItem
' swap in the new item and rebuild the tab, vote lists and comments work file. The flag
' mfLoadingCurrentItem stops that rebuild from being re-entered. Option Compare Text makes string
' comparisons here case-insensitive, such as the "(show more)" and "Statement" checks.
Option Compare Text

#Region "Compiler Options"

Option Explicit On
Option Strict On

#End Region

#Region "Imports"

Imports System.ComponentModel

Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.DB_1_0.FullMinutesRow
Imports M2Common.M2BaseExtensions

Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

Imports MinuteTraq.IQM2Report
Imports M2Common.Controls
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc
Imports MinuteTraq.ConstructIntegration
Imports MinuteTraq.LONMAnBaseSDK
Imports MinuteTraq.LegisWrite
Imports Microsoft.Win32
Imports M2Common.Util
Imports System.Threading
Imports MinuteTraq.ThreePlayIntegration
Imports MinutetraqDataClient
Imports MinuteTraq.AWSWebSDK
Imports System.Data
Imports TallerioPlatformClient
Imports TallerioPlatformClient.DTO.MeetingServer
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MeetingStatus = M2Common.MeetingStatus
Imports TemplateType = M2Common.TemplateType
Imports Vote = MinuteTraqMisc.Enums.Vote
Imports VoterRole = M2Common.VoterRole


#End Region

Partial Public Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region "GUI->State (aka Selection Logic)"

    ''' <summary>
    ''' Returns Nothing when no item is selected, and otherwise whatever the wrapper's AsMinutesItem
    ''' gives back; the callers below test it for Nothing before using it.
    ''' </summary>
    Private ReadOnly Property CurrentItemAsMinutesItem() As MinutesItemRow
        Get
            If mCurrentItem Is Nothing Then Return Nothing
            Return mCurrentItem.AsMinutesItem()
        End Get
    End Property

#End Region

#Region "State->GUI (aka Setup and Refresh)"
#Region " Setup Ribbon, Auth (aka Refresh Commands) "

    Private Sub RefreshToolbar()
        Dim fAdded As Boolean = moRecord Is Nothing OrElse _
         moRecord.RowState = DataRowState.Added

        ' A variant's Open command is enabled only once the minutes have been generated, and only
        ' if a work path exists for it or the record stores its file format. For example,
        ' generated minutes with no msWorkPath and a null FileFormat leave Full disabled.
        tbForm.Tools("MinutesOpenFull").SharedProps.Enabled = _
        (Not moRecord.IsGeneratedNull) AndAlso (Not (msWorkPath Is Nothing AndAlso moRecord.IsFileFormatNull))
        tbForm.Tools("MinutesOpenPublic").SharedProps.Enabled = _
         (Not moRecord.IsGeneratedNull) AndAlso (Not (msWorkPathPublic Is Nothing AndAlso moRecord.IsFileFormatPublicNull))
        tbForm.Tools("MinutesOpenBoard").SharedProps.Enabled = _
        (Not moRecord.IsGeneratedNull) AndAlso (Not (msWorkPathBoard Is Nothing AndAlso moRecord.IsFileFormatBoardNull))
        tbForm.Tools("MinutesOpenStaff").SharedProps.Enabled = _
        (Not moRecord.IsGeneratedNull) AndAlso (Not (msWorkPathStaff Is Nothing AndAlso moRecord.IsFileFormatStaffNull))

        ' The parent Open dropdown is enabled when at least one of the four variants can be
        ' opened.
        tbForm.Tools("MinutesOpen").SharedProps.Enabled = _
         tbForm.Tools("MinutesOpenFull").SharedProps.Enabled OrElse _
         tbForm.Tools("MinutesOpenPublic").SharedProps.Enabled OrElse _
         tbForm.Tools("MinutesOpenBoard").SharedProps.Enabled OrElse _
         tbForm.Tools("MinutesOpenStaff").SharedProps.Enabled

        ' Keeps the Time Mode check tool in step with whether the time dimensions are open.
        InfragisticsUtil.GetCheckTool(tbForm, "MinutesTimeMode", False).InitializeChecked(IsTimeDimensionsOpen)

        ' While electronic voting is active, the generate, actions and save commands are all
        ' disabled.
        Dim EV As Boolean = IsEVoting()

        tbForm.Tools("MinutesGenerate").SharedProps.Enabled = Not EV
        tbForm.Tools("MinutesGenerate2").SharedProps.Enabled = Not EV
        tbForm.Tools("MinutesActions").SharedProps.Enabled = Not EV
        tbForm.Tools("FileSave").SharedProps.Enabled = Not EV
        tbForm.Tools("MinutesSaveClose").SharedProps.Enabled = Not EV

        ' Captions come from the agency terminology, so the four variants show the agency's own
        ' names.
        DirectCast(tbForm.Tools("MinutesOpenFull").SharedProps, ToolPropsBase).Caption = App.Terminology.FullMinutes
        DirectCast(tbForm.Tools("MinutesOpenPublic").SharedProps, ToolPropsBase).Caption = App.Terminology.PublicMinutes
        DirectCast(tbForm.Tools("MinutesOpenBoard").SharedProps, ToolPropsBase).Caption = App.Terminology.BoardMinutes
        DirectCast(tbForm.Tools("MinutesOpenStaff").SharedProps, ToolPropsBase).Caption = App.Terminology.StaffMinutes

        ' History is offered only for a record with a positive MinutesID, so a record whose ID is
        ' zero or negative gets no history command.
        tbForm.Tools("ViewMinutesHistory").SharedProps.Enabled = _
         (moRecord.MinutesID > 0)

        InfragisticsUtil.AddSupplementalReportTemplates(InfragisticsUtil.GetListTool(tbForm, "ListReports", False), TemplateType.Minutes)

        ' The sync tool is hidden entirely without Tallerio Platform integration; with it, the
        ' tool is enabled only for published minutes.
        tbForm.Tools("MinutesGPSync").SharedProps.Visible = App.TallerioPlatformIntegrationEnabled
        If App.TallerioPlatformIntegrationEnabled Then
            If IsMinutesPublished Then
                tbForm.Tools("MinutesGPSync").SharedProps.Enabled = True 'Enable sync if published 
                tbForm.Tools("MinutesGPSync").SharedProps.ToolTipText = "Publish contents to Tallerio Platform"
            Else
                tbForm.Tools("MinutesGPSync").SharedProps.Enabled = False ' Disable sync if not publish 
                tbForm.Tools("MinutesGPSync").SharedProps.ToolTipText = "Only published and saved minutes may be synchronized"
            End If
            ' The status bar text repeats the tooltip, so both explain why the tool is enabled or
            ' disabled.
            tbForm.Tools("MinutesGPSync").SharedProps.StatusText = tbForm.Tools("MinutesGPSync").SharedProps.ToolTipText
        End If

    End Sub

    Private Sub RefreshTemplates()
        App.RefreshTemplatesForAgendaOrMinutes(tbForm, False)
    End Sub

    Private Sub RefreshMainForm()
        App.RefreshTaskPaneDetails()
        App.RefreshTaskPaneTasks()
        App.RefreshEBoardroomPanel()
    End Sub

    Private Sub RefreshTasksAndEboardroomPanels()
        App.RefreshTaskPaneTasks()
        App.RefreshEBoardroomPanel()
    End Sub

    ''' <summary>
    ''' Rebuilds the Meetings list with the record's own meeting plus the completed meetings of the
    ''' current group, sorted by date, and then reselects the record's meeting.
    ''' </summary>
    Private Sub RefreshMeetings()
        Dim lCurrentID As Integer

        Dim tt As Infragistics.Win.UltraWinToolbars.ListTool = _
         M2Common.Util.Cast(Of Infragistics.Win.UltraWinToolbars.ListTool)(tbForm.Tools("Meetings"))

        ' With no record, lCurrentID stays 0, so only completed meetings of the group are listed
        ' and none is selected.
        If moRecord IsNot Nothing Then lCurrentID = moRecord.MeetingID
        ' The selection is cleared before the items are, so it never points at a removed item.
        tt.SelectedItemIndex = -1
        tt.ListToolItems.Clear()

        Dim oNewItem As Infragistics.Win.UltraWinToolbars.ListToolItem

        ' Example: meeting 12 in group 3 gives "MeetingID = 12 OR (DepartmentID = 3 AND
        ' MeetingStatusID = <Complete>)". The current meeting is therefore listed even when it is
        ' not complete.
        For Each drMeet As MeetingRow In Data.Cache.Meeting.Select( _
         "MeetingID = " & lCurrentID & " OR (DepartmentID = " & _
         CurrentMeetingGroupID() & " AND MeetingStatusID = " & _
         CByte(MeetingStatus.Complete) & ")", "MeetingDate")

            ' Each item's key is the MeetingID as a string, which is how it is looked up again
            ' after the loop.
            oNewItem = tt.ListToolItems.Add(drMeet.MeetingID.ToString, _
             drMeet.MeetingDate.ToString("MM/dd/yyyy hh:mm tt (ddd)") & _
             " - " & drMeet.MeetingTypeRow.MeetingTypeName)

            Dim drM As MinutesRow = _
             FindRowT(Of MinutesRow)(data.Cache.Minutes, _
             "MeetingID=" & CStr(drMeet.MeetingID), Nothing, DataViewRowState.CurrentRows)

        Next drMeet

        oNewItem = tt.ListToolItems(CStr(lCurrentID))
        ' The selection is set only when an item keyed by the current ID was found.
        If oNewItem IsNot Nothing Then tt.SelectedItemIndex = oNewItem.Index

    End Sub

    ''' <summary>
    ''' Each Refresh* method below re-reads the single grid row whose key column matches the ID and
    ''' fires InitializeRow so its display is rebuilt.
    ''' </summary>
    Private Sub RefreshResolution(ResolutionID As Long)
        InfragisticsUtil.Grid_RefreshRow(gridResolutions, "ResolutionID", ResolutionID.ToString(), RefreshRow.FireInitializeRow)
    End Sub

    Private Sub RefreshCommunication(CommunicationID As Long)
        InfragisticsUtil.Grid_RefreshRow(gridCommunications, "CommunicationID", CommunicationID.ToString(), RefreshRow.FireInitializeRow)
    End Sub

    Private Sub RefreshPublicHearing(PublicHearingID As Integer)
        InfragisticsUtil.Grid_RefreshRow(gridPublicHearings, "PublicHearingID", PublicHearingID.ToString(), RefreshRow.FireInitializeRow)
    End Sub

    Private Sub RefreshMinutes(MinutesID As Integer)
        InfragisticsUtil.Grid_RefreshRow(gridMinutes, "MinutesID", MinutesID.ToString(), RefreshRow.FireInitializeRow)
    End Sub

    Private Sub RefreshSpeakerSignup(SpeakerSignupID As Integer)
        ' The speakers grid is keyed by its "SpeakerID" column, which is matched against the
        ' signup ID passed in.
        InfragisticsUtil.Grid_RefreshRow(gridSpeakers, "SpeakerID", SpeakerSignupID.ToString(), RefreshRow.FireInitializeRow)
    End Sub

#End Region
#End Region

#Region "GUI->State (aka OnChange Events)"
    Private Sub pnlCommentsHeading_SizeChanged(sender As Object, e As System.EventArgs) Handles pnlCommentsHeading.SizeChanged
        ' Stretches the comments rule from its left edge up to the started panel, so it fills the
        ' heading's remaining width.
        linComments.Width = pnlCommentsHeading.Width - linComments.Left - pnlActualStarted.Width
    End Sub

    Private Sub lnkWorkItemAdd_Click(sender As System.Object, e As System.EventArgs) Handles lnkEditWorkItems.Click
        WorkItemAdd()
    End Sub

    Private Sub lnkMakeMotion_Click(sender As System.Object, e As System.EventArgs) Handles lnkMakeMotion.Click
        ' Commits pending editor edits first, so they are stored before the item type changes.
        ' Then it turns the item into a Motion and reopens it so the tab shows the vote page, and
        ' records a unanimous vote.
        If mCurrentItem Is Nothing Then Exit Sub
        Try
            SaveEditorAll(True)
            mCurrentItem.AsMinutesItem.MinutesItemTypeID = M2Common.Util.Cast(Of Byte)(MinuteTraqMisc.Enums.MinutesItemType.Motion)
            ' Only the default title is renamed, and case-insensitively; a title the user typed is
            ' kept.
            If mCurrentItem.OverrideTitle = "Statement" Then
                mCurrentItem.OverrideTitle = "Motion"
            End If

            OpenEditor(mCurrentItem)
            VoteUnanimous()

            RefreshMainForm()

        Catch ex As Exception
            MsgBox("There was an error changing the Statement to a Motion." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Making Motion")
        End Try
    End Sub

    Private Sub cboNextMeetingID_ValueChanged(sender As Object, e As EventArgs) _
     Handles cboNextMeetingID.ValueChanged
        ' Ignores value changes raised while the list is empty, such as during a rebuild.
        If cboNextMeetingID.Items.Count = 0 Then Exit Sub
        ' "(show more)" is a list entry, not a meeting: picking it reloads the dropdown with False
        ' where SetupTabMinutesItem passes True. The save then runs either way.
        If cboNextMeetingID.SelectedValueString = "(show more)" Then
            RefreshNextMeetingDropDown(CurrentItemAsMinutesItem, False)
        End If
        SaveEditorNextMeeting(True)
        RefreshDetailError(True)
    End Sub

    Private Sub txtTitle_Validated(sender As System.Object, e As System.EventArgs) Handles txtTitle.Validated
        ' Mono's form close validates every control, Windows' only the focused one: a title box the user is not in
        ' (the focus in the tree after a pick) saves nothing, so the close stamps no Start.
        If Not txtTitle.ContainsFocus Then Exit Sub
        ' With Tallerio Platform integration on, a title change also saves the record right away
        ' instead of only the editor.
        If App.TallerioPlatformIntegrationEnabled = True Then
            ' SaveEditorAll is passed False here and the record is saved straight away, while the
            ' else branch passes True and saves only the editor.
            SaveEditorAll(False)
            SaveRecord(False)
        Else
            SaveEditorAll(True)
        End If
    End Sub

    Private Sub txtDuration_Validated(sender As System.Object, e As System.EventArgs) Handles txtDuration.Validated
        SaveEditorDuration(True)
    End Sub

    Private Sub txtStart_Validated(sender As System.Object, e As System.EventArgs) Handles txtStart.Validated
        SaveEditorStart()
    End Sub

    Private Sub fragComments_Validated(sender As Object, e As System.EventArgs) Handles fragComments.Validated
        SaveEditorComments(True)
    End Sub

    Private Sub gridMinutesItemVote_AfterRowUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridMinutesItemVote.AfterRowUpdate
        ' After a vote row is committed, the start time is checked, errors are refreshed and the
        ' vote is copied across the consent group. A null MinutesItemVoteID is passed as 0. The
        ' item then gets a number if it needs one.
        CheckStart(True)
        RefreshDetailError(True)
        CopyConsentVote(NzI(e.Row.Cells("MinutesItemVoteID").Value, 0))
        NumberingHelper(0).AssignNumberIfNeeded(CurrentItemAsMinutesItem, True)

        RefreshEBVoteFromUIChange()
    End Sub

    Private Sub gridMinutesItemVote_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridMinutesItemVote.AfterCellUpdate
        ' Setting a row's role to Secretary or Clerk forces its vote to Required, whatever was
        ' entered.
        If e.Cell.Column.Key = "VoterRoleID" Then

            If CByte(e.Cell.Value) = VoterRole.Secretary OrElse CByte(e.Cell.Value) = VoterRole.Clerk Then
                e.Cell.Row.Cells("VoteID").Value = Vote.Required
            End If
        End If

    End Sub

#Region " Start Time & Duration "

    ''' <summary>
    ''' Trap for keyboard shortcuts 'Alt+Down' and 'Alt+Up' and 'Alt+1' through 'Alt+9'
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Alt+Down moves to the next item and Alt+Up to the previous one. Returning True marks the
        ' key as handled, so the focused control never sees it.
        If keyData = (Keys.Alt Or Keys.Down) Then
            NavigateItem(1)
            Return True
        ElseIf keyData = (Keys.Alt Or Keys.Up) Then
            NavigateItem(-1)
            Return True
        ElseIf (AudienceDisplay IsNot Nothing) AndAlso _
         ((keyData And Keys.Alt) = Keys.Alt) AndAlso _
         ((CInt(keyData) And (Not CInt(Keys.Alt))) >= Keys.D1 AndAlso _
         ((CInt(keyData) And (Not CInt(Keys.Alt))) <= Keys.D9)) Then
            ' Alt+1 to Alt+9 go to the audience display only when one is open. Only the Alt bit is
            ' masked off: Alt+3 leaves D3, which is in range. Alt+Shift+3 keeps the Shift bit,
            ' falls above D9 and takes the default path.
            Return AudienceDisplay.HandleKeyFromOtherForm(msg, keyData)
        Else
            ' Every other key gets the standard form handling.
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function


#Region " Start Time "

#Region "       GP Video Sync "

    ''' <summary>
    ''' Runs on both entering and clicking the start box. With Tallerio integration on, it stamps
    ''' the item's time from the live recording's encoder, and only while that encoder is running.
    ''' </summary>
    Private Sub txtStart_Enter(sender As Object, e As EventArgs) Handles txtStart.Enter, txtStart.Click
        CheckStart(True)
        If App.TallerioPlatformIntegrationEnabled = True Then
            ConnectGPClient()
            Try
                ' A negative ID marks an item not yet saved, so it must be saved and gain an
                ' agenda item before it can be synced.
                If CurrentItemAsMinutesItem.ID < 0 Then
                    'Get Recent Item(Last created Item)
                    Dim dsChanges As DB = Data.MinutesUpdate(CType(M2Common.Util.GetChanges(dsMain, moRecord), DB))
                    ' Takes the last MinutesItem row in the updated change set as the new item. If
                    ' that set has no rows, the index is -1 and the lookup throws, which the Catch
                    ' below reports.
                    Dim miParentItem As MinutesItemRow = dsChanges.MinutesItem(dsChanges.MinutesItem.Rows.Count - 1)
                    ' The parent is looked up in dsMain by the new item's ParentItemID, and its
                    ' agenda item is used to create the new item's matching agenda item.
                    Dim miRowIndex = CType(FindRow(dsMain.MinutesItem, "MinutesItemID=" & miParentItem.ParentItemID, Nothing, DataViewRowState.CurrentRows), MinutesItemRow)
                    Dim aiParentItem As AgendaItemRow = Data.Cache.Util.GetAgendaItemFromMinutesItem(miRowIndex)
                    Dim aiNewAgendaItem As AgendaItemRow = CType(SaveNewAgendaItem(miParentItem, aiParentItem), AgendaItemRow)
                    Dim GPstatus As GPEncoderStatus = moGPClient.GetEncoderStatusAPI(moSyncedEvent.EventSyncDetails.GUID)
                    If GPstatus.EncoderStatus = GPEncoderStatus.EncoderState.IsRunning Then
                        'Then Sync GP Time stamps
                        GPTimestampSyn(miParentItem, aiNewAgendaItem, aiParentItem)
                    Else
                        ' Without a running recording nothing is stamped, and both start and
                        ' duration are blanked so no stale time is kept.
                        MsgBox("A Live Meeting Recording must be started prior to selecting 'Live Meeting Mode'.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Operational Information")
                        txtStart.Value = String.Empty
                        txtDuration.Text = String.Empty
                    End If
                Else
                    Dim GPstatus As GPEncoderStatus = moGPClient.GetEncoderStatusAPI(moSyncedEvent.EventSyncDetails.GUID)
                    If GPstatus.EncoderStatus = GPEncoderStatus.EncoderState.IsRunning Then
                        GPTimestampSyn(CurrentItemAsMinutesItem, Nothing, Nothing)
                    Else
                        MsgBox("A Live Meeting Recording must be started prior to selecting 'Live Meeting Mode'.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Operational Information")
                        txtStart.Value = String.Empty
                        txtDuration.Text = String.Empty
                    End If
                End If

            Catch ex As Exception
                MsgBox("There was an error syncing the start time." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Syncing Start Time")
            End Try
        End If
    End Sub

#End Region


#End Region
#End Region
#End Region

#Region "Editor"

    ''' <summary>
    ''' Returns the IDs of every selected item in selection order, or an empty array when nothing is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property CurrentItemIDs As Long()
        Get
            Dim lstIDs As New List(Of Long)
            If mCurrentItems IsNot Nothing Then
                For Each drItem As MinutesItemRow In mCurrentItems
                    lstIDs.Add(drItem.MinutesItemID)
                Next drItem
            End If
            Return lstIDs.ToArray()
        End Get
    End Property

    Public Sub OpenEditor()
        OpenEditor(GetSelectedItem())
    End Sub

    Public Sub OpenEditor(item As MinutesItemRow)
        OpenEditor(AgendaItemWrapperUtil.Wrap(item))
    End Sub

    Public Sub OpenEditor(item As IOutlineItem)
        ' Pending edits are saved only when switching to a different, non-null item. Reopening the
        ' same item, or passing Nothing, saves nothing.
        If mCurrentItem IsNot Nothing AndAlso item IsNot Nothing AndAlso Not item.IsEqualTo(CurrentItem) Then
            SaveEditorAll(False)
        End If
        SetupTabMinutesItem(item)
    End Sub

    Private ReadOnly Property IsViewingRollCall As Boolean
        Get
            ' True only when the item page is shown and its Attendance sub-tab is the selected
            ' one.
            Return pgeMinutesItem.Tab.Selected AndAlso pgeAttendance.Tab.Selected
        End Get
    End Property

    Private Sub SetupTabMinutesItem(oItem As IOutlineItem)
        ' Re-entry is refused while an item is loading, because control events raised during the
        ' load would otherwise call back in here.
        If mfLoadingCurrentItem Then Exit Sub
        Try
            mfLoadingCurrentItem = True
            mCurrentItem = oItem
            mCurrentItems = GetSelectedItems(True)
            ' With no item, the editor falls back to the General tab. The Finally below still
            ' clears the loading flag after this early exit.
            If oItem Is Nothing Then
                SetupTab("General", Nothing, "Minutes Information", "General Information & Tasks for the Minutes")
                Exit Sub
            End If

            Dim sTitle As String = Data.Cache.Util.GetItemTitle(CurrentItemAsMinutesItem, False, True, True)
            Dim fVoteRequired As Boolean
            Dim sFileFormat As String
            Dim abComments As Byte()

            Select Case oItem.ItemType
                Case MinuteTraqMisc.Enums.MinutesItemType.Attachment
                    SetupTab("MinutesItem", "Attachment.png", "Attachment", sTitle)
                Case MinuteTraqMisc.Enums.MinutesItemType.Attendance
                    SetupTab("MinutesItem", "Attendance.png", "Roll Call", "Indicate which board members are present and other attendees.")
                Case MinuteTraqMisc.Enums.MinutesItemType.Section
                    SetupTab("MinutesItem", "Section.png", "Section", "Sections are used to organize and outline the Minutes")
                Case MinuteTraqMisc.Enums.MinutesItemType.Resolution
                    Dim drResolution As ResolutionRow = dsMain.Resolution.FindByResolutionID(CLng(AgendaItemWrapperUtil.ResolutionID(mCurrentItem)))
                    SetupTab("MinutesItem", "Resolution.png", Data.Cache.Util.GetResolutionTypeAndNum(drResolution, False), drResolution.Title)
                Case MinuteTraqMisc.Enums.MinutesItemType.SpeakerSignup
                    ' When the wrapper has no minutes item row, the signup ID comes from the
                    ' speaker outline item instead.
                    Dim drSpeaker As SpeakerSignupRow = FindRowT(Of SpeakerSignupRow)(dsMain.SpeakerSignup, "SpeakerSignupID=" & CStr(If(CurrentItemAsMinutesItem Is Nothing, DirectCast(oItem, SpeakerSignupOutlineItem).Speaker.ID, CurrentItemAsMinutesItem.SpeakerSignupID)), Nothing, DataViewRowState.CurrentRows)
                    SetupTab("MinutesItem", "Speakers.png", "Public Speaker", drSpeaker.Name)
                Case MinuteTraqMisc.Enums.MinutesItemType.PublicComment
                    SetupTab("MinutesItem", "Speakers.png", "Public Speaker", oItem.GetItemTitle())
                Case MinuteTraqMisc.Enums.MinutesItemType.PublicHearing
                    Dim drHearing As PublicHearingRow = dsMain.PublicHearing.FindByPublicHearingID(mCurrentItem.AsMinutesItem.PublicHearingID)
                    SetupTab("MinutesItem", "Public Hearing.png", "Public Hearing", drHearing.Title)
                Case MinuteTraqMisc.Enums.MinutesItemType.Communication
                    Dim drCommunication As CommunicationRow = dsMain.Communication.FindByCommunicationID(CInt(mCurrentItem.AsMinutesItem.CommunicationID))
                    SetupTab("MinutesItem", "Communication.png", "Communication", drCommunication.Subject)
                Case MinuteTraqMisc.Enums.MinutesItemType.AcceptMinutes
                    Dim drMinutes As MinutesRow = dsMain.Minutes.FindByMinutesID(mCurrentItem.AsMinutesItem.AcceptMinutesID)
                    SetupTab("MinutesItem", "Accept Minutes.png", "Minutes Acceptance", "Accept Minutes of " & Data.Cache.Util.GetMeetingDate(drMinutes.MeetingID, "Unknown", "MMMM d, yyyy h:mm tt"))
                Case MinuteTraqMisc.Enums.MinutesItemType.Statement
                    SetupTab("MinutesItem", Nothing, "Statement", "Miscellaneous statements record a group of Comments under a common title.")
                Case MinuteTraqMisc.Enums.MinutesItemType.Motion
                    SetupTab("MinutesItem", Nothing, "Motion", "Miscellaneous motions can be recorded along with Vote and Comments.")
                Case MinuteTraqMisc.Enums.MinutesItemType.ConsentAgenda
                    SetupTab("MinutesItem", "Consent Agenda.png", "Consent Agenda", "A consent vote will record a single vote for all agenda items listed.")
                Case Else
                    ' Any unknown type throws before any control is changed, and Finally still
                    ' resets the flag.
                    Throw New Exception("Invalid Item Type in SetupTabMinutesItem.")
            End Select

            fVoteRequired = Data.MinutesItemVoteRequired(mCurrentItem.AsMinutesItem, Nothing)
            ' Attendance wins over a required vote, and a required vote wins over Statement. Any
            ' other item hides the details tabs.
            If oItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Attendance Then
                tabItemDetails.Visible = True
                pgeAttendance.Tab.Selected = True
            ElseIf fVoteRequired Then
                tabItemDetails.Visible = True
                pgeVoteInfo.Tab.Selected = True
            ElseIf oItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Statement Then
                tabItemDetails.Visible = True
                pgeStatement.Tab.Selected = True
            Else
                tabItemDetails.Visible = False
            End If
            ' The vote splitter shows only when the details tabs are visible and the Statement
            ' page is not the one selected.
            splitVote.Visible = tabItemDetails.Visible AndAlso Not pgeStatement.Tab.Selected

            cboVoteResultID.Items.Clear()
            Dim sFilter As String
            If fVoteRequired Then
                ' Lists the active results for this item type. A resolution also filters by its
                ' file type, and when it has a resolution it keeps controlling-group-only results
                ' just when its group is the current one. Example: resolution group 7 in group 7
                ' gives "(ControllingGroupOnly=0 OR 7 = 7)", which is always true.
                sFilter = "Inactive = False AND MinutesItemTypeID=" & CStr(CByte(mCurrentItem.ItemType))
                If mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
                    sFilter &= " AND LegiFileTypeID=" & CStr(CInt(CurrentItemAsMinutesItem.ResolutionRow.LegiFileTypeID))
                    If Not CurrentItemAsMinutesItem.IsResolutionIDNull Then
                        sFilter &= " AND (ControllingGroupOnly=0 OR " & CStr(CurrentItemAsMinutesItem.ResolutionRow.MeetingGroupID) & " = " & CStr(CurrentMeetingGroupID) & ")"
                    End If
                End If
                If CurrentItemAsMinutesItem.HasVersion(DataRowVersion.Original) Then
                    ' The originally saved result is ORed back in, so an item whose result has
                    ' since become inactive or filtered out still shows its value.
                    sFilter = "(" & sFilter & ") OR (VoteResultID = " & CStr(NzI(CurrentItemAsMinutesItem("VoteResultID", DataRowVersion.Original), 0)) & ")"
                End If
                InfragisticsUtil.TableToValueList(cboVoteResultID, Data.Cache.VoteResult, "VoteResultName", sFilter, "Sort", Nothing, False)
            End If

            RefreshWorkItemAddLink()
            ' Filters the vote grid to the rows of the item being edited.
            gridMinutesItemVote.DisplayLayout.Bands(0).ColumnFilters("MinutesItemID").FilterConditions(0).CompareValue = AgendaItemWrapperUtil.MinutesItemID(mCurrentItem)
            fragComments.TemplateType = IifT(Of M2Common.TemplateType)(fVoteRequired, M2Common.TemplateType.MinutesVoteComments, M2Common.TemplateType.MinutesComments)

            ' The next-meeting and vote result values are set only for items backed by a minutes
            ' item row.
            If CurrentItemAsMinutesItem IsNot Nothing Then
                RefreshNextMeetingDropDown(CurrentItemAsMinutesItem, True)
                If CurrentItemAsMinutesItem.IsVoteResultIDNull Then
                    cboVoteResultID.Value = String.Empty
                Else
                    cboVoteResultID.Value = CurrentItemAsMinutesItem.VoteResultID
                End If
            End If
            cboVoteResultID.ReValidate()
            cboNextMeetingID.ReValidate()

            lblVoteResultID.Text = IifT(Of String)(mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Communication, "Result:", "Vote Result:")
            lblTitle.Text = IifT(Of String)(mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Motion, "Motion to:", "Title:")
            lblTitle.Width = IifT(Of Integer)(mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Motion, 64, 32)
            txtTitle.Text = sTitle
            ' The title can be edited only for item types that may be renamed.
            txtTitle.ReadOnly = Not Data.Cache.Util.CanRenameItem(M2Common.Util.Cast(Of M2Common.MinutesItemType)(mCurrentItem.ItemType), True)

            RefreshMinutesItemPublicHearing()
            RefreshMinutesItemLegalNotice()

            ' The comments format is the item's own format, or the agency's default resolution
            ' format. A work file is created for it and filled with the stored comment bytes when
            ' there are any. With no bytes, nothing is written before the editor loads the work
            ' file.
            sFileFormat = CurrentItem.GetCommentsFileFormat(M2Common.Main.Master.AgencySettings.ResolutionDefaultFileFormat)
            msCurrentItemWorkPath = Data.CreateNewWorkFile(M2Common.Util.Cast(Of M2Common.DataFileType)(CurrentItem.ClerkCommentsDataFileType), CurrentItem.ID, sFileFormat)
            abComments = CurrentItem.GetCommentsFileBytes(ClientLocalFileHelper.Instance)
            If Not M2Common.Util.IsEmpty(abComments) Then
                M2Common.Util.WriteBinaryFile(msCurrentItemWorkPath, abComments)
            End If
            fragComments.LoadFile(msCurrentItemWorkPath, sFileFormat, False)

            If Not mCurrentItem.Duration.HasValue Then
                txtDuration.Text = String.Empty
            Else
                ' Duration is stored in seconds and shown in whole minutes, so 150 seconds shows
                ' as 2.
                txtDuration.ValueInt32 = (mCurrentItem.Duration \ 60).Value
            End If

            If Not mCurrentItem.StartTime.HasValue Then
                txtStart.Value = String.Empty
            Else
                txtStart.Value = mCurrentItem.StartTime
            End If

            ' Resizes the editor once all content is loaded, so it fits the final text.
            AutoSizeEditor()
        Finally
            ' Always clears the guard, whether the load ended normally, exited early or threw.
            mfLoadingCurrentItem = False
        End Try
    End Sub

#End Region
End Class

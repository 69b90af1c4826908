' Supplies the minutes form's task-pane behaviour and its status summary. GetDetailInfo builds a
' title and info line from whichever control has focus. SetupEBoardroomPanel and SetupTask set
' each pane item's visibility from its key, the selected tab, the tree selection and the
' e-boardroom connection, and DoTask runs the action for the same keys. The voting helpers work on
' mCurrentItems and, when the e-boardroom client is mid-vote, push the result to it.
' AutoFillFromAgenda rebuilds minutes items from the meeting's agenda while tree refresh and
' dataset listeners are suspended. Option Compare Text makes the "=" and Select Case key
' comparisons case-insensitive, but String.IndexOf stays case-sensitive.
Option Compare Text

Imports M2Common
Imports M2Common.CommonUtil
Imports M2Common.DatasetUtil
Imports M2Common.DB_1_0
Imports MinuteTraq.M2Common.Enums
Imports MinuteTraq.M2Common.Util
Imports MinuteTraqMisc.Util
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.IWithSingleChildExtensions
Imports MinuteTraq.GarnoDor
Imports MinuteTraq.Util
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports EBoardroom
Imports AttendanceStatus = M2Common.AttendanceStatus
Imports MinutesItemType = M2Common.MinutesItemType
Imports Vote = MinuteTraqMisc.Enums.Vote

Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher, IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop

    ''' <summary>
    ''' Declared WithEvents so the form can handle its events; most e-boardroom tasks show only
    ''' while moEBServer is set, while moEBClient carries the timer, vote and messaging calls.
    ''' </summary>
    Private WithEvents moEBServer As EBServer
    Private WithEvents moEBClient As EBClient

    ''' <summary>
    ''' Title always starts as the form caption. Info depends on the focused control: for each grid,
    ''' no selection reports the total row count, one selected row is summarised by Main.App, and
    ''' several report the selected count, e.g. three selected rows in gridMinutes give "3 Minutes
    ''' Selected."
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty

        If ActiveControl Is gridResolutions Then
            If gridResolutions.Selected.Rows.Count = 0 Then
                Info = gridResolutions.Rows.Count & " Resolutions Found."
            ElseIf gridResolutions.Selected.Rows.Count = 1 Then
                Dim oResolution As ResolutionRow = GetSelectedResolutionFromGrid()
                Main.App.SummarizeResolution(oResolution, Title, Info)
            Else
                Info = gridResolutions.Selected.Rows.Count & " Resolutions Selected."
            End If
        ElseIf ActiveControl Is gridPublicHearings Then
            If gridPublicHearings.Selected.Rows.Count = 0 Then
                Info = gridPublicHearings.Rows.Count & " Public Hearings Found."
            ElseIf gridPublicHearings.Selected.Rows.Count = 1 Then
                Dim oPubHear As PublicHearingRow = GetSelectedPublicHearingFromGrid()
                Main.App.SummarizePublicHearing(oPubHear, Title, Info)
            Else
                Info = gridPublicHearings.Selected.Rows.Count & " Public Hearings Selected."
            End If
        ElseIf ActiveControl Is gridCommunications Then
            If gridCommunications.Selected.Rows.Count = 0 Then
                Info = gridCommunications.Rows.Count & " Communications Found."
            ElseIf gridCommunications.Selected.Rows.Count = 1 Then
                Dim oCom As CommunicationRow = GetSelectedCommunicationFromGrid()
                Main.App.SummarizeCommunication(oCom, Title, Info)
            Else
                Info = gridCommunications.Selected.Rows.Count & " Communications Selected."
            End If
        ElseIf ActiveControl Is gridMinutes Then
            If gridMinutes.Selected.Rows.Count = 0 Then
                Info = gridMinutes.Rows.Count & " Minutes Found."
            ElseIf gridMinutes.Selected.Rows.Count = 1 Then
                Dim oMins As MinutesRow = GetSelectedMinutesFromGrid()
                Main.App.SummarizeMinutes(oMins, Title, Info)
            Else
                Info = gridMinutes.Selected.Rows.Count & " Minutes Selected."
            End If
        ElseIf ActiveControl Is treeMain AndAlso treeMain.SelectedNodes.Count > 0 Then
            Dim oActive As Control = ActiveControl
            If treeMain.SelectedNodes.Count = 1 Then
                Main.App.SummarizeMinutesItem(GetSelectedItem(), Title, Info)
                ' Speaker items get extra detail from mSpeakerSignupHandler, keyed by the item's
                ' child ID converted to an integer.
                If GetSelectedItem() IsNot Nothing Then
                    Select Case GetSelectedItem().ItemType
                        Case MinutesItemType.SpeakerSignup
                            Info &= mSpeakerSignupHandler.GetDetailString(CommonUtilMod.ToInt(CType(GetSelectedItem(), IWithSingleNamedChild).ChildID()))
                        Case MinutesItemType.PublicSpeaker
                            Info &= mSpeakerSignupHandler.GetItemDetailString(CommonUtilMod.ToInt(CType(GetSelectedItem(), IWithSingleNamedChild).ChildID()))
                    End Select
                End If
            Else
                Info = treeMain.SelectedNodes.Count & " Items Selected."
            End If
        Else
            ' Used whenever focus is on any other control, summarising the minutes record itself.
            Main.App.SummarizeMinutes(moRecord, Title, Info)
        End If
    End Sub

#Region "Tasks"

    ''' <summary>
    ''' Key of the selected details tab; SetupTask tests these same tab keys.
    ''' </summary>
    Public ReadOnly Property ActiveFilter As String
        Get
            Return tabDetails.SelectedTab.Key
        End Get
    End Property
    ''' <summary>
    ''' fMotion is only worked out for EBSetMover and keys containing "Vote", and it becomes True as
    ''' soon as any selected node's item needs a vote. For other keys it stays False, which is
    ''' harmless because only vote-related keys read it.
    ''' </summary>
    Public Sub SetupEBoardroomPanel(Item As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem)
        Dim fMotion As Boolean
        If Item.Key = "EBSetMover" OrElse Item.Key.IndexOf("Vote") >= 0 Then
            For Each oNode As UltraTreeNode In GetCurrentTree().SelectedNodes
                Dim oItem = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(oNode))
                If Main.Data.MinutesItemVoteRequired(oItem, Nothing) Then
                    fMotion = True
                    Exit For
                End If
            Next
        End If

        Select Case Item.Key
            Case "EBSpeakerTimer"
                Item.Visible = moEBClient IsNot Nothing
                If Item.Visible Then
                    Item.Text = "Timer: " & moEBClient.Timer.ToString(False)
                    ' A client timer that renders as empty leaves "Timer: ", which is shown as
                    ' "Timer: 0:00" instead.
                    If Item.Text = "Timer: " Then Item.Text = "Timer: 0:00"
                End If
            Case "EBVoteStart"
                Item.Visible = fMotion AndAlso (moEBServer IsNot Nothing AndAlso Not IsEVoting)
            Case "EBSetMover"
                Item.Visible = fMotion AndAlso (moEBServer IsNot Nothing)
            Case "EBVoteStop"
                Item.Visible = IsEVoting
            Case "EBVoteCancel"
                Item.Visible = IsEVoting
            Case "EBSpeakerTimerStart"
                Item.Visible = moEBServer IsNot Nothing AndAlso Not moEBClient.Timer.Active
            Case "EBSpeakerTimerPause"
                Item.Visible = moEBServer IsNot Nothing AndAlso moEBClient.Timer.Active AndAlso Not moEBClient.Timer.Paused
            Case "EBSpeakerTimerResume"
                Item.Visible = moEBServer IsNot Nothing AndAlso moEBClient.Timer.Active AndAlso moEBServer.Timer.Paused
            Case "EBSpeakerTimerStop"
                Item.Visible = moEBServer IsNot Nothing AndAlso moEBClient.Timer.Active
            Case "EBSetCurrentItem"
                Item.Visible = (moEBServer IsNot Nothing)
            Case "EBSeparatorVote"
                Item.Visible = (moEBServer IsNot Nothing AndAlso (IsEVoting Or fMotion))
            Case "EBAddNewSpeakers"
                ' The caption is updated even while hidden, so two pending speakers give "Add New
                ' Speakers (2)".
                Item.Visible = (moEBServer IsNot Nothing AndAlso mSpeakerSignupHandler.NewSpeakerCount > 0)
                Item.Text = "Add New Speakers (" & mSpeakerSignupHandler.NewSpeakerCount & ")"
            Case "EBSeparatorSpeakers"
                Item.Visible = (moEBServer IsNot Nothing AndAlso mSpeakerSignupHandler.NewSpeakerCount > 0)
            Case Else
                ' Any key not listed shows whenever a server exists.
                Item.Visible = moEBServer IsNot Nothing
        End Select
    End Sub
    ''' <summary>
    ''' fCurrentItem guards the later reads of CurrentItemAsMinutesItem, being False when there is
    ''' no current item or its row is deleted.
    ''' </summary>
    Public Sub SetupTask(Item As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem)
        Dim fMotion As Boolean
        If Item.Key.IndexOf("Vote") >= 0 Then
            For Each oNode As UltraTreeNode In GetCurrentTree().SelectedNodes
                Dim oItem As IOutlineItem = GetMinutesItem(oNode)
                If Main.Data.MinutesItemVoteRequired(AgendaItemWrapperUtil.AsMinutesItem(oItem), Nothing) Then
                    fMotion = True
                    Exit For
                End If
            Next
        End If
        Dim fCurrentItem As Boolean = (CurrentItemAsMinutesItem IsNot Nothing AndAlso Not CurrentItemAsMinutesItem.RowState = DataRowState.Deleted)

        Select Case Item.Key
            Case "ItemDelete"
                ' Deletion is offered only on the MinutesItem and Section tabs.
                Item.Visible = tabDetails.SelectedTab.Key = "MinutesItem" OrElse tabDetails.SelectedTab.Key = "Section"
            Case "ItemMove"
                Item.Visible = treeMain.SelectedNodes.Count > 0

            Case "GeneralSeparator"
                ' Separators are always hidden, as is any unlisted key under Case Else.
                Item.Visible = False
            Case "MinutesItemVoteUnanimous"
                Item.Visible = fMotion
            Case "MinutesItemVoteClear"
                Item.Visible = fMotion
            Case "MinutesItemConvertToStatement"
                ' Only motions can be turned into statements.
                Item.Visible = fCurrentItem AndAlso mCurrentItem.ItemType = MinutesItemType.Motion
            Case "WorkItemAdd"
                ' Adding a work item requires the current item to be linked to a resolution.
                Item.Visible = fCurrentItem AndAlso Not CurrentItemAsMinutesItem.IsResolutionIDNull
            Case "MinutesItemSeparator"
                Item.Visible = False

            Case "AttendanceFillArrivals"
                Item.Visible = tabDetails.SelectedTab.Key = "Attendance"
            Case "AttendanceFillDepartures"
                Item.Visible = tabDetails.SelectedTab.Key = "Attendance"
            Case "AttendanceSort"
                Item.Visible = tabDetails.SelectedTab.Key = "Attendance"
            Case "AttendanceSeparator"
                Item.Visible = False
            Case "TimeDimensionsSynchMediaPoint"
                ' Media-point synchronising is withheld once media points are locked.
                Item.Visible = Not AreMediaPointsLocked AndAlso tabDetails.SelectedTab.Key = "TimeMode"

            Case Else
                Item.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' Runs the action for a pane key. An unknown key raises a critical message box, so a new task
    ''' must be added here as well as in the matching Setup method.
    ''' </summary>
    Public Sub DoTask(Key As String)
        Select Case Key
            Case "ItemDelete"
                DeleteSelectedNodes(True)

            Case "MinutesItemVoteUnanimous"
                VoteUnanimous()
            Case "MinutesItemVoteClear"
                VoteClear()
            Case "MinutesItemConvertToStatement"
                ChangeMotionToStatement()
            Case "WorkItemAdd"
                WorkItemAdd()

            Case "AttendanceFillArrivals"
                AttendanceFillArrivals()
            Case "AttendanceFillDepartures"
                AttendanceFillDepartures()
            Case "AttendanceSort"
                AttendanceReSort()


            Case "TimeDimensionsSynchMediaPoint"
                If mTimeGridHelper IsNot Nothing Then mTimeGridHelper.CalcMediaIndexes(Nothing, False)


            Case "EBVoteStart"
                EBClerkStartVote(Nothing)
            Case "EBSetMover"
                EBVoteSetMoverAndSeconder()
            Case "EBVoteStop"
                ' VoteEnd(False) ends the vote normally, while VoteEnd(True) below cancels it.
                moEBClient.VoteEnd(False)
            Case "EBVoteCancel"
                moEBClient.VoteEnd(True)
            Case "EBSpeakerTimerStart"
                ' Timer control is done purely by broadcasting timer messages through the client.
                moEBClient.SendMessage(EBMessageType.TimerStarted, Nothing, True, False)
            Case "EBSpeakerTimerStop"
                moEBClient.SendMessage(EBMessageType.TimerStopped, Nothing, True, False)
            Case "EBSpeakerTimerPause"
                moEBClient.SendMessage(EBMessageType.TimerPaused, Nothing, True, False)
            Case "EBSpeakerTimerResume"
                moEBClient.SendMessage(EBMessageType.TimerResumed, Nothing, True, False)
            Case "EBSetCurrentItem"
                EBUpdateAgendaSelection()

            Case "EBAddNewSpeakers"
                SetupTab("Speakers", Nothing, "Add Public Speakers", "Drag or Double-click the Public Speakers that you want to add.")

            Case "ItemMove"
                ' MoveSelectedNodes returns the moved rows and the new current item; the selection
                ' fields are replaced and re-sent to the e-boardroom only when both are present.
                Dim res As KeyValuePair(Of List(Of MinutesItemRow), IOutlineItem) = MoveSelectedNodes()
                If res.Key IsNot Nothing AndAlso res.Value IsNot Nothing Then
                    mCurrentItems = res.Key.ToArray
                    mCurrentItem = res.Value
                    EBUpdateAgendaSelection()
                End If
            ' Keys used only for display, plus an empty key, are accepted silently so they avoid
            ' the unhandled-task box.
            Case "EBSpeakerTimer", "EBSeparatorVote", ""
                'do nothing -these are UI only
            Case Else
                MsgBox("Unhandled Task in frmMinutes: " & Key, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Unhandled Task")
        End Select
    End Sub

#Region "Voting"

    ''' <summary>
    ''' Applies a unanimous vote to every current item, then, if an e-vote is in progress, copies
    ''' the dataset votes into the live session.
    ''' </summary>
    Public Sub VoteUnanimous()
        For Each oItem As MinutesItemRow In mCurrentItems
            VoteUnanimous(oItem)
        Next

        If moEBClient IsNot Nothing Then
            If moEBClient.IsVoting Then
                EBCopyVoteFromDataset()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Items that need no vote are skipped. An item without a vote result first gets the default
    ''' result and its vote records before the vote rows are set.
    ''' </summary>
    Public Sub VoteUnanimous(ByVal oItem As MinutesItemRow)
        If Main.Data.MinutesItemVoteRequired(oItem, Nothing) Then
            Dim oVoteResult As VoteResultRow
            Dim oAttRow As AttendanceRow

            If oItem.IsVoteResultIDNull Then
                oVoteResult = Main.Data.Cache.Util.GetDefaultVoteResult(oItem, True)

                If oVoteResult IsNot Nothing Then
                    oItem.VoteResultID = oVoteResult.VoteResultID
                    mfVoteRecordsFilled = False

                    ' Updates the combo only when this item is the one being displayed.
                    If oItem.ID = mCurrentItem.ID Then
                        cboVoteResultID.Value = oItem.VoteResultID
                    End If

                    ' The flag was cleared just above, so the records are filled here unless it
                    ' was set again in between.
                    If Not mfVoteRecordsFilled Then FillVoteRecords(oItem)
                End If
            End If
            For Each oVote As MinutesItemVoteRow In oItem.GetMinutesItemVoteRows
                If Not oVote.RowState = DataRowState.Deleted Then
                    ' Matches the voter to a current attendance row by UserID. PresentNotVoting
                    ' becomes Abstain, IneligibleToVote becomes Blank, and anything else,
                    ' including a missing row or null status, becomes Aye.
                    oAttRow = Global.M2Common.Util.FindRowT(Of AttendanceRow)(dsMain.Attendance, "UserID=" & oVote.UserID, Nothing, DataViewRowState.CurrentRows)
                    If oAttRow IsNot Nothing AndAlso Not oAttRow.IsAttendanceStatusIDNull AndAlso oAttRow.AttendanceStatusID = AttendanceStatus.PresentNotVoting Then
                        oVote.VoteID = Global.M2Common.Util.Cast(Of Byte)(Vote.Abstain)
                    ElseIf oAttRow IsNot Nothing AndAlso Not oAttRow.IsAttendanceStatusIDNull AndAlso oAttRow.AttendanceStatusID = AttendanceStatus.IneligibleToVote Then
                        oVote.VoteID = Global.M2Common.Util.Cast(Of Byte)(Vote.Blank)
                    Else
                        oVote.VoteID = Global.M2Common.Util.Cast(Of Byte)(Vote.Aye)
                    End If
                End If
            Next

            ' After numbering, the displayed item refreshes its on-screen error state, while any
            ' other item is validated directly.
            NumberingHelper(0).AssignNumberIfNeeded(oItem, True)
            If oItem.ID = mCurrentItem.ID Then
                RefreshDetailError(True)
            Else
                ValidateItem(oItem, True, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears votes and results on every current item. During a live vote, a reset copy of the
    ''' client's VoteInfo is broadcast so the session clears too, leaving moEBClient.VoteInfo itself
    ''' untouched by Reset.
    ''' </summary>
    Public Sub VoteClear()
        For Each oItem As MinutesItemRow In mCurrentItems
            VoteClear(oItem, True)
        Next

        If moEBClient IsNot Nothing Then
            If moEBClient.IsVoting Then
                Dim oInfo As Global.EBoardroom.Logic.EBVoteInfo = moEBClient.VoteInfo.Copy()
                oInfo.Reset()
                moEBClient.SendMessage(Of Global.EBoardroom.Messages.VoteInfoMessage)(EBMessageType.Vote, oInfo, True, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deleted items are ignored. Each vote row not already deleted is deleted; unless
    ''' fClearVoteResult is False, the result is also nulled and the combo blanked when the item is
    ''' displayed.
    ''' </summary>
    Public Sub VoteClear(ByVal oItem As MinutesItemRow, Optional ByVal fClearVoteResult As Boolean = True)
        If Not oItem.RowState = DataRowState.Deleted Then
            For Each oVote As MinutesItemVoteRow In oItem.GetMinutesItemVoteRows()
                If Not oVote.RowState = DataRowState.Deleted Then
                    oVote.Delete()
                End If
            Next

            If fClearVoteResult Then
                If oItem.ID = mCurrentItem.ID Then
                    cboVoteResultID.Value = String.Empty
                End If

                oItem.SetVoteResultIDNull()
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Tree refresh, outline work and dataset listeners are all suspended before any agenda data is
    ''' merged.
    ''' </summary>
    Public Sub AutoFillFromAgenda()
        Dim oAgendaItemRow As AgendaItemRow
        Dim oAgenda As AgendaRow

        mfSuppressRefreshTree = True
        Try
            GetTreeOutlineItems().BeginWork()

            StopDatasetListeners()

            ' The True argument tells Merge to preserve changes already pending in dsMain.
            dsMain.Merge(Main.Data.AgendaGet(0, moRecord.MeetingID, #12/29/9999#, #12/29/9999#, #12/29/9999#, #12/29/9999#), True)
            dsMain.Merge(Main.Data.SpeakerSignupGet(moRecord.MeetingID))

            oAgenda = Global.M2Common.Util.FindRowT(Of AgendaRow)(dsMain.Agenda, "MeetingID = " & moRecord.MeetingID, Nothing, DataViewRowState.CurrentRows)

            ' Exit Sub still runs the Finally block, but it skips the full tree refresh at the
            ' end.
            If oAgenda Is Nothing Then
                MsgBox("The Agenda for this meeting could not be found.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Agenda Not Found")
                Exit Sub
            End If

            moRecord.AutoLockAddedDocuments = oAgenda.AutoLockAddedDocuments

            ' Worked out before any agenda items load, so it is True only when these minutes had
            ' no items beforehand.
            mfFirstAutoFill = dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID).Length() = 0
            moRecord.OutlineFormatID = oAgenda.OutlineFormatID

            AttendanceFill()

            ' Only top-level agenda items are passed in, in ItemNum order, with no parent.
            For Each oAgendaItemRow In dsMain.AgendaItem.Select("AgendaID = " & oAgenda.AgendaID & " AND ParentItemID Is Null", "ItemNum").Cast(Of AgendaItemRow)().ToArray()
                LoadAgendaItem(oAgendaItemRow, Nothing, Main.Data.AgencySettings.AutoFillCommentsFromAgenda)
            Next

            AttendanceMarkAllPresentIfNeeded()
        Finally
            ' Always restores outline work, listeners and tree refresh, even on the missing-agenda
            ' exit or an exception.
            GetTreeOutlineItems().EndWork()

            InitDatasetListeners()

            mfSuppressRefreshTree = False
        End Try

        ' The single full rebuild happens only after a successful fill, replacing the refreshes
        ' suppressed during loading.
        RefreshEntireTree()
    End Sub

#End Region

End Class

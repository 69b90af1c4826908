Option Compare Text

Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Mapping
Imports EBoardroom.Messages
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.DB_1_0

''' <summary>
''' The clerk's side of the e-Boardroom in the Minutes Maker: the boardroom server (moEBServer) and
''' the clerk's own client on it (moEBClient) get the outline, the current items and the votes of
''' these minutes; votes the members cast come back through the client.
''' </summary>
Partial Public Class frmMinutes

    ''' <summary>The room's presentation screen, when the clerk has opened one.</summary>
    Private AudienceDisplay As frmEBPresenter

    ''' <summary>True while the boardroom server runs and the clerk's client is on it.</summary>
    Private ReadOnly Property EBIsRunning As Boolean
        Get
            Return moEBServer IsNot Nothing AndAlso moEBServer.IsRunning AndAlso moEBClient IsNot Nothing
        End Get
    End Property

    ''' <summary>The IDs of the selected items, in selection order.</summary>
    Private Function EBCurrentItemIDs() As Long()
        If mCurrentItems Is Nothing Then Return New Long() {}
        Return (From oItem As MinutesItemRow In mCurrentItems
                Where oItem.RowState <> DataRowState.Deleted AndAlso oItem.RowState <> DataRowState.Detached
                Select CLng(oItem.MinutesItemID)).ToArray()
    End Function

    ''' <summary>
    ''' The items one vote covers: the selected items, and for a consent agenda every item under it
    ''' that needs a vote (as the boardroom's vote history groups them).
    ''' </summary>
    Private Function EBVoteItemIDs() As Long()
        Dim lstIDs As New List(Of Long)(EBCurrentItemIDs())
        If lstIDs.Count = 1 Then
            Dim oItem As MinutesItemRow = dsMain.MinutesItem.FindByMinutesItemID(CInt(lstIDs(0)))
            If oItem IsNot Nothing AndAlso oItem.MinutesItemTypeID = M2Common.MinutesItemType.Consent Then
                EBAddConsentItems(oItem, lstIDs)
            End If
        End If
        Return lstIDs.ToArray()
    End Function

    Private Sub EBAddConsentItems(ByVal oParent As MinutesItemRow, ByVal lstIDs As List(Of Long))
        For Each oChild As MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID=" & oParent.MinutesItemID, "ItemNum")
            If oChild.VoteRequired AndAlso Not lstIDs.Contains(oChild.MinutesItemID) Then lstIDs.Add(oChild.MinutesItemID)
            EBAddConsentItems(oChild, lstIDs)
        Next
    End Sub

    ''' <summary>
    ''' Builds the boardroom's vote history from the votes in the dataset and hands it to the
    ''' server (while a vote runs, the running vote takes the dataset's votes too). Returns the vote
    ''' of the selected items, or Nothing when the boardroom is not running.
    ''' </summary>
    Private Function EBCopyVoteFromDataset() As EBVoteInfo
        If Not EBIsRunning OrElse moRecord Is Nothing Then Return Nothing

        Dim oHistory As EBVoteInfoCollection = moRecord.GetVoteHistory(moEBServer.MeetingInfo, moEBClient.Attendance)
        Dim iType As EBMessageType = If(moEBClient.IsVoting, EBMessageType.VoteHistory, EBMessageType.VoteHistoryUpdate)
        moEBClient.SendMessage(Of VoteHistoryMessage)(iType, oHistory, True, True)

        Dim aItems() As Long = EBVoteItemIDs()
        If aItems.Length = 0 Then Return Nothing
        Return oHistory.GetVoteInfo(aItems, Nothing, False)
    End Function

    ''' <summary>Shows a changed vote: the vote page, the voting flag and the boardroom panel.</summary>
    Private Sub EBOnVoteChanged(ByVal oVoteInfo As EBVoteInfo)
        mIsCurrentlyVoting = moEBClient IsNot Nothing AndAlso moEBClient.IsVoting
        RefreshVotePage()
        App.RefreshEBoardroomPanel()
    End Sub

    ''' <summary>Starts the members' vote on the selected items (with a mover and seconder when given).</summary>
    Private Sub EBClerkStartVote(ByVal oArgs As EBStartVoteArgs)
        If Not EBIsRunning Then Exit Sub
        Dim aItems() As Long = EBVoteItemIDs()
        If aItems.Length = 0 Then Exit Sub

        Try
            SaveEditorAll()
            ' The server takes the votes already recorded in the dataset before the vote starts.
            EBCopyVoteFromDataset()
            moEBClient.VoteStart(aItems, oArgs)
            ' The pane offers End Vote and Cancel Vote at once; the server's vote messages set the
            ' flag from then on (timEBRefresh).
            mIsCurrentlyVoting = True
            RefreshVotePage()
            App.RefreshEBoardroomPanel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "e-Boardroom Vote")
        End Try
    End Sub

    ''' <summary>
    ''' A message the clerk's client received: the speaker queue's handlers get it; a vote the
    ''' server ended goes into the minutes.
    ''' </summary>
    Private Sub EBHandleClientMessage(ByVal oMessage As MessageWrapper)
        For Each oHandler In mEBMessageHandlers
            oHandler.HandleMessage(oMessage)
        Next
        If oMessage.MessageType = EBMessageType.VoteEnd Then EBVoteEnded(MessageWrapperMapper.TryGetVoteInfo(oMessage))
    End Sub

    ''' <summary>
    ''' The vote the server ended (End Vote, Cancel Vote, or the last present member's vote when
    ''' the vote finishes itself): unless cancelled, each member's vote, the mover and seconder,
    ''' and the result by the minutes' own pass rules go into the vote's items; the members get
    ''' the vote history with the result (a cancelled vote as cancelled).
    ''' </summary>
    Private Sub EBVoteEnded(ByVal oVoteInfo As EBVoteInfo)
        If Not EBIsRunning OrElse moRecord Is Nothing OrElse oVoteInfo Is Nothing Then Exit Sub
        If Not oVoteInfo.LastVoteWasCancelled Then
            For Each iItemID As Long In oVoteInfo.VoteItems
                Dim oItem As MinutesItemRow = dsMain.MinutesItem.FindByMinutesItemID(CInt(iItemID))
                If oItem Is Nothing Then Continue For
                FillVoteRecords(oItem)
                For Each oVote As MinutesItemVoteRow In oItem.GetMinutesItemVoteRows()
                    If oVote.RowState = DataRowState.Deleted Then Continue For
                    Select Case oVoteInfo.GetUserVote(oVote.UserID)
                        Case EBVote.Yes : oVote.VoteID = MinuteTraqMisc.Enums.Vote.Yes
                        Case EBVote.No : oVote.VoteID = MinuteTraqMisc.Enums.Vote.No
                        Case EBVote.Abstain : oVote.VoteID = MinuteTraqMisc.Enums.Vote.Abstain
                    End Select
                    oVote.VoterRoleID = If(oVote.UserID = oVoteInfo.MoverID, MinuteTraqMisc.Enums.VoterRole.Mover, If(oVote.UserID = oVoteInfo.SeconderID, MinuteTraqMisc.Enums.VoterRole.Seconder, MinuteTraqMisc.Enums.VoterRole.Voter))
                Next
                Dim fPassed As Boolean = oItem.Util.MinutesItemSuccessfulVote(oItem, moRecord.MeetingID, moEBServer.MeetingInfo.MinutesUnanimousVote).IsPassed
                Dim oResult As VoteResultRow = Main.Data.Cache.Util.GetDefaultVoteResult(oItem, fPassed)
                If oResult IsNot Nothing Then oItem.VoteResultID = oResult.VoteResultID
                ValidateItem(oItem, False, Nothing)
            Next
            If mCurrentItem IsNot Nothing AndAlso oVoteInfo.VoteItems.Contains(mCurrentItem.ID) Then SetupTabMinutesItem(mCurrentItem)
        End If
        Dim oHistory As EBVoteInfoCollection = moRecord.GetVoteHistory(moEBServer.MeetingInfo, moEBClient.Attendance)
        If oVoteInfo.LastVoteWasCancelled Then oHistory.Merge(oVoteInfo)
        moEBClient.SendMessage(Of VoteHistoryMessage)(EBMessageType.VoteHistory, oHistory, True, True)
    End Sub

    ''' <summary>
    ''' Sends the mover and seconder recorded for the selected item in the dataset to the vote in
    ''' progress.
    ''' </summary>
    Private Sub EBVoteSetMoverAndSeconder()
        If Not EBIsRunning OrElse Not moEBClient.IsVoting Then Exit Sub
        SaveEditorAll()
        Dim oVoteInfo As EBVoteInfo = EBCopyVoteFromDataset()
        If oVoteInfo Is Nothing Then Exit Sub

        Dim oInfo As EBVoteInfo = moEBClient.VoteInfo.Copy()
        oInfo.MoverID = oVoteInfo.MoverID
        oInfo.SeconderID = oVoteInfo.SeconderID
        If oInfo.MoverID > 0 Then oInfo.SetUserVote(oInfo.MoverID, oVoteInfo.GetUserVote(oInfo.MoverID))
        If oInfo.SeconderID > 0 Then oInfo.SetUserVote(oInfo.SeconderID, oVoteInfo.GetUserVote(oInfo.SeconderID))
        moEBClient.SendMessage(Of VoteInfoMessage)(EBMessageType.VoteInfo, oInfo, True, False)
    End Sub

    ''' <summary>Makes the selected items the boardroom's current items.</summary>
    Private Sub EBUpdateAgendaSelection()
        If Not EBIsRunning Then Exit Sub
        Dim aItems() As Long = EBCurrentItemIDs()
        If aItems.Length = 0 Then Exit Sub
        moEBClient.SetCurrentAgendaItems(aItems)
        EBRefreshAgendaSelection()
    End Sub

    ''' <summary>Marks the boardroom's current items in bold in the tree (after the tree is rebuilt).</summary>
    Private Sub EBRefreshAgendaSelection()
        If moEBClient Is Nothing Then Exit Sub
        Dim aCurrent() As Long = moEBClient.MinutesCurrentItems
        For Each oNode As UltraTreeNode In EBAllNodes(treeMain.Nodes)
            Dim fCurrent As Boolean = aCurrent.Contains(CLng(Val(oNode.Key)))
            If oNode.Override.NodeAppearance.FontData.Bold <> If(fCurrent, Infragistics.Win.DefaultableBoolean.True, Infragistics.Win.DefaultableBoolean.Default) Then
                oNode.Override.NodeAppearance.FontData.Bold = If(fCurrent, Infragistics.Win.DefaultableBoolean.True, Infragistics.Win.DefaultableBoolean.Default)
            End If
        Next
    End Sub

    Private Function EBAllNodes(ByVal oNodes As TreeNodesCollection) As List(Of UltraTreeNode)
        Dim lst As New List(Of UltraTreeNode)
        For Each oNode As UltraTreeNode In oNodes
            lst.Add(oNode)
            lst.AddRange(EBAllNodes(oNode.Nodes))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Tells the boardroom about a changed outline: with an item, only that item (deleted rows
    ''' too); without, the whole outline of these minutes.
    ''' </summary>
    Private Sub EBUpdateAgendaOutline(Optional ByVal oNode As UltraTreeNode = Nothing, Optional ByVal oItem As MinutesItemRow = Nothing)
        If Not EBIsRunning OrElse moRecord Is Nothing Then Exit Sub
        Try
            If oItem Is Nothing Then
                moEBClient.SendMessage(EBMessageType.Outline, dsMain.ToOutlineMessage(moRecord.MinutesID, dsMain), True, True)
            Else
                Dim oMessage As New OutlineMessage With {.AllItems = New OutlineItemMessage() {oItem.ToOutlineItemMessage(Nothing, dsMain)},
                                                         .TotalItemCount = dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID).Length}
                moEBClient.SendMessage(EBMessageType.OutlineMergeToServer, oMessage, True, True)
            End If
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try
    End Sub

    ''' <summary>
    ''' After a load or save: the votes of the dataset, and unless fVotesOnly the outline (whole
    ''' when fFullOutline, else the items changed since the last send).
    ''' </summary>
    Private Sub EBSendAgendaOrVoteUpdate(ByVal fVotesOnly As Boolean, ByVal fFullOutline As Boolean)
        If Not EBIsRunning Then Exit Sub
        If Not fVotesOnly Then
            If fFullOutline Then
                EBUpdateAgendaOutline()
            Else
                Dim dsChanges As DB = CType(dsMain.GetChanges(), DB)
                If dsChanges IsNot Nothing AndAlso moRecord IsNot Nothing Then
                    moEBClient.SendMessage(EBMessageType.OutlineMergeToServer, dsChanges.ToOutlineMessage(moRecord.MinutesID, dsMain), True, True)
                End If
            End If
        End If
        EBOnVoteChanged(EBCopyVoteFromDataset())
    End Sub

    ''' <summary>
    ''' An item moved from one parent to another: a grouped (consent agenda) vote of the old parent
    ''' no longer covers it, one of the new parent does; the server gets the changed history.
    ''' </summary>
    Private Sub AdjustVoteHistory(ByVal iItemID As Long, ByVal iOldParentID As Long, ByVal iNewParentID As Long)
        If Not EBIsRunning OrElse moEBServer.mVoteHistory Is Nothing OrElse iOldParentID = iNewParentID Then Exit Sub

        Dim oHistory As EBVoteInfoCollection = moEBServer.mVoteHistory
        Dim fChanged As Boolean = False
        For Each oInfo As EBVoteInfo In oHistory.Items
            If oInfo.VoteItems Is Nothing OrElse oInfo.VoteItems.Length = 0 Then Continue For
            If oInfo.VoteItemID = iOldParentID AndAlso oInfo.VoteItems.Contains(iItemID) Then
                oInfo.VoteItems = oInfo.VoteItems.Where(Function(i) i <> iItemID).ToArray()
                fChanged = True
            ElseIf oInfo.VoteItemID = iNewParentID AndAlso oInfo.VoteItems.Length > 1 AndAlso Not oInfo.VoteItems.Contains(iItemID) Then
                oInfo.VoteItems = oInfo.VoteItems.Concat(New Long() {iItemID}).ToArray()
                fChanged = True
            End If
        Next
        If fChanged Then moEBClient.SendMessage(Of VoteHistoryMessage)(EBMessageType.VoteHistory, oHistory, True, True)
    End Sub

    ''' <summary>
    ''' Starts this meeting's e-Boardroom on this machine: the clerk sets the boardroom rules
    ''' (frmEBStart), the server starts with the meeting, the members and their rights, and the
    ''' clerk's own client joins it; once signed in, the clerk's client sends the outline, the
    ''' current items and the votes so far.
    ''' </summary>
    Private Sub StartEBoardroom()
        If moRecord Is Nothing OrElse (moEBServer IsNot Nothing AndAlso moEBServer.IsRunning) Then Exit Sub

        Dim dlgStart As New frmEBStart
        If dlgStart.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        mEBSettings = New EBSettings(dlgStart)
        If mSpeakerQueueSyncHelper Is Nothing Then mSpeakerQueueSyncHelper = New EBSpeakerQueueSyncHelper

        Dim iMeetingID As Integer = moRecord.MeetingID
        Try
            Dim dsMembers As New DB
            dsMembers.Merge(dsMain.Attendance)
            dsMembers.Merge(Main.Data.UserAccountGet(0))
            M2Common.Util.MergeRow(dsMembers, M2Common.Main.Master.CurrentAgency)
            Dim dsRights As New DB
            dsRights.Merge(Main.Data.UserAccountGet(0))
            dsRights.Merge(Main.Data.Cache.UserDepartment)
            dsRights.Merge(Main.Data.Cache.Department)
            dsRights.Merge(Main.Data.Cache.Meeting)
            dsRights.Merge(dsMain.Attendance)

            ' The server comes after the accounts are fetched: a fetch hands them to the form's
            ' server (RefreshUserAccounts), which needs its meeting by then.
            moEBServer = New EBServer(New MinuteTraq.EBoardroom.EBAuthenticationProvider(mEBSettings), mEBSettings, mSpeakerSignupHandler, mSpeakerQueueSyncHelper)
            moEBServer.FillBoardMemberInfo(dsMembers)

            moEBServer.LocatorDescription = Main.Data.Cache.Util.GetMeetingDescription(iMeetingID, "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing)
            moEBServer.AgencyServer = Main.Data.ConnectedServer
            moEBServer.AgencyName = Main.Data.ConnectedAgency
            With moEBServer.MeetingInfo
                .MeetingID = iMeetingID
                .MeetingURL = M2Common.Main.Master.GetWebURL(WebPages.PublicMeetingDetails, iMeetingID)
                .MeetingDate = moRecord.MeetingRowByMeetingMinutes.MeetingDate
                .MeetingDescription = Main.Data.Cache.Util.GetMeetingDescription(iMeetingID, "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMMMMMMM d, yyyy h:mm tt}", Nothing)
                .MinutesUnanimousVote = M2Common.Main.Master.AgencySettings.MinutesUnanimousVote
                .ShowVoteResultsInRealTime = mEBSettings.ShowVoteResultsInRealTime
                .AgencyID = M2Common.Main.Master.CurrentAgency.AgencyID
                .AgencyName = M2Common.Main.Master.CurrentAgency.AgencyName
            End With

            moEBServer.RefreshCredentials(dsRights)
            moEBServer.Start()
            ' The agency logo goes out when one is set (frmSettings); a resource needs its file.
            If IO.File.Exists(App.AgencyLogoPath) Then moEBServer.AddFileResource("AgencyLogo", App.AgencyLogoPath, "Agency Logo", EBFileResourcePermission.Public)
            EBAddMeetingFiles(moEBServer, iMeetingID, dsMembers)

            moEBClient = New EBClient
            moEBClient.Start("localhost", M2Common.Main.Master.CurrentUser.UserLogin, M2Common.Main.Master.CurrentUserAccount.Password)
            mfEBStarted = True
            ' The speaker queue's side of the clerk's client: its manager, the sync of the queue
            ' with the minutes' speakers, and the handlers of the client's messages.
            mSpeakerQueueManager = New EBSpeakerQueueManager(moEBClient, mSpeakerSignupHandler, mSpeakerQueueSyncHelper, Me, App.MainForm.ctlSpeakerQueue)
            mSpeakerQueueSyncHelper.SetDependencies(Me, mSpeakerQueueManager, mSpeakerSignupHandler, moEBClient, App.MainForm.ctlSpeakerQueue)
            mEBMessageHandlers = New List(Of IEBMessageHandler) From {mSpeakerQueueManager, mSpeakerQueueSyncHelper, mSpeakerSignupGridHandler}

            ' The clerk's client signs in on its own thread; the outline goes once it has.
            Dim dStart As Date = Date.Now
            While moEBClient.ConnectionStatus <> EBClientStatus.Authenticated AndAlso
                  moEBClient.ConnectionStatus <> EBClientStatus.InvalidCredentials AndAlso M2Common.Util.SecondsAgo(dStart) < 10
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            EBSendAgendaOrVoteUpdate(False, True)
            EBUpdateAgendaSelection()
            EBUserDataNeedsSync = True
            timEBRefresh.Enabled = True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Starting e-Boardroom")
            StopEBoardroom(False)
        End Try
        RefreshEBToolbarButton()
    End Sub

    ''' <summary>
    ''' Hands the meeting's documents to the boardroom under the names the voters ask for
    ''' (EBStandardFiles): each agenda version that the server holds as a PDF (Main.Data caches
    ''' it), the public one for everyone and the others for voters and clerks only; and the
    ''' portrait of each member who attends and has one.
    ''' </summary>
    Friend Shared Sub EBAddMeetingFiles(ByVal oServer As EBServer, ByVal iMeetingID As Integer, ByVal dsMembers As DB)
        Dim oAgenda As AgendaRow = CType(Main.Data.AgendaGet(0, iMeetingID).Agenda.Select("MeetingID=" & iMeetingID).FirstOrDefault(), AgendaRow)
        For Each sResource As String In EBStandardFiles.MostDesirableAgenda
            If oAgenda Is Nothing Then Exit For
            Dim iVersion As AgendaMinutesType = EBStandardFiles.ToAgendaMinutesType(sResource)
            Dim sPath As String = Main.Data.GetCachedFilePath(iVersion.ToAgendaDataFileType(), oAgenda.AgendaID)
            If oAgenda.GetFileFormat(iVersion.ToAgendaDataFileType()) = "pdf" AndAlso IO.File.Exists(sPath) Then
                oServer.AddFileResource(sResource, sPath, iVersion.ToString() & " Agenda", If(iVersion = AgendaMinutesType.Public, EBFileResourcePermission.Public, EBFileResourcePermission.Confidential))
            End If
        Next
        For Each oUser As UserAccountRow In dsMembers.UserAccount.Select("PortraitCFID > 0")
            If dsMembers.Attendance.Select("UserID=" & oUser.UserID).Length = 0 Then Continue For
            Main.Data.ContentFileGet(oUser.PortraitCFID)
            Dim sPortrait As String = Main.Data.GetCachedContentFilePath(oUser.PortraitCFID)
            If IO.File.Exists(sPortrait) Then oServer.AddFileResource(EBStandardFiles.UserPortraitPrefix & oUser.UserID, sPortrait, oUser.UserName, EBFileResourcePermission.Public)
        Next
    End Sub

    ''' <summary>
    ''' Stops the boardroom of these minutes: the clerk's client, then the server, which disconnects
    ''' the members. With fConfirm the clerk is asked first.
    ''' </summary>
    Private Sub StopEBoardroom(ByVal fConfirm As Boolean)
        If moEBServer Is Nothing AndAlso moEBClient Is Nothing Then Exit Sub
        If fConfirm AndAlso MsgBox("Stop the e-Boardroom? Every member connected to it will be disconnected.",
                                   MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Stop e-Boardroom") <> MsgBoxResult.Yes Then Exit Sub

        timEBRefresh.Enabled = False
        If moEBClient IsNot Nothing Then
            moEBClient.Stop()
            moEBClient = Nothing
        End If
        If moEBServer IsNot Nothing Then
            moEBServer.Stop()
            moEBServer = Nothing
        End If
        mfEBStarted = False
        mIsCurrentlyVoting = False

        If AudienceDisplay IsNot Nothing Then
            AudienceDisplay.Close()
            AudienceDisplay = Nothing
        End If

        If App.MainForm IsNot Nothing Then App.MainForm.EBStatusUpdate(CType(Nothing, EBServer))
        RefreshEBToolbarButton()
    End Sub

    ''' <summary>The e-Boardroom start buttons show whether this form's boardroom runs.</summary>
    Private Sub RefreshEBToolbarButton()
        Dim fRunning As Boolean = moEBServer IsNot Nothing AndAlso moEBServer.IsRunning
        Dim oTool = MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "MinutesEBStart2", True)
        If oTool IsNot Nothing Then oTool.InitializeChecked(fRunning)
        CType(tbForm.Tools("MinutesEBStart"), Infragistics.Win.UltraWinToolbars.PopupMenuTool).Checked = fRunning
    End Sub

    ''' <summary>Redraws the tree nodes of the public speakers.</summary>
    Private Sub RefreshTreeForSpeakers()
        RefreshTree()
    End Sub

End Class

Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.Model.Abstraction
Imports MinuteTraq.MTCUtil
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages

Partial Public Class frmEBVoter
    Inherits System.Windows.Forms.Form
    Implements IDiagnosticScriptHandler

    ''' <summary>
    ''' The designer's components (the timers) go with the form.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region " Vote State "

    Private mfShowVoteBar As Boolean = False
    Private mfVoteBarEnabled As Boolean = True
    Private msLastResultsDisplay As String = Nothing
    Private mfShowVoteBarExtra As Boolean = False

    ''' <summary>
    ''' The vote the boardroom server last sent: the one in progress, or the last one held.
    ''' </summary>
    Private ReadOnly Property VoteInfo As EBVoteInfo
        Get
            If moClient Is Nothing Then Return Nothing
            Return moClient.VoteInfo
        End Get
    End Property

    ''' <summary>
    ''' Whether the vote bar is wanted; tmrAnimation slides it to VoteBarDesiredHeight. The Vote
    ''' tool's check follows it.
    ''' </summary>
    Private Property ShowVoteBar As Boolean
        Get
            Return mfShowVoteBar
        End Get
        Set(value As Boolean)
            If mfShowVoteBar = value Then Exit Property
            mfShowVoteBar = value
            Dim oTool = InfragisticsUtil.GetCheckTool(tbMain, "Vote", True)
            If oTool IsNot Nothing AndAlso oTool.Checked <> value Then oTool.Checked = value
            If value Then RefreshVoteBar()
        End Set
    End Property

    ''' <summary>
    ''' 0 when hidden; the extended height while the bottom extra panel (end vote, waiting on) is
    ''' shown.
    ''' </summary>
    Private ReadOnly Property VoteBarDesiredHeight As Integer
        Get
            If Not ShowVoteBar Then Return 0
            If mfShowVoteBarExtra Then Return miVoteBarExtendedHeight
            Return miVoteBarHeight
        End Get
    End Property

    Private Property VoteBarEnabled As Boolean
        Get
            Return mfVoteBarEnabled
        End Get
        Set(value As Boolean)
            mfVoteBarEnabled = value
            Dim oTool = InfragisticsUtil.GetCheckTool(tbMain, "Vote", True)
            If oTool IsNot Nothing Then oTool.SharedProps.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' A voter can vote while a vote is in progress.
    ''' </summary>
    Private ReadOnly Property CanVoteOnCurrentItem As Boolean
        Get
            Return moClient.Credentials.IsVoter AndAlso moClient.IsVoting
        End Get
    End Property

    ''' <summary>
    ''' No vote in progress, a current item, and the right to start a vote.
    ''' </summary>
    Private ReadOnly Property CanStartVoteOnCurrentItem As Boolean
        Get
            Return Not moClient.IsVoting AndAlso moClient.Credentials.CanStartVote AndAlso Not moClient.IsOffline AndAlso
                   moClient.MinutesCurrentItemID <> 0
        End Get
    End Property

    ''' <summary>
    ''' A board member (not the chair) who starts a vote is its mover (the server records it so).
    ''' </summary>
    Private ReadOnly Property CanAutoMove As Boolean
        Get
            Return CanStartVoteOnCurrentItem AndAlso moClient.Credentials.IsVoter AndAlso Not moClient.Credentials.IsChairperson
        End Get
    End Property

    Private Property CurrentVoteViewPage As VoteViewPage
        Get
            If tabVoteResults.Tabs("pgeWhoVoted").Selected Then Return VoteViewPage.WhoVoted
            Return VoteViewPage.VoteTally
        End Get
        Set(value As VoteViewPage)
            If value = VoteViewPage.WhoVoted Then
                tabVoteResults.Tabs("pgeWhoVoted").Selected = True
                lnkVoteViewToggle.Text = "Show vote tally"
            Else
                tabVoteResults.Tabs("pgeVoteTally").Selected = True
                lnkVoteViewToggle.Text = "Show who voted"
            End If
        End Set
    End Property

    ''' <summary>
    ''' The vote in progress, else the latest vote held on the agenda, else the last vote the
    ''' server sent; Nothing before any vote.
    ''' </summary>
    Private Function GetMostRecentVoteInfo() As EBVoteInfo
        If VoteInfo IsNot Nothing AndAlso VoteInfo.IsVoting Then Return VoteInfo
        If Agenda IsNot Nothing Then
            Dim iItemID As Long = EBVoteInfo.GetMostRecentVotingItemID(moClient, Agenda)
            If iItemID <> 0 Then
                Dim oInfo As EBVoteInfo = moClient.GetVoteInfoFromHistory(iItemID)
                If oInfo IsNot Nothing Then Return oInfo
            End If
        End If
        If VoteInfo IsNot Nothing AndAlso VoteInfo.HasVoteStarted Then Return VoteInfo
        Return Nothing
    End Function

#End Region

#Region " Voting "

    ''' <summary>
    ''' Sends this voter's vote. Outside a vote, or for a user who is not a voter, nothing is sent.
    ''' </summary>
    Private Sub VoteSend(ByVal vote As EBVote)
        If Not CanVoteOnCurrentItem Then Exit Sub
        miVoteWaiting = vote
        moClient.VoteSend(vote)
        RefreshVoteBar()
    End Sub

    ''' <summary>
    ''' Starts a vote on the current items, when this user may.
    ''' </summary>
    Private Sub StartVote(ByVal voteStartArgs As EBStartVoteArgs)
        If Not CanStartVoteOnCurrentItem Then Exit Sub
        moClient.VoteStart(moClient.MinutesCurrentItems, voteStartArgs)
        ShowVoteBar = True
        RefreshToolbar()
    End Sub

    ''' <summary>
    ''' The clerk or the chair ends the vote in progress.
    ''' </summary>
    Private Sub EndVote()
        If Not moClient.IsVoting Then Exit Sub
        If Not (moClient.Credentials.IsClerk OrElse moClient.Credentials.IsChairperson) Then Exit Sub
        moClient.VoteEnd()
    End Sub

    ''' <summary>
    ''' The Vote tool: outside a vote it shows or hides the vote bar; while it reads Move or Vote
    ''' it starts a vote on the current item.
    ''' </summary>
    Private Sub ToggleVoteBar()
        Select Case CalcCurrentVoteState()
            Case VoteState.BeforeFirstVote, VoteState.BetweenVotes
                ShowVoteBar = InfragisticsUtil.IsChecked(tbMain, "Vote")
            Case Else
                If CanStartVoteOnCurrentItem Then StartVote(Nothing)
                ShowVoteBar = True
        End Select
        RefreshToolbar()
    End Sub

    Private Sub ShowVoteResults()
        SetDisplayMode(DisplayMode.Results)
    End Sub

    Private Sub cmdVoteYes_Click(sender As Object, e As EventArgs) Handles cmdVoteYes.Click
        VoteSend(EBVote.Yes)
    End Sub

    Private Sub cmdVoteNo_Click(sender As Object, e As EventArgs) Handles cmdVoteNo.Click
        VoteSend(EBVote.No)
    End Sub

    Private Sub cmdVoteAbstain_Click(sender As Object, e As EventArgs) Handles cmdVoteAbstain.Click
        VoteSend(EBVote.Abstain)
    End Sub

    ''' <summary>
    ''' The panel around the End Vote button ends the vote too (a larger touch target).
    ''' </summary>
    Private Sub pnlEndVote_Click(sender As Object, e As EventArgs) Handles pnlEndVote.Click
        EndVote()
    End Sub

#End Region

#Region " Vote Bar "

    ''' <summary>
    ''' The vote bar: during a vote the Yes/No/Abstain buttons (this voter's vote marked, and
    ''' "sending" until the server has it), otherwise the tally and result of the latest vote. The
    ''' clerk and chair get End Vote and who is still to vote.
    ''' </summary>
    Private Sub RefreshVoteBar()
        If moClient Is Nothing OrElse Not mfFormIsReady Then Exit Sub

        Dim oInfo As EBVoteInfo = If(CalcCurrentVoteState() = VoteState.DuringVote, VoteInfo, GetMostRecentVoteInfo())
        Dim oItem As OutlineItem = If(oInfo Is Nothing OrElse Agenda Is Nothing, Nothing, oInfo.GetMinutesItem(Agenda))
        Dim sItem As String = If(oItem Is Nothing, String.Empty, (oItem.ItemNumFormatted & " " & oItem.Title).Trim())

        If oInfo IsNot Nothing AndAlso oInfo.IsVoting Then
            lblVoteBarTitle.Text = "Vote in progress: " & sItem
            pgeVoteButtons.Tab.Selected = True
            pgeVoteInfo.Tab.Selected = True

            Dim iMyVote As EBVote = moClient.MyVote
            If miVoteWaiting <> EBVote.NoVote AndAlso iMyVote = miVoteWaiting Then miVoteWaiting = EBVote.NoVote
            lblVoteSending.Visible = miVoteWaiting <> EBVote.NoVote

            ' The designer hides the vote buttons: a voter gets them during a vote.
            Dim fCanVote As Boolean = CanVoteOnCurrentItem
            cmdVoteYes.Visible = moClient.Credentials.IsVoter
            cmdVoteNo.Visible = moClient.Credentials.IsVoter
            cmdVoteAbstain.Visible = moClient.Credentials.IsVoter
            cmdVoteYes.Enabled = fCanVote
            cmdVoteNo.Enabled = fCanVote
            cmdVoteAbstain.Enabled = fCanVote
            MarkVoteButton(cmdVoteYes, iMyVote = EBVote.Yes)
            MarkVoteButton(cmdVoteNo, iMyVote = EBVote.No)
            MarkVoteButton(cmdVoteAbstain, iMyVote = EBVote.Abstain)

            lblVoteInfo.Text = oInfo.GetVoteInfoString(moClient.Attendance, iMyVote)

            Dim fManages As Boolean = moClient.Credentials.IsClerk OrElse moClient.Credentials.IsChairperson
            pnlEndVote.Visible = fManages
            lblWaitingOn.Text = If(fManages, "Waiting on: " & String.Join(", ", WaitingOnNames(oInfo)), String.Empty)
            mfShowVoteBarExtra = fManages
            pnlVoteBarBottomExtra.Visible = fManages
        Else
            miVoteWaiting = EBVote.NoVote
            lblVoteSending.Visible = False
            mfShowVoteBarExtra = False
            pnlVoteBarBottomExtra.Visible = False
            If oInfo Is Nothing Then
                lblVoteBarTitle.Text = "No vote yet"
                pgeVoteButtons.Tab.Selected = True
                pgeVoteInfo.Tab.Selected = True
                cmdVoteYes.Enabled = False
                cmdVoteNo.Enabled = False
                cmdVoteAbstain.Enabled = False
                lblVoteInfo.Text = If(CanStartVoteOnCurrentItem, "Use Vote to start a vote on the current item.", String.Empty)
            Else
                lblVoteBarTitle.Text = "Last vote: " & sItem
                pgeVoteSummary.Tab.Selected = True
                pgeResultsSummary.Tab.Selected = True
                lblVoteBarResult.Text = ResultText(oInfo)
                lblVoteBarResult.Visible = True
                Dim oSummary As EBVoteSummary = oInfo.VoteSummary
                lblVoteBarYes.Text = "Yes: " & oSummary.Yes
                lblVoteBarNo.Text = "No: " & oSummary.No
                lblVoteBarAbs.Text = "Abstain: " & oSummary.Abstain
            End If
        End If

        If ShowVoteBar Then LayoutVoteControls()
    End Sub

    Private Shared Sub MarkVoteButton(ByVal oButton As Infragistics.Win.Misc.UltraButton, ByVal fMine As Boolean)
        oButton.Appearance.BackColor = If(fMine, Color.Gold, Color.Empty)
        oButton.Appearance.FontData.Bold = If(fMine, DefaultableBoolean.True, DefaultableBoolean.False)
    End Sub

    ''' <summary>
    ''' Spreads the three vote buttons across the bar; "sending" stands left of the button of the
    ''' vote being sent.
    ''' </summary>
    Private Sub LayoutVoteControls()
        StandardUtil.DistributeEvenlyEx(pgeVoteButtons, cmdVoteYes, cmdVoteNo, cmdVoteAbstain)
        Dim oSending As Control = Nothing
        Select Case miVoteWaiting
            Case EBVote.Yes : oSending = cmdVoteYes
            Case EBVote.No : oSending = cmdVoteNo
            Case EBVote.Abstain : oSending = cmdVoteAbstain
        End Select
        If oSending IsNot Nothing Then lblVoteSending.Left = Math.Max(0, oSending.Left - lblVoteSending.Width)
        StandardUtil.DistributeEvenlyEx(pnlVoteCountContainer, lblVoteBarYes, lblVoteBarNo, lblVoteBarAbs)
    End Sub

    ''' <summary>
    ''' The present voters who have not voted yet.
    ''' </summary>
    Private Function WaitingOnNames(ByVal oInfo As EBVoteInfo) As String()
        If moClient.Attendance Is Nothing Then Return New String() {}
        Return moClient.Attendance.GetPresentVoters().
            Where(Function(a) oInfo.GetUserVote(a.UserID) = EBVote.NoVote).
            Select(Function(a) a.UserName).ToArray()
    End Function

    Private Shared Function ResultText(ByVal oInfo As EBVoteInfo) As String
        If oInfo.IsVoting Then Return "Voting..."
        If oInfo.LastVoteWasCancelled Then Return "Vote cancelled"
        If oInfo.Result IsNot Nothing AndAlso Not String.IsNullOrEmpty(oInfo.Result.VoteResultText) Then Return oInfo.Result.VoteResultText
        Dim oSummary As EBVoteSummary = oInfo.VoteSummary
        Return String.Format("Yes {0}, No {1}, Abstain {2}", oSummary.Yes, oSummary.No, oSummary.Abstain)
    End Function

#End Region

#Region " Results Page "

    ''' <summary>
    ''' The vote bar and, while the results page is shown, its vote: title, result, tally, who voted
    ''' how and who has not, and the previous/next vote links. Unchanged results are not redrawn
    ''' unless fForce.
    ''' </summary>
    Private Sub RefreshVoteDisplay(ByVal fForce As Boolean)
        If moClient Is Nothing OrElse Not mfFormIsReady Then Exit Sub
        RefreshVoteBar()
        If Not pgeResults.Tab.Selected Then Exit Sub

        Dim oInfo As EBVoteInfo = VoteInfoForResultsPage
        ' An item with no vote held has no result to show (its tally is empty)
        lblVoteResult.Visible = oInfo IsNot Nothing AndAlso (oInfo.HasVoteStarted OrElse oInfo.VotedCount > 0 OrElse oInfo.LastVoteWasCancelled)
        If oInfo Is Nothing Then
            If fForce OrElse msLastResultsDisplay IsNot Nothing Then
                msLastResultsDisplay = Nothing
                lblVoteTitle.Text = "No vote has been held"
                lblVoteResult.Text = String.Empty
                lblVotesYes.Text = "0" : lblVotesNo.Text = "0" : lblVotesAbstain.Text = "0"
                lblWhoVoted.Text = String.Empty : lblWhoDidntVote.Text = String.Empty
                imgVoteResultBack.Enabled = False : imgVoteResultNext.Enabled = False
            End If
            Exit Sub
        End If

        Dim oItem As OutlineItem = If(Agenda Is Nothing, Nothing, oInfo.GetMinutesItem(Agenda))
        Dim oSummary As EBVoteSummary = oInfo.VoteSummary
        Dim aVotes = oInfo.GetVoteResults()
        Dim sDisplay As String = String.Join("|", oInfo.VoteItemID, oInfo.IsVoting, ResultText(oInfo), oSummary.Yes, oSummary.No, oSummary.Abstain,
                                             String.Join(",", aVotes.Select(Function(v) v.Item1 & "=" & CInt(v.Item2))))
        If Not fForce AndAlso sDisplay = msLastResultsDisplay Then Exit Sub
        msLastResultsDisplay = sDisplay

        lblVoteTitle.Text = If(oItem Is Nothing, "Item " & oInfo.VoteItemID, (oItem.ItemNumFormatted & " " & oItem.Title).Trim())
        lblVoteResult.Text = ResultText(oInfo)
        lblVotesYes.Text = oSummary.Yes.ToString()
        lblVotesNo.Text = oSummary.No.ToString()
        lblVotesAbstain.Text = oSummary.Abstain.ToString()

        Dim oVoted As New List(Of String)
        Dim oWaiting As New List(Of String)
        For Each oVote In aVotes
            Dim oAttendant As AttendanceView = If(moClient.Attendance Is Nothing, Nothing, moClient.Attendance.GetAttendant(oVote.Item1))
            Dim sName As String = If(oAttendant Is Nothing, "User " & oVote.Item1, oAttendant.UserName)
            Select Case oVote.Item2
                Case EBVote.Yes, EBVote.No, EBVote.Abstain
                    oVoted.Add(sName & " - " & oVote.Item2.ToString())
                Case EBVote.Voted
                    oVoted.Add(sName)
                Case Else
                    oWaiting.Add(sName)
            End Select
        Next
        lblWhoVoted.Text = String.Join(vbNewLine, oVoted)
        lblWhoDidntVote.Text = String.Join(vbNewLine, oWaiting)
        lblVoteWaitingHeader.Text = If(oInfo.IsVoting, "Waiting On", "Did Not Vote")

        If Agenda IsNot Nothing Then
            imgVoteResultBack.Enabled = oInfo.GetPreviousVoteItem(moClient, Agenda) IsNot Nothing
            imgVoteResultNext.Enabled = oInfo.GetNextVoteItem(moClient, Agenda) IsNot Nothing
        Else
            imgVoteResultBack.Enabled = False
            imgVoteResultNext.Enabled = False
        End If

        If mfSwitchToVotingItemOnResultsPage AndAlso GetNode(VoteInfo.VoteItemID) IsNot Nothing Then
            mfSwitchToVotingItemOnResultsPage = False
            ShowNode(GetNode(VoteInfo.VoteItemID), True)
        End If
    End Sub

    ''' <summary>
    ''' Shows the results of the vote before (fNext False) or after the one shown, by selecting
    ''' its item.
    ''' </summary>
    Private Sub ShowAdjacentVoteResult(ByVal fNext As Boolean)
        Dim oInfo As EBVoteInfo = VoteInfoForResultsPage
        If oInfo Is Nothing OrElse Agenda Is Nothing Then Exit Sub
        Dim oItem As OutlineItem = If(fNext, oInfo.GetNextVoteItem(moClient, Agenda), oInfo.GetPreviousVoteItem(moClient, Agenda))
        If oItem Is Nothing Then Exit Sub
        ShowNode(GetNode(oItem.ID), True)
        VoteInfoForResultsPage = moClient.GetVoteInfoFromHistory(oItem.ID)
        RefreshVoteDisplay(True)
    End Sub

    Private Sub imgVoteResultBack_Click(sender As Object, e As EventArgs) Handles imgVoteResultBack.Click
        ShowAdjacentVoteResult(False)
    End Sub

    Private Sub lnkVoteResultPrevious_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVoteResultPrevious.LinkClicked
        ShowAdjacentVoteResult(False)
    End Sub

    Private Sub imgVoteResultNext_Click(sender As Object, e As EventArgs) Handles imgVoteResultNext.Click
        ShowAdjacentVoteResult(True)
    End Sub

    Private Sub lnkVoteResultNext_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVoteResultNext.LinkClicked
        ShowAdjacentVoteResult(True)
    End Sub

    ''' <summary>
    ''' The links follow their arrows.
    ''' </summary>
    Private Sub imgVoteResultBack_EnabledChanged(sender As Object, e As EventArgs) Handles imgVoteResultBack.EnabledChanged
        lnkVoteResultPrevious.Enabled = imgVoteResultBack.Enabled
        imgVoteResultBack.Cursor = If(imgVoteResultBack.Enabled, Cursors.Hand, Cursors.Default)
    End Sub

    Private Sub imgVoteResultNext_EnabledChanged(sender As Object, e As EventArgs) Handles imgVoteResultNext.EnabledChanged
        lnkVoteResultNext.Enabled = imgVoteResultNext.Enabled
        imgVoteResultNext.Cursor = If(imgVoteResultNext.Enabled, Cursors.Hand, Cursors.Default)
    End Sub

    ''' <summary>
    ''' The vote's title opens its item on the agenda.
    ''' </summary>
    Private Sub lblVoteTitle_Click(sender As Object, e As EventArgs) Handles lblVoteTitle.Click
        Dim oInfo As EBVoteInfo = VoteInfoForResultsPage
        If oInfo Is Nothing OrElse oInfo.VoteItemID = 0 Then Exit Sub
        Dim oNode As UltraTreeNode = GetNode(oInfo.VoteItemID)
        If oNode Is Nothing Then Exit Sub
        SetDisplayMode(DisplayMode.Agenda)
        ShowNode(oNode, True)
    End Sub

    ''' <summary>
    ''' A click on the page gives it the focus, for the keys and the wheel.
    ''' </summary>
    Private Sub pgeResults_Click(sender As Object, e As EventArgs) Handles pgeResults.Click
        pgeResults.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the tally and its toggle centred across the page.
    ''' </summary>
    Private Sub pgeResults_Resize(sender As Object, e As EventArgs) Handles pgeResults.Resize
        tabVoteResults.Left = Math.Max(0, (pgeResults.Width - tabVoteResults.Width) \ 2)
        pnlVoteToggle.Left = Math.Max(0, (pgeResults.Width - pnlVoteToggle.Width) \ 2)
    End Sub

#End Region

#Region " Agenda Tree "

    ''' <summary>
    ''' The agenda tree: single selection, whole-row; selecting an item shows its page, notes and
    ''' vote.
    ''' </summary>
    Private Sub TreeSetup()
        With treeMain.Tree
            .HideSelection = False
            .FullRowSelect = True
            .ShowLines = False
            .Nodes.Clear()
        End With
        AddHandler treeMain.Tree.AfterSelect, AddressOf treeMainTree_AfterSelect
    End Sub

    Private Sub treeMainTree_AfterSelect(sender As Object, e As SelectEventArgs)
        If Not mfFormIsReady Then Exit Sub
        Try
            Dim oItem As OutlineItem = SelectedMinutesItem
            ShowItemPage(oItem)
            StickyNoteDisplay()
            RefreshToolbar()
            RefreshVoteDisplay(False)
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try
    End Sub

    Private Sub treeMain_MouseWheel(sender As Object, e As MouseEventArgs) Handles treeMain.MouseWheel
        treeMain.CheckMouseWheel(e)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree when the client's agenda changed, keeping the selection.
    ''' </summary>
    Private Sub RefreshAgendaTree()
        Dim oAgenda As OutlineRoot = Agenda
        If oAgenda Is Nothing Then Exit Sub

        Dim sHash As String = moClient.AgendaUpdated.Ticks & "|" & oAgenda.TotalItemCount
        If sHash = mLastTreeUpdateHash Then Exit Sub
        mLastTreeUpdateHash = sHash

        Dim aSelectedPath As String() = SelectedNodePath
        SyncLock moClient.AgendaLock
            treeMain.Tree.BeginUpdate()
            Try
                treeMain.Tree.Nodes.Clear()
                If oAgenda.Children IsNot Nothing Then AddTreeNodes(treeMain.Tree.Nodes, oAgenda.Children)
                treeMain.Tree.ExpandAll()
            Finally
                treeMain.Tree.EndUpdate()
            End Try
        End SyncLock

        Dim oSelected As UltraTreeNode = If(aSelectedPath.Length > 0, GetNodeByPath(aSelectedPath), Nothing)
        If oSelected IsNot Nothing Then
            ShowNode(oSelected, True)
        Else
            UpdateAgendaTreeSelection(True)
        End If
        RefreshAnnotationIndicators(Nothing)
        treeMain.ScrollValue = treeMain.ScrollValue
    End Sub

    Private Sub AddTreeNodes(ByVal oNodes As TreeNodesCollection, ByVal aItems As IEnumerable(Of OutlineItem))
        For Each oItem In aItems
            If oItem Is Nothing OrElse oItem.WasDeleted Then Continue For
            Dim oNode As New UltraTreeNode(oItem.ID.ToString(), (oItem.ItemNumFormatted & " " & oItem.Title).Trim())
            oNode.Cells(0).Value = oItem.ItemNumFormatted
            oNode.Cells(1).Value = oItem.Title
            oNode.Tag = oItem.ID
            oNodes.Add(oNode)
            If oItem.ChildItems IsNot Nothing Then AddTreeNodes(oNode.Nodes, oItem.ChildItems)
        Next
    End Sub

    Private Function GetNode(ByVal iMinutesItemID As Long) As UltraTreeNode
        If iMinutesItemID = 0 Then Return Nothing
        Return treeMain.Tree.GetNodeByKey(iMinutesItemID.ToString())
    End Function

    ''' <summary>
    ''' The agenda item of a node, looked up afresh (outline items are replaced on updates).
    ''' </summary>
    Private Function GetMinutesItem(ByVal oNode As UltraTreeNode) As OutlineItem
        If oNode Is Nothing OrElse Agenda Is Nothing Then Return Nothing
        Dim iID As Long
        If Not Long.TryParse(oNode.Key, iID) Then Return Nothing
        Return Agenda.FindItemByID(iID)
    End Function

    ''' <summary>
    ''' Scrolls the node into view and, with fSelect, selects it (which shows its page).
    ''' </summary>
    Private Sub ShowNode(ByVal oNode As UltraTreeNode, ByVal fSelect As Boolean)
        If oNode Is Nothing Then Exit Sub
        oNode.BringIntoView()
        If fSelect Then
            treeMain.Tree.ActiveNode = oNode
            oNode.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Marks the current items bold and, when the current item changed (or fForce), selects it.
    ''' While the agenda lacks the item, mfMissedSetCurrentItem asks the next tick to try again.
    ''' </summary>
    Private Sub UpdateAgendaTreeSelection(ByVal fForce As Boolean)
        Dim iCurrentID As Long = moClient.MinutesCurrentItemID
        If iCurrentID = 0 Then
            mfMissedSetCurrentItem = False
            Exit Sub
        End If

        Dim oNode As UltraTreeNode = GetNode(iCurrentID)
        If oNode Is Nothing Then
            mfMissedSetCurrentItem = True
            Exit Sub
        End If
        mfMissedSetCurrentItem = False

        Dim aCurrent As Long() = moClient.MinutesCurrentItems
        For Each oEach As UltraTreeNode In AllNodes(treeMain.Tree.Nodes)
            Dim iID As Long
            Long.TryParse(oEach.Key, iID)
            oEach.Override.NodeAppearance.FontData.Bold = If(aCurrent IsNot Nothing AndAlso aCurrent.Contains(iID), DefaultableBoolean.True, DefaultableBoolean.False)
        Next

        If fForce OrElse mLastJumpedItem Is Nothing OrElse mLastJumpedItem.ID <> iCurrentID Then
            mLastJumpedItem = GetMinutesItem(oNode)
            ShowNode(oNode, True)
        End If
    End Sub

    Private Shared Iterator Function AllNodes(ByVal oNodes As TreeNodesCollection) As IEnumerable(Of UltraTreeNode)
        For i As Integer = 0 To oNodes.Count - 1
            Dim oNode As UltraTreeNode = oNodes(i)
            Yield oNode
            For Each oChild In AllNodes(oNode.Nodes)
                Yield oChild
            Next
        Next
    End Function

    ''' <summary>
    ''' The note mark on the items this user has a sticky note for (Nothing: every item).
    ''' </summary>
    Private Sub RefreshAnnotationIndicators(ByVal oOnly As OutlineItem)
        If Agenda Is Nothing OrElse moClient.UserNotes Is Nothing Then Exit Sub
        Dim oNoteImage As Image = Nothing
        For Each oNode In AllNodes(treeMain.Tree.Nodes)
            Dim oItem As OutlineItem = GetMinutesItem(oNode)
            If oItem Is Nothing Then Continue For
            If oOnly IsNot Nothing AndAlso oOnly.ID <> oItem.ID Then Continue For
            Dim fHasNote As Boolean = oItem.SupportsStickyNotes AndAlso
                                      Not String.IsNullOrEmpty(moClient.UserNotes.GetTextByTag(moClient.UserNotes.GetStickyNoteTag(oItem)))
            oNode.RightImages.Clear()
            If fHasNote Then
                If oNoteImage Is Nothing Then oNoteImage = StandardUtil.GetEmbeddedImage("note_pinned.png")
                oNode.RightImages.Add(oNoteImage)
            End If
        Next
    End Sub

#End Region

#Region " Documents "

    ''' <summary>
    ''' The agenda viewer's last horizontal scroll position, which tmrAnimation compares to correct
    ''' the panning after a scroll.
    ''' </summary>
    Private nz As Integer

    ''' <summary>
    ''' Asks the server for a file; one already here is opened at once. RefreshFileTransfer opens
    ''' the requested file when its transfer completes.
    ''' </summary>
    Private Sub RequestFile(ByVal sResourcePath As String)
        msRequestedFile = sResourcePath
        Dim oResource As EBFileResource = moClient.GetFileResource(sResourcePath)
        If moClient.IsFileResourceReady(sResourcePath) AndAlso oResource IsNot Nothing AndAlso oResource.IsLocal Then
            OpenFile(oResource.LocalPath)
        Else
            moClient.RequestFile(sResourcePath)
        End If
    End Sub

    ''' <summary>
    ''' Goes to the item's page in the open agenda.
    ''' </summary>
    Private Sub ShowItemPage(ByVal oItem As OutlineItem)
        If oItem Is Nothing OrElse oItem.PageNumbers Is Nothing Then Exit Sub
        If PDFAgenda Is Nothing OrElse M2Common.Util.Empty(PDFAgenda.FilePath) Then Exit Sub
        Dim iPage As Integer = oItem.GetPageNumber(AgendaVersion)
        If iPage <= 0 Then Exit Sub
        PDFAgenda.GotoPage(iPage)
        PDFAlignCurrentPage(False)
    End Sub

    ''' <summary>
    ''' The page under the middle of the view, as a 0-based index within the page count.
    ''' </summary>
    Private Function PDFCurrentPageIndex() As Short
        Return CShort(Math.Max(0, Math.Min(PDFAgenda.PageCount - 1, PDFAgenda.CurPage)))
    End Function

    ''' <summary>
    ''' Remembers which point of the current page (in thousandths of its width) is at the middle of
    ''' the view, so a zoom can keep it there.
    ''' </summary>
    Private Sub PDFRememberHorizontalAlignment()
        If PDFAgenda Is Nothing OrElse PDFAgenda.PageCount = 0 Then Exit Sub
        Dim oPage As Rectangle = IPDFViewerUtil.CalcClientLocationOfPage(PDFAgenda, PDFCurrentPageIndex())
        If oPage.IsEmpty OrElse oPage.Width = 0 Then Exit Sub
        miLastClientCenter = CInt((PDFAgendaAsControl.ClientSize.Width / 2 - oPage.Left) * 1000 / oPage.Width)
    End Sub

    ''' <summary>
    ''' Scrolls the current page sideways: centred (fForce, or nothing remembered), else to the
    ''' point PDFRememberHorizontalAlignment kept.
    ''' </summary>
    Private Sub PDFAlignCurrentPage(ByVal fForce As Boolean)
        If PDFAgenda Is Nothing OrElse M2Common.Util.Empty(PDFAgenda.FilePath) OrElse PDFAgenda.PageCount = 0 Then Exit Sub
        Dim oPage As Rectangle = IPDFViewerUtil.CalcClientLocationOfPage(PDFAgenda, PDFCurrentPageIndex())
        If oPage.IsEmpty Then Exit Sub
        Dim iCenter As Integer = If(fForce OrElse miLastClientCenter = 0, 500, miLastClientCenter)
        Dim iTargetX As Integer = oPage.Left + CInt(oPage.Width * iCenter / 1000)
        Dim iDx As Integer = iTargetX - PDFAgendaAsControl.ClientSize.Width \ 2
        If iDx <> 0 Then PDFAgenda.ScrollView(iDx, 0)
        If fForce Then miLastClientCenter = 0
    End Sub

    ''' <summary>
    ''' Keeps the page from being panned off: a page narrower than the view is centred, a wider
    ''' one leaves no gap at its sides.
    ''' </summary>
    Private Sub PDFCorrectPanning()
        If PDFAgenda Is Nothing OrElse M2Common.Util.Empty(PDFAgenda.FilePath) OrElse PDFAgenda.PageCount = 0 Then Exit Sub
        Dim oPage As Rectangle = IPDFViewerUtil.CalcClientLocationOfPage(PDFAgenda, PDFCurrentPageIndex())
        If oPage.IsEmpty Then Exit Sub
        Dim iWidth As Integer = PDFAgendaAsControl.ClientSize.Width
        If oPage.Width <= iWidth Then
            PDFAlignCurrentPage(True)
        ElseIf oPage.Left > 0 Then
            PDFAgenda.ScrollView(oPage.Left, 0)
        ElseIf oPage.Right < iWidth Then
            PDFAgenda.ScrollView(oPage.Right - iWidth, 0)
        End If
    End Sub

#End Region

#Region " Client Messages "

    ''' <summary>
    ''' Handles what the boardroom client received since the last tick (at most 50 a tick).
    ''' </summary>
    Private Sub CheckClientMessages()
        For i As Integer = 1 To 50
            Dim oMessage As MessageWrapper = moClient.CheckClientMessages()
            If oMessage Is Nothing Then Exit For
            Try
                HandleClientMessage(oMessage)
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Error, True)
            End Try
        Next
    End Sub

    Private Sub HandleClientMessage(ByVal oMessage As MessageWrapper)
        Select Case oMessage.MessageType
            Case EBMessageType.Authenticate
                HandleAuthenticate()
                RefreshToolbar()
            Case EBMessageType.MeetingInfo
                RefreshToolbar()
            Case EBMessageType.UsersOnlineList
                RefreshOnlineNow(oMessage)
            Case EBMessageType.FileList
                RefreshFileList()
                RefreshToolbarAgendaViews()
                LoadMostDesirableAgenda()
            Case EBMessageType.FileStart, EBMessageType.FileSend
                RefreshFileTransfer(oMessage)
            Case EBMessageType.AgendaRefresh, EBMessageType.AgendaUpdate
                RefreshAgendaTree()
            Case EBMessageType.AgendaCurrentItem
                UpdateAgendaTreeSelection(True)
                RefreshToolbar()
                RefreshVoteDisplay(True)
            Case EBMessageType.VoteStart
                mfSwitchToVotingItemOnResultsPage = True
                mfRecalcVoteInfoForResultsPage = True
                ShowVoteBar = True
                RefreshToolbar()
                RefreshVoteDisplay(True)
            Case EBMessageType.VoteProgress, EBMessageType.VoteSend, EBMessageType.VoteEnd, EBMessageType.VoteEnded,
                 EBMessageType.VoteUpdateMoverAndSeconder, EBMessageType.VoteHistory, EBMessageType.VoteHistoryUpdate,
                 EBMessageType.Attendance
                ' an open Results page follows the vote (its vote info is read again, as when the page opens)
                mfRecalcVoteInfoForResultsPage = True
                RefreshToolbar()
                RefreshVoteDisplay(True)
            Case EBMessageType.SpeakerQueue
                RefreshSpeakerQueue()
            Case EBMessageType.StickyNotes
                StickyNoteDisplay()
                RefreshAnnotationIndicators(Nothing)
            Case EBMessageType.TimerUpdate
                RefreshTimer()
            Case EBMessageType.VideoUpdate
                If pgeVideo.Tab.Selected Then VideoShow()
        End Select
    End Sub

#End Region

End Class

' Drives the voter form's toolbar, tree selection and display-mode switching, with Option Compare
' Text making every string comparison here case-insensitive, including tool-key Select Case
' branches and tree path matching. The selection helpers resolve the current minutes item from the
' tree, and the vote state and results-page vote info are derived from that item plus VoteInfo.
' The EBRefresh timer is the periodic heartbeat that checks updates and messages and refreshes the
' login page, agenda tree, timer and vote display, rebuilding the toolbar at most about every five
' seconds. Tool clicks are mapped to sign-out, left-panel layout, display modes, voting and the
' speaker queue. SetDisplayMode selects the matching tab and check tool, then refreshes the
' toolbar and vote bar.
Option Compare Text

Imports System.ComponentModel
Imports Tallerio.MediaManager.SDK.Ebr
Imports IQM2.Library
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.Model.Abstraction
Imports MinuteTraq.MTCUtil
Imports MTClient.My.Resources
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Net.WebRequestMethods
Imports EBoardroom
Imports EBoardroom.Logic

Partial Public Class frmEBVoter
    Inherits Form
    Implements IDiagnosticScriptHandler

    ''' <summary>
    ''' Moves the close onto the UI thread: from another thread it re-invokes itself synchronously,
    ''' so the second call takes the Else branch and closes; nothing happens once the form is
    ''' disposed, because invoking on a disposed control would throw.
    ''' </summary>
    Public Sub FormCloseFromThread()
        If InvokeRequired Then
            If Not IsDisposed Then
                Dim oDelegate As New FormCloseDelegate(AddressOf FormCloseFromThread)
                Invoke(oDelegate)
            End If
        Else
            Close()
        End If
    End Sub

    Private ReadOnly Property Agenda As OutlineRoot
        Get
            Return moClient.Agenda
        End Get
    End Property

    Private ReadOnly Property MinutesCurrentItemRows As OutlineItem()
        Get
            ' Returns an empty array rather than Nothing, so callers can enumerate without checks.
            If Agenda Is Nothing OrElse Util.Empty(moClient.MinutesCurrentItems) Then
                Return New OutlineItem() {}
            End If

            ' Ids that the agenda cannot resolve are dropped, so the result can be shorter than
            ' MinutesCurrentItems.
            Return moClient.MinutesCurrentItems.Select(Function(id) Agenda.FindItemByID(id)).WhereNotNull.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Priority is active node, then first selected node, then the client's first current item; a
    ''' node that maps to no minutes item gives -1 without falling back to the next source.
    ''' </summary>
    Public ReadOnly Property SelectedMinutesItemID As Long
        Get
            If treeMain.Tree.ActiveNode IsNot Nothing Then
                Dim oItem = GetMinutesItem(treeMain.Tree.ActiveNode)
                If oItem Is Nothing Then Return -1
                Return oItem.ID
            ElseIf treeMain.Tree.SelectedNodes.Count > 0 Then
                Dim oItem = GetMinutesItem(treeMain.Tree.SelectedNodes(0))
                If oItem Is Nothing Then Return -1
                Return oItem.ID
            ElseIf Not util.IsEmpty(moClient.MinutesCurrentItems) Then
                Return moClient.MinutesCurrentItems(0)
            End If
            Return -1
        End Get
    End Property
    ''' <summary>
    ''' Returns the cell 1 texts from root down to the active or first selected node, or an empty
    ''' array when neither exists; GetNodeByPath walks the same path back down.
    ''' </summary>
    Public ReadOnly Property SelectedNodePath() As String()
        Get
            Dim lstPath As New List(Of String)
            If treeMain.Tree.ActiveNode IsNot Nothing Then
                GetNodePath(treeMain.Tree.ActiveNode, lstPath)
            ElseIf treeMain.Tree.SelectedNodes.Count > 0 Then
                GetNodePath(treeMain.Tree.SelectedNodes(0), lstPath)
            End If
            Return lstPath.ToArray
        End Get
    End Property
    Private Function GetNodeByPath(ByVal path() As String) As UltraTreeNode
        Return GetNodeByPath(treeMain.Tree.Nodes, path, 0)
    End Function
    ''' <summary>
    ''' Follows the first node at each level whose cell 1 text matches path(pathIndex), so a failed
    ''' deeper match returns Nothing rather than trying later siblings with the same text; for
    ''' example {"A","B"} matches root "A", then recurses into its children with index 1 to return
    ''' child "B", and an empty path returns Nothing.
    ''' </summary>
    Private Function GetNodeByPath(ByVal nodeCollection As Infragistics.Win.UltraWinTree.TreeNodesCollection, ByVal path() As String, ByVal pathIndex As Integer) As UltraTreeNode
        Dim enumerator As Infragistics.Win.UltraWinTree.NodeEnumerator = nodeCollection.GetEnumerator()
        Do While enumerator.MoveNext()
            Dim node As UltraTreeNode = enumerator.Current
            If path.Count > 0 AndAlso node.Cells(1).Text = path(pathIndex) Then
                If pathIndex = path.Length - 1 Then
                    Return node
                Else
                    Return GetNodeByPath(node.Nodes, path, pathIndex + 1)
                End If
            End If
        Loop
        Return Nothing
    End Function
    Private Sub GetNodePath(ByVal node As UltraTreeNode, ByVal path As List(Of String))
        ' Recursing to the parent before adding makes the list come out root-first.
        If node.Parent IsNot Nothing Then GetNodePath(node.Parent, path)
        path.Add(node.Cells(1).Text)
    End Sub

    Public ReadOnly Property SelectedMinutesItem As OutlineItem
        Get
            If Agenda Is Nothing Then
                Return Nothing
            Else
                Return Agenda.FindItemByID(SelectedMinutesItemID)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Remembers the item last seen being voted on; after voting stops, the state stays VoteReview
    ''' while that item is still a current item, and it drops to BetweenVotes once the current item
    ''' changes. For example, a vote on item 42 ends with current items {42}, giving VoteReview;
    ''' when they become {43}, the id resets to 0 and the state is BetweenVotes.
    ''' </summary>
    Private Function CalcCurrentVoteState() As VoteState
        If VoteInfo Is Nothing OrElse Not VoteInfo.HasVoteStarted Then Return VoteState.BeforeFirstVote

        ' Static keeps the value between calls, so it only updates when this method runs, which is
        ' why the timer tick calls it every time.
        Static nLastCurrentItemID As Long = 0

        If VoteInfo.IsVoting Then
            nLastCurrentItemID = VoteInfo.VoteItemID
            Return VoteState.DuringVote
        End If

        If Not moClient.MinutesCurrentItems.Contains(nLastCurrentItemID) Then nLastCurrentItemID = 0
        If nLastCurrentItemID <> 0 Then Return VoteState.VoteReview

        Return VoteState.BetweenVotes
    End Function
    ReadOnly Property IsVotingOnSelectedItem(Optional ByVal fReturnTrueIfReviewing As Boolean = False) As Boolean
        Get
            ' The flag is passed straight through to the client's check.
            Return moClient.IsVotingOn(SelectedMinutesItemID, fReturnTrueIfReviewing)
        End Get
    End Property

    ''' <summary>
    ''' Cached vote info for the results page; SetDisplayMode sets mfRecalcVoteInfoForResultsPage to
    ''' force a rebuild on the next read, and a change of selected item also reloads it.
    ''' </summary>
    Private Property VoteInfoForResultsPage As EBVoteInfo
        Get
            If mfRecalcVoteInfoForResultsPage Then
                ' New vote info for current item!

                If CalcCurrentVoteState() = VoteState.VoteReview Then
                    ' Refreshing from current vote info causes missing vote info during the review stage. Why?
                    mVoteInfoForResultsPage = VoteInfo
                Else
                    ' Outside review, the selected item's history is preferred, falling back to
                    ' the most recent vote info.
                    mVoteInfoForResultsPage = moClient.GetVoteInfoFromHistory(SelectedMinutesItemID)
                    If mVoteInfoForResultsPage Is Nothing Then
                        mVoteInfoForResultsPage = GetMostRecentVoteInfo()
                    End If
                End If
            End If

            ' Static tracker of the selected id; on a change without a pending recalc, history is
            ' reloaded, or an empty EBVoteInfo is created for that id so the page has an object to
            ' show.
            Static nLastCheckItemID As Long = 0
            If nLastCheckItemID <> SelectedMinutesItemID Then
                nLastCheckItemID = SelectedMinutesItemID
                If Not mfRecalcVoteInfoForResultsPage Then
                    mVoteInfoForResultsPage = moClient.GetVoteInfoFromHistory(SelectedMinutesItemID)
                    If mVoteInfoForResultsPage Is Nothing Then mVoteInfoForResultsPage = New EBVoteInfo(SelectedMinutesItemID)
                End If
            End If

            If mVoteInfoForResultsPage Is Nothing Then
                Return Nothing
            Else
                ' Info that is still voting is swapped for the live VoteInfo, so the page reflects
                ' the vote in progress.
                If mVoteInfoForResultsPage.IsVoting Then
                    mVoteInfoForResultsPage = VoteInfo
                End If

                ' The flag is cleared only when a value is returned, so a Nothing result leaves
                ' the recalculation pending for the next read.
                mfRecalcVoteInfoForResultsPage = False
                Return mVoteInfoForResultsPage
            End If
        End Get
        Set(value As EBVoteInfo)
            mVoteInfoForResultsPage = value
        End Set
    End Property

    ' For vote history base data (possible recalculated data)
    Private ReadOnly Property SelectedItemVoteInfo As EBVoteInfo
        Get
            Return moClient.GetVoteInfoFromHistory(SelectedMinutesItemID)
        End Get
    End Property

    Private ReadOnly Property CurrentItemVoteInfo As EBVoteInfo
        Get
            If moClient Is Nothing Then Return Nothing
            Return moClient.GetVoteInfoFromHistory(moClient.MinutesCurrentItems, False)
        End Get
    End Property

    Private ReadOnly Property MinutesItemForResultsPage As OutlineItem
        Get
            ' Resolves the results page's minutes item by looking up the cached vote info in the
            ' current agenda.
            Return VoteInfoForResultsPage.GetMinutesItem(Agenda)
        End Get
    End Property

    Public Sub SetDisplayMode(ByVal ToolbarKey As String)

        Dim Mode As DisplayMode

        ' Any error in parsing or in the mode switch is swallowed, and Agenda is the fallback
        ' passed to ParseEnum.
        On Error Resume Next

        Mode = Util.ParseEnum(ToolbarKey, DisplayMode.Agenda)
        SetDisplayMode(Mode)

    End Sub
    Public Sub SetDisplayMode(ByVal Mode As DisplayMode)
        Dim sName As String

        ' With Resume Next, a failing statement such as a missing tab key is skipped, and the
        ' mode-specific work plus the final toolbar and vote bar refresh still run.
        On Error Resume Next


        If Mode <> DisplayMode.LoginPage Then
            If Not pgeMainUI.Tab.Selected Then
                pgeMainUI.Tab.Selected = True
            End If
        End If

        If Mode <> DisplayMode.LoginPage Then
            ' The enum member name is used as both tab key and check-tool key, so DisplayMode
            ' names must match those keys.
            sName = [Enum].GetName(GetType(DisplayMode), Mode)
            tabDetail.Tabs(sName).Selected = True
            MTCUtil.InfragisticsUtil.SetCheckTool(tbMain, sName, True)
        End If

        Select Case Mode
            Case DisplayMode.LoginPage
                pgeLogin.Tab.Selected = True
                txtPassword.Text = String.Empty
                If Util.Empty(Me.cboUserName.Text) Then
                    ActiveControl = cboUserName
                Else
                    ActiveControl = txtPassword
                End If
                AcceptButton = cmdLogin
            Case DisplayMode.Results
                ' Setting the flag before the refresh makes VoteInfoForResultsPage recompute when
                ' the vote display reads it.
                mfRecalcVoteInfoForResultsPage = True
                RefreshVoteDisplay(True)
                pgeResults.Focus()
            Case DisplayMode.Files
                RefreshFileList()
            Case DisplayMode.Video
                VideoShow()
            Case DisplayMode.SpeakerQueue
                RefreshSpeakerQueue()
        End Select

        RefreshToolbar()
        RefreshVoteBar()
    End Sub
    Private Sub tabDetail_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged
        ' Keeps the toolbar's checked view tool in step when the user changes tabs directly.
        MTCUtil.InfragisticsUtil.SetCheckTool(tbMain, e.Tab.Key, True)
    End Sub

    Public Sub RefreshToolbar()
        ' With zero or several nodes selected, Nothing is passed instead of a node.
        If treeMain.Tree.SelectedNodes.Count <> 1 Then
            RefreshToolbar(Nothing)
        Else
            RefreshToolbar(treeMain.Tree.SelectedNodes(0))
        End If
    End Sub

    Sub RefreshVoteButtonEnabled()
        ' Before a vote or between votes the bar is enabled only if the user can vote or start a
        ' vote on the current item; during a vote or review it is always enabled.
        Select Case CalcCurrentVoteState()
            Case VoteState.BeforeFirstVote, VoteState.BetweenVotes
                VoteBarEnabled = CanVoteOnCurrentItem OrElse CanStartVoteOnCurrentItem
            Case VoteState.DuringVote, VoteState.VoteReview
                VoteBarEnabled = True
        End Select
    End Sub

    Public Sub RefreshToolbar(ByVal oNode As UltraTreeNode)
        Dim fChair As Boolean

        ' Hiding the vote bar first makes the caption below read "Show Vote" when the connection
        ' has stopped.
        If moClient.ConnectionStatus = EBClientStatus.Stopped Then
            ShowVoteBar = False
        End If

        ' Exactly one of the two close tools is visible, chosen by offline status.
        DirectCast(MTCUtil.InfragisticsUtil.GetButtonTool(tbMain, "CloseConnected", False), ButtonTool).SharedProps.Visible = Not moClient.IsOffline
        DirectCast(MTCUtil.InfragisticsUtil.GetButtonTool(tbMain, "CloseNotConnected", False), ButtonTool).SharedProps.Visible = moClient.IsOffline

        DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Video", False), StateButtonTool).SharedProps.Visible = False

        ' Results stays disabled until some vote info exists; tbMain_ToolClick relies on this to
        ' leave a results tab with nothing to show.
        DirectCast(MTCUtil.InfragisticsUtil.GetButtonTool(tbMain, "Results", False), ButtonTool).SharedProps.Enabled = GetMostRecentVoteInfo() IsNot Nothing

        StickyNoteDisplay()

        RefreshVoteButtonEnabled()

        ' The Vote tool's caption and tooltip depend on state: Show or Hide Vote outside a vote,
        ' following ShowVoteBar, and Move or Vote during a vote or review, following CanAutoMove.
        Select Case CalcCurrentVoteState()
            Case VoteState.BeforeFirstVote, VoteState.BetweenVotes
                If Not ShowVoteBar Then
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.Caption = "Show Vote"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTitle = "Show Vote"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTextFormatted = "Click to show the Voting Bar."
                Else
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.Caption = "Hide Vote"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTitle = "Hide Vote"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTextFormatted = "Click to hide the Voting Bar."
                End If
            Case Else
                If (CanAutoMove) Then
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.Caption = "Move"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTitle = "Move"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTextFormatted = "Click to make a Motion on the Current Item."
                Else
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.Caption = "Vote"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTitle = "Vote"
                    DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Vote", False), StateButtonTool).SharedProps.ToolTipTextFormatted = "Click to start a Vote on the Current Item."
                End If
        End Select

        ' The chairperson sees the speaker queue tool, and everyone else sees request to speak.
        fChair = moClient.Credentials.IsChairperson

        tbMain.Tools("RequestToSpeak").SharedProps.Visible = Not fChair
        tbMain.Tools("SpeakerQueue").SharedProps.Visible = fChair
    End Sub
    Public Sub RefreshOnlineNow(message As Messages.MessageWrapper)
        If message.MessageType <> EBMessageType.USERLIST_ONLINE_EBV Then Exit Sub

        ' The list is cleared before mapping, so a message that fails to map leaves it empty.
        lstOnline.Items.Clear()

        Dim oMessageList = Mapping.MessageWrapperMapper.TryMap(Of Messages.UsersOnlineMessage)(message, Nothing, True)
        If oMessageList Is Nothing Then Exit Sub

        'Let's add a subset of the values into our panel.
        For Each oUserOnline As Messages.UserOnlineView In oMessageList.UsersOnline
            ' Kiosk sessions are left out of the board count.
            If oUserOnline.UserName = "IQM2 e-Boardroom Kiosk" Then
                Continue For
            End If
            ' Items are keyed by user id, so a repeated user appears once, and the signed-in user
            ' is shown in bold.
            If Not lstOnline.Items.Exists(oUserOnline.UserID.ToString) Then
                Dim oItem = lstOnline.Items.Add(oUserOnline.UserID.ToString, oUserOnline.UserName)
                If oUserOnline.UserID = moClient.Credentials.UserID Then
                    oItem.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Else
                    oItem.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                End If
            End If
        Next
        ' The count shown is taken after the kiosk and duplicate filtering.
        lblOnline.Text = "Online (" & lstOnline.Items.Count & " Board)"
    End Sub

    Private Sub EBRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBRefresh.Tick
        'EB RA Diagnostic code.
        If DiagnosticUpdateTime > 0 Then
            DiagnosticUpdate()
        End If

        ' The focused control and the notes box state are captured before any refresh, and the
        ' Finally block restores them so periodic work does not move focus or the caret.
        Dim ctlFocusParent = FindFocusedControl(Me)

        moStickyNoteFocusInfo.RememberInfo(txtNotes)

        Try
            CheckForUpdates()

            ' A stopped connection while away from the login page forces a sign-out.
            If Not pgeLogin.Tab.Selected AndAlso moClient.ConnectionStatus = EBClientStatus.Stopped Then
                SignOut()
            End If

            CheckClientMessages()

            RefreshLoginPage()
            ' Starting at Date.MinValue makes the first tick refresh the toolbar; later refreshes
            ' happen only after more than 5 seconds.
            Static dtLastCheck As Date = Date.MinValue

            If Now.Subtract(dtLastCheck).TotalSeconds > 5 Then
                RefreshToolbar()
                dtLastCheck = Now
            End If

            RefreshAgendaTree()
            RefreshTimer()

            RefreshVoteDisplay(False)
            ' Called for its side effect of keeping the remembered vote item current.
            CalcCurrentVoteState()

            StickyNoteSaveIfNeeded(False)

            ' Retries the tree selection when an earlier set-current-item attempt was missed.
            If mfMissedSetCurrentItem Then
                UpdateAgendaTreeSelection(True)
            End If

            CheckMouseInFoxitControl()

        Catch ex As Exception
            ' Errors are logged and the timer keeps ticking on later intervals.
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        Finally
            ' Errors while restoring focus are swallowed so the tick never throws out of Finally.
            Try
                If ctlFocusParent IsNot Nothing AndAlso Not ctlFocusParent.Focused Then
                    ctlFocusParent.Focus()
                End If

                moStickyNoteFocusInfo.RestoreInfo(txtNotes)
            Catch
            End Try
        End Try
    End Sub
    Private Sub CheckMouseInFoxitControl()

    End Sub

    Private Sub tbMain_BeforeToolListDropdown(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolbarListDropdownEventArgs) Handles tbMain.BeforeToolbarListDropdown
        ' Cancelling here keeps toolbar list dropdowns from ever opening.
        e.Cancel = True
    End Sub

    Private Sub tbMain_BeforeToolDropdown(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles tbMain.BeforeToolDropdown
        Try
            Select Case e.Tool.Key
                Case "Options"
                Case "MotionList"
            End Select
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try
    End Sub
    Private Sub tbMain_QuickAccessToolbarModified(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.QuickAccessToolbarModifiedEventArgs) Handles tbMain.QuickAccessToolbarModified
    End Sub
    Private Sub tbMain_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbMain.ToolClick
        Try
            Dim sToolKey = e.Tool.Key

            Try
                ' Clicking the already-selected DetailView option tool leaves nothing selected, so
                ' Agenda is re-checked and the click is handled as Agenda; errors in this check
                ' are ignored.
                If MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, sToolKey, False)?.OptionSet IsNot Nothing AndAlso MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, sToolKey, False).OptionSet.Key = "DetailView" Then
                    If tbMain.OptionSets("DetailView").SelectedTool Is Nothing Then
                        MTCUtil.InfragisticsUtil.SetCheckTool(tbMain, "Agenda", True)
                        sToolKey = "Agenda"
                    End If
                End If
            Catch
            End Try

            ' If the results tab is showing while the Results tool is disabled, the click falls
            ' back to Agenda.
            If pgeResults.Tab.Selected AndAlso Not DirectCast(MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "Results", False), StateButtonTool).SharedProps.Enabled Then
                MTCUtil.InfragisticsUtil.SetCheckTool(tbMain, "Agenda", True)
                sToolKey = "Agenda"
            End If

            Select Case sToolKey
                Case "Close", "CloseConnected", "CloseNotConnected"
                    SignOut()

                Case "Notes", "Online", "AgendaTree"
                    RefreshLeftPanel()

                Case "AgendaPublic", "AgendaFull", "AgendaBoard", "AgendaStaff"
                    SetDisplayMode(DisplayMode.Agenda)
                    ' The file name is the key after its six-letter prefix: "AgendaPublic"
                    ' requests "Agenda\Public.pdf".
                    RequestFile("Agenda\" & e.Tool.Key.Substring(6) & ".pdf")

                Case "AgendaFile"
                    OpenFile()
                Case "Home", "Agenda", "Files", "Web", "Video", "Social"
                    ' The mode comes from the DetailView option set's selected tool, not from the
                    ' clicked key, and the handler exits when nothing is selected.
                    Dim sMode As String = InfragisticsUtil.SelectedTool(tbMain, "DetailView")

                    If Util.Empty(sMode) Then Exit Sub
                    SetDisplayMode(sMode)

                Case "MotionList"
                    StartVote(Nothing)

                Case "Vote"
                    ToggleVoteBar()

                Case "Results"
                    ShowVoteResults()

                Case "RequestToSpeak"
                    SpeakerQueueRequest()

                Case "SpeakerQueue"
                    SetDisplayMode(DisplayMode.SpeakerQueue)

                Case "OptionsRemoteAssistance"
                    Main.App.OpenRemoteAssistance()

                Case "OptionsAbout"
                    Main.App.OpenAbout()
                Case "AnnotNote"

                Case Else
            End Select
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try
    End Sub

    Private Function ColorFromToolKey(ByVal sKey As String) As Color?
        Try
            ' Returns the tool's Tag as a Color only when the tool exists, has a tag and is
            ' checked; any exception, including a Tag that is not a Color, gives Nothing.
            Dim oTool As StateButtonTool = InfragisticsUtil.GetCheckTool(tbMain, sKey, True)
            If oTool Is Nothing Then Return Nothing
            If oTool.Tag Is Nothing Then Return Nothing
            If oTool.Checked Then
                Return DirectCast(oTool.Tag, Color)
            End If
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Notes occupy the top of splitLeft, while Online and the agenda tree share splitLeftBottom
    ''' below; for example, Notes alone collapses splitLeft's bottom panel.
    ''' </summary>
    Private Sub RefreshLeftPanel()
        Dim fOnline = InfragisticsUtil.IsChecked(tbMain, "Online")
        Dim fNotes = InfragisticsUtil.IsChecked(tbMain, "Notes")
        Dim fAgenda = InfragisticsUtil.IsChecked(tbMain, "AgendaTree")

        ' With all three unchecked the whole left side collapses, and the inner splitters keep
        ' their previous states.
        splitMain.Panel1Collapsed = Not fOnline AndAlso Not fNotes AndAlso Not fAgenda

        If fOnline OrElse fNotes OrElse fAgenda Then
            splitLeft.Panel1Collapsed = Not fNotes

            splitLeft.Panel2Collapsed = Not fOnline AndAlso Not fAgenda
            splitLeftBottom.Panel1Collapsed = Not fOnline
            splitLeftBottom.Panel2Collapsed = Not fAgenda
        End If
    End Sub

End Class

' Handles the voter window's vote alert blinking, vote bar and speaker queue clicks, PDF viewer
' prompts, and a diagnostic stress mode that logs in and votes or queues to speak at random. The
' blink timer reads VoteInfo and the client's vote and attendance to decide whether to flash the
' Vote tool and the vote bar, and to pull the window forward. ExecuteCommand stores
' DiagnosticUpdateTime and DiagnosticDoLogout, which DiagnosticUpdate then reads to space out and
' choose its actions. With Option Compare Text, string comparisons in this file, such as the
' "logout" argument check, ignore case.
Option Compare Text

Imports MinuteTraq.MTCUtil
Imports System.Drawing.Text

Imports MinuteTraq.Api
Imports M2Common
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages
Imports EBoardroom.Logic.OutlineItemExtensions

Partial Public Class frmEBVoter
    Inherits System.Windows.Forms.Form
	Implements IDiagnosticScriptHandler

    Public Enum DisplayMode
		LoginPage
        Home
        Agenda
        Files
        Web
        Video
        Social
        Results
        SpeakerQueue
    End Enum

    Public Enum VoteViewPage
        None

        WhoVoted
        VoteTally

        LastSelected
    End Enum

    Public Delegate Sub FormCloseDelegate()

    Private Delegate Sub CheckForUpdatesResultDelegate(fRequired As Boolean, fAvailable As Boolean)

    Private Enum VoteState
        BeforeFirstVote
        DuringVote
        VoteReview
        BetweenVotes
    End Enum

    ''' <summary>
    ''' Saves an editor's focus and selection so they can be put back after the editor is changed,
    ''' for example when it is refreshed.
    ''' </summary>
    Private Class TextboxFocusInfo
        Public Focused As Boolean
        Public SelectionStart As Integer
        Public SelectionLength As Integer

        Public Sub RememberInfo(oTextbox As Infragistics.Win.UltraWinEditors.UltraTextEditor)
            Focused = oTextbox.Focused
            SelectionStart = oTextbox.SelectionStart
            SelectionLength = oTextbox.SelectionLength
        End Sub

        ''' <summary>
        ''' Does nothing unless the editor was focused when saved. Each property is assigned only if
        ''' it differs. Any exception while refocusing is swallowed, so a failed restore leaves the
        ''' editor as it is.
        ''' </summary>
        Public Sub RestoreInfo(oTextbox As Infragistics.Win.UltraWinEditors.UltraTextEditor)
            If Focused Then
                Try
                    If Not oTextbox.Focused Then
                        oTextbox.Focus()
                    End If
                    If oTextbox.SelectionStart <> SelectionStart Then
                        oTextbox.SelectionStart = SelectionStart
                    End If
                    If oTextbox.SelectionLength <> SelectionLength Then
                        oTextbox.SelectionLength = SelectionLength
                    End If
                Catch ex As Exception
                End Try
            End If
        End Sub
    End Class

    Private Sub tmrVoteBlink_Tick(sender As Object, e As EventArgs) Handles tmrVoteBlink.Tick
        ' These Static locals keep the blink phase and alert state between ticks. The initial date
        ' lies far in the past, so the first five-second check passes.
        Static fBlinkOn As Boolean = False
        Static fAlerted As Boolean = False
        Static dtLastAlert As Date = #1/2/0001#

        If VoteInfo IsNot Nothing AndAlso moClient.Credentials.IsVoter AndAlso VoteInfo.NeedToAlertUser(moClient.MyVote, moClient.Attendance) Then
            fBlinkOn = Not fBlinkOn
            ' When only one voter is still missing, the alert is re-armed every time more than
            ' five seconds pass. For example, with 10 voters and 9 votes cast, the window is
            ' restored again roughly every five seconds. Otherwise the window is restored once per
            ' alert period.
            If VoteInfo.VoterCount(moClient.Attendance) - VoteInfo.VotedCount = 1 AndAlso Util.SecondsAgo(dtLastAlert) > 5 Then
                fAlerted = False
            End If
            If Not fAlerted Then
                fAlerted = True
                dtLastAlert = Date.Now
                API.RestoreWindow(Me.Handle.ToInt32())
            End If
        Else
            ' Resetting fAlerted here lets the next vote that needs attention restore the window
            ' again.
            fBlinkOn = False
            fAlerted = False
        End If

        If fBlinkOn Then
            ShowVoteBar = True
            InfragisticsUtil.GetButtonTool(tbMain, "Vote", False).SharedProps.AppearancesSmall.Appearance.BackColor = Color.Gold
            pnlVoteBar.Appearance.BackColor2 = Color.Gold
        Else
            InfragisticsUtil.GetButtonTool(tbMain, "Vote", False).SharedProps.AppearancesSmall.Appearance.BackColor = Color.Transparent
            pnlVoteBar.Appearance.BackColor2 = Color.LightSteelBlue
        End If
    End Sub

    Private Sub pnlVoteBar_Resize(sender As Object, e As EventArgs) Handles pnlVoteBar.Resize
        ' The remembered width means that resizes which change only the height do not rebuild the
        ' vote bar.
        Static iLastWidth As Integer = 0
        If iLastWidth <> pnlVoteBar.Width Then
            iLastWidth = pnlVoteBar.Width
            RefreshVoteBar()
        End If
    End Sub

    Private Sub lnkHideVoteBar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkHideVoteBar.LinkClicked
        InfragisticsUtil.SetCheckTool(tbMain, "Vote", False)
    End Sub

	''' <summary>
	''' The login index is set before Show, so it is already in place when the form is displayed.
	''' </summary>
	Public Shared Sub DiagnosticStart(loginIndex As Integer)
		Dim server As New frmEBVoter
		server.mDiagnosticLoginIndex = loginIndex
		server.Show()
	End Sub

	Friend Function ExecuteCommand(sCommand As DiagnosticScriptCommand, sArgs() As String) As Boolean Implements IDiagnosticScriptHandler.ExecuteCommand
		Select Case sCommand
			Case DiagnosticScriptCommand.OutputAnnotsInfo
				Throw New System.NotImplementedException()

			Case DiagnosticScriptCommand.EBStress
				' The first argument is the pause between automated actions in milliseconds. It
				' becomes 0 if it cannot be parsed, and the console then reports automation as
				' OFF. A second argument equal to "logout" allows random sign-outs.
				Me.DiagnosticUpdateTime = Util.TryParseInteger(sArgs(0), 0)
				Me.DiagnosticDoLogout = (sArgs.Length > 1) AndAlso (sArgs(1) = "logout")

				frmDiagnosticConsole.AddLine(
					"Automation Mode", Util.IifT(Of String)(DiagnosticUpdateTime > 0, "ON", "OFF")
				)
		End Select

		' Every case that returns gives False.
		Return False
	End Function

	' (DiagnosticUpdateTime is declared in frmEBVoter.FormManagement.vb; this repeat is left as a comment)
	' Private Property DiagnosticUpdateTime As Integer
	' (DiagnosticDoLogout is declared in frmEBVoter.FormManagement.vb; this repeat is left as a comment)
	' Private Property DiagnosticDoLogout As Boolean


    Private Sub DiagnosticUpdate()
        Try
            ' The login step runs on every call, before the interval check below. It fills in a
            ' fixed password and clicks Connect while the button still reads "Connect".
            If pgeLogin.Tab.Selected Then
                If txtPassword.Text <> "12345" Then
                        txtPassword.Text = ""
                        txtPassword.Text = "12345"
                    End If

                If cmdLogin.Text = "Connect" Then
                        cmdLogin.PerformClick()
                    End If
                End If

            Static LastDiagnosticUpdate As Date = #1/2/0001#
            ' Skips the call until DiagnosticUpdateTime milliseconds have passed since the last
            ' action.
            If Util.MillisecondsAgo(LastDiagnosticUpdate) < DiagnosticUpdateTime Then Return
            LastDiagnosticUpdate = Date.Now

            If moClient.IsVoting Then
                If ShowVoteBar Then
                    Dim r = New Random
                    ' During a vote, one of four outcomes is picked with equal odds: Yes, No,
                    ' Abstain, or hiding the vote bar. If the bar is already hidden, it is shown
                    ' first, so the vote happens on a later call.
                    Select Case r.Next(4)
                        Case 0 : cmdVoteYes.PerformClick()
                        Case 1 : cmdVoteNo.PerformClick()
                        Case 2 : cmdVoteAbstain.PerformClick()
                        Case 3 : InfragisticsUtil.SetCheckTool(tbMain, "Vote", False)
                    End Select
                Else
                    InfragisticsUtil.SetCheckTool(tbMain, "Vote", True)
                End If
            Else
                Dim r = New Random
                ' Next(5) returns 0 to 4, so values 3 and 4, two chances in five, take no action.
                ' Value 2 signs out only when DiagnosticDoLogout is set.
                Select Case r.Next(5)
                    Case 0 : InfragisticsUtil.SetCheckTool(tbMain, "RequestToSpeak", True)
                    Case 1 : cmdSpeakerQueueCancel.PerformClick()
                    Case 2 : If DiagnosticDoLogout Then SignOut()
                End Select
            End If
        Catch ex As Exception
            frmDiagnosticConsole.AddLine("Error in diagnostic update", ex.Message)
        End Try
    End Sub


    Private Sub lblVoteBarTitle_Click(sender As Object, e As EventArgs) Handles lblVoteBarTitle.Click
        If Not ShowVoteBar Then ShowVoteBar = True
    End Sub

    Private Sub pnlSpeakerQueueInner_MouseUp(sender As Object, e As MouseEventArgs) _
            Handles pnlSpeakerQueueInner.MouseUp, pnlSpeakerQueue.MouseUp
        ' A mouse-up on the queue panels themselves, rather than on an entry, clears the current
        ' selection.
        Dim oSelectedEntry = SelectedSpeakerQueueEntry
        If oSelectedEntry IsNot Nothing Then
            oSelectedEntry.SetSelected(False, moSpeakerQueueEntries)
        End If
    End Sub

    Private Sub btnEndVote_Click(sender As Object, e As EventArgs) Handles btnEndVote.Click
        EndVote()
    End Sub

    Private Sub tmrAnnotationsUpdate_Tick(sender As Object, e As EventArgs) Handles tmrAnnotationsUpdate.Tick
    End Sub


    Private Sub frmEBVoter_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        treeMain.CheckMouseWheel(e)
    End Sub

    Private Sub PDFAgenda_OnShowSavePrompt(oSender As Object, oArgs As ceTe.BelleTor.AxViewer.Control._IPDFViewerEvents_OnShowSavePromptEvent)
        ' Hides the viewer's save prompt.
        oArgs.bShow = False
    End Sub
    Private Sub PDFAgenda_OnShowSavePromptFoxit(oSender As Object, oArgs As AxFoxitPDFSDKProLib._DFoxitPDFSDKEvents_OnShowSavePromptEvent)
        oArgs.bShow = False
    End Sub
    Private Sub PDFAgenda_PreviewKeyDown(oSender As Object, oArgs As PreviewKeyDownEventArgs)
        FormKeyPressed(oArgs.KeyCode, oArgs.Shift, oArgs.Control, oArgs.Alt, True)
    End Sub

    Private Sub cmdSettings_Click(sender As Object, e As EventArgs) Handles cmdSettings.Click
        Using oSettings As New frmEBSettings(LastConnectedAgencyName)
            oSettings.ShowDialog()
        End Using
    End Sub
End Class

''' <summary>
''' Orders speaker queue entries by their Top position, top to bottom. For example, entries with Top
''' 40 and 10 give 30, so the first entry sorts after the second.
''' </summary>
Friend Class SpeakerQueueEntryComparer
    Implements IComparer(Of EBSpeakerQueueEntry)

    Public Function Compare(x As EBSpeakerQueueEntry, y As EBSpeakerQueueEntry) As Integer _
        Implements IComparer(Of EBSpeakerQueueEntry).Compare

        Return x.Top - y.Top
    End Function
End Class

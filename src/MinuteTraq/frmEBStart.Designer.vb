<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBStart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.chkOnlyClerkAndChairCanStartVote = New System.Windows.Forms.CheckBox()
        Me.chkAutoStartTimerForBoard = New System.Windows.Forms.CheckBox()
        Me.chkAutoFinishVote = New System.Windows.Forms.CheckBox()
        Me.chkAutoShowSpeakers = New System.Windows.Forms.CheckBox()
        Me.chkVotesRealTime = New System.Windows.Forms.CheckBox()
        Me.chkMoverSeconderIndicator = New System.Windows.Forms.CheckBox()
        Me.chkTimerSound = New System.Windows.Forms.CheckBox()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Size = New System.Drawing.Size(380, 22)
        Me.lblTitle.Text = "Start the e-Boardroom for this meeting with these settings:"
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Name = "lblTitle"
        '
        'chkOnlyClerkAndChairCanStartVote
        '
        Me.chkOnlyClerkAndChairCanStartVote.Location = New System.Drawing.Point(15, 42)
        Me.chkOnlyClerkAndChairCanStartVote.Size = New System.Drawing.Size(380, 22)
        Me.chkOnlyClerkAndChairCanStartVote.Text = "Only the clerk and the chairperson can start a vote"
        Me.chkOnlyClerkAndChairCanStartVote.TabIndex = 1
        Me.chkOnlyClerkAndChairCanStartVote.Name = "chkOnlyClerkAndChairCanStartVote"
        '
        'chkAutoStartTimerForBoard
        '
        Me.chkAutoStartTimerForBoard.Location = New System.Drawing.Point(15, 70)
        Me.chkAutoStartTimerForBoard.Size = New System.Drawing.Size(380, 22)
        Me.chkAutoStartTimerForBoard.Text = "Start the timer when a board member speaks"
        Me.chkAutoStartTimerForBoard.TabIndex = 2
        Me.chkAutoStartTimerForBoard.Name = "chkAutoStartTimerForBoard"
        '
        'chkAutoFinishVote
        '
        Me.chkAutoFinishVote.Location = New System.Drawing.Point(15, 98)
        Me.chkAutoFinishVote.Size = New System.Drawing.Size(380, 22)
        Me.chkAutoFinishVote.Text = "Finish the vote when everyone has voted"
        Me.chkAutoFinishVote.TabIndex = 3
        Me.chkAutoFinishVote.Checked = True
        Me.chkAutoFinishVote.Name = "chkAutoFinishVote"
        '
        'chkAutoShowSpeakers
        '
        Me.chkAutoShowSpeakers.Location = New System.Drawing.Point(15, 126)
        Me.chkAutoShowSpeakers.Size = New System.Drawing.Size(380, 22)
        Me.chkAutoShowSpeakers.Text = "Show the speaker queue to the chairperson"
        Me.chkAutoShowSpeakers.TabIndex = 4
        Me.chkAutoShowSpeakers.Checked = True
        Me.chkAutoShowSpeakers.Name = "chkAutoShowSpeakers"
        '
        'chkVotesRealTime
        '
        Me.chkVotesRealTime.Location = New System.Drawing.Point(15, 154)
        Me.chkVotesRealTime.Size = New System.Drawing.Size(380, 22)
        Me.chkVotesRealTime.Text = "Show vote results as votes come in"
        Me.chkVotesRealTime.TabIndex = 5
        Me.chkVotesRealTime.Name = "chkVotesRealTime"
        '
        'chkMoverSeconderIndicator
        '
        Me.chkMoverSeconderIndicator.Location = New System.Drawing.Point(15, 182)
        Me.chkMoverSeconderIndicator.Size = New System.Drawing.Size(380, 22)
        Me.chkMoverSeconderIndicator.Text = "Show the mover and seconder"
        Me.chkMoverSeconderIndicator.TabIndex = 6
        Me.chkMoverSeconderIndicator.Checked = True
        Me.chkMoverSeconderIndicator.Name = "chkMoverSeconderIndicator"
        '
        'chkTimerSound
        '
        Me.chkTimerSound.Location = New System.Drawing.Point(15, 210)
        Me.chkTimerSound.Size = New System.Drawing.Size(380, 22)
        Me.chkTimerSound.Text = "Play a sound when the timer runs out"
        Me.chkTimerSound.TabIndex = 7
        Me.chkTimerSound.Checked = True
        Me.chkTimerSound.Name = "chkTimerSound"
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(239, 248)
        Me.cmdStart.Size = New System.Drawing.Size(75, 28)
        Me.cmdStart.Text = "Start"
        Me.cmdStart.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdStart.TabIndex = 10
        Me.cmdStart.Name = "cmdStart"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(320, 248)
        Me.cmdCancel.Size = New System.Drawing.Size(75, 28)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Name = "cmdCancel"
        '
        'frmEBStart
        '
        Me.AcceptButton = Me.cmdStart
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(410, 288)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Start e-Boardroom"
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkOnlyClerkAndChairCanStartVote)
        Me.Controls.Add(Me.chkAutoStartTimerForBoard)
        Me.Controls.Add(Me.chkAutoFinishVote)
        Me.Controls.Add(Me.chkAutoShowSpeakers)
        Me.Controls.Add(Me.chkVotesRealTime)
        Me.Controls.Add(Me.chkMoverSeconderIndicator)
        Me.Controls.Add(Me.chkTimerSound)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "frmEBStart"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents chkOnlyClerkAndChairCanStartVote As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoStartTimerForBoard As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoFinishVote As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoShowSpeakers As System.Windows.Forms.CheckBox
    Friend WithEvents chkVotesRealTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoverSeconderIndicator As System.Windows.Forms.CheckBox
    Friend WithEvents chkTimerSound As System.Windows.Forms.CheckBox
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

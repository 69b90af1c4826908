Namespace EBoardroom
''' <summary>
''' Shown by the kiosk when a half-entered sign-up has sat idle: Continue (OK) keeps it; Start
''' Over, or the countdown running out, closes with Cancel so the kiosk clears it.
''' </summary>
Public Class LargeSessionTimeoutWindow

    Private miSecondsLeft As Integer

    Public Sub New(ByVal iSeconds As Integer)
        InitializeComponent()
        miSecondsLeft = iSeconds
        RefreshCountdown()
    End Sub

    Private Sub LargeSessionTimeoutWindow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        timCountdown.Start()
    End Sub

    Private Sub timCountdown_Tick(sender As Object, e As EventArgs) Handles timCountdown.Tick
        miSecondsLeft -= 1
        RefreshCountdown()
        If miSecondsLeft <= 0 Then
            timCountdown.Stop()
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub LargeSessionTimeoutWindow_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        timCountdown.Stop()
    End Sub

    Private Sub RefreshCountdown()
        lblCountdown.Text = Math.Max(0, miSecondsLeft).ToString()
    End Sub

End Class
End Namespace

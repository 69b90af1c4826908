''' <summary>
''' Shows the progress of a job run against the Tallerio Platform on a background worker
''' (publishing agendas and minutes, downloading video). Starts the worker when shown, lists its
''' messages, and closes when it completes; when the job reported an error the window stays open
''' with the message until the user closes it.
''' </summary>
Public Class frmGPProgress

    Private WithEvents moWorker As BackgroundWorkerWithProgress
    Private mfFailed As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <param name="Title">The job, shown as the caption.</param>
    ''' <param name="Worker">The worker that runs the job; its DoWork is set by the caller.</param>
    ''' <param name="ProgressStep">How far the bar moves for each message without a percentage.</param>
    ''' <param name="ProgressMaximum">The bar's length in steps.</param>
    Public Sub New(ByVal Title As String, ByVal Worker As BackgroundWorkerWithProgress, ByVal ProgressStep As Integer, ByVal ProgressMaximum As Integer)
        Me.New()
        Me.Text = Title
        lblTitle.Text = Title
        moWorker = Worker
        barProgress.Minimum = 0
        barProgress.Maximum = ProgressMaximum
        barProgress.Step = ProgressStep
    End Sub

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        MyBase.OnShown(e)
        moWorker.RunWorkerAsync()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' The job cannot be stopped, so the window stays until it completes.
        If Not cmdClose.Enabled Then e.Cancel = True
        MyBase.OnClosing(e)
    End Sub

    Private Sub moWorker_ProgressChanged(ByVal sender As Object, ByVal progress As BackgroundWorkerWithProgress.WorkerProgress) Handles moWorker.ProgressChanged
        If progress.RunException IsNot Nothing Then mfFailed = True
        If Not String.IsNullOrEmpty(progress.ProgressMessage) Then
            txtMessages.AppendText(progress.ProgressMessage & vbCrLf)
        End If
        If progress.ProgressPercentage > 0 Then
            barProgress.Value = Math.Min(barProgress.Maximum, progress.ProgressPercentage * barProgress.Maximum \ 100)
        ElseIf barProgress.Value + barProgress.Step > barProgress.Maximum Then
            barProgress.Value = barProgress.Minimum
        Else
            barProgress.PerformStep()
        End If
    End Sub

    Private Sub moWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles moWorker.RunWorkerCompleted
        cmdClose.Enabled = True
        If e.Error IsNot Nothing Then
            mfFailed = True
            txtMessages.AppendText(e.Error.Message & vbCrLf)
        End If
        If mfFailed Then
            barProgress.Value = barProgress.Minimum
        Else
            barProgress.Value = barProgress.Maximum
            Close()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class

' Runs one background job on a BackgroundWorker that always has progress reporting switched on,
' and passes the worker's events on as events of its own. The argument given to the constructor is
' kept and handed to the job when RunWorkerAsync is called, where the job reads it as e.Argument.
' The DoWork handler receives this wrapper as sender, so the job can call its ReportProgress
' overloads. Each of those overloads ends in a WorkerProgress that travels as the inner worker's
' user state. A fresh copy of it is then raised through ProgressChanged on the thread that handles
' the inner worker's events.
Imports System.ComponentModel

Public Class BackgroundWorkerWithProgress

    Private _worker As New System.ComponentModel.BackgroundWorker
    Private _workerArg As Object

    Public Sub New(ByVal workerArg As Object)
        _workerArg = workerArg
        ' BackgroundWorker.ReportProgress throws InvalidOperationException unless this is set, so
        ' every ReportProgress overload depends on it.
        _worker.WorkerReportsProgress = True
        AddHandler _worker.DoWork, AddressOf RaiseDoWork
        AddHandler _worker.ProgressChanged, AddressOf RaiseProgressChanged
        AddHandler _worker.RunWorkerCompleted, AddressOf RaiseRunWorkerCompleted
    End Sub

    Public Sub RunWorkerAsync()
        If _worker IsNot Nothing Then
            ' BackgroundWorker throws InvalidOperationException if this is called while a run is
            ' still busy.
            _worker.RunWorkerAsync(_workerArg)
        End If
    End Sub

    Public Sub ReportProgress(ByVal state As WorkerProgress)
        If _worker IsNot Nothing Then
            ' The worker's own percentage is always passed as 0. The real percentage travels
            ' inside state and is read back in RaiseProgressChanged.
            _worker.ReportProgress(0, state)
        End If
    End Sub
    Public Sub ReportProgress(ByVal message As String)
        Me.ReportProgress(New WorkerProgress With {.ProgressMessage = message})
    End Sub
    ''' <summary>
    ''' Reports a message with the progress of step iStep of iStepCount, where progress of total
    ''' is done within that step; with no total the percentage is 0, with no step count the
    ''' percentage is that of the step alone.
    ''' </summary>
    Public Sub ReportProgress(ByVal message As String, ByVal userState As Object, ByVal iStep As Integer, ByVal iStepCount As Integer, ByVal progress As Long, Optional ByVal total As Long = 0)
        Dim iPercent As Integer = 0
        If total > 0 Then
            Dim dFraction As Double = progress / total
            If iStepCount > 0 Then
                ' iStep counts whole steps already done. For example, iStep 1 of 4 with progress
                ' 50 of total 100 gives (1 + 0.5) * 100 / 4 = 37.5, and CInt rounds that half to
                ' the even value 38.
                iPercent = CInt((iStep + dFraction) * 100 / iStepCount)
            Else
                iPercent = CInt(dFraction * 100)
            End If
        End If
        Me.ReportProgress(New WorkerProgress With {.ProgressMessage = message, .ProgressPercentage = iPercent})
    End Sub
    ''' <summary>
    ''' Handler for the GP transfer utility's progress events: hands on the message, and the
    ''' percentage when the event has one.
    ''' </summary>
    Public Sub HandleProgressUpdate(ByVal sender As Object, ByVal e As MinutetraqGPTransferUtility.ProgressChangedEventArgs)
        Dim oProgress As New WorkerProgress With {.ProgressMessage = e.Message}
        ' When the event carries no percentage, the new object keeps its default of 0.
        If e.ProgressPercentage.HasValue Then oProgress.ProgressPercentage = e.ProgressPercentage.Value
        Me.ReportProgress(oProgress)
    End Sub

    Public Event DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
    Private Sub RaiseDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Me replaces the inner worker as sender, so a DoWork handler can cast sender back to this
        ' class and report progress.
        RaiseEvent DoWork(Me, e)
    End Sub

    Public Event ProgressChanged(ByVal sender As Object, ByVal progress As WorkerProgress)
    Private Sub RaiseProgressChanged(ByVal sender As Object, ByVal progress As System.ComponentModel.ProgressChangedEventArgs)
        ' If UserState is missing or not a WorkerProgress, listeners still get an object, with a
        ' Nothing message and 0 percent. Copying into a new instance gives listeners a different
        ' object from the one the job passed in.
        Dim results As New WorkerProgress
        If progress IsNot Nothing AndAlso _
            progress.UserState IsNot Nothing AndAlso _
            TypeOf progress.UserState Is WorkerProgress Then
            With DirectCast(progress.UserState, WorkerProgress)
                results.ProgressMessage = .ProgressMessage
                results.RunException = .RunException
                results.ProgressPercentage = .ProgressPercentage
            End With
        End If
        RaiseEvent ProgressChanged(sender, results)
    End Sub

    Public Event RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
    Private Sub RaiseRunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        RaiseEvent RunWorkerCompleted(sender, e)
    End Sub

    Public Class WorkerProgress

        Public Property ProgressPercentage As Integer
        Public Property ProgressMessage As String
        Public Property RunException As System.Exception

    End Class

End Class

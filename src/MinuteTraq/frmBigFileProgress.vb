''' <summary>
''' Shows a big-file upload or download that takes longer than a moment
''' (MinuteTraqApp.TransferFileWithProgress). Closes when the transfer completes; Cancel stops it.
''' The Simple style shows the bar only, the others also the time left and the transfer rate.
''' </summary>
Public Class frmBigFileProgress

    Private WithEvents moTransfer As BigFileTransfer
    Private miStyle As BigFileTransferProgressStyle
    Private mfComplete As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal Transfer As BigFileTransfer, ByVal ProgressStyle As BigFileTransferProgressStyle)
        Me.New()
        moTransfer = Transfer
        miStyle = ProgressStyle
        lblStatus.Visible = miStyle <> BigFileTransferProgressStyle.Simple
        lblTransferRate.Visible = miStyle <> BigFileTransferProgressStyle.Simple
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        RefreshStatus()
        tmrRefresh.Start()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Closing the window while the transfer runs cancels it.
        If Not mfComplete AndAlso Not moTransfer.Idle Then moTransfer.CancelTransfer()
        tmrRefresh.Stop()
        MyBase.OnClosing(e)
    End Sub

    Private Sub RefreshStatus()
        ' The transfer may have ended between the caller's wait and this window showing.
        If mfComplete OrElse (moTransfer.Idle AndAlso moTransfer.TransfersPerformed > 0) Then
            mfComplete = True
            Close()
            Return
        End If
        Me.Text = moTransfer.CaptionText
        lblCaption.Text = moTransfer.CaptionText
        barProgress.Value = Math.Max(0, Math.Min(100, moTransfer.PercentComplete))
        lblStatus.Text = moTransfer.StatusText
        lblTransferRate.Text = moTransfer.TransferRateText
        cmdCancel.Enabled = moTransfer.State <> BigFileTransferState.Cancelling
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        RefreshStatus()
    End Sub

    ' The transfer raises its events on its own thread; the window is updated on the UI thread.
    Private Sub moTransfer_TransferComplete(ByVal Result As Boolean) Handles moTransfer.TransferComplete
        mfComplete = True
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf RefreshStatus))
    End Sub

    Private Sub moTransfer_TransferUserInputNeeded(ByVal sTitle As String, ByVal sQuestion As String, ByRef fUserAnswer As Boolean, ByRef fUserResponded As Boolean, ByRef fIsEventBeingHandled As Boolean) Handles moTransfer.TransferUserInputNeeded
        ' Under Mono the handle counts as made before the window knows its thread: Invoke would then ask on this one.
        If Not IsHandleCreated OrElse Not InvokeRequired Then Return
        fIsEventBeingHandled = True
        Dim fAnswer As Boolean = CBool(Invoke(New Func(Of Boolean)(Function() MsgBox(sQuestion, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, sTitle) = MsgBoxResult.Yes)))
        fUserAnswer = fAnswer
        fUserResponded = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        moTransfer.CancelTransfer()
        RefreshStatus()
    End Sub

End Class

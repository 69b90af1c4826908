''' <summary>
''' Clock diagnostic (main window, ClockDiagnostic): shows the computer's clock next to the clock
''' synchronized with the time servers (TimeSyncManager), the difference, and the synchronization
''' status, refreshed every second.
''' </summary>
Public Class frmTimeSync

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        RefreshClocks()
        tmrRefresh.Start()
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        tmrRefresh.Stop()
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub RefreshClocks()
        lblSystemTime.Text = Now.ToString("G")
        lblSyncTime.Text = M2Common.TimeSyncManager.GetCurrentLocalTime().ToString("G")
        Dim oOffset As TimeSpan = M2Common.TimeSyncManager.GetOffset()
        lblOffset.Text = oOffset.TotalSeconds.ToString("0.000") & " seconds"
        Try
            lblDiagnostic.Text = CStr(M2Common.TimeSyncManager.GetDiagnosticString())
        Catch ex As Exception
            ' The status exists only once the synchronization has been started.
            lblDiagnostic.Text = "Time synchronization has not been started."
        End Try
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        RefreshClocks()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class

Imports M2Common
Imports ElteVia.RemoteClient
Imports ElteVia.Models.PresentationModels.TallerioModels

''' <summary>
''' Lists what the synchronization with the Tallerio Platform did between two dates, newest
''' first, from the server's sync history (Settings, Tallerio Video, Sync Logs). More fetches the
''' next page when the server has more.
''' </summary>
Public Class frmGPActionLogs

    Private moLogs As New DataTable("SyncHistory")
    Private miNextHistoryID As Long?

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        moLogs.Columns.Add("Created", GetType(Date))
        moLogs.Columns.Add("User", GetType(String))
        moLogs.Columns.Add("Description", GetType(String))
        moLogs.Columns.Add("Log", GetType(String))
        gridMain.DataSource = moLogs
        txtDateFrom.ValueDateTime = Today.AddDays(-7)
        txtDateTo.ValueDateTime = Today
    End Sub

    Private Sub LoadLogs(ByVal StartingHistoryID As Long?)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim oService As New TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            ' The end date counts as a whole day.
            Dim oResult As SyncHistoryLogResult = oService.GetHistoryLogs(txtDateFrom.GetDateTime(Today).Date, txtDateTo.GetDateTime(Today).Date.AddDays(1).AddSeconds(-1), StartingHistoryID)
            If oResult IsNot Nothing AndAlso oResult.Logs IsNot Nothing Then
                For Each oLog As SyncHistoryLog In oResult.Logs
                    moLogs.Rows.Add(oLog.Created, If(oLog.User Is Nothing, String.Empty, oLog.User.Name), oLog.Description, oLog.Log)
                Next
            End If
            miNextHistoryID = If(oResult Is Nothing, Nothing, oResult.NextHistoryID)
            cmdMore.Enabled = miNextHistoryID.HasValue
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Loading Sync Logs")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        MyBase.OnShown(e)
        LoadLogs(Nothing)
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        moLogs.Clear()
        LoadLogs(Nothing)
    End Sub

    Private Sub cmdMore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMore.Click
        If miNextHistoryID.HasValue Then LoadLogs(miNextHistoryID)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class

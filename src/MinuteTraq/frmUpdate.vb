''' <summary>
''' Downloads a program update (Help > Check for Updates, or the start's update check): shows the
''' version, its date and size, fetches the installer to the update folder with its progress, and
''' remembers the downloaded version. OK once the download is complete; Cancel stops it.
''' </summary>
Public Class frmUpdate

    Private ReadOnly msUrl As String
    Private ReadOnly msVersion As String
    Private WithEvents moClient As Net.WebClient

    Public Sub New(ByVal DownloadUrl As String, ByVal DownloadVer As String, ByVal DownloadVerDate As Date, ByVal DownloadSize As Int64)
        InitializeComponent()
        msUrl = DownloadUrl
        msVersion = DownloadVer
        lblVersion.Text = "Version " & DownloadVer & " of " & DownloadVerDate.ToString("M/d/yyyy") &
            If(DownloadSize > 0, " (" & M2Common.Util.FileSizeString(DownloadSize, "n2") & ")", String.Empty)
    End Sub

    Private Sub frmUpdate_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim sTarget As String = Main.App.DownloadedUpdatePath
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sTarget))
        If IO.File.Exists(sTarget) Then IO.File.Delete(sTarget)
        moClient = New Net.WebClient()
        lblStatus.Text = "Downloading..."
        moClient.DownloadFileAsync(New Uri(msUrl), sTarget)
    End Sub

    Private Sub moClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As Net.DownloadProgressChangedEventArgs) Handles moClient.DownloadProgressChanged
        prgDownload.Value = Math.Max(0, Math.Min(100, e.ProgressPercentage))
    End Sub

    Private Sub moClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles moClient.DownloadFileCompleted
        If e.Cancelled Then
            DialogResult = DialogResult.Cancel
        ElseIf e.Error IsNot Nothing Then
            lblStatus.Text = "The download failed: " & e.Error.Message
            Return
        Else
            Main.App.DownloadedUpdateVersion = msVersion
            DialogResult = DialogResult.OK
        End If
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        If moClient IsNot Nothing AndAlso moClient.IsBusy Then
            moClient.CancelAsync()
        Else
            DialogResult = DialogResult.Cancel
            Close()
        End If
    End Sub
End Class

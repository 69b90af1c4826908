Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports MinuteTraqMisc.Enums

''' <summary>
''' The main window's media player (side bar or full window): plays a meeting's recording, a
''' 24x7 channel or a local file in the Windows Media Player control, with the position the
''' timestamper reads, speed, shuttle, and the keys of the minutes maker.
''' </summary>
Public Class MediaViewer
    Implements IDiagnosticScriptHandler

    Private Const CShuttleSeconds As Double = 5

    Private moCurrentMedia As IMediaLite
    Private moCurrentUrl As MediaURL
    Private miViewMode As MediaViewerMode = MediaViewerMode.None

    Public Event ViewModeClicked(ByVal NewMode As MediaViewerMode)
    Public Event WindowCloseClicked()

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "State"
    ''' <summary>
    ''' The media being shown: a recording (IMediaWithUrls) or a channel; Nothing for a local
    ''' file.
    ''' </summary>
    Public ReadOnly Property CurrentMedia() As IMediaLite
        Get
            Return moCurrentMedia
        End Get
    End Property

    Public Property ViewMode() As MediaViewerMode
        Get
            Return miViewMode
        End Get
        Set(ByVal value As MediaViewerMode)
            miViewMode = value
            cmdSideBar.Enabled = value <> MediaViewerMode.SideBar
            cmdFullWindow.Enabled = value <> MediaViewerMode.FullWindow
        End Set
    End Property

    Public ReadOnly Property IsPlayingOrPaused() As Boolean
        Get
            Return moPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying OrElse moPlayer.playState = WMPLib.WMPPlayState.wmppsPaused
        End Get
    End Property

    ''' <summary>
    ''' Seconds from the start of what is playing.
    ''' </summary>
    Public ReadOnly Property CurrentPosition() As Decimal
        Get
            Return CDec(Math.Round(moPlayer.Ctlcontrols.currentPosition, 3))
        End Get
    End Property

    ''' <summary>
    ''' True when the stream shown is a finished (on-demand, transcoded or archived) video, which
    ''' starts later than the raw recording.
    ''' </summary>
    Public ReadOnly Property IsShowingTrimmedVideo() As Boolean
        Get
            If moCurrentUrl Is Nothing Then Return False
            Select Case moCurrentUrl.URLType
                Case MediaURLType.OnDemand, MediaURLType.Transcode, MediaURLType.Archived
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    Public Property Rate() As Double
        Get
            Return moPlayer.settings.rate
        End Get
        Set(ByVal value As Double)
            moPlayer.settings.rate = value
        End Set
    End Property

    ''' <summary>
    ''' The height the viewer needs to show a video of the given height under its bar.
    ''' </summary>
    Public Function SetPlayerHeightBasedOnVideoHeight(ByVal VideoHeight As Double) As Integer
        Return pnlBar.Height + CInt(Math.Ceiling(VideoHeight))
    End Function
#End Region

#Region "Play"
    ''' <summary>
    ''' Goes on playing what is loaded.
    ''' </summary>
    Public Sub Play()
        moPlayer.Ctlcontrols.play()
    End Sub

    Public Sub Play(ByVal FilePath As String, ByVal Position As Double)
        moCurrentMedia = Nothing
        moCurrentUrl = Nothing
        StartUrl(FilePath, IO.Path.GetFileName(FilePath), Position)
    End Sub

    ''' <summary>
    ''' Plays a recording from its best stream, or, with DownloadLocal, from a copy of its best
    ''' download kept in the temporary folder.
    ''' </summary>
    Public Sub Play(ByVal Media As IMediaWithUrls, ByVal Position As Double, ByVal DownloadLocal As Boolean)
        moCurrentMedia = Media
        moCurrentUrl = Media.StreamURLs.BestQuality()
        Dim sUrl As String = moCurrentUrl.URL
        If DownloadLocal AndAlso Media.DownloadURLs IsNot Nothing AndAlso Media.DownloadURLs.Length > 0 Then
            Dim oDownload As MediaURL = Media.DownloadURLs.BestQuality()
            Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "MinuteTraq", "Media", Media.ID & "_" & IO.Path.GetFileName(New Uri(oDownload.URL).LocalPath))
            If Not IO.File.Exists(sFile) Then
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sFile))
                Using oClient As New Net.WebClient
                    oClient.DownloadFile(oDownload.URL, sFile)
                End Using
            End If
            moCurrentUrl = oDownload
            sUrl = sFile
        End If
        StartUrl(sUrl, Media.Description, Position)
    End Sub

    Public Sub Play(ByVal Media As Live24x7ChannelSummary)
        moCurrentMedia = Media
        moCurrentUrl = Nothing
        StartUrl(Media.StreamURL, Media.ChannelName, 0)
    End Sub

    Private Sub StartUrl(ByVal sUrl As String, ByVal sTitle As String, ByVal Position As Double)
        moPlayer.URL = sUrl
        lblTitle.Text = sTitle
        moPlayer.Ctlcontrols.play()
        If Position > 0 Then moPlayer.Ctlcontrols.currentPosition = Position
    End Sub

    Public Sub Pause()
        moPlayer.Ctlcontrols.pause()
    End Sub

    Public Sub [Stop]()
        moPlayer.Ctlcontrols.stop()
    End Sub

    ''' <summary>
    ''' Jumps a few seconds forward or back.
    ''' </summary>
    Public Sub Shuttle(ByVal Forward As Boolean)
        moPlayer.Ctlcontrols.currentPosition = Math.Max(0, moPlayer.Ctlcontrols.currentPosition + If(Forward, CShuttleSeconds, -CShuttleSeconds))
    End Sub
#End Region

#Region "Keys and buttons"
    ''' <summary>
    ''' The main window passes its keys on: F5 plays or pauses, F6/F7 shuttle back and forward.
    ''' </summary>
    Public Sub HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F5
                If moPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then Pause() Else Play()
                e.Handled = True
            Case Keys.F6
                Shuttle(False)
                e.Handled = True
            Case Keys.F7
                Shuttle(True)
                e.Handled = True
        End Select
    End Sub

    Public Sub HandleKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F5, Keys.F6, Keys.F7
                e.Handled = True
        End Select
    End Sub

    Private Sub cmdSideBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSideBar.Click
        RaiseEvent ViewModeClicked(MediaViewerMode.SideBar)
    End Sub

    Private Sub cmdFullWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFullWindow.Click
        RaiseEvent ViewModeClicked(MediaViewerMode.FullWindow)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        RaiseEvent WindowCloseClicked()
    End Sub

    ''' <summary>
    ''' SeekFast: jumps through what is playing, one step per argument's count of seconds
    ''' (default 10), ten times.
    ''' </summary>
    Private Function ExecuteCommand(ByVal sCommand As DiagnosticScriptCommand, ByVal sArgs() As String) As Boolean Implements IDiagnosticScriptHandler.ExecuteCommand
        If sCommand <> DiagnosticScriptCommand.SeekFast Then Return False
        Dim dStep As Double = 10
        If sArgs IsNot Nothing AndAlso sArgs.Length > 0 Then Double.TryParse(sArgs(0), dStep)
        For i As Integer = 1 To 10
            moPlayer.Ctlcontrols.currentPosition += dStep
        Next
        Return True
    End Function
#End Region
End Class

' Partial main-form code that hosts the media viewer, the meeting-group selector, big-file
' transfer callbacks, a periodic update check and the encoder control buttons. To open media, code
' calls InitMediaViewer, then SetMediaViewerViewMode, then Play. SetMediaViewerViewMode moves the
' single moMediaViewer control between pnlMediaArea in the left side bar and a maximized MDI child
' window. In side-bar mode, AdjustSizesForVideo fits pnlLeft and pnlMediaArea to the video's
' aspect ratio and remembers that ratio, so later pnlLeft resizes can reuse it. On a timer tick,
' the update check starts an asynchronous service call and hands the reply to the UI thread before
' toggling a status-bar link. Encoder buttons take one of two paths, depending on the
' platform-integration setting.
Imports M2Common
Imports M2Common.GlobalData
Imports M2Common.Util.DateUtil
Imports MinuteTraq.GarnoDor.Controls
Imports ElteVia.ViewModels
Imports Infragistics.Win.UltraWinExplorerBar
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml
Imports System.Linq
Imports Infragistics.Win.UltraWinTabbedMdi
Imports M2Common.Util
Imports MinuteTraq.MTCUtil
Imports ToolsBarsManager = MinuteTraq.GarnoDor.Controls.ToolBarsManager
Imports Encoder35
Imports M2Common.WorkThread
Imports Infragistics.Win.UltraWinToolbars
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports MinuteTraqMisc.Enums
Imports Tallerio.MediaManager.SDK
Imports MinuteTraq.MinuteTraqService
Imports Form = System.Windows.Forms.Form

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its panels are looked up by key: "MeetingGroup" is shown or hidden by RefreshMeetingGroup,
    ''' and "DetectedUpdate" by the update checker.
    ''' </summary>
    Friend WithEvents sbMain As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    ''' <summary>
    ''' Disabled and re-enabled around hiding the viewer in CloseMediaViewer.
    ''' </summary>
    Friend WithEvents tabMain As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager

    ''' <summary>
    ''' Cleared after the stop-encoder dialog in the platform-integration path, whatever the
    ''' encoder's resulting status.
    ''' </summary>
    Public StreamURL As String

    ''' <summary>
    ''' No aspect ratio is passed, so in side-bar mode AdjustSizesForVideo reuses the last ratio it
    ''' applied; if none has been applied yet, sizing is skipped.
    ''' </summary>
    Public Sub OpenMediaViewerForLocalFile(filePath As String, Optional Position As Double = 0, Optional ViewMode As MediaViewerMode = MediaViewerMode.SideBar)
        Try
            InitMediaViewer()
            SetMediaViewerViewMode(ViewMode)
            moMediaViewer.Play(filePath, Position)
        Catch ex As Exception
            ' Errors from setup or playback are shown to the user rather than thrown to the
            ' caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Media")
        End Try
    End Sub

    Public Sub OpenMediaViewer(Media As IMediaWithUrls, Optional Position As Double = 0, Optional ViewMode As MediaViewerMode = MediaViewerMode.SideBar, Optional DownloadLocal As Boolean = False)
        Try
            ' A null media item is ignored silently, with no message.
            If Media Is Nothing Then
                Return
            End If
            If Media.StreamURLs Is Nothing Or Util.IsEmpty(Media.StreamURLs) Then
                MsgBox("This media is not yet ready to be streamed.", MsgBoxStyle.Exclamation, "Unstreamable Media")
                Return
            End If

            InitMediaViewer()
            ' The side-bar layout is sized from the aspect ratio of the best-quality stream URL,
            ' before playback starts.
            SetMediaViewerViewMode(ViewMode, CType(Media.StreamURLs.BestQuality, MediaURL).AspectRatioDouble)
            moMediaViewer.Play(Media, Position, DownloadLocal)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Media")
        End Try
    End Sub

    Public Sub OpenMediaViewer(Media As Live24x7ChannelSummary, Optional ViewMode As MediaViewerMode = MediaViewerMode.SideBar)
        Try

            ' The viewer is initialized before the encoder lookup, so if no encoder is found the
            ' method exits with the viewer created but its view mode unchanged.
            InitMediaViewer()
            Dim eventEncoder As EncoderSummaryView = App.EncoderRemoteControl.GetEncoder(Media.Encoder.ID)
            If eventEncoder Is Nothing Then
                Exit Sub
            End If

            ' For a live channel, the aspect ratio comes from the encoder's preset rather than
            ' from a stream URL.
            SetMediaViewerViewMode(ViewMode, App.EncoderRemoteControl.GetAspectRatio(eventEncoder.Preset))

            moMediaViewer.Play(Media)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Media")
        End Try

    End Sub

    ''' <summary>
    ''' Detaches the viewer from its current host and attaches it to the host for NewMode. Passing
    ''' MediaViewerMode.None tears down the old host and attaches the viewer nowhere. If the mode is
    ''' unchanged, only the ViewMode property and the side-bar sizing are reapplied.
    ''' </summary>
    Private Sub SetMediaViewerViewMode(NewMode As MediaViewerMode, Optional AspectRatio As Double? = Nothing)
        Try

            If moMediaViewer Is Nothing Then Exit Sub

            Dim oldMode As MediaViewerMode = moMediaViewer.ViewMode

            If oldMode <> NewMode Then ' Do stuff to change the type of view.
                Dim oParentForm As Form = moMediaViewer.ParentForm
                ' The viewer is taken out of its parent's control collection first, so it can be
                ' added to the new host.
                If Not moMediaViewer.Parent Is Nothing Then
                    moMediaViewer.Parent.Controls.Remove(moMediaViewer)
                End If

                Select Case oldMode
                    Case MediaViewerMode.SideBar
                        pnlMediaArea.Visible = False
                        pnlViewerBar.Visible = False
                    Case MediaViewerMode.FullWindow
                        ' The Closing handler is removed before the old window is closed from
                        ' here, so this close does not run moMediaViewer_Form_Closing.
                        RemoveHandler oParentForm.Closing, AddressOf moMediaViewer_Form_Closing
                        oParentForm.Close()
                End Select

                Select Case NewMode
                    Case MediaViewerMode.SideBar
                        pnlMediaArea.Controls.Add(moMediaViewer)
                        pnlMediaArea.Visible = True
                    Case MediaViewerMode.FullWindow
                        Dim oNewForm As New Form
                        With oNewForm
                            .Controls.Add(moMediaViewer)
                            .MdiParent = Me
                            .Text = "Media Viewer"
                            .WindowState = FormWindowState.Maximized
                            .Icon = StandardUtil.GetEmbeddedIcon("film.ico")
                        End With
                        oNewForm.Show()
                        ' The handler is attached after Show and detached again in the FullWindow
                        ' branch above whenever the mode changes.
                        AddHandler oNewForm.Closing, AddressOf moMediaViewer_Form_Closing
                End Select
            End If

            moMediaViewer.ViewMode = NewMode
            If NewMode = MediaViewerMode.SideBar Then
                ' Sizing applies only to the side bar, because the full-window host is maximized.
                AdjustSizesForVideo(moMediaViewer, AspectRatio, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Setting Media View Mode")
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to RemoteControlUI, handing it the viewer, the viewer bar panel and its title
    ''' label.
    ''' </summary>
    Public Sub SetupMediaViewerBar()
        RemoteControlUI.SetupViewerBar(moMediaViewer, pnlViewerBar, lblMediaViewerTitle)
    End Sub


    Public Sub CloseMediaViewer()
        Try

            ' With platform integration enabled the viewer is not stopped, only hidden and
            ' detached.
            If Not App.TallerioPlatformIntegrationEnabled Then moMediaViewer.Stop()

            If moMediaViewer.Visible Then
                tabMain.Enabled = False
                moMediaViewer.Visible = False
                tabMain.Enabled = True
            End If

            ' Mode None removes the viewer from its host: the side-bar panels are hidden or the
            ' full-window form is closed.
            SetMediaViewerViewMode(MediaViewerMode.None)
            Me.KeyPreview = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Closing Media Viewer")
        End Try
    End Sub

    ''' <summary>
    ''' Attempts to keep an encoder panel fit to a given aspect ratio.
    ''' </summary>
    Private Sub AdjustSizesForVideo(viewer As MediaViewer, aspectRatio As Double?, EnforceMinimumWidth As Boolean)
        ' Kept between calls so callers passing Nothing, such as pnlLeft_Resize, can reuse the
        ' last ratio applied. It stays 0 until the first successful sizing.
        Static lastAspectRatio As Double
        If Not aspectRatio.HasValue Then
            If lastAspectRatio = 0 Then Exit Sub
            aspectRatio = lastAspectRatio
        End If

        Try

            Const widthMinimum As Integer = 300
            Const heightMinimum As Integer = 150
            Const widthMaximum As Integer = 800

            'Calculate what width to use
            Dim intWidth As Integer = pnlLeft.Width
            ' Ensure minimum height
            While EnforceMinimumWidth AndAlso (intWidth < widthMinimum)
                ' Example: width 200 at a 16:9 ratio gives height 112. Width grows in steps of 16
                ' until 280, where 280/1.778 = 157.5 rounds to 158, which is at least 150, so the
                ' loop stops at 280.
                If CInt(intWidth / aspectRatio.Value) >= heightMinimum Then Exit While 'don't go bigger than necessary
                intWidth += 16
            End While
            ' A wider pnlLeft is capped to 800 here, which makes intWidthIncrease negative below.
            intWidth = Math.Min(intWidth, widthMaximum)

            Dim oScreen As Screen = StandardUtil.GetFormScreen(Me)
            If oScreen Is Nothing Then Exit Sub

            Dim intWidthIncrease As Integer = intWidth - pnlLeft.Width

            ' If the form has room for a full 800-wide panel, pnlLeft is set directly, which may
            ' also shrink it to the cap. Otherwise it only grows, and only when the screen's
            ' working area can fit the wider form.
            If pnlLeft.Width + widthMaximum < Me.Width Then
                pnlLeft.Width = intWidth
            ElseIf intWidthIncrease >= 0 Then
                If oScreen.WorkingArea.Width > Me.Width + intWidthIncrease Then
                    Me.Width = Me.Width + intWidthIncrease
                    pnlLeft.Width = intWidth
                End If
            End If

            'Calculate what height to use
            pnlMediaArea.Height = viewer.SetPlayerHeightBasedOnVideoHeight(pnlLeft.Width / aspectRatio)

            ' Stored only after sizing succeeds, so a failed attempt does not replace the
            ' remembered ratio.
            lastAspectRatio = aspectRatio
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The static flag blocks re-entry: a change raised while the three refreshes run is skipped,
    ''' not queued.
    ''' </summary>
    Private Sub MeetingGroupChanged(ByVal NewMeetingGroupID As Integer)
        Static fExecuting As Boolean = False
        If Not fExecuting Then
            fExecuting = True

            RefreshMeetingGroup()
            RefreshControls()
            RefreshMeetingGroup_DataForms()

            fExecuting = False
        End If
    End Sub

    Private Sub RefreshMeetingGroup()
        Dim strMeetingGroup As String

        ' Falls back to "Unknown" when the current meeting group ID has no department name.
        strMeetingGroup = Data.Cache.Util.GetDepartmentName(M2Common.Main.Master.CurrentMeetingGroupID, "Unknown")
        cmdMeetingGroup.Text = strMeetingGroup
        tipMain.SetToolTip(cmdMeetingGroup, "Current Meeting Group: " & strMeetingGroup)
        sbMain.Panels("MeetingGroup").Visible = App.ShowMeetingGroupOptions

        With CType(tbMain.Tools("MeetingGroupList"), ListTool)
            ' The selection is cleared before the items are cleared and rebuilt, and is restored
            ' only if the current group is still in the list.
            .SelectedItemIndex = -1
            .ListToolItems.Clear()

            ' Only active departments flagged as meeting groups are listed, sorted by name, keyed
            ' by DepartmentID.
            For Each drDepartment As DB.DepartmentRow In Data.Cache.Department.Select("MeetingGroup = True AND Inactive = False", "DepartmentName")
                ' Ampersands are doubled so they display as literal characters instead of being
                ' read as mnemonic markers.
                .ListToolItems.Add(drDepartment.DepartmentID, drDepartment.DepartmentName.Replace("&", "&&"))
            Next
            If .ListToolItems.Exists(M2Common.Main.Master.CurrentMeetingGroupID) Then
                Dim tiCurrent As ListToolItem = .ListToolItems(CStr(M2Common.Main.Master.CurrentMeetingGroupID))
                If tiCurrent IsNot Nothing Then
                    .SelectedItemIndex = tiCurrent.Index
                End If
            End If
        End With

    End Sub

    Private Sub RefreshMeetingGroup_DataForms()
    End Sub

    ''' <summary>
    ''' Ignores the action and returned data set and simply rebuilds the meeting-group list.
    ''' </summary>
    Private Sub RefreshDepartments(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        RefreshMeetingGroup()
    End Sub

    Private Sub cmdMeetingGroup_MouseUp(sender As Object, e As MouseEventArgs) Handles cmdMeetingGroup.MouseUp
        If e.Button = MouseButtons.Right Then
            cmdMeetingGroup.DropDown()
        End If
    End Sub

    ''' <summary>
    ''' Downloads one file through the same multi-file transfer call, wrapping the ID and path in
    ''' one-element arrays. The outcome goes back through the ByRef Result.
    ''' </summary>
    Private Sub BigFileNeeded(FileType As MinuteTraqMisc.Enums.DataFileType, ID As Long, LocalPath As String, ByRef Result As Boolean)
        Result = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.DownloadFromServer, FileType, New Long() {ID}, New String() {LocalPath}, BigFileTransferProgressStyle.Concurrent, Me, 2000, False)
    End Sub
    Private Sub BigFileNeededMulti(FileType As MinuteTraqMisc.Enums.DataFileType, IDs As Long(), LocalPaths() As String, ByRef Result As Boolean)
        Result = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.DownloadFromServer, FileType, IDs, LocalPaths, BigFileTransferProgressStyle.Concurrent, Me, 2000, False)
    End Sub

    Private Sub BigFileUpload(FileType As MinuteTraqMisc.Enums.DataFileType, ID As Long, LocalPath As String, ByRef Result As Boolean)
        ' Only single uploads of encoder files pass True for the last transfer argument; the
        ' multi-file upload always passes False.
        Dim fUseCopy As Boolean = (FileType = MinuteTraqMisc.Enums.DataFileType.Encoder)
        Result = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.UploadToServer, FileType, New Long() {ID}, New String() {LocalPath}, BigFileTransferProgressStyle.Concurrent, Me, 2000, fUseCopy)
    End Sub
    Private Sub BigFileUploadMulti(FileType As MinuteTraqMisc.Enums.DataFileType, IDs As Long(), LocalPaths() As String, ByRef Result As Boolean)
        Dim fUseCopy As Boolean = False
        Result = MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.UploadToServer, FileType, IDs, LocalPaths, BigFileTransferProgressStyle.Concurrent, Me, 2000, fUseCopy)
    End Sub


    Protected Overrides Sub OnClosed(e As EventArgs)
        ' With Resume Next, each shutdown step is still attempted if an earlier one fails.
        On Error Resume Next
        ClosePDFPrintManager()
        MyBase.OnClosed(e)

        If Data IsNot Nothing Then

            ' Disconnects only when the data layer exists and reports a live connection.
            If App IsNot Nothing AndAlso Data.Connected Then
                App.Disconnect()
            End If

        End If
    End Sub

#Region "Update Checker"

    Private Sub DetectedUpdateLinkSetVisible(ByVal fVisible As Boolean, ByVal fRequired As Boolean, ByVal oVer As System.Version)
        ' The link is shown only when agency settings allow auto-update, even if an update was
        ' found.
        If fVisible AndAlso M2Common.Main.Master.AgencySettings.AutoUpdateEnabled Then
            sbMain.Panels("DetectedUpdate").Visible = True
            If fRequired Then
                tipMain.SetToolTip(lnkDetectedUpdate, "A required update is available for MinuteTraq. Your program may not work correctly until you update. Click to download MinuteTraq " & oVer.ToString & ".")
            Else
                tipMain.SetToolTip(lnkDetectedUpdate, "An optional update is available for MinuteTraq. Click to download MinuteTraq " & oVer.ToString & ".")
            End If
        Else
            sbMain.Panels("DetectedUpdate").Visible = False
        End If
    End Sub

    Private Sub timUpdateCheck_Tick(sender As Object, e As EventArgs) Handles timUpdateCheck.Tick
        CheckForUpdates()
    End Sub

    Friend Sub CheckForUpdates()
        Try
            ' When disconnected, or if starting the call fails, the link is hidden rather than
            ' left showing a stale result.
            If Not Data.Connected Then
                DetectedUpdateLinkSetVisible(False, False, Nothing)
                Return
            End If

            ' Asynchronous: EndUpdateCheck runs on completion, possibly off the UI thread.
            CType(Data, MinuteTraq.MinuteTraqService.Data_1_0).BeginGetClientUpdateInfo(AddressOf Me.EndUpdateCheck, Nothing)
        Catch ex As Exception
            DetectedUpdateLinkSetVisible(False, False, Nothing)
        End Try
    End Sub

    Private Sub EndUpdateCheck(oResult As IAsyncResult)
        Try
            Dim oDoc As XmlNode = CType(Data, MinuteTraq.MinuteTraqService.Data_1_0).EndGetClientUpdateInfo(oResult)

            ' Hands the result to the UI thread. Control.Invoke rethrows exceptions from
            ' EndUpdateCheckUI here, so parse or display errors are logged by the Catch below.
            If Me.InvokeRequired Then
                Me.Invoke(New Action(Of XmlNode)(AddressOf Me.EndUpdateCheckUI), oDoc)
            Else
                EndUpdateCheckUI(oDoc)
            End If

        Catch ex As Exception
            ExLog(ex)
        End Try
    End Sub

    Private Sub EndUpdateCheckUI(oAutoUpdateInfo As XmlNode)
        ' If the reply has no VersionNum attribute, the link is left in its current state.
        Dim oVersionNum As XmlAttribute = oAutoUpdateInfo.Attributes("VersionNum")
        If oVersionNum IsNot Nothing Then
            Dim oNewVer As System.Version = New System.Version(oVersionNum.Value)

            ' A required update wins: if the minimum allowed version is above the running client,
            ' the link is shown as required even when the offered version is not newer.
            If App.AutoUpdateMinimumVersion(False, True).CompareTo(MinuteTraqApp.ClientVersion) > 0 Then
                DetectedUpdateLinkSetVisible(True, True, oNewVer)
            ElseIf oNewVer.CompareTo(MinuteTraqApp.ClientVersion) > 0 Then
                DetectedUpdateLinkSetVisible(True, False, oNewVer)
            Else
                DetectedUpdateLinkSetVisible(False, False, Nothing)
            End If
        End If
    End Sub

    Private Sub lnkDetectedUpdate_Click(sender As Object, e As EventArgs) Handles lnkDetectedUpdate.Click
        App.CheckForUpdates(False, False)
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs)
    End Sub

#End Region

#Region "encoder methods"
    ' (RemoteControlUI is the property in frmMain.PDFPrinting.vb, which builds the panel's UI; a second, empty declaration stood here.)
    Private Sub tmrEncoderUI_Tick(sender As Object, e As EventArgs) Handles tmrEncoderUI.Tick
        RemoteControlUI.TimerTick()
    End Sub

    ''' <summary>
    ''' Handles both start buttons. With integration enabled, a dialog opens only when the encoder
    ''' UI is of the integration type and has a selected encoder; afterward the chosen event and
    ''' status from the dialog are copied back and the display refreshed.
    ''' </summary>
    Private Sub btnEncoderStart_Click(sender As Object, e As EventArgs) Handles btnEncoderStart.Click, btnEncoderStart2.Click
        If App.TallerioPlatformIntegrationEnabled Then
            If TypeOf mEncoderUI Is GPEncoderRemoteControlUI Then
                Dim ui As GPEncoderRemoteControlUI = mEncoderUI
                Dim selectedEncoder As CameraData = ui.CurrentlySelectedEncoder
                If selectedEncoder IsNot Nothing Then
                    Using popUp As New frmGPMediaEncoderPopup(selectedEncoder, GPEventGUID)
                        popUp.ShowDialog(Me)
                        ui.SetChosenEvent(popUp.LastLoadedEvent)
                        ui.SetEncoderStatus(popUp.LastEncoderStatus)
                        ui.RefreshDisplay()
                    End Using
                End If
            End If
        Else
            frmMediaEncoderPopup.ShowForStart()
        End If
    End Sub
    Private Sub btnResumeEncoder_Click(sender As Object, e As EventArgs) Handles btnResume.Click
        If App.TallerioPlatformIntegrationEnabled Then
            Dim ui As GPEncoderRemoteControlUI = mEncoderUI
            ui.ResumeMeeting()
            ui.RefreshDisplay()
        Else
            App.EncoderRemoteControl.ChangeEncoderState()
        End If
    End Sub
    ''' <summary>
    ''' Opens the encoder dialog for the selected encoder, seeded with the chosen event's UID when
    ''' one exists.
    ''' </summary>
    Private Sub btnStopEncoder_Click(sender As Object, e As EventArgs) Handles btnStopEncoder.Click
        If App.TallerioPlatformIntegrationEnabled Then

            If TypeOf mEncoderUI Is GPEncoderRemoteControlUI Then
                Dim ui As GPEncoderRemoteControlUI = mEncoderUI
                Dim selectedEncoder As CameraData = ui.CurrentlySelectedEncoder
                If selectedEncoder IsNot Nothing Then
                    Using popUp As New frmGPMediaEncoderPopup(selectedEncoder, If(ui.GetChosenEventIfAny IsNot Nothing, ui.GetChosenEventIfAny.UID, Nothing))
                        popUp.ShowDialog(Me)
                        ui.SetChosenEvent(popUp.LastLoadedEvent)
                        ui.SetEncoderStatus(popUp.LastEncoderStatus)
                        ui.RefreshDisplay()
                        ' The null-conditional yields Nothing when no status was returned, which
                        ' If treats as false, so the viewer stays open.
                        If popUp.LastEncoderStatus?.EncoderStatus = TallerioPlatformClient.DTO.MeetingServer.GPEncoderStatus.EncoderState.Stopped Then
                            CloseMediaViewer()
                        End If

                        Me.StreamURL = Nothing
                    End Using

                End If

            End If
        Else

            frmMediaEncoderPopup.ShowForStop()

        End If
    End Sub
    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click
        ' The pause type is set before the state change, so the toggle acts as a pause.
        App.EncoderRemoteControl.SetPauseType(PauseType.Pause)
        App.EncoderRemoteControl.ChangeEncoderState()
    End Sub

    Private Sub tabMain_InitializeTab(sender As Object, e As MdiTabEventArgs)
    End Sub
#End Region

#Region "Media Viewer"

#End Region


    Private Sub btnHideEncoderPanel_Click(sender As Object, e As EventArgs) Handles btnHideEncoderPanel.Click
        HideMediaControlPanel(True)
    End Sub

    ''' <summary>
    ''' Reflows the encoder panel only when its task-pane group is visible. The call below reuses
    ''' the remembered aspect ratio without enforcing the minimum width, so a user resize is never
    ''' widened back by the growth loop.
    ''' </summary>
    Private Sub pnlLeft_Resize(sender As Object, e As EventArgs) Handles pnlLeft.Resize
        If pnlTaskPane.Groups("MediatraqControl").Visible Then
            RemoteControlUI.HandleResize()
        End If

        AdjustSizesForVideo(moMediaViewer, Nothing, False)

    End Sub

    Private Sub btnCloseEncoderPanel2_Click(sender As Object, e As EventArgs) Handles btnCloseEncoderPanel2.Click
        HideMediaControlPanel(True)
    End Sub

    ''' <summary>
    ''' Same split as the resume button: the integration path pauses through the encoder UI, and the
    ''' other path toggles the remote encoder's state.
    ''' </summary>
    Private Sub btnPauseG1_Click(sender As Object, e As EventArgs) Handles btnPauseG1.Click
        If App.TallerioPlatformIntegrationEnabled Then
            Dim ui As GPEncoderRemoteControlUI = mEncoderUI
            ui.setPause()
            ui.RefreshDisplay()
        Else
            App.EncoderRemoteControl.ChangeEncoderState()
        End If
    End Sub

    Private Sub btnShowEncoderErrors_Click(sender As Object, e As EventArgs) Handles btnShowEncoderErrors.Click
        RemoteControlUI.ShowErrorsPopup()
    End Sub

    Private Sub btnViewerBarPopup_Click(sender As Object, e As EventArgs) Handles btnViewerBarPopup.Click
        RemoteControlUI.PopupViewerMediaSelector(btnViewerBarPopup)
    End Sub

End Class

' Keeps the main form's toolbar and status bar in step with application state. The toolbar
' handlers set each menu's items just before it drops down, run the Quick Find box's placeholder
' text, and flag when the font tools are being edited. The connection label and its tooltip show
' the current connection and the latest network statistics. The status bar panels show boardroom
' connections, auto-save and job progress. A timed progress bar is moved by a background thread
' that posts each new value back to the window's thread.
Option Compare Text

Imports MinuteTraq
#Region " Imports "

Imports System.Text
Imports System.Threading
Imports EBoardroom
Imports EBoardroom.Communication
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
Imports MTClientServices
Imports MinuteTraq.MTCUtil

#End Region

Namespace Global.MinuteTraq
Partial Public Class frmMain

    Inherits Form

    ''' <summary>
    ''' Shows the user@agency of the current connection, or "Disconnected". Its tooltip is rebuilt
    ''' by ConnectionChanged and RefreshNetStatistics.
    ''' </summary>
    Friend WithEvents lblConnection As UltraLabel

    ''' <summary>
    ''' Background thread running ProgressTimedRefresh. It is set by ProgressTimedStart and aborted
    ''' by ProgressTimedStop, and is left Nothing if either of them fails.
    ''' </summary>
    Private moProgressTimedThread As Thread

    ''' <summary>
    ''' Current timed-progress value. It climbs from 0 by miProgressTimedIncrement per tick and
    ''' wraps back to 0 once it passes 100.
    ''' </summary>
    Private miProgressTimed As Integer
    Private miProgressTimedIncrement As Integer

    ''' <summary>
    ''' Milliseconds the timed-progress thread sleeps between ticks, so there are 20 ticks per
    ''' second.
    ''' </summary>
    Private Const CProgressTimedSleep As Integer = 50

    ''' <summary>
    ''' Sets the state of a menu's items each time it is about to open, so every item reflects the
    ''' current user, settings and media viewer.
    ''' </summary>
    Private Sub tbMain_BeforeToolDropdown(ByVal sender As Object, ByVal e As BeforeToolDropdownEventArgs) Handles tbMain.BeforeToolDropdown
        Select Case e.Tool.Key
            Case "Tools"
                ' The automation import item is shown only when a user is connected (ID above 0)
                ' and that user is a preparer.
                MTCUtil.InfragisticsUtil.GetButtonTool(tbMain, "ToolsAutomationImport", False).SharedProps.Visible = (M2Common.Main.Master.ConnectedUserID > 0 AndAlso M2Common.Main.Master.CurrentUser.IsPreparer)
            Case "Edit"
                ' The check marks mirror the shared text box flags. Both items are disabled when
                ' proper casing is turned off globally.
                MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "EditDisableProperCasing", False).InitializeChecked(GarnoDor.Controls.TextBox.DisableProperCase)
                MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "EditDisableProperCasing", False).SharedProps.Enabled = Not Main.App.DisableProperCasingGlobal
                MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "EditDisableAllCapsFix", False).InitializeChecked(GarnoDor.Controls.TextBox.DisableAllCapsFix)
                MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "EditDisableAllCapsFix", False).SharedProps.Enabled = Not Main.App.DisableProperCasingGlobal
            Case "View"
                MinuteTraq.MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "ViewUseWindowDocking", False).Checked = tabMain.Enabled
                MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "ViewTaskPane", False).Checked = (dockMain.Visible AndAlso pnlTaskPane.Visible)
                ' There are three media states. With an active viewer, the media menu is shown and
                ' the open item is hidden. If a viewer can be opened, the open item is shown
                ' instead. Otherwise the media menu is shown but disabled.
                If Not moMediaViewer Is Nothing AndAlso moMediaViewer.ViewMode <> MediaViewerMode.None Then
                    tbMain.Tools("ViewMedia").SharedProps.Enabled = True
                    tbMain.Tools("ViewMedia").SharedProps.Visible = True
                    tbMain.Tools("OpenMediaViewer").SharedProps.Enabled = False
                    tbMain.Tools("OpenMediaViewer").SharedProps.Visible = False
                Else
                    If RemoteControlUI.CanOpenMediaViewer Then
                        tbMain.Tools("ViewMedia").SharedProps.Enabled = False
                        tbMain.Tools("ViewMedia").SharedProps.Visible = False
                        tbMain.Tools("OpenMediaViewer").SharedProps.Enabled = True
                        tbMain.Tools("OpenMediaViewer").SharedProps.Visible = True
                    Else
                        tbMain.Tools("ViewMedia").SharedProps.Enabled = False
                        tbMain.Tools("ViewMedia").SharedProps.Visible = True

                        tbMain.Tools("OpenMediaViewer").SharedProps.Enabled = False
                        tbMain.Tools("OpenMediaViewer").SharedProps.Visible = False
                    End If
                End If
            Case "Reports"
                ' The list is rebuilt on every open from the cached saved views. Only active views
                ' are listed, ordered by view type and then name. Each key is "ReportsList-"
                ' followed by the view ID.
                InfragisticsUtil.GetListTool(tbMain, "ReportsList", False).ListToolItems.Clear()
                Dim oRows() As DataRow = Main.Data.Cache.SavedView.Select("Inactive=False", "ViewTypeID, SavedViewName")
                For Each oView As DB_1_0.SavedViewRow In oRows
                    InfragisticsUtil.GetListTool(tbMain, "ReportsList", False).ListToolItems.Add("ReportsList-" & oView.SavedViewID, oView.SavedViewName)
                Next
            Case "Help"
                tbMain.Tools("TemplateInspector").SharedProps.Visible = MinuteTraqApp.ExpertMode
                tbMain.Tools("TemplateInspector").SharedProps.Enabled = MinuteTraqApp.ExpertMode

                ' The test form item is hidden whatever the mode.
                tbMain.Tools("HelpTestForm").SharedProps.Visible = False

                InfragisticsUtil.GetCheckTool(tbMain, "HelpDebugMode", False).Checked = Main.App.DebugMode

            Case "PDFPrintManager"
                RefreshPDFPrintMenu()
            Case "ViewMedia"
                ' The check marks match the exact rates 2.0, 1.5, 1.0, 0.7 and 0.5. Any other rate
                ' leaves all five unchecked.
                Dim rate As Double = moMediaViewer.Rate
                InfragisticsUtil.GetCheckTool(tbMain, "ViewMediaSpeedFaster", False).Checked = (rate = 2.0)
                InfragisticsUtil.GetCheckTool(tbMain, "ViewMediaSpeedFast", False).Checked = (rate = 1.5)
                InfragisticsUtil.GetCheckTool(tbMain, "ViewMediaSpeedNormal", False).Checked = (rate = 1.0)
                InfragisticsUtil.GetCheckTool(tbMain, "ViewMediaSpeedSlow", False).Checked = (rate = 0.7)
                InfragisticsUtil.GetCheckTool(tbMain, "ViewMediaSpeedSlower", False).Checked = (rate = 0.5)
            Case "MeetingGroups"
                InfragisticsUtil.GetListTool(tbMain, "MeetingGroupList", False).MaxItemsToDisplay = 15
                InfragisticsUtil.GetListTool(tbMain, "MeetingGroupList", False).MoreItemsText = "...More Groups"
            Case "FileNew"
                ' Clerks may always create a communication. Preparers may only when the agency
                ' setting does not limit communications to clerks. For example, a preparer in an
                ' agency with that setting on gets a disabled item.
                Dim bAllowMeetingCreation As Boolean = False

                If M2Common.Main.Master.CurrentUserIsClerk Then
                    bAllowMeetingCreation = True
                End If

                If M2Common.Main.Master.CurrentUserIsPreparer AndAlso Not Main.Data.AgencySettings.CommunicationsEnabledOnlyForClerks Then
                    bAllowMeetingCreation = True
                End If

                MTCUtil.InfragisticsUtil.GetButtonTool(tbMain, "FileNewCommunication", False).SharedProps.Enabled = bAllowMeetingCreation

        End Select
    End Sub

    ''' <summary>
    ''' Clears the Quick Find placeholder when the box gains focus, so the user types into an empty
    ''' box with black text.
    ''' </summary>
    Private Sub tbMain_AfterToolActivate(ByVal sender As Object, ByVal e As ToolEventArgs) Handles tbMain.AfterToolActivate
        If e.Tool.Key = "QuickFind" Then
            With DirectCast(e.Tool, ComboBoxTool)
                .Text = String.Empty
                .SelectedIndex = -1
                .EditAppearance.Image = Nothing
                .EditAppearance.ForeColor = Color.Black
            End With
        End If
    End Sub

    ''' <summary>
    ''' Puts back the grey "Quick Find" placeholder and its image when the box loses focus. This
    ''' undoes what tbMain_AfterToolActivate set.
    ''' </summary>
    Private Sub tbMain_AfterToolDeactivate(ByVal sender As Object, ByVal e As ToolEventArgs) Handles tbMain.AfterToolDeactivate
        If e.Tool.Key = "QuickFind" Then
            With DirectCast(e.Tool, ComboBoxTool)
                .Text = "Quick Find"
                .EditAppearance.Image = 51
                .EditAppearance.ForeColor = Color.Gray
            End With
        End If
    End Sub

    ''' <summary>
    ''' Lowers the flag raised in tbMain_BeforeToolEnterEditMode, so it is set only while the font
    ''' or size box is entering edit mode.
    ''' </summary>
    Private Sub tbMain_AfterToolEnterEditMode(ByVal sender As Object, ByVal e As AfterToolEnterEditModeEventArgs) Handles tbMain.AfterToolEnterEditMode
        If e.Tool.Key = "FormatFont" OrElse e.Tool.Key = "FormatFontSize" Then
            GarnoDor.Controls.FragmentEditor.EnteringFormatToolbar = False
        End If
    End Sub

    Private Sub tbMain_BeforeToolEnterEditMode(ByVal sender As Object, ByVal e As BeforeToolEnterEditModeEventArgs) Handles tbMain.BeforeToolEnterEditMode
        If e.Tool.Key = "FormatFont" OrElse e.Tool.Key = "FormatFontSize" Then
            GarnoDor.Controls.FragmentEditor.EnteringFormatToolbar = True
        End If
    End Sub

    ''' <summary>
    ''' Runs after any tool leaves edit mode and gives focus back to the current fragment editor, if
    ''' there is one.
    ''' </summary>
    Private Sub tbMain_AfterToolExitEditMode(ByVal sender As Object, ByVal e As AfterToolExitEditModeEventArgs) Handles tbMain.AfterToolExitEditMode
        If GarnoDor.Controls.FragmentEditor.CurrentEditor IsNot Nothing Then
            GarnoDor.Controls.FragmentEditor.CurrentEditor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' In Quick Find, Enter resolves the typed text and Escape clears it without leaving the box.
    ''' </summary>
    Private Sub tbMain_ToolKeyDown(ByVal sender As Object, ByVal e As ToolKeyEventArgs) Handles tbMain.ToolKeyDown
        If e.Tool.Key = "QuickFind" Then
            Dim cboTool As ComboBoxTool = DirectCast(e.Tool, ComboBoxTool)
            Select Case e.KeyCode
                Case Keys.Enter
                    QuickFindResolution(cboTool)
                Case Keys.Escape
                    cboTool.Text = String.Empty
            End Select
        End If
    End Sub

    Private mogifAnimatedCubes As Bitmap
    ''' <summary>
    ''' Loaded from embedded resources on first use and then kept for the life of the form, so later
    ''' calls return the same Bitmap.
    ''' </summary>
    Public ReadOnly Property ResourceAnimatedCubes As Bitmap
        Get
            If mogifAnimatedCubes Is Nothing Then
                mogifAnimatedCubes = StandardUtil.GetEmbeddedImage("Animated Cubes.gif")
            End If

            Return mogifAnimatedCubes
        End Get
    End Property

    Private mpngCubes As Bitmap
    Public ReadOnly Property ResourceCubes As Bitmap
        Get
            If mpngCubes Is Nothing Then
                mpngCubes = StandardUtil.GetEmbeddedImage("Cubes.png")
            End If

            Return mpngCubes
        End Get
    End Property

    ''' <summary>
    ''' On Error Resume Next skips any failing statement and carries on with the next. Nothing at
    ''' all happens while the small image list is empty.
    ''' </summary>
    Private Sub ConnectionChanged(ByVal Secure As Boolean, ByVal Server As String, ByVal Agency As String, ByVal UserLogin As String, ByVal URL As String)
        On Error Resume Next
        If imlSmall.Images.Count > 0 Then
            ' An empty URL means disconnected: image 0 is used and both the tooltip and the status
            ' text are cleared.
            If URL = String.Empty Then
                lblConnection.Appearance.Image = imlSmall.Images.Item(0)
                lblConnection.Text = "Disconnected"
                tipMain.SetToolTip(lblConnection, String.Empty)
                sbMain.SetStatusBarText(lblConnection, String.Empty)
            Else
                If URL.IndexOf("?") >= 0 Then
                    URL = URL.Substring(0, URL.IndexOf("?"))
                End If

                lblConnection.Appearance.Image = imlSmall.Images.Item(IIf(Secure, 2, 1))
                lblConnection.Text = UserLogin & "@" & Agency
                tipMain.SetToolTip(lblConnection, lblConnection.Text & ControlChars.NewLine & URL)
                sbMain.SetStatusBarText(lblConnection, "Connected To: " & URL & " as " & lblConnection.Text)
            End If
            RefreshControls()

            ' The update timer is always stopped first. It is restarted, with an immediate check,
            ' only when the agency allows auto-update.
            timUpdateCheck.Enabled = False
            If M2Common.Main.Master.AgencySettings.AutoUpdateEnabled Then
                timUpdateCheck.Enabled = True
                CheckForUpdates()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the statistics block at the end of the connection tooltip and keeps the lines
    ''' before it. The debugger does not step into it.
    ''' </summary>
    <DebuggerStepThrough()> Private Sub RefreshNetStatistics(ByVal e As System.EventArgs)
        Dim sToolTipText As String = tipMain.GetToolTip(lblConnection)
        Dim iLastTipPoint As Integer = sToolTipText.IndexOf(ControlChars.NewLine & "Last Request")
        If iLastTipPoint >= 2 Then
            iLastTipPoint -= 2
        End If
        If iLastTipPoint >= 0 Then
            sToolTipText = sToolTipText.Substring(0, iLastTipPoint)
        End If
        ' A blank line separates the statistics from the existing text. When the tooltip is empty,
        ' the block starts with a single line break.
        If sToolTipText.Length > 0 Then
            sToolTipText &= ControlChars.NewLine
        End If

        sToolTipText &= ControlChars.NewLine & _
        "Last Request:    " & M2Common.Util.FileSizeString(Main.Data.LastRequest, "n2") & ControlChars.NewLine & _
        "Total Requests:  " & M2Common.Util.FileSizeString(Main.Data.TotalRequest, "n2") & ControlChars.NewLine & _
        ControlChars.NewLine & _
        "Last Response:   " & M2Common.Util.FileSizeString(Main.Data.LastResponse, "n2") & " (" & M2Common.Util.FileSizeString(Main.Data.LastResponseDecompressed, "n2") & " - Compressed " & Main.Data.LastResponseCompression.ToString("P") & ")" & ControlChars.NewLine & _
        "Total Responses: " & M2Common.Util.FileSizeString(Main.Data.TotalResponse, "n2") & " (" & M2Common.Util.FileSizeString(Main.Data.TotalResponseDecompressed, "n2") & " - Compressed " & Main.Data.TotalResponseCompression.ToString("P") & ")"

        tipMain.SetToolTip(lblConnection, sToolTipText)
    End Sub

    ''' <summary>
    ''' Counts only connections whose status is Connected or Authorized, and lists their user names
    ''' one per line for the tooltip. For example, three such connections give "3 Connections". A
    ''' missing or stopped server hides the panel.
    ''' </summary>
    Public Sub EBStatusUpdate(ByVal oServer As EBServer)
        If oServer Is Nothing OrElse Not oServer.IsRunning Then
            EBStatusUpdate(False, Nothing, Nothing)
        Else
            Dim sb As New StringBuilder()
            Dim iCount As Integer
            For Each oConnection As Global.EBoardroom.Communication.IConnection In oServer.ConnectionsValidUsers
                If oConnection.Status = EBConnectionStatus.Connected Or _
                 oConnection.Status = EBConnectionStatus.Authorized Then
                    sb.AppendLine(oConnection.Credentials.UserName)
                    iCount += 1
                End If
            Next
            EBStatusUpdate(True, iCount & " Connections", sb.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Each panel property is assigned only when it differs from the current value. A missing
    ''' "EBStatus" panel makes the call do nothing.
    ''' </summary>
    Public Sub EBStatusUpdate(ByVal Visible As Boolean, ByVal Text As String, ByVal TipText As String)
        Dim oPanel As UltraStatusPanel = sbMain.Panels("EBStatus")
        If Not oPanel Is Nothing Then
            If oPanel.Text <> Text Then
                oPanel.Text = Text
            End If
            If oPanel.ToolTipText <> TipText Then
                oPanel.ToolTipText = TipText
            End If
            If oPanel.Visible <> Visible Then
                oPanel.Visible = Visible
            End If
            ' Refreshed, not pumped: the boardroom's refresh tick calls this ten times a second, and a File > Exit
            ' handled inside a DoEvents here lost Mono's quit message, so the program kept running.
            sbMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Unlike EBStatusUpdate, this assigns every property unconditionally and pumps messages, so
    ''' the change shows while a save is running.
    ''' </summary>
    Public Sub AutoSaveUpdate(ByVal Visible As Boolean, Optional ByVal Text As String = Nothing, Optional ByVal TipText As String = Nothing)
        Dim oPanel As UltraStatusPanel = sbMain.Panels("AutoSave")
        If Not oPanel Is Nothing Then
            oPanel.Text = Text
            oPanel.ToolTipText = TipText
            oPanel.Visible = Visible
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Shows the progress panel, switches the status panel to progress style and resets the bar to
    ''' 0. ProgressJobStop undoes each of these.
    ''' </summary>
    Private Sub ProgressJobStart(ByVal Status As String, ShowLabel As Boolean)
        With sbMain.Panels("Progress")
            .ProgressBarInfo.ShowLabel = ShowLabel
            .Visible = True
        End With
        sbMain.Panels("Status").Style = PanelStyle.Progress
        ProgressJobUpdate(Status, 0)
    End Sub
    Public Sub ProgressJobStart()
        ProgressJobStart(String.Empty, True)
    End Sub
    Public Sub ProgressJobStop()
        sbMain.Panels("Progress").Visible = False
        sbMain.Panels("Status").Style = PanelStyle.Text
        ProgressJobUpdate(String.Empty, 0)
    End Sub
    ''' <summary>
    ''' Changes only the status text and pumps messages, leaving the bar as it is.
    ''' </summary>
    Public Sub ProgressJobUpdate(ByVal Status As String)
        sbMain.Panels("Status").Text = Status
        Application.DoEvents()
    End Sub

    Public Sub ProgressJobUpdate(ByVal Status As String, ByVal Progress As Integer)
        sbMain.Panels("Progress").ProgressBarInfo.Value = Progress
        ' A Nothing status keeps the current text, while String.Empty clears it. ProgressJobStop
        ' relies on the second.
        If Not Status Is Nothing Then
            sbMain.Panels("Status").Text = Status
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Repaints with Refresh instead of DoEvents. This is the overload posted from the
    ''' timed-progress thread.
    ''' </summary>
    Public Sub ProgressJobUpdate(ByVal Progress As Integer)
        sbMain.Panels("Progress").ProgressBarInfo.Value = Progress
        sbMain.Refresh()
    End Sub

    Public Sub ProgressTimedStart(Optional ByVal Status As String = "")
        ProgressTimedStart(0.75D, Status)
    End Sub

    Public Sub ProgressTimedStart(ByVal EstimatedSeconds As Decimal, Optional ByVal Status As String = "")
        Try
            miProgressTimed = 0
            ' The increment spreads 100 across the expected number of ticks. For example, 0.75
            ' seconds gives 750 / 50 = 15 ticks, and 100 / 15 ≈ 6.67 rounds to 7. An estimate of
            ' ten seconds or more rounds to 0. An estimate of 0 throws, and the Catch then leaves
            ' no thread running.
            miProgressTimedIncrement = CInt(100 / (EstimatedSeconds * 1000 / CProgressTimedSleep))
            ' The label is hidden because the value only cycles and does not measure real
            ' progress.
            ProgressJobStart(Status, False)

            moProgressTimedThread = New Thread(AddressOf ProgressTimedRefresh)
            moProgressTimedThread.Start()
        Catch ex As Exception
            moProgressTimedThread = Nothing
        End Try
    End Sub

    Public Sub ProgressTimedStop()
        Try
            ' The panels are reset first, so the bar is hidden even if there is no thread to
            ' abort. Join waits up to a second for the thread to end.
            ProgressJobStop()
            moProgressTimedThread.Abort()
            moProgressTimedThread.Join(1000)
        Catch ex As Exception
            moProgressTimedThread = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loops until the thread is aborted. The abort exception is swallowed by the Catch, which ends
    ''' the thread.
    ''' </summary>
    Private Sub ProgressTimedRefresh()
        Try
            Do
                ' With an increment of 7, the value goes 7, 14, … 98, then 105, which wraps to 0.
                ' One cycle takes about 15 ticks, or 0.75 seconds.
                miProgressTimed += miProgressTimedIncrement
                If miProgressTimed > 100 Then
                    miProgressTimed = 0
                End If

                ' The bar is drawn on the window's thread (under Mono, drawing it from this one at the same
                ' time as the window broke the program).
                BeginInvoke(New Action(Of Integer)(AddressOf ProgressJobUpdate), miProgressTimed)
                Thread.Sleep(CProgressTimedSleep)
            Loop
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ignores both arguments and does a plain refresh. It only adapts RefreshControls to a caller
    ''' that passes a data action and its result.
    ''' </summary>
    Public Sub RefreshControls(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        RefreshControls()
    End Sub

End Class
End Namespace

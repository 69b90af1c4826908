' Shows and drives a side panel that reports the state of a remote encoder and its live event.
' Showing the panel starts a BackgroundWorker that connects the platform client, rebuilds the
' encoder dictionary, selects an encoder and looks for a running event. When the worker completes,
' the UI thread redraws the panel and may open a side-bar media viewer on the event's stream URL.
' A form timer, re-armed by every redraw, polls the chosen event's encoder status and redraws only
' on a change. With Option Compare Text, string comparisons such as ev.Status = "Running" ignore
' case.
Option Compare Text

Imports System.Threading
Imports System.ComponentModel
Imports System.Xml.Linq
Imports System.Linq
Imports System.Text
Imports Tallerio.MediaManager.SDK

Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports DTO = TallerioPlatformClient.DTO.MeetingServer
Imports TallerioPlatformClient
Imports MinuteTraq.MTCUtil

''' <summary>
''' Side panel that remote-controls a Tallerio platform encoder. A background reload fills the
''' encoder list and picks the live event, and the UI thread reads that state under mLockObj.
''' </summary>
Public Class GPEncoderRemoteControlUI
    Implements IEncoderRemoteControlUI

    ''' <summary>
    ''' Owning form; every control this panel touches is reached through it.
    ''' </summary>
    Private mForm As frmMain
    ''' <summary>
    ''' Guards mCameras and mCurrentlySelectedCameraID, which the reload worker rebuilds while the
    ''' UI thread reads them.
    ''' </summary>
    Private mLockObj As New Object

    ''' <summary>
    ''' Keyed by encoder ID and cleared and refilled by every reload, so an encoder missing from the
    ''' latest list disappears here too.
    ''' </summary>
    Private mCameras As New Dictionary(Of Integer, CameraData)
    ''' <summary>
    ''' Set when a reload starts. While it has no value, RefreshTabPage shows the Loading page
    ''' instead of any encoder state.
    ''' </summary>
    Private mLastCameraReloadTime As Date? = Nothing
    ''' <summary>
    ''' Nothing until a reload or the encoder menu picks one. It is compared against the Integer
    ''' keys of mCameras.
    ''' </summary>
    Private mCurrentlySelectedCameraID As Long? = Nothing


    ''' <summary>
    ''' Set by GetLiveEvent from a running event and cleared when another encoder is picked. While
    ''' it holds a value, GetLiveEvent picks no other event.
    ''' </summary>
    Private moChosenEvent As DTO.GPMeetingListItem ' correctly chosen and limited to the events meta data 
    ''' <summary>
    ''' The last status fetched for the chosen event; TimerTick compares each new poll against it.
    ''' </summary>
    Private moLastEncoderStatus As DTO.GPEncoderStatus
    ''' <summary>
    ''' Created once by ConnectGPClient under mLockObj and reused by every later call.
    ''' </summary>
    Private moGPClient As GPDataClient ' Tallerio platform

    ''' <summary>
    ''' Written by GetLiveEvent on the worker thread and read by OnRefreshWorkerComplete on the UI
    ''' thread to open the viewer.
    ''' </summary>
    Dim streamURL As String

    ''' <summary>
    ''' Thrown by ConnectGPClient when settings are missing; during a reload it reaches the error
    ''' page through e.Error.
    ''' </summary>
    Dim msMisconfigurationError As String = "Unable to load record due to missing configuration settings."

    ''' <summary>
    ''' lblEncoderStatus heights: tall when only the Connect button is laid out, short in the paused
    ''' layout.
    ''' </summary>
    Private Const CStatusHeightShort As Integer = 27
    Private Const CStatusHeightTall As Integer = 47

    Private mEncoderService As ElteVia.RemoteClient.EncoderPresentationServiceRemote
    Private ReadOnly Property EncoderService As ElteVia.RemoteClient.EncoderPresentationServiceRemote
        Get
            ' Created on first use. The lambda lets the remote client check the connection state
            ' each time it needs it, not only once at construction.
            If mEncoderService Is Nothing Then
                mEncoderService = New ElteVia.RemoteClient.EncoderPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            End If
            Return mEncoderService
        End Get
    End Property

    ''' <summary>
    ''' Only keeps the form; nothing loads until the panel is shown.
    ''' </summary>
    Public Sub New(ByVal form As MinuteTraq.frmMain)
        mForm = form
    End Sub

    ''' <summary>
    ''' Returns Nothing when no encoder is selected or when the selected ID vanished in the latest
    ''' reload.
    ''' </summary>
    Public ReadOnly Property CurrentlySelectedEncoder As CameraData
        Get
            Dim cam As CameraData = Nothing

            SyncLock mLockObj ' be sure to lock only while locating the encoder - not while we change the gui sibling fields
                If Me.mCurrentlySelectedCameraID IsNot Nothing AndAlso mCameras.ContainsKey(mCurrentlySelectedCameraID) Then
                    cam = mCameras(mCurrentlySelectedCameraID)
                End If
            End SyncLock

            Return cam
        End Get
    End Property

    ''' <summary>
    ''' Plain assignment with no lock and no redraw; the caller decides when RefreshDisplay runs.
    ''' </summary>
    Public Sub SetChosenEvent(ByVal ev As DTO.GPMeetingListItem)
        moChosenEvent = ev
    End Sub

    Public Sub SetEncoderStatus(ByVal stat As DTO.GPEncoderStatus)
        moLastEncoderStatus = stat
    End Sub

    ''' <summary>
    ''' Does nothing without a client or a chosen event. Re-reading the status at once makes the
    ''' next TimerTick compare against the post-resume state; the panel itself is not redrawn here.
    ''' </summary>
    Public Sub ResumeMeeting()
        If moGPClient IsNot Nothing AndAlso moChosenEvent IsNot Nothing Then
            moGPClient.ResumeMeetingAPI(moChosenEvent.UID)

            moLastEncoderStatus = moGPClient.GetEncoderStatusAPI(moChosenEvent.UID)
        End If
    End Sub

    Public ReadOnly Property GetChosenEventIfAny As DTO.GPMeetingListItem
        Get
            Return moChosenEvent
        End Get
    End Property


    ''' <summary>
    ''' True exactly when an event has been chosen.
    ''' </summary>
    Public ReadOnly Property CanOpenMediaViewer As Boolean Implements IEncoderRemoteControlUI.CanOpenMediaViewer
        Get
            If GetChosenEventIfAny IsNot Nothing Then
                Return True
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' The getter reads the group directly; the setter marshals Show or Hide onto the form's
    ''' thread.
    ''' </summary>
    Public Property Visible As Boolean Implements IEncoderRemoteControlUI.Visible
        Get
            Return mForm.pnlTaskPane.Groups("MediatraqControl").Visible
        End Get
        Set(value As Boolean)
            If value Then
                StandardUtil.InvokeIfNeeded(mForm, AddressOf Show)
            Else
                StandardUtil.InvokeIfNeeded(mForm, AddressOf Hide)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The reload starts before the first redraw, so this redraw may still show Loading; the
    ''' worker's completion redraws with the loaded data. Both toolbar check tools are kept in step
    ''' with the panel.
    ''' </summary>
    Private Sub Show()
        RefreshEncoderListAsync()
        RefreshDisplay()
        mForm.pnlTaskPane.Groups("MediatraqControl").Visible = True
        SetFormCheckTool(mForm.tbMain, "ViewMediatraqControl", True)

        If Main.App.Minutes IsNot Nothing Then
            SetFormCheckTool(Main.App.Minutes.tbForm, "MediaEncoderTool", True)
        End If
    End Sub

    Private Sub Hide()
        mForm.pnlTaskPane.Groups("MediatraqControl").Visible = False
        SetFormCheckTool(mForm.tbMain, "ViewMediatraqControl", False)

        If Main.App.Minutes IsNot Nothing Then
            SetFormCheckTool(Main.App.Minutes.tbForm, "MediaEncoderTool", False)
        End If
    End Sub

    ''' <summary>
    ''' Calls SetCheckTool only when the checked state actually differs from the requested value.
    ''' </summary>
    Private Sub SetFormCheckTool(manager As UltraToolbarsManager, key As String, value As Boolean)
        Dim tool = InfragisticsUtil.GetCheckTool(manager, key, True)
        If tool.Checked <> value Then
            InfragisticsUtil.SetCheckTool(manager, key, value)
        End If
    End Sub

    ''' <summary>
    ''' Built once and refilled from the current encoder list each time it opens.
    ''' </summary>
    Private mEncoderContextMenu As ContextMenu = Nothing

    Public Sub HandleGroupClick(args As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Implements IEncoderRemoteControlUI.HandleGroupClick
        Dim mousex As Long = Cursor.Position.X - mForm.Location.X
        ' Group's right edge minus 20 pixels. With Rect.X 0 and Width 200 the margin is 180, so a
        ' click at x 150 opens the menu and one at x 190 does not.
        Dim clickableMargin As Long = args.Group.UIElement.Rect.X + args.Group.UIElement.Rect.Width - 20

        If (mousex < clickableMargin) Then
            ShowEncoderMenu(args.Group)
        End If
    End Sub

    Public Sub ShowEncoderMenu(Group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup)
        If Group IsNot Nothing AndAlso Group.UIElement IsNot Nothing AndAlso Group.UIElement.Control IsNot Nothing Then
            If mEncoderContextMenu Is Nothing Then
                mEncoderContextMenu = New ContextMenu()
            End If

            mEncoderContextMenu.MenuItems.Clear()
            Dim dict As New Dictionary(Of Integer, String)
            SyncLock mLockObj
                ' Lists every encoder except the selected one, ordered by name, copied out under
                ' the lock so the menu is built without holding it.
                dict = (From x In mCameras Where mCurrentlySelectedCameraID Is Nothing OrElse x.Key <> mCurrentlySelectedCameraID.Value Order By x.Value.Name).ToDictionary(Function(x) x.Key, Function(y) M2Common.Util.Ne(y.Value.Name, ""))
            End SyncLock

            For Each kvp In dict
                ' Copied into a per-iteration local so each menu item's lambda keeps its own
                ' encoder ID.
                Dim camID = kvp.Key
                Dim camName = kvp.Value & GPEncoderRemoteControlUI.CArrowChar

                mEncoderContextMenu.MenuItems.Add(camName, Sub()
                                                               ' The encoder picked shows its own live event and
                                                               ' status (none while it records nothing).
                                                               mCurrentlySelectedCameraID = camID
                                                               SetChosenEvent(Nothing)
                                                               SetEncoderStatus(Nothing)

                                                               ' Clearing the chosen event before the reload makes
                                                               ' GetLiveEvent search only the newly picked
                                                               ' encoder's running events.
                                                               Group.Text = camName
                                                               RefreshEncoderListAsync()
                                                           End Sub)
            Next

            ' Drops the menu 23 pixels below the top of the group header.
            mEncoderContextMenu.Show(Group.UIElement.Control, New Point(Group.UIElement.ClipRect.X, Group.UIElement.ClipRect.Y + 23))
        End If
    End Sub

    Public Sub HandleGroupCollapsing(e As Infragistics.Win.UltraWinExplorerBar.CancelableGroupEventArgs) Implements IEncoderRemoteControlUI.HandleGroupCollapsing
        If e.Group.UIElement IsNot Nothing Then
            Dim clickWasDropdown As Boolean = False

            Dim mousex As Long = Cursor.Position.X - mForm.Location.X
            Dim clickableMargin As Long = e.Group.UIElement.Rect.X + e.Group.UIElement.Rect.Width - 20

            ' Same 20-pixel rule as HandleGroupClick: a click left of the margin opened the menu,
            ' so collapsing is cancelled. Only a click in the rightmost 20 pixels collapses the
            ' group.
            clickWasDropdown = (mousex < clickableMargin)
            If clickWasDropdown Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub


    Public Sub HandleResize() Implements IEncoderRemoteControlUI.HandleResize
    End Sub

    Public Sub PopupViewerMediaSelector(btn As Control) Implements IEncoderRemoteControlUI.PopupViewerMediaSelector
        ' no media selector
    End Sub

    ''' <summary>
    ''' Public redraw with no load error to report.
    ''' </summary>
    Public Sub RefreshDisplay() Implements IEncoderRemoteControlUI.RefreshDisplay
        RefreshDisplay(Nothing)
    End Sub
    ''' <summary>
    ''' Copies the shared state under the lock, then updates controls outside it, so a running
    ''' reload is not held up by UI work.
    ''' </summary>
    Private Sub RefreshDisplay(dataLoadError As Exception)

        ' first get gp data
        Dim encoderName As String = ""
        Dim foundAnyEncoder As Boolean = False
        Dim lastStatus As DTO.GPEncoderStatus.EncoderState? = Nothing
        Dim eventDescription As String = ""
        SyncLock (mLockObj)
            If Me.mCurrentlySelectedCameraID IsNot Nothing AndAlso mCameras.ContainsKey(mCurrentlySelectedCameraID) Then
                encoderName = mCameras(mCurrentlySelectedCameraID).Name
            End If

            foundAnyEncoder = mCameras.Any()

            If moLastEncoderStatus IsNot Nothing Then
                lastStatus = moLastEncoderStatus.EncoderStatus
            End If

            If moChosenEvent IsNot Nothing Then
                eventDescription = moChosenEvent.Name
            End If
        End SyncLock

        ' Every redraw re-arms 5-second polling, including after TimerTick has switched it off.
        mForm.tmrEncoderUI.Interval = 5000
        mForm.tmrEncoderUI.Enabled = True


        RefreshPanelTitleBar(encoderName)
        RefreshIconAndStatusText(lastStatus)
        RefreshTabPage(foundAnyEncoder, lastStatus, eventDescription, dataLoadError)
    End Sub

    ''' <summary>
    ''' Precedence: loading, then load error, then no encoders (controls left as they were), then a
    ''' per-state layout, else the Connect layout.
    ''' </summary>
    Private Sub RefreshTabPage(anyEncodersLoaded As Boolean, lastStatus As DTO.GPEncoderStatus.EncoderState?, eventDescription As String, dataLoadError As Exception)
        ' No reload has started yet.
        Dim isLoading As Boolean = Not mLastCameraReloadTime.HasValue

        mForm.lblMediaDescription.Text = eventDescription
        mForm.lblMediaDescription2.Text = eventDescription

        If isLoading Then
            mForm.pgeEncoderError.Tab.Selected = True
            mForm.lblEncoderStatus.Text = "Loading"
            mForm.lblEncoderError.Text = "Loading encoders. Please wait ..."
            mForm.lblEncoderError.Visible = True
            mForm.btnEncoderStart.Visible = False
            Exit Sub
        End If

        If dataLoadError IsNot Nothing Then
            mForm.pgeEncoderError.Tab.Selected = True
            mForm.lblEncoderStatus.Text = ("Error")
            mForm.lblEncoderError.Text = ("Error while loading encoders: " & dataLoadError.Message)
            mForm.lblEncoderError.Visible = True
            mForm.btnEncoderStart.Visible = False
            Exit Sub
        End If

        If Not anyEncodersLoaded Then
            Exit Sub
        End If

        ' All four buttons are hidden first, and each state shows its own. A state with no branch
        ' here leaves them hidden and keeps the selected page.
        If lastStatus IsNot Nothing Then
            mForm.btnEncoderStart.Visible = False
            mForm.btnStopEncoder.Visible = False
            mForm.btnPauseG1.Visible = False
            mForm.btnResume.Visible = False

            If lastStatus = 5 Then
                mForm.pgeReady.Tab.Selected = True
                mForm.btnEncoderStart.Visible = True
                mForm.btnEncoderStart.Text = "Connect"
                mForm.lblEncoderError.Visible = False
                mForm.lblEncoderStatus.Height = CStatusHeightTall
                StandardUtil.DistributeEvenly(New Control() {mForm.btnEncoderStart}) ' The default PauseG1 button is taking up space where the unavailable pause button should be.
            ElseIf lastStatus = -1 Then
                ' In the case of connect fail, say we're waiting on reconnect - don't worry user if this was just a hiccup
                If M2Common.Util.SecondsAgo(Main.App.EncoderRemoteControl.EncoderChangedTime) < 10 Then
                    mForm.lblEncoderStatus.Text = "Please wait..."
                    mForm.lblEncoderError.Visible = False
                Else
                    mForm.lblEncoderError.Text = "Please verify your PC has internet access."
                    mForm.lblEncoderError.Visible = True
                End If
                mForm.pgeEncoderError.Tab.Selected = True
            ElseIf lastStatus = 2 Then
                mForm.pgeRecording.Tab.Selected = True
                mForm.btnPauseG1.Visible = True
                mForm.btnStopEncoder.Visible = True
                mForm.btnPause.Visible = False
                StandardUtil.DistributeEvenly(New Control() {mForm.btnPauseG1, mForm.btnStopEncoder})
            ElseIf lastStatus = 3 Then
                mForm.btnStopEncoder.Visible = True
                mForm.btnResume.Visible = True
                mForm.btnPauseG1.Visible = False
                mForm.btnPause.Visible = False
                StandardUtil.DistributeEvenly(New Control() {mForm.btnResume, mForm.btnStopEncoder})
                ' After even distribution, Resume moves to the hidden pause button's position.
                mForm.btnResume.Left = mForm.btnPauseG1.Left
                mForm.lblEncoderStatus.Height = CStatusHeightShort
            End If
            Exit Sub
        End If

        ' Otherwise, force connect
        mForm.pgeReady.Tab.Selected = True
        mForm.btnEncoderStart.Visible = True
        mForm.btnEncoderStart.Text = "Connect"
        mForm.lblEncoderError.Visible = False
        mForm.lblEncoderStatus.Height = CStatusHeightTall
        StandardUtil.DistributeEvenly(New Control() {mForm.btnEncoderStart}) ' The default PauseG1 button is taking up space where the unavailable pause button should be.
    End Sub

    ''' <summary>
    ''' Icon and color follow the enum state. Nothing, or a state not listed, keeps the disconnected
    ''' icon in black.
    ''' </summary>
    Private Sub RefreshIconAndStatusText(lastStatus As DTO.GPEncoderStatus.EncoderState?)
        Dim statusColor As Color = System.Drawing.Color.Black
        Dim statusImage As Bitmap =
            StandardUtil.GetEmbeddedImage("MediaEncoder-Disconnected.png")
        If lastStatus IsNot Nothing Then
            Select Case lastStatus
                Case DTO.GPEncoderStatus.EncoderState.StreamIdling
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png")
                    statusColor = Color.DarkGreen
                Case DTO.GPEncoderStatus.EncoderState.Recording
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png")
                    statusColor = Color.DarkGreen
                Case DTO.GPEncoderStatus.EncoderState.GooglePrivacy
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png")
                    statusColor = Color.DarkGreen
                Case DTO.GPEncoderStatus.EncoderState.Connected
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Green.png")
                    statusColor = Color.DarkGreen
                Case DTO.GPEncoderStatus.EncoderState.ConnectedInternetFailure
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-RedOff.png")
                    statusColor = Color.DarkRed
                Case DTO.GPEncoderStatus.EncoderState.Paused
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Blue.png")
                    statusColor = Color.DarkBlue
                Case DTO.GPEncoderStatus.EncoderState.StoppedAsPaused
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Blue.png")
                    statusColor = Color.DarkBlue
                Case DTO.GPEncoderStatus.EncoderState.Stopped
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Blue.png")
                    statusColor = Color.DarkBlue
                Case DTO.GPEncoderStatus.EncoderState.FailedToConnect
                    statusImage =
                        StandardUtil.GetEmbeddedImage("MediaEncoder-Red.png")
                    statusColor = Color.DarkGray
            End Select
        End If

        ' Shows the enum name. RefreshTabPage runs after this and may overwrite it with Loading,
        ' Error or Please wait.
        mForm.lblEncoderStatus.Text = If(lastStatus IsNot Nothing, lastStatus.ToString, "")
        mForm.lblEncoderStatus.ForeColor = statusColor
        mForm.pnlTaskPane.Groups("MediatraqControl").Settings.AppearancesSmall.HeaderAppearance.Image = statusImage
    End Sub

    ''' <summary>
    ''' Suffix on the group title and on every encoder menu item.
    ''' </summary>
    Public Const CArrowChar = " »"

    Private Sub RefreshPanelTitleBar(encoderName As String)
        ' Title is the encoder name plus the arrow; the tooltip holds the name alone.
        mForm.pnlTaskPane.Groups("MediatraqControl").Text = M2Common.Util.Ne(encoderName, "") & CArrowChar
        mForm.pnlTaskPane.Groups("MediatraqControl").ToolTipText = M2Common.Util.Ne(encoderName, "")
    End Sub

#Region "UI stuff shared by IEncoderControl and IEncoderRemoteControlUI"


    Public Sub SetupViewerBar(viewer As MediaViewer,
                                  bar As Windows.Forms.Control,
                                  label As Infragistics.Win.Misc.UltraLabel) Implements IEncoderRemoteControlUI.SetupViewerBar

    End Sub

    Public Sub ShowErrorsPopup() Implements IEncoderRemoteControlUI.ShowErrorsPopup
    End Sub

#End Region


    ' VISION STREAM:
    ' on timer tick refresh the status of the gp encoder remotely
    Public Sub TimerTick() Implements IEncoderRemoteControlUI.TimerTick
        ' Polls only once a client, a chosen event and a first status all exist; before that,
        ' ticks do nothing.
        If moGPClient IsNot Nothing AndAlso moChosenEvent IsNot Nothing And moLastEncoderStatus IsNot Nothing Then
            ' only on a change do we set the gui elements
            Dim tmpStatus As DTO.GPEncoderStatus = moGPClient.GetEncoderStatusAPI(moChosenEvent.UID)

            ' A Nothing result is ignored and the last status stays; redraw happens only when the
            ' state number changes.
            If tmpStatus IsNot Nothing AndAlso moLastEncoderStatus.EncoderStatus <> tmpStatus.EncoderStatus Then
                SetEncoderStatus(tmpStatus)
                RefreshDisplay()
                ' Switched off after RefreshDisplay, because RefreshDisplay re-enables the timer;
                ' in the other order polling would continue at state 5.
                If tmpStatus.EncoderStatus = 5 Then
                    mForm.tmrEncoderUI.Enabled = False
                End If
            End If
        End If
    End Sub

    Public Sub AddError(ex As System.Exception) Implements IEncoderRemoteControlUI.AddError


    End Sub


    ''' <summary>
    ''' Same pattern as ResumeMeeting: pause, then refresh the stored status without redrawing.
    ''' </summary>
    Public Sub setPause()
        If moGPClient IsNot Nothing AndAlso moChosenEvent IsNot Nothing Then
            moGPClient.PauseEventAPI(moChosenEvent.UID)

            moLastEncoderStatus = moGPClient.GetEncoderStatusAPI(moChosenEvent.UID)
        End If
    End Sub

    Public Sub ConnectGPClient()
        SyncLock mLockObj
            ' Checked under the lock so the worker and UI thread share one client. If
            ' CreateAndConnect throws, the field stays Nothing and the next call tries again.
            If moGPClient Is Nothing Then
                If Main.App.TallerioSystemSettings Is Nothing Then
                    Throw New Exception(msMisconfigurationError)
                End If

                moGPClient = GPDataClient.CreateAndConnect(Main.App.TallerioSystemSettings.TallerioPlatformHost, Main.App.TallerioSystemSettings.MemaPresharedKey, Main.App.TallerioSystemSettings.MemaPresharedKeyType)
            End If
        End SyncLock
    End Sub

    Private Sub RefreshEncoderListAsync()
        ' A fresh worker per call, so overlapping calls can run at once. Each rebuilds the
        ' dictionary under the lock, and each completion redraws.
        Dim bw As New BackgroundWorker()
        AddHandler bw.DoWork, AddressOf RefreshWorkerDoWork
        AddHandler bw.RunWorkerCompleted, AddressOf OnRefreshWorkerComplete
        bw.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Duplicate IDs keep the first encoder. An existing selection survives the reload; otherwise
    ''' the live event's encoder, else the first key, is selected.
    ''' </summary>
    Private Sub RefreshWorkerDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        ' Stamped before connecting, so the Loading page ends even when the load then throws; the
        ' exception reaches the completion handler as e.Error.
        mLastCameraReloadTime = Date.Now
        ConnectGPClient()

        ' The whole rebuild, network calls included, runs under the lock, so UI readers wait for a
        ' complete dictionary rather than seeing it half-filled.
        SyncLock mLockObj
            mCameras.Clear()
            Dim encoders = moGPClient.GetEncoders
            EncoderService.GetList()

            For Each value As CameraData In encoders
                If Not mCameras.ContainsKey(value.ID) Then
                    mCameras.Add(value.ID, value)
                End If
            Next

            ' below uses moGPClient - a class variable - unguardedly in the background thread
            GetLiveEvent()

            If Me.mCurrentlySelectedCameraID Is Nothing AndAlso mCameras.Any() Then
                ' get first camera - if any
                mCurrentlySelectedCameraID = mCameras.First().Key
            End If
        End SyncLock
    End Sub

    ' enforcing a single streamURL
    Public Sub GetLiveEvent()
        ' Takes only the first running event (of the picked encoder, once one is picked) whose
        ' status is not 5, and only while no event is chosen, so a chosen event is never replaced.
        ' Once an event is chosen, every later reload clears the stream URL, and the viewer is not
        ' opened again.
        Dim events = moGPClient.GetAllEvents()
        For Each ev In events
            ' A Nothing selection lets any running event qualify. Any event that fails this test
            ' clears the URL, so a URL survives only when the loop exits on a match.
            If moGPClient IsNot Nothing AndAlso moChosenEvent Is Nothing AndAlso ev.Status = "Running" AndAlso (mCurrentlySelectedCameraID Is Nothing OrElse ev.CameraID = mCurrentlySelectedCameraID) Then

                ' Status is fetched per candidate; a Nothing status or state 5 skips the event
                ' without clearing the URL.
                Dim encoderStatus As DTO.GPEncoderStatus = moGPClient.GetEncoderStatusAPI(ev.UID)

                ' encoderIDX exists, chosenEvent is nil, so refresh this event
                If encoderStatus IsNot Nothing AndAlso encoderStatus.EncoderStatus <> 5 Then
                    ' Selecting the event's encoder here means the first-key default in
                    ' RefreshWorkerDoWork no longer applies.
                    mCurrentlySelectedCameraID = ev.CameraID

                    ' The event item is built from a small element carrying only the ID and Name
                    ' attributes.
                    Dim tempEv As New XElement("chosenEvent")
                    tempEv.SetAttributeValue("ID", ev.UID)
                    tempEv.SetAttributeValue("Name", ev.Name)
                    SetChosenEvent(New DTO.GPMeetingListItem(tempEv))
                    SetEncoderStatus(encoderStatus)
                    ' On the reload's worker the controls are not touched: OnRefreshWorkerComplete shows it.
                    If Not mForm.InvokeRequired Then RefreshDisplay()
                    ' Kept in the field so OnRefreshWorkerComplete, on the UI thread, can open the
                    ' viewer with it.
                    streamURL = moGPClient.GetMeetingStreamURL(ev.UID) ' HTTP
                    mForm.StreamURL = streamURL
                    Exit Sub ' just want to fetch the first encoder state - avoid manipulating the streamURL
                End If
            Else
                mForm.StreamURL = Nothing
                streamURL = Nothing
            End If
        Next
    End Sub

    Private Sub OnRefreshWorkerComplete(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        If e IsNot Nothing Then
            ' Passes any worker exception to the error page; with none, this is a normal redraw.
            RefreshDisplay(e.Error)
        End If

        If sender IsNot Nothing AndAlso TypeOf sender Is BackgroundWorker Then
            ' Each reload that leaves a URL opens the viewer again in side-bar mode.
            If streamURL IsNot Nothing Then
                mForm.StreamURL = streamURL
                Main.App.MainForm.OpenMediaViewerForLocalFile(streamURL, 0, MediaViewerMode.SideBar)
            End If

            ' Detaches both handlers so the finished worker holds no references back to this
            ' panel.
            Dim bw = CType(sender, BackgroundWorker)
            RemoveHandler bw.DoWork, AddressOf RefreshWorkerDoWork
            RemoveHandler bw.RunWorkerCompleted, AddressOf OnRefreshWorkerComplete
        End If
    End Sub

End Class

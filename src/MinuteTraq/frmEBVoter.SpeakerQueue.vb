' Runs the meeting form's speaker queue and the smaller timer-driven pieces around it.
' RefreshSpeakerQueue reads the client's queue and binds each speaker to an entry control in
' moSpeakerQueueEntries, creating controls only when the list is too short. Mouse and pan gestures
' start a drag through moDraggingItem and moDragOffset, each animation tick moves the dragged
' entry, and ending the drag sends the new order to the server. The same tick slides the top bar,
' whose target state is held in mfShowTopBar, and the vote bar; update checks run on a pool thread
' and report back through Invoke. Option Compare Text makes every string = and <> here
' case-insensitive, including the user name and cached agency comparisons.
Option Compare Text
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages
Imports MinuteTraq.MTCUtil
Imports M2Common
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
#If Not NETCOREAPP AndAlso Not LINUX Then
Imports System.Management
#End If
Imports Tallerio.MediaManager.SDK
Imports System.Threading
Imports System.IO.Path
Imports System.Xml
Imports LM.Auth.Models
Imports UserType = M2Common.UserType
Partial Public Class frmEBVoter
    Inherits Form
    Implements IDiagnosticScriptHandler

#Region " Speaker Queue "

    ''' <summary>
    ''' Scans in list order and returns the first entry whose IsSelected is set, or Nothing when
    ''' none is selected; RefreshSpeakerQueue reads it several times, so each read rescans.
    ''' </summary>
    Private ReadOnly Property SelectedSpeakerQueueEntry() As EBSpeakerQueueEntry
        Get
            For Each oEntry In moSpeakerQueueEntries
                If oEntry.IsSelected Then Return oEntry
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Every user gets the slide-down message, colors and cancel button from their own place in the
    ''' queue; only the chairperson branch rebuilds the entry list and overrides the bar text and
    ''' visibility.
    ''' </summary>
    Private Sub RefreshSpeakerQueue()
        lblSlidedownMessage.Text = moClient.SpeakerQueue.GetUserPlaceString(moClient.Credentials.UserName)
        Dim oColors As Color() = moClient.SpeakerQueue.GetUserPlaceColors(moClient.Credentials.UserName)
        ' Two colors are used as the gradient start and end; any other count leaves the panel's
        ' previous colors in place.
        If oColors.Length = 2 Then
            pnlTopSlidedown.Appearance.BackColor = oColors(0)
            pnlTopSlidedown.Appearance.BackColor2 = oColors(1)

        End If
        Dim fIsInQueue = moClient.SpeakerQueue.Contains(moClient.Credentials.UserName)
        ' Reaching the queue clears the pending-request flag; being absent unchecks the toggle
        ' even while a request is pending, so the toolbar follows the server's queue.
        If fIsInQueue And mfSentRequestToSpeak Then
            mfSentRequestToSpeak = False

        ElseIf Not fIsInQueue Then
            CType(GetTool(tbMain, "RequestToSpeak"), StateButtonTool).Checked = False

        End If
        mfShowTopBar = fIsInQueue

        ' The right edge stays 10 pixels inside the panel: with a 600-pixel panel the speaking
        ' button is at 600 - 178 - 10 = 412, and the narrower one at 475.
        If moClient.SpeakerQueue.IsSpeaking(moClient.Credentials.UserName) Then
            cmdSpeakerQueueCancel.Text = "I'm done speaking"
            cmdSpeakerQueueCancel.Width = 178
            cmdSpeakerQueueCancel.Left = pnlTopSlidedown.Width - cmdSpeakerQueueCancel.Width - 10
        Else
            cmdSpeakerQueueCancel.Text = "Never mind"
            cmdSpeakerQueueCancel.Width = 115
            cmdSpeakerQueueCancel.Left = pnlTopSlidedown.Width - cmdSpeakerQueueCancel.Width - 10

        End If

        If moClient.Credentials.IsChairperson Then
            'Update the toolbar icon
            If Util.IsEmpty(moClient.SpeakerQueue.Speakers) Then
                GetTool(tbMain, "SpeakerQueue").SharedProps.Caption = "Speakers"

            Else
                GetTool(tbMain, "SpeakerQueue").SharedProps.Caption = "Speakers (" & moClient.SpeakerQueue.Speakers.Count & ")"

            End If

            Dim fSpeakerQueueTabActive = tabDetail.Tabs("SpeakerQueue").Selected

            cmdSpeakerQueueCancel.Text = "Hide"
            ' The chairperson sees the bar only when there are speakers and the Speaker Queue tab
            ' is not already selected.
            mfShowTopBar = moClient.SpeakerQueue.Speakers.Count > 0 AndAlso Not fSpeakerQueueTabActive
            lblSlidedownMessage.Text = moClient.SpeakerQueue.GetWaitingToSpeakMessage()

            ' The Double result is rounded when assigned to Left: (401 - 100) / 2 = 150.5 becomes
            ' 150.
            lblBigTimer.Left = (pgeSpeakerQueue.Width - lblBigTimer.Width) / 2
            lblNoSpeakers.Left = (pgeSpeakerQueue.Width - lblNoSpeakers.Width) / 2

            ' The selection is remembered by user name because the controls are about to be
            ' rebound to possibly different speakers, so the highlight follows the person and not
            ' the slot.
            Dim sActiveEntityName = ""
            If SelectedSpeakerQueueEntry IsNot Nothing Then sActiveEntityName = SelectedSpeakerQueueEntry.UserName
            Dim iControlIndex = 1
            For Each oSpeaker In moClient.SpeakerQueue.Speakers
                ' The first speaker in the queue is the one speaking whenever anyone is, so only
                ' control 1 is ever marked speaking.
                Dim fSpeaking = iControlIndex = 1 And moClient.SpeakerQueue.IsSomeoneSpeaking
                SetSpeakerQueueControl(iControlIndex, oSpeaker, fSpeaking)
                iControlIndex += 1

            Next

            ' After the loop iControlIndex is the speaker count plus one, so leftover controls are
            ' hidden and deselected: with 5 controls and 3 speakers, list items 3 and 4 are
            ' cleared.
            For iUnusedControl = iControlIndex To moSpeakerQueueEntries.Count
                moSpeakerQueueEntries(iUnusedControl - 1).Visible = False
                moSpeakerQueueEntries(iUnusedControl - 1).SetSelected(False, moSpeakerQueueEntries)

            Next
            For Each oEntry In moSpeakerQueueEntries
                ' A selected user who has left the queue matches no visible entry, so nothing
                ' stays selected.
                If oEntry.Visible Then oEntry.SetSelected(oEntry.UserName = sActiveEntityName, moSpeakerQueueEntries)

            Next

            ' iControlIndex - 2 is the last bound control's list index; with no speakers the inner
            ' panel keeps its previous height.
            If iControlIndex > 1 Then
                pnlSpeakerQueueInner.Height = moSpeakerQueueEntries(iControlIndex - 2).Bottom + 8
            End If

            lblNoSpeakers.Visible = Util.IsEmpty(moClient.SpeakerQueue.Speakers)

            Dim fIsSomeoneSpeaking = moClient.SpeakerQueue.IsSomeoneSpeaking
            ' Next appears when someone is waiting: two or more entries, or one entry that is not
            ' yet speaking. One speaker who is speaking shows only Stop.
            Dim fShowNext = moClient.SpeakerQueue.Speakers.Count > 1 Or (moClient.SpeakerQueue.Speakers.Count = 1 And Not moClient.SpeakerQueue.IsSomeoneSpeaking)
            Dim fShowDelete = SelectedSpeakerQueueEntry IsNot Nothing
            cmdSpeakerStop.Visible = fIsSomeoneSpeaking
            cmdSpeakerNext.Visible = fShowNext
            cmdSpeakerDelete.Visible = fShowDelete

            ' Only the visible buttons are spread out, in Next, Stop, Delete order.
            Dim oSpeed As List(Of Control) = New List(Of Control)
            If fShowNext Then oSpeed.Add(cmdSpeakerNext)
            If fIsSomeoneSpeaking Then oSpeed.Add(cmdSpeakerStop)
            If fShowDelete Then oSpeed.Add(cmdSpeakerDelete)

            StandardUtil.DistributeEvenly(oSpeed.ToArray)

        End If

    End Sub
    ''' <summary>
    ''' iPlace is 1-based and arrives consecutively from RefreshSpeakerQueue, so a newly created
    ''' control is appended exactly at list index iPlace - 1; mouse handlers are attached once, at
    ''' creation.
    ''' </summary>
    Private Sub SetSpeakerQueueControl(iPlace As Integer, speaker As EBSpeakerInQueue, fSpeaking As Boolean)
        Dim oSpeakerQueueEntry As EBSpeakerQueueEntry = Nothing
        If iPlace - 1 < moSpeakerQueueEntries.Count Then
            oSpeakerQueueEntry = moSpeakerQueueEntries(iPlace - 1)

        Else
            oSpeakerQueueEntry = New EBSpeakerQueueEntry
            pnlSpeakerQueueInner.Controls.Add(oSpeakerQueueEntry)
            PositionSpeakerQueueEntry(oSpeakerQueueEntry, iPlace)
            moSpeakerQueueEntries.Add(oSpeakerQueueEntry)
            AddHandler oSpeakerQueueEntry.MouseDown, AddressOf SpeakerQueueEntry_MouseDown
            AddHandler oSpeakerQueueEntry.MouseUp, AddressOf SpeakerQueueEntry_MouseUp

        End If

        Dim sPortrait = ""
        ' Only board members get a portrait; a file that is known but not local is requested, and
        ' this refresh shows no portrait until a later refresh finds it local.
        If speaker.IsBoardMember Then
            'Load user portrait
            Dim oSpeakerAttendee = moClient.Attendance.GetAttendant(speaker.UserName)
            Dim oFile = moClient.GetFileResource("UserPortrait_" & oSpeakerAttendee.UserID)
            If oFile IsNot Nothing AndAlso oFile.IsLocal Then
                sPortrait = oFile.LocalPath

            ElseIf oFile IsNot Nothing Then
                'Ensure the user portrait file is up to date
                RequestFile("UserPortrait_" & oSpeakerAttendee.UserID)

            End If

        End If

        oSpeakerQueueEntry.Visible = True
        ' While someone speaks the shown number drops by one: with a speaker and two waiting,
        ' controls 1, 2 and 3 receive 0, 1 and 2.
        If moClient.SpeakerQueue.IsSomeoneSpeaking Then iPlace -= 1

        oSpeakerQueueEntry.SetDisplay(iPlace, speaker, sPortrait, fSpeaking)
    End Sub
    ''' <summary>
    ''' Runs on every animation tick and does nothing unless a drag is active; the dragged entry
    ''' follows the cursor's Y plus the grab offset.
    ''' </summary>
    Private Sub UpdateSpeakerSignupDrag()
        Dim pntCursor = pnlSpeakerQueueInner.PointToClient(Cursor.Position)
        If moDraggingItem IsNot Nothing Then
            moDraggingItem.BringToFront()
            moDraggingItem.Top = pntCursor.Y + moDragOffset.Y

            ' After re-sorting with SpeakerQueueEntryComparer, every other entry snaps to its
            ' slot; the counter still advances past the dragged entry, so its slot stays empty
            ' beneath it.
            moSpeakerQueueEntries.Sort(New SpeakerQueueEntryComparer)
            Dim iPlace = 1
            For Each oSpeaker In moSpeakerQueueEntries
                If oSpeaker IsNot moDraggingItem Then PositionSpeakerQueueEntry(TryCast(oSpeaker, EBSpeakerQueueEntry), iPlace)
                iPlace += 1

            Next
        End If
    End Sub
    ''' <summary>
    ''' Offline, the toggle's checked state is flipped back and no message is sent; the flag stops
    ''' reentry if changing Checked leads back into this method.
    ''' </summary>
    Private Sub SpeakerQueueRequest()
        If moClient.IsOffline Then
            Dim oTool As StateButtonTool = GetTool(tbMain, "RequestToSpeak")
            If Not isUpdatingSpeakRequest Then
                isUpdatingSpeakRequest = True
                oTool.Checked = Not oTool.Checked
                isUpdatingSpeakRequest = False

            End If

        ElseIf IsChecked(tbMain, "RequestToSpeak") Then
            ' Only one add request is sent while the user is not yet queued; mfSentRequestToSpeak
            ' is cleared by RefreshSpeakerQueue once the user appears.
            If Not moClient.SpeakerQueue.Contains(moClient.Credentials.UserName) Then
                moClient.SendMessage(EBMessageType.Client_OptionalSpeakerAdd_Request, Nothing, True, False)
                lblSlidedownMessage.Text = "Sending request..."
                mfSentRequestToSpeak = True

            End If


        Else
            ' Unchecking removes only the user's own board-member entry, and never for the
            ' chairperson.
            Dim oMySpeaker = moClient.SpeakerQueue.Speakers.FirstOrDefault(Function(s) s.IsBoardMember AndAlso s.UserName = moClient.Credentials.UserName)
            If oMySpeaker IsNot Nothing AndAlso Not moClient.Credentials.IsChairperson Then
                moClient.SendMessage(EBMessageType.Client_SpeakerRemove_Request, New SpeakerQueueRemoveRequestMessage() With {.Speaker = oMySpeaker}, True, False)
            End If

        End If
    End Sub
    Private Sub SpeakerQueueEntry_MouseDown(oSender As Object, oArgs As System.Windows.Forms.MouseEventArgs)
        ' The cursor is taken in inner-panel coordinates, the same space UpdateSpeakerSignupDrag
        ' uses, so the grab offset matches later moves.
        Dim pntMouse = pnlSpeakerQueueInner.PointToClient(Cursor.Position)
        TryCast(oSender, EBSpeakerQueueEntry).SetSelected(True, moSpeakerQueueEntries)
        SpeakerQueueDragBegin(TryCast(oSender, EBSpeakerQueueEntry), pntMouse.X, pntMouse.Y)
    End Sub
    Private Sub SpeakerQueueEntry_MouseUp(oSender As Object, oArgs As System.Windows.Forms.MouseEventArgs)
        SpeakerQueueDragEnd()
    End Sub
    ''' <summary>
    ''' Entries stack with 10-pixel margins: with a height of 60, place 3 gets Top = 10 + 70 * 2 =
    ''' 150.
    ''' </summary>
    Private Sub PositionSpeakerQueueEntry(oEntry As EBSpeakerQueueEntry, iPlace As Integer)
        oEntry.Top = 10 + ((oEntry.Height + 10) * (iPlace - 1))
        oEntry.Left = 10
    End Sub

#End Region

    ''' <summary>
    ''' The gesture point is converted from pnlSpeakerQueue client space to screen and then to
    ''' inner-panel space, matching mouse drags.
    ''' </summary>
    Private Sub PanBegin(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles moGestureHandler.PanBegin
        'Scroll the speaker Queue.
        Dim myLocation = pnlSpeakerQueue.PointToScreen(args.Location)
        Dim myLocationInner = pnlSpeakerQueueInner.PointToClient(myLocation)

        'Determine if we are speaker-queue dragging
        For Each oEntry In moSpeakerQueueEntries
            Dim myPoint = oEntry.PointToClient(myLocation)
            If myPoint.X >= 0 And myPoint.Y >= 0 And myPoint.X < oEntry.Width And myPoint.Y < oEntry.Height Then oEntry.SetSelected(True, moSpeakerQueueEntries)
            ' Touching the drag handle or portrait starts a drag and stops the scan; touching
            ' elsewhere only selects the entry, and the pan then scrolls.
            If oEntry.pbDragHandle.Bounds.Contains(myPoint) Or oEntry.pbPortrait.Bounds.Contains(myPoint) Then
                SpeakerQueueDragBegin(oEntry, myLocationInner.X, myLocationInner.Y)
                Return
            End If
        Next

        ' No drag: the scroll value at gesture start is stored so Pan can offset from it.
        moDraggingItem = Nothing
        miPanelScrollBeginPosition = pnlSpeakerQueue.VerticalScroll.Value
    End Sub
    Private Sub Pan(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles moGestureHandler.Pan
        'Scroll the speaker Queue.
        SpeakerQueueScrollbarVisible = False

        'Setting this value should break the autohide on the scrollbar.
        Dim myLocation = pnlSpeakerQueue.PointToScreen(args.Location)
        ' The OS cursor is moved to the touch point because UpdateSpeakerSignupDrag reads
        ' Cursor.Position, so a touch drag follows the finger.
        SetCursorPos(myLocation.X, myLocation.Y)

        If moDraggingItem IsNot Nothing Then
            pnlSpeakerQueue.Refresh()
            UpdateSpeakerSignupDrag()

        Else
            With pnlSpeakerQueue.VerticalScroll
                ' The delta is measured from the gesture's start, not the last event, and
                ' subtracted: starting at 100 and moving the finger down 30 gives 70, clamped to
                ' the scrollbar range.
                Dim iDelta = args.Location.Y - args.LastBeginEvent.Location.Y
                Dim iValue = miPanelScrollBeginPosition - iDelta

                'Cap to the end of the scrollbar
                iValue = Math.Max(.Minimum, iValue)
                iValue = Math.Min(.Maximum, iValue)
                .Value = iValue

            End With
            pnlSpeakerQueue.Refresh()

        End If
    End Sub
    Private Sub PanEnd(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles moGestureHandler.PanEnd
        SpeakerQueueDragEnd()
    End Sub
    ''' <summary>
    ''' A second begin during a drag is ignored. The offset keeps the grab point under the cursor:
    ''' Top 150 grabbed at Y 170 gives -20, so the cursor at 250 puts Top at 230.
    ''' </summary>
    Private Sub SpeakerQueueDragBegin(oItem As EBSpeakerQueueEntry, iClientX As Integer, iClientY As Integer)
        If moDraggingItem Is Nothing Then
            moDraggingItem = oItem
            moDragOffset.X = moDraggingItem.Left - iClientX
            moDragOffset.Y = moDraggingItem.Top - iClientY
        End If
    End Sub
    ''' <summary>
    ''' Hidden entries are left out of the request. The local layout lasts only until the next
    ''' RefreshSpeakerQueue rebinds controls from the client's queue.
    ''' </summary>
    Private Sub SpeakerQueueDragEnd()
        If moDraggingItem IsNot Nothing Then
            moSpeakerQueueEntries.Sort(New SpeakerQueueEntryComparer)

            Dim oSpeakerList As List(Of EBSpeakerInQueue) = New List(Of EBSpeakerInQueue)
            Dim iPlace = 1
            For Each oSpeaker In moSpeakerQueueEntries
                If oSpeaker.Visible Then
                    oSpeakerList.Add(oSpeaker.Speaker)
                    PositionSpeakerQueueEntry(oSpeaker, iPlace)
                    iPlace += 1

                End If
            Next
            ' The full visible list is sent in its new order, not just the moved speaker.
            moClient.SendMessage(EBMessageType.Client_SpeakerQueue_ReorderRequest, New SpeakerQueueReorderRequestMessage With {.Speakers = oSpeakerList.ToArray}, True, False)
            moDraggingItem = Nothing
        End If
    End Sub

#Region " Update Checking "

    ''' <summary>
    ''' The check runs on the UI thread here; when an update is queued for exit, the form asks to be
    ''' relaunched on next startup, saves options and closes.
    ''' </summary>
    Private Sub lnkUpdateAvailable_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkUpdateAvailable.LinkClicked
        Main.App.CheckForUpdates(False, False)
        If Main.App.RunUpdateOnExit Then
            Main.App.LaunchEboardroomOnNextStartup = True
            Main.App.SaveUserOptions()
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs only when the client connection is stopped.
    ''' </summary>
    Private Sub CheckForUpdates()
        'Otherwise, don't check for updates.
        If moClient.ConnectionStatus <> EBClientStatus.Stopped Then Exit Sub

        'Don't check unless it's been 5 minutes since the last check.
        If mdLastAutoUpdateCheckTime <= New Date(864000000000L) OrElse Date.Now >= mdLastAutoUpdateCheckTime.AddMinutes(5) Then
            mdLastAutoUpdateCheckTime = Date.Now
            ThreadPool.QueueUserWorkItem(AddressOf CheckForUpdates_ThreadEntry)

        End If
    End Sub
    ''' <summary>
    ''' Runs on a pool thread; a bad version string or any failure lands in the empty catch and
    ''' leaves the link as it was.
    ''' </summary>
    Private Sub CheckForUpdates_ThreadEntry(oState As Object)
        Try

            'Get the version info from e-Boardroom
            If Not Main.Data.Connected Then Main.Data.Connect(False, LastConnectedAgencyServer, LastConnectedAgencyName, 120000, UserType.Viewer, "Anonymous", "", 100000)
            Dim oLocation As XmlAttribute = Main.App.AutoUpdateInfo(True).Attributes("VersionNum")
            If oLocation Is Nothing Then Exit Sub
            Dim sUpdateURL As String = oLocation.Value
            Dim oUpdateVersion As Version
            oUpdateVersion = New Version(sUpdateURL)

            Dim oMinimumVersion = Main.App.AutoUpdateMinimumVersion(False, True)
            ' The minimum version is tested first: with client 5.2, minimum 5.0 and latest 5.3,
            ' the result is (False, True) and the link shows.
            If oMinimumVersion.CompareTo(MinuteTraqApp.ClientVersion) > 0 Then
                lnkUpdateAvailable.Invoke(New CheckForUpdatesResultDelegate(AddressOf OnUpdateDetected), True, True)

            ElseIf oUpdateVersion.CompareTo(MinuteTraqApp.ClientVersion) > 0 Then
                lnkUpdateAvailable.Invoke(New CheckForUpdatesResultDelegate(AddressOf OnUpdateDetected), False, True)

            Else
                lnkUpdateAvailable.Invoke(New CheckForUpdatesResultDelegate(AddressOf OnUpdateDetected), False, False)

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only availability changes the display; fRequired is accepted but not used here.
    ''' </summary>
    Private Sub OnUpdateDetected(fRequired As Boolean, fAvailable As Boolean)
        lnkUpdateAvailable.Visible = fAvailable
    End Sub

    ''' <summary>
    ''' Reading either agency property when its field is empty loads both fields from the cache
    ''' file; the setter rewrites the file only when the value changes, ignoring case.
    ''' </summary>
    Private Property LastConnectedAgencyServer() As String
        Get
            If Util.Empty(msLastConnectedAgencyServer) Then ReadCachedNameAndServer()
            Return msLastConnectedAgencyServer
        End Get
        Set(value As String)
            If value <> msLastConnectedAgencyServer Then
                msLastConnectedAgencyServer = value
                CacheAgencyNameAndServer()

            Else
                msLastConnectedAgencyServer = value

            End If
        End Set
    End Property
    Private Property LastConnectedAgencyName() As String
        Get
            If Util.Empty(msLastConnectedAgencyName) Then ReadCachedNameAndServer()
            Return msLastConnectedAgencyName
        End Get
        Set(value As String)
            If value <> msLastConnectedAgencyName Then
                msLastConnectedAgencyName = value
                CacheAgencyNameAndServer()

            Else
                msLastConnectedAgencyName = value

            End If

        End Set
    End Property
    ''' <summary>
    ''' GetTempPath ends with a separator, so the subfolder is appended directly.
    ''' </summary>
    Private ReadOnly Property LastConnectionInfoPath As String
        Get
            Return GetTempPath() & "e-Boardroom\LastConnectionInfo.txt"
        End Get
    End Property
    Private Sub ReadCachedNameAndServer()
        Try

            If IO.File.Exists(LastConnectionInfoPath) Then
                Dim asNameServer = IO.File.ReadAllLines(LastConnectionInfoPath)
                msLastConnectedAgencyName = asNameServer(0)
                msLastConnectedAgencyServer = asNameServer(1)

                If moClient IsNot Nothing Then EBClient.LastConnectedAgencyName = asNameServer(0)
                If moClient IsNot Nothing Then EBClient.LastConnectedAgencyServer = asNameServer(1)

            End If
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Write failures are ignored, so the cache file simply keeps its older contents.
    ''' </summary>
    Private Sub CacheAgencyNameAndServer()
        Try
            IO.File.WriteAllText(LastConnectionInfoPath, msLastConnectedAgencyName & vbCrLf & msLastConnectedAgencyServer)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Meeting Timer "

    ''' <summary>
    ''' A missing or inactive timer blanks both the toolbar caption and lblBigTimer.
    ''' </summary>
    Public Sub RefreshTimer()
        Dim oTool As LabelTool = GetLabelTool(tbMain, "Timer", False)

        If moClient.Timer Is Nothing OrElse Not moClient.Timer.Active Then
            oTool.SharedProps.Caption = ""

        Else
            oTool.SharedProps.Caption = moClient.Timer.ToString(True)

        End If

        lblBigTimer.Text = oTool.SharedProps.Caption
    End Sub

#End Region

#Region " Sticky Note "

    Private Sub txtNotes_LostFocus(sender As Object, e As EventArgs) Handles txtNotes.LostFocus
        'When the note is deleted, we get a remove event...
        'The Text becomes empty, and all the other fields become disabled.
        'However, the focus is also lost.
        'This has the potential to prevent the sticky note from updating...
        'Not sure how to fix this precisely.
        'So, let's just guard against sending updates to the server when the content is empty...
        'THIS (phantom focus lost) is why I needed to add a guard catch here...
        If txtNotes.Enabled AndAlso moClient.IsRunning Then
            mfCommentsNeedSave = True
            StickyNoteSaveIfNeeded(True)

        End If
    End Sub
    Private Sub txtNotes_TextChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged
        If txtNotes.Enabled AndAlso moClient.IsRunning Then
            ' Each keystroke moves the save time to 3 seconds from now, so steady typing keeps
            ' pushing it back.
            mdCommentSaveTime = Date.Now.AddSeconds(3)
            mfCommentsNeedSave = True

        End If
    End Sub

#End Region

#Region " Vote Bar Animation "

    Private Sub PDFAgenda_OnZoomChange(oSender As Object, oArgs As EventArgs)
        PDFCorrectPanning()
    End Sub

    ''' <summary>
    ''' Each tick corrects PDF panning when the horizontal scroll moved and no mouse button is held;
    ''' nz keeps the last horizontal position.
    ''' </summary>
    Private Sub tmrAnimation_Tick(sender As Object, e As EventArgs) Handles tmrAnimation.Tick
        'This part doesn't seem necessary.
        If PDFAgenda IsNot Nothing AndAlso MouseButtons = MouseButtons.None Then
            Dim ox As Integer, oy As Integer
            PDFAgenda.GetScrollLocation(ox, oy)
            If ox <> nz Then PDFCorrectPanning()
            nz = ox

        End If

        'Animate the speaker queue display
        If mfShowTopBar Then
            pnlTopSlidedown.BringToFront()
            pnlTopSlidedown.Top = pnlVoteBar.Height
            pnlTopSlidedown.Height = Math.Min(miTopBarHeight, pnlTopSlidedown.Height + 5)
        Else
            pnlTopSlidedown.Top = pnlVoteBar.Height
            pnlTopSlidedown.Height = Math.Max(0, pnlTopSlidedown.Height - 5)
        End If
        pnlTopSlidedown.Visible = pnlTopSlidedown.Height > 0

        UpdateSpeakerSignupDrag()

        'If we are on the results tab, then put a "top" there
        If pgeResults.Tab.Selected Then pnlResultsNavigation.Top = pnlTopSlidedown.Height

        'Animate the toolbar
        Dim iPreviousHeight = pnlVoteBar.Height
        If ShowVoteBar Then pnlVoteBar.BringToFront()
        Dim iPixelDelta = 20
        ' The vote bar moves 20 pixels per tick toward its target: from 0 to 100 takes 5 ticks.
        If pnlVoteBar.Height < VoteBarDesiredHeight Then
            pnlVoteBar.Top = 0
            pnlVoteBar.Height = Math.Min(VoteBarDesiredHeight, pnlVoteBar.Height + iPixelDelta)

        ElseIf pnlVoteBar.Height > VoteBarDesiredHeight Then
            pnlVoteBar.Top = 0
            pnlVoteBar.Height = Math.Max(VoteBarDesiredHeight, pnlVoteBar.Height - iPixelDelta)

        End If

        'Did the vote bar just finish animating?
        If iPreviousHeight <> VoteBarDesiredHeight AndAlso pnlVoteBar.Height = VoteBarDesiredHeight Then
            'Then we need to refresh the vote display, because it didn't show up for some reason...
            RefreshToolbar()
            RefreshVoteDisplay(True)

            'Also move the tab detail down
            tabDetail.Top = pnlVoteBar.Height
            tabDetail.Height = tabDetail.Parent.Height - tabDetail.Top

        End If

        pnlVoteBar.Visible = pnlVoteBar.Height > 0
    End Sub
    ''' <summary>
    ''' True whenever the vote bar's height still differs from its target, which is exactly when the
    ''' tick is still moving it.
    ''' </summary>
    Private ReadOnly Property IsVoteBarAnimating() As Boolean
        Get
            Return pnlVoteBar.Height <> VoteBarDesiredHeight
        End Get
    End Property

#End Region

#Region " SpeakerQueue Controls "

    ''' <summary>
    ''' Offline clicks do nothing; focus moves to lblNoSpeakers, off the clicked button.
    ''' </summary>
    Private Sub cmdSpeakerNext_Click(sender As Object, e As EventArgs) Handles cmdSpeakerNext.Click
        If Not moClient.IsOffline Then
            moClient.SendMessage(EBMessageType.Client_AdvanceSpeakerQueue_Request, Nothing, True, False)
            ActiveControl = lblNoSpeakers
        End If
    End Sub
    Private Sub cmdSpeakerStop_Click(sender As Object, e As EventArgs) Handles cmdSpeakerStop.Click
        If Not moClient.IsOffline Then
            moClient.SendMessage(EBMessageType.Client_StopSpeakerQueue_Request, Nothing, True, False)
            ActiveControl = lblNoSpeakers
        End If
    End Sub
    Private Sub cmdSpeakerQueueCancel_Click(sender As Object, e As EventArgs) Handles cmdSpeakerQueueCancel.Click
        If Not moClient.IsOffline Then
            ' For the chairperson this only clears the flag so the tick slides the bar away; the
            ' next RefreshSpeakerQueue sets it again if speakers are waiting and the tab is not
            ' selected.
            If moClient.Credentials.IsChairperson Then
                mfShowTopBar = False

            Else
                ' If they are already speaking and the button is really there to request to stop speaking!
                Dim oSpeaker = moClient.SpeakerQueue.Speakers.FirstOrDefault(Function(s) s.IsBoardMember AndAlso s.UserName = moClient.Credentials.UserName)
                If oSpeaker IsNot Nothing Then moClient.SendMessage(EBMessageType.Client_SpeakerRemove_Request, New SpeakerQueueRemoveRequestMessage() With {.Speaker = oSpeaker}, True, False)

            End If
        End If
    End Sub
    Private Sub cmdSpeakerDelete_Click(sender As Object, e As EventArgs) Handles cmdSpeakerDelete.Click
        If Not moClient.IsOffline Then
            Dim oSelectedEntry = SelectedSpeakerQueueEntry
            If oSelectedEntry IsNot Nothing Then
                ' The request carries the selected entry's Speaker from the last refresh.
                moClient.SendMessage(EBMessageType.Client_SpeakerRemove_Request, New SpeakerQueueRemoveRequestMessage() With {.Speaker = oSelectedEntry.Speaker}, True, False)
                ActiveControl = lblNoSpeakers
            End If
        End If
    End Sub
    Private Sub pnlSpeakerQueue_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlSpeakerQueue.MouseMove, pnlSpeakerQueueInner.MouseMove
        ' Nothing else resets the counter, so every eleventh move event shows the scrollbar again;
        ' Pan hides it.
        miConsecutiveMouseMoveEvents += 1
        If miConsecutiveMouseMoveEvents > 10 Then
            miConsecutiveMouseMoveEvents = 0
            SpeakerQueueScrollbarVisible = True

        End If
    End Sub

#End Region

#Region " Vote Toggle "

    Private Sub lnkVoteViewToggle_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVoteViewToggle.LinkClicked
        VoteViewToggle()
    End Sub
    Private Sub imgVoteViewToggle_Click(sender As Object, e As EventArgs) Handles imgVoteViewToggle.Click
        VoteViewToggle()
    End Sub
    ''' <summary>
    ''' Only the two pages swap; any other page value stays the same but is still stored as the last
    ''' page.
    ''' </summary>
    Private Sub VoteViewToggle()
        If CurrentVoteViewPage = VoteViewPage.VoteTally Then
            CurrentVoteViewPage = VoteViewPage.WhoVoted

        ElseIf CurrentVoteViewPage = VoteViewPage.WhoVoted Then
            CurrentVoteViewPage = VoteViewPage.VoteTally

        End If

        miLastVoteViewPage = CurrentVoteViewPage
    End Sub

#End Region

#Region " Form Resize "

    ' Handle the resize of the form to handle the anchoring of components that need to be kept track of.
    Private Sub frmEBVoter_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Realigns the PDF page and the vote controls to the new size.
        If PDFAgenda IsNot Nothing Then PDFAlignCurrentPage(True)
        If ShowVoteBar Then LayoutVoteControls()

    End Sub

#End Region

#Region " Agenda Controls "

    ' Scroll to the current agenda item
    Private Sub lblGotoCurrent_Click(sender As Object, e As EventArgs) Handles lblGotoCurrent.Click
        ' Finds the tree node for the current minutes item, shows it and aligns the PDF to it.
        Dim oNode As UltraTreeNode = GetNode(moClient.MinutesCurrentItemID)
        ShowNode(oNode, True)
        PDFAlignCurrentPage(True)
    End Sub


#End Region

#Region " Diagnostic Code "

    ''' <summary>
    ''' Depth-first: a focused parent wins over its children, the first focused child found is
    ''' returned, and Nothing comes back when no control has focus.
    ''' </summary>
    Private Function FindFocusedControl(oParent As Control) As Control
        If oParent.Focused Then Return oParent
        For Each oChild As Control In oParent.Controls
            Dim oFocused = FindFocusedControl(oChild)
            If oFocused IsNot Nothing Then Return oFocused

        Next

        Return Nothing
    End Function

#End Region

End Class

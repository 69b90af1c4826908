' Event handling and helpers for a speaker signup kiosk form. A timer tick runs RefreshData.
' RefreshData starts background fetches of live meetings, upcoming meetings and the current
' meeting's signup items, and the replies land in OnLiveMeetingsListReceived,
' OnMeetingsListReceived and OnSignupItemsReceived, which rebind the grids. Meetings in
' mAvailableLiveMeetings are left out of mAvailableMeetings when the upcoming list is rebuilt.
' User input sets CheckReset, which RefreshData later uses to offer a timeout dialog. StartOver
' clears the entries and picks either the signup page or the meeting list. Option Compare Text
' makes every string "=" in the file case-insensitive, including the control-name test in the key
' handler.
Option Compare Text

Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports log4net
Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.EBoardroom.MeetingsDisplayModel
Imports MinuteTraq.EBoardroom
Imports ElteVia.PresentationModels.SpeakerSignupModels

Partial Public Class frmEBKiosk
    Inherits GarnoDor.Controls.Form

    ''' <summary>
    ''' Rebuilds the upcoming-meeting lookup from a fresh reply and skips IDs already held as live
    ''' meetings, so a meeting shows in only one grid. The reply must not repeat a meeting ID,
    ''' because Dictionary.Add throws on a duplicate key. The live dictionary must already be filled
    ''' for the skip to take effect.
    ''' </summary>
    Private Sub OnMeetingsListReceived(items As SpeakerSignupInfoModel())
        Me.RefreshAgencyInfo()
        Me.RefreshAgencyLogo()
        Me.gridUpcomingMeetings.BeginUpdate()
        mAvailableMeetings.Clear()
        For Each item In items
            If Not mAvailableLiveMeetings.ContainsKey(item.Meeting.ID) Then
                mAvailableMeetings.Add(item.Meeting.ID, New EBoardroom.MeetingsDisplayModel(item))
            End If
        Next
        gridUpcomingMeetings.DataSource = Nothing
        ' ToList binds a snapshot, so later changes to mAvailableMeetings do not appear until the
        ' next rebind.
        gridUpcomingMeetings.DataSource = mAvailableMeetings.Values.ToList
        ResizeMeetingGrids()
        gridUpcomingMeetings.EndUpdate()
    End Sub


    ''' <summary>
    ''' Replaces the live-meeting lookup, keyed by Id, and rebinds both grids. The upcoming grid is
    ''' rebound from mAvailableMeetings as it stands, without filtering. A meeting that has just
    ''' become live stays in the upcoming grid until the next OnMeetingsListReceived runs.
    ''' ToDictionary throws if the reply repeats an Id.
    ''' </summary>
    Private Sub OnLiveMeetingsListReceived(items As List(Of EBoardroom.MeetingsDisplayModel))
        Me.RefreshAgencyInfo()
        Me.RefreshAgencyLogo()
        gridUpcomingLiveMeetings.BeginUpdate()
        mAvailableLiveMeetings.Clear()
        mAvailableLiveMeetings = items.ToDictionary(Function(m) m.Id)
        gridUpcomingLiveMeetings.DataSource = Nothing
        gridUpcomingLiveMeetings.DataSource = mAvailableLiveMeetings.Values.ToList
        gridUpcomingLiveMeetings.EndUpdate()

        gridUpcomingMeetings.BeginUpdate()
        gridUpcomingMeetings.DataSource = Nothing
        gridUpcomingMeetings.DataSource = mAvailableMeetings.Values.ToList
        ResizeMeetingGrids()
        gridUpcomingMeetings.EndUpdate()
    End Sub

    ''' <summary>
    ''' Replies that arrive with no current meeting, or while neither the signup tab nor the
    ''' meeting-selection tab is shown, only enable the two forward buttons and are otherwise
    ''' dropped.
    ''' </summary>
    Private Sub OnSignupItemsReceived(items As SpeakerSignupInfoModel())
        If mKioskPresentationService.CurrentMeeting Is Nothing Then Exit Sub
        cmdSignup_NoItems.Enabled = True
        cmdNext_Signup.Enabled = True
        If tabSpeakerSignupWizard.Tabs(pgeSignup.Tab.Key).Selected OrElse tabSpeakerSignupWizard.Tabs(pgeMeetingSelection.Tab.Key).Selected Then
            mSignupItems = items
            lblSignupMeetingTitle.Text = mKioskPresentationService.CurrentMeeting.Title
            ' Only the first non-null entry is used. An empty or all-null reply leaves the item
            ' grid unbound.
            Dim signupInfo = items.WhereNotNull.FirstOrDefault
            gridItemSelection.BeginUpdate()
            If signupInfo Is Nothing Then
                gridItemSelection.DataSource = Nothing
            Else
                Dim bindableItems = GetBindableSignupItems(signupInfo)
                For Each item In bindableItems
                    ' Restores check marks by item ID from the saved selection, so a periodic
                    ' refresh does not wipe the user's picks.
                    If mSelectedItems IsNot Nothing AndAlso mSelectedItems.ContainsKey(item.Item.ID) Then
                        item.Selected = True
                        item.SelectedImage = mCheckBox_Checked
                    End If
                Next
                ' Runs while the grid still holds the previous rows, so picks made since the last
                ' rebuild are captured before the new list replaces them. ApplyTextFilter then
                ' re-applies the search text to the new rows.
                UpdateItemSelectionLookup()
                gridItemSelection.DataSource = Nothing
                gridItemSelection.DataSource = bindableItems
                ApplyTextFilter()
                cmdNext_ItemSelection.Enabled = True
                ' With several items the inline comment box is hidden and Next leads to item
                ' selection. With exactly one item, for example Items.Length = 1, comments are
                ' taken on this page and cmdSignup_NoItems signs up directly.
                If signupInfo.Items.Length > 1 Then
                    'More than 1 orderitem
                    txtComments.Visible = False
                    lblComments.Visible = False
                    ' Reads False here because txtComments was hidden just above, so both this
                    ' label and the comment hint stay hidden in the multi-item case.
                    lblCommentRequired.Visible = Me.txtComments.Visible AndAlso CommentsRequired
                    Me.lblSingleTopicCommentRequired.Visible = Me.CommentsRequired
                    Me.lblPositionAndCommentDescription2.Visible = Not Me.CommentsRequired
                    Me.lblCommentHint.Visible = Me.txtComments.Visible AndAlso Me.CommentsRequired
                    Me.cmdNext_Signup.Visible = True
                    Me.cmdSignup_NoItems.Visible = False
                Else
                    'Only 1 orderitem
                    txtComments.Visible = True
                    lblComments.Visible = True
                    ' Visible reports effective visibility, so this can still be False if a parent
                    ' container is not showing.
                    lblCommentRequired.Visible = Me.txtComments.Visible AndAlso Me.CommentsRequired
                    Me.lblSingleTopicCommentRequired.Visible = Me.CommentsRequired
                    Me.lblPositionAndCommentDescription2.Visible = Not Me.CommentsRequired
                    Me.lblCommentHint.Visible = Me.CommentsRequired
                    Me.cmdNext_Signup.Visible = False
                    Me.cmdSignup_NoItems.Visible = True
                End If
            End If
            gridItemSelection.EndUpdate()
            ' A search box holding only spaces counts as empty.
            cmdClearFilter.Enabled = Not String.IsNullOrEmpty(txtSearchItems.Text.Trim)
            If mSelectedItems IsNot Nothing Then
                cmdClearSelection.Enabled = mSelectedItems.Count > 0
            Else
                cmdClearSelection.Enabled = False
            End If
            ' Counts the entries of the raw reply, null entries included.
            txtSearchItems.Enabled = mSignupItems.Count > 0
        End If
    End Sub

    Private Sub EBRefresh_Tick(sender As Object, e As EventArgs) Handles EBRefresh.Tick
        RefreshData()
    End Sub

    ''' <summary>
    ''' Runs on every timer tick. The catch logs any failure, so an error in one tick does not reach
    ''' the timer.
    ''' </summary>
    Private Sub RefreshData()
        Try
            SetConnectedStatus()
            RefreshRequiredStatus()

            ' Date.MaxValue turns this auto-return off. The first test fails against MaxValue and
            ' AndAlso then skips AddSeconds, which would throw on MaxValue. Otherwise the message
            ' page returns to the start once 5 seconds have passed.
            If Now >= mMessageStartTime AndAlso Now > mMessageStartTime.AddSeconds(5) Then
                StartOver()
            End If

            'Refresh the signup items
            If pgeSignup.Tab.Selected OrElse (pgeMeetingSelection.Tab.Selected) Then
                ' An Id of 0 is treated as no meeting, so no item fetch is made.
                If mKioskPresentationService.CurrentMeeting IsNot Nothing AndAlso mKioskPresentationService.CurrentMeeting.Id <> 0 Then
                    ' Throttles item fetches to one per SpeakerItemRefrehThreshold seconds. The
                    ' time is stamped when the request is issued, not when the reply arrives.
                    If Now > mLastItemFetchTime.AddSeconds(SpeakerItemRefrehThreshold) Then
                        ' The meeting Id is the request argument. mRequestGate is also passed to
                        ' the all-meetings fetch below.
                        FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnSignupItemsReceived, mRequestGate, mKioskPresentationService.CurrentMeeting.Id)
                        mLastItemFetchTime = Now
                    End If
                End If
                ' Only direct children of the center panel are checked. If none has focus, the
                ' name box is focused so typing always lands somewhere.
                If pgeSignup.Tab.Selected AndAlso Me.pnlKioskCenter.Controls.Cast(Of Control).Any(Function(oControl) oControl.Focused) = False Then
                    txtName.Focus()
                End If
            End If
            ' Both meeting lists are refreshed at most every 30 seconds. These calls pass no
            ' meeting Id.
            If Now > mLastMeetingFetchTime.AddSeconds(30) Then
                FetchSignupItemsAsync(Of Integer?, List(Of MinuteTraq.EBoardroom.MeetingsDisplayModel))(AddressOf FetchLiveSignupMeetingSync, AddressOf OnLiveMeetingsListReceived, mLiveRequestGate)
                FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnMeetingsListReceived, mRequestGate)
                mLastMeetingFetchTime = Now
            End If

            'Check to see if it looks like they are not using the kiosk anymore.
            If pgeMeetingSelection.Tab.Selected AndAlso mAvailableLiveMeetings.Count = 1 AndAlso Now >= mLiveMeetingResetTimeStart.AddSeconds(15) Then
                mLiveMeetingResetTimeStart = Date.MaxValue
                ' With exactly one live meeting and 15 idle seconds on the selection page, the
                ' kiosk adopts that meeting. StartOver then sees CurrentMeeting matching
                ' CurrentLiveMeeting and opens the signup page.
                mKioskPresentationService.CurrentMeeting = mAvailableLiveMeetings.First.Value
                Me.CheckReset = False
                StartOver()
            End If
            ' CheckReset marks recent input. If nothing was entered, the flag is cleared quietly
            ' and no dialog is shown.
            If CheckReset Then
                If HasChanges = False Then
                    CheckReset = False
                    Exit Sub
                End If
                Try
                    ' The timer is stopped while the modal dialog is open so ticks cannot run
                    ' RefreshData again behind it. Finally restarts the timer even if the dialog
                    ' throws.
                    EBRefresh.Stop()
                    Dim w As New EBoardroom.LargeSessionTimeoutWindow(mCloudRefreshThreshold)
                    Dim dr As DialogResult = w.ShowDialog(Me)
                    ' OK keeps the session and leaves CheckReset set, so the question comes up
                    ' again on a later tick. Any other result wipes the entries.
                    If dr = Windows.Forms.DialogResult.OK Then
                        CheckReset = True
                    Else
                        Me.StartOver()
                        CheckReset = False
                    End If
                    w.Close()
                Finally
                    EBRefresh.Start()
                End Try
            End If
        Catch ex As Exception
            ExUtil.ExLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys are ignored during the 5 seconds after mMessageStartTime. With MaxValue the first test
    ''' is true and OrElse skips the AddSeconds call. Alt+2 switches agency, Alt+3 returns to the
    ''' live meeting, and other keys count as activity.
    ''' </summary>
    Private Sub frmEBKiosk_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If Now < mMessageStartTime OrElse Now >= mMessageStartTime.AddSeconds(5) Then
            If e.Alt = True And e.KeyCode = Keys.D2 Then
                mMessageStartTime = Date.MaxValue
                Try
                    EBRefresh.Stop()
                    Dim agency = GetAgency(mKioskPresentationService.CurrentAgency)
                    ' Nothing is reset when the chosen agency equals the current one.
                    If agency <> mKioskPresentationService.CurrentAgency Then
                        CheckReset = False
                        ' The old agency's meetings are dropped, and both lists are fetched at
                        ' once instead of waiting for the 30-second refresh.
                        mAvailableMeetings.Clear()
                        mKioskPresentationService.CurrentAgency = agency
                        mKioskPresentationService.CurrentMeeting = Nothing
                        FetchSignupItemsAsync(Of Integer?, List(Of MinuteTraq.EBoardroom.MeetingsDisplayModel))(AddressOf FetchLiveSignupMeetingSync, AddressOf OnLiveMeetingsListReceived, mLiveRequestGate)
                        FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnMeetingsListReceived, mRequestGate)
                        RefreshAgencyLogo()
                        RefreshAgencyInfo()
                        SetPage(KioskPage.MeetingsSelection)
                    End If
                Finally
                    EBRefresh.Start()
                End Try
            ElseIf e.Alt = True And e.KeyCode = Keys.D3 Then
                CheckReset = False
                mMessageStartTime = Date.MaxValue
                ' Alt+3 points the session back at the live meeting. StartOver then opens the
                ' signup page when the other StartOver conditions hold.
                mKioskPresentationService.CurrentMeeting = mKioskPresentationService.CurrentLiveMeeting
                StartOver()
                Exit Sub
            Else
                CheckReset = True
                ' Enter on the signup page moves to the next non-label control in the center
                ' panel. That is the one with the smallest TabIndex above the focused one. For
                ' example, from TabIndex 3 with candidates at 5 and 4, focus goes to 4.
                If pgeSignup.Tab.Selected And e.KeyCode = Keys.Return Then
                    Dim current As Control = Nothing
                    For Each c As Control In pnlKioskCenter.Controls
                        If c.Focused = True Then
                            Dim t = c.Top
                            current = c
                            Exit For
                        End If
                    Next
                    ' With no focused child, Enter does nothing.
                    If current Is Nothing Then Exit Sub
                    Dim nextControl As Control = Nothing
                    For Each c As Control In pnlKioskCenter.Controls
                        If Not TypeOf (c) Is GarnoDor.Controls.Label AndAlso Not TypeOf (c) Is Windows.Forms.Label Then
                            If c.TabIndex > current.TabIndex Then
                                If nextControl Is Nothing OrElse c.TabIndex < nextControl.TabIndex Then
                                    nextControl = c
                                End If
                            End If
                        End If
                    Next
                    ' The last field is txtAddress when item selection follows and txtComments
                    ' otherwise. Enter there presses that page's forward button instead of moving
                    ' focus.
                    If current.Name = (If(HasSpeakerItems, txtAddress, txtComments).Name) Then
                        If HasSpeakerItems Then
                            cmdNext_Signup.PerformClick()
                        Else
                            cmdSignup_NoItems.PerformClick()
                        End If
                    Else
                        nextControl.Focus()
                    End If
                Else
                    ' Any other key on the message page returns to the start.
                    If pgeSignupMessage.Tab.Selected Then
                        StartOver()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click anywhere on the message page also starts over.
    ''' </summary>
    Private Sub MessagePage_Click(sender As System.Object, e As System.EventArgs) Handles pbLogo2.Click, pnlSignupMessage.Click, pnlSignupMessageCenter.Click, lblSignupMessage.Click
        StartOver()
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()

    End Sub

#Region "Validation"

    ''' <summary>
    ''' Checked only when comments are required and the box is visible. A hidden box never blocks
    ''' validation.
    ''' </summary>
    Private Sub txtComments_Validate(sender As Object, e As GarnoDor.Controls.FormValidationEventArgs) Handles txtComments.Validate
        If Me.CommentsRequired AndAlso Me.txtComments.Visible AndAlso Util.Empty(Me.txtComments.Text) Then
            e.ErrorProvider.SetError(Me.txtComments, "Comment is a required field")
            e.Valid = False
        Else
            e.Valid = True
        End If
    End Sub

    ''' <summary>
    ''' Visibility is taken from the enclosing panel here, not from the text box.
    ''' </summary>
    Private Sub txtSingleTopicComment_Validate(sender As Object, e As GarnoDor.Controls.FormValidationEventArgs) Handles txtSingleTopicComment.Validate
        If Me.CommentsRequired AndAlso Me.pnlSingleTopicComment.Visible AndAlso Util.Empty(Me.txtSingleTopicComment.Text) Then
            e.ErrorProvider.SetError(Me.txtSingleTopicComment, "Comment is a required field")
            e.Valid = False
        Else
            e.Valid = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Any edit marks the session as in use, so the timeout dialog is offered later instead of a
    ''' silent reset.
    ''' </summary>
    Private Sub textBox_ValueChanged(sender As Object, e As EventArgs) Handles txtName.ValueChanged, txtEmail.ValueChanged, txtPhone.ValueChanged, txtAddress.ValueChanged, txtComments.ValueChanged, txtSingleTopicComment.ValueChanged
        Me.CheckReset = True
    End Sub

    Private Sub textBox_Enter(sender As Object, e As EventArgs) Handles txtName.Enter, txtEmail.Enter, txtPhone.Enter, txtAddress.Enter, txtComments.Enter, txtSingleTopicComment.Enter, txtSearchItems.Enter
        Me.CheckReset = True
    End Sub

#Region "Layout"

    ''' <summary>
    ''' Keeps the meeting grids sized to the panel.
    ''' </summary>
    Private Sub pnlMeetings_SizeChanged(sender As Object, e As System.EventArgs) Handles pnlMeetings.SizeChanged
        Me.ResizeMeetingGrids()
    End Sub

    Private Sub pnlSignupMessage_Resize(sender As Object, e As EventArgs) Handles pnlSignupMessage.Resize
        Me.CenterControls()
    End Sub

    Private Sub pnlSetupBack_Resize(sender As Object, e As EventArgs) Handles pnlSetupBack.Resize
        Me.CenterControls()
    End Sub

#End Region

#Region "Setup"


    ''' <summary>
    ''' Rebuilds the server list and keeps the earlier pick when its key is still present.
    ''' mIsRefreshingServerList stops cboServer_ValueChanged from switching servers while items are
    ''' cleared and re-added. Finally resets the flag and ends the update even on failure.
    ''' </summary>
    Private Sub RefreshServerList(servers As Dictionary(Of String, String))
        Try
            mIsRefreshingServerList = True
            cboServer.BeginUpdate()

            'Save the selected value so we can reselect it below
            Dim selectedValue As String = If(cboServer.SelectedItem Is Nothing, Nothing, DirectCast(cboServer.SelectedItem.DataValue, String))
            'Rebuild the list
            cboServer.Items.Clear()
            For Each pair In servers
                Dim k = pair.Key
                Dim v = pair.Value
                ' The key is stored as the item's data value and the value as its display text.
                ' Reselection compares against that data value.
                Dim addedItem = cboServer.Items.Add(k, v)
                ' Option Compare Text makes this match case-insensitive. With nothing previously
                ' selected, no item is selected here and the first item is chosen below.
                If selectedValue IsNot Nothing AndAlso k = selectedValue Then
                    'Reselect the value
                    cboServer.SelectedItem = addedItem
                End If
            Next

            'If Nothing is selected then select the first item
            If cboServer.SelectedItem Is Nothing AndAlso cboServer.Items.Count > 0 Then
                ' Reached when nothing was selected or the earlier selection is not in the new list.
                cboServer.SelectedIndex = 0
            End If

            'Make sure the servers are valid
            Validator.Validate(cboServer)
        Finally
            cboServer.EndUpdate()
            mIsRefreshingServerList = False
        End Try
    End Sub

    Private Sub cboServer_KeyUp(sender As Object, e As KeyEventArgs) Handles cboServer.KeyUp
        If e.KeyCode = Keys.Enter Then
            lblSetupMessage.Text = "Connecting..."
        End If
    End Sub

    ''' <summary>
    ''' Runs only for user changes. Meeting info for the current meeting is requested before the
    ''' switch, then the service changes to the chosen server.
    ''' </summary>
    Private Sub cboServer_ValueChanged(sender As Object, e As EventArgs) Handles cboServer.ValueChanged
        If Not mIsRefreshingServerList Then
            If cboServer.SelectedItem Is Nothing Then
                lblServerDescription.Text = String.Empty
            End If
            If mKioskPresentationService.CurrentMeeting IsNot Nothing Then
                mKioskPresentationService.TryGetMeetingInfo(mKioskPresentationService.CurrentMeeting)
            End If
            mKioskPresentationService.ChangeServers(CType(cboServer.Value, String))

            ' Loads items synchronously from the new server. On the setup page,
            ' OnSignupItemsReceived only re-enables the forward buttons, because its grid update
            ' needs the signup or selection tab.
            If mKioskPresentationService.CurrentMeeting IsNot Nothing AndAlso pgeSetup.Tab.Selected Then
                OnSignupItemsReceived(FetchSignupItemsSync(mKioskPresentationService.CurrentMeeting.Id))
            End If
        End If
    End Sub




#End Region

#Region "Navigation Buttons"

    ''' <summary>
    ''' Returning to the meeting list is not treated as activity, and the current meeting is
    ''' dropped.
    ''' </summary>
    Private Sub cmdMeetings_Click(sender As System.Object, e As System.EventArgs) Handles cmdMeetings.Click
        Me.CheckReset = False
        mKioskPresentationService.CurrentMeeting = Nothing
        SetPage(KioskPage.MeetingsSelection)
    End Sub

    ''' <summary>
    ''' Picks are captured before leaving so they survive the next item rebind.
    ''' </summary>
    Private Sub cmdBack_ItemSelection_Click(sender As System.Object, e As System.EventArgs) Handles cmdBack_ItemSelection.Click
        Me.CheckReset = True
        UpdateItemSelectionLookup()
        SetPage(KioskPage.Signup)
    End Sub

    Private Sub cmdBack_PositionAndComments_Click(sender As System.Object, e As System.EventArgs) Handles cmdBack_PositionAndComments.Click
        Me.CheckReset = True
        SetPage(KioskPage.ItemSelection)
    End Sub

    Private Sub cmdNext_Signup_Click(sender As System.Object, e As System.EventArgs) Handles cmdNext_Signup.Click
        Me.CheckReset = True
        ' Moves on only if every control in the center panel validates.
        If ValidateAll(False, pnlKioskCenter) Then
            SetPage(KioskPage.ItemSelection)
        End If

    End Sub

    Private Sub cmdSignup_NoItems_Click(sender As System.Object, e As System.EventArgs) Handles cmdSignup_NoItems.Click
        ' On failure the session stays marked active. On success CheckReset is cleared before
        ' signing up.
        If Not ValidateAll(False, pnlKioskCenter) Then
            Me.CheckReset = True
            Exit Sub
        End If
        Me.CheckReset = False
        cmdSignUp_Click(sender, e)
    End Sub

#End Region

#Region "Filters/Selections"

    Private Sub cmdClearFilter_Click(sender As Object, e As EventArgs) Handles cmdClearFilter.Click
        Me.CheckReset = True
        ClearFilter()
    End Sub

    Private Sub cmdClearSelection_Click(sender As Object, e As EventArgs) Handles cmdClearSelection.Click
        Me.CheckReset = True
        ClearItemSelection()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' CheckReset is cleared last because clearing each text box raises ValueChanged, which sets it
    ''' again.
    ''' </summary>
    Private Sub ClearContactInfo()
        txtName.Text = String.Empty
        txtEmail.Text = String.Empty
        txtPhone.Text = String.Empty
        txtAddress.Text = String.Empty
        txtComments.Text = String.Empty
        txtSingleTopicComment.Text = String.Empty
        Me.CheckReset = False
    End Sub

    ''' <summary>
    ''' Rebuilds the selection lookup, keyed by item ID, from checked rows that are not filtered
    ''' out. Picks on rows hidden by the search filter are therefore dropped. Existing models are
    ''' reused so their order and position choices survive. New ones start with neutral approve and
    ''' disapprove images, or the no-position image when the item cannot take a position.
    ''' </summary>
    Private Sub UpdateItemSelectionLookup()
        mSelectedItems = Me.gridItemSelection.Rows _
            .Where(Function(r) r.Cells("Selected").Value AndAlso Not r.IsFilteredOut) _
            .Select(Function(r)
                        Dim item As SpeakerSignupCreateItemDisplayModel = Nothing
                        Dim agendaOrItem = DirectCast(r.ListObject, AgendaOrMinutesItemDisplayModel)
                        'It is expensive to clear the selectedItem list each time because we lose the order of the list.
                        'Find any already created models so that we do not lose the order of the list.
                        If mSelectedItems IsNot Nothing Then
                            ' The whole lookup is scanned for each row. If several entries match,
                            ' the last one wins.
                            For Each m In mSelectedItems.Values
                                If m.CurrentAgendaOrItem.Item.ID = agendaOrItem.Item.ID Then
                                    item = m
                                End If
                            Next
                        End If
                        If agendaOrItem IsNot Nothing AndAlso item Is Nothing Then
                            'We haven't added it to the list yet, so just create a new item.
                            If agendaOrItem.CanHavePosition() Then
                                item = New SpeakerSignupCreateItemDisplayModel(agendaOrItem, mApproveImage_Neutral, mDisapproveImage_Neutral)
                            Else
                                item = New SpeakerSignupCreateItemDisplayModel(agendaOrItem, mNoPositionImage, mNoPositionImage)
                            End If
                        End If
                        Return item
                    End Function _
            ) _
            .ToDictionary(Function(i) i.CurrentAgendaOrItem.Item.ID)
        If mSelectedItems Is Nothing Then
            mSelectedItems = New Dictionary(Of Long, SpeakerSignupCreateItemDisplayModel)
        End If
    End Sub

    ''' <summary>
    ''' Contact fields, the filter and the item picks are cleared together.
    ''' </summary>
    Private Sub ClearAll()
        Me.ClearContactInfo()
        Me.ClearFilter()
        Me.ClearItemSelection()
    End Sub

    ''' <summary>
    ''' Goes to signup only when gotoMeetings is False, exactly one live meeting is known and the
    ''' current meeting has the live meeting's Id. For example, with two live meetings, or with
    ''' gotoMeetings = True, it always goes to meeting selection.
    ''' </summary>
    Private Sub StartOver(Optional gotoMeetings As Boolean = False)
        ClearAll()

        ' Stops the message page's 5-second auto-return.
        mMessageStartTime = Date.MaxValue

        If gotoMeetings = False AndAlso mAvailableLiveMeetings.Count = 1 AndAlso mKioskPresentationService.CurrentLiveMeeting IsNot Nothing AndAlso mKioskPresentationService.CurrentMeeting IsNot Nothing AndAlso mKioskPresentationService.CurrentMeeting.Id = mKioskPresentationService.CurrentLiveMeeting.Id Then
            SetPage(KioskPage.Signup)
        Else
            SetPage(KioskPage.MeetingsSelection)
        End If
    End Sub

    Private Sub ClearFilter()
        txtSearchItems.Text = String.Empty
        ' The count shown comes from mSelectedItemRows, not from mSelectedItems.
        lblNumItemsSelected.Text = String.Format("Topics selected: {0}", mSelectedItemRows.Count)
        cmdClearFilter.Tag = True
        cmdClearFilter.Enabled = False
    End Sub
#End Region


End Class

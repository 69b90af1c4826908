' Writes the minutes-item editor's control values back into the current item's rows and keeps the
' editor panels and layout in step with them. SaveEditorAll is the main entry point and runs the
' per-field savers in a fixed order, with the shared flags mfLoadingCurrentItem and
' mfSavingCurrentItem blocking saves while an item loads and blocking re-entry during a save. Each
' saver writes only when the control differs from the row, mirrors the change with
' CopyConsentValue, and then calls CheckStart, which may stamp a start time. Changing the vote
' result re-saves, toggles the next-meeting and vote-grid controls, refreshes the public hearing
' and legal notice panels, and resizes the editor. Option Compare Text makes every plain = and <>
' string comparison in this file case-insensitive.
Option Compare Text

Imports M2Common
Imports M2Common.CommonUtil
Imports M2Common.DB_1_0
Imports M2Common.DB_1_0.Extensions
Imports M2Common.Util
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports MinuteTraqMisc

Imports EBoardroom.Logic
Imports TallerioPlatformClient
Imports TallerioPlatformClient.DTO.MeetingServer
Imports ElteVia

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports VoteResultRoutings = M2Common.VoteResultRouting
Imports EncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus

Partial Public Class frmMinutes
  Inherits GarnoDor.Controls.Form
  Implements IEBVoteRefresher, IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop

#Region "Variable Declarations"

  ' The multiselected items.  Set to an empty array in no items selected.  Empty string if multiple object type selected.
  ' The WORKING PATH to the file. Sub files will be underneath it, and any changes need to be copied out of it after.

#End Region

#Region "Controls"

#End Region

#Region "Saving"

  ''' <summary>
  ''' Only resolution items get the panel. It shows when a hearing already exists, or when the
  ''' current vote result is successful and the resolution's category is set to create hearings. The
  ''' combo stays editable while no hearing exists or while CanEditPublicHearing allows it.
  ''' </summary>
  Private Sub RefreshMinutesItemPublicHearing()
    If Not mCurrentItem Is Nothing AndAlso mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
      Dim oResolution As ResolutionRow = dsMain.Resolution.FindByResolutionID(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
      Dim oPublicHearing As PublicHearingRow = GetCreatedPublicHearing(oResolution.ResolutionID)
      Dim oCurrentVoteResult As VoteResultRow = Main.Data.Cache.Util.GetVoteResult(AgendaItemWrapperUtil.AsMinutesItem(mCurrentItem))
      ' For example, an item with no hearing yet and a successful result, under a category that
      ' creates hearings, shows the panel with an empty combo, ready to pick a meeting.
      pnlPublicHearing.Visible = Not oPublicHearing Is Nothing OrElse (Not oCurrentVoteResult Is Nothing AndAlso oCurrentVoteResult.Successful AndAlso oResolution.ResolutionCategoryRow.CreatePublicHearing)
      If oPublicHearing Is Nothing Then
        cboPublicHearingMeetingID.Value = String.Empty
      Else
        cboPublicHearingMeetingID.Value = oPublicHearing.MeetingID
      End If
      cboPublicHearingMeetingID.Enabled = oPublicHearing Is Nothing OrElse CanEditPublicHearing(oPublicHearing)
      lblPublicHearingEdit.Enabled = Not oPublicHearing Is Nothing
      lblPublicHearingDelete.Enabled = CanEditPublicHearing(oPublicHearing)
    Else
      pnlPublicHearing.Visible = False
      cboPublicHearingMeetingID.Value = String.Empty
    End If
  End Sub

  ''' <summary>
  ''' Follows the public hearing refresh above. The panel shows for an existing notice, or for a
  ''' successful vote when the resolution's category has a legal notice type.
  ''' </summary>
  Friend Sub RefreshMinutesItemLegalNotice()
    If Not CurrentItem Is Nothing AndAlso CurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
      Dim oResolution As ResolutionRow = dsMain.Resolution.FindByResolutionID(AgendaItemWrapperUtil.ResolutionID(CurrentItem))
      Dim oLegalNotice As LegalNoticeRow = GetCreatedLegalNotice(oResolution.ResolutionID)
      Dim oCurrentVoteResult As VoteResultRow = Main.Data.Cache.Util.GetVoteResult(AgendaItemWrapperUtil.AsMinutesItem(mCurrentItem))
      pnlLegalNotice.Visible = Not oLegalNotice Is Nothing OrElse (Not oCurrentVoteResult Is Nothing AndAlso oCurrentVoteResult.Successful AndAlso Not oResolution.ResolutionCategoryRow.IsLegalNoticeTypeIDNull())
      If oLegalNotice Is Nothing Then
        txtLegalNoticePublish.Value = String.Empty
      Else
        txtLegalNoticePublish.Value = oLegalNotice.Publish
      End If
      txtLegalNoticePublish.Enabled = oLegalNotice Is Nothing OrElse CanEditLegalNotice(oLegalNotice)
      lblLegalNoticeEdit.Enabled = Not oLegalNotice Is Nothing
      lblLegalNoticeDelete.Enabled = CanEditLegalNotice(oLegalNotice)
    Else
      pnlLegalNotice.Visible = False
      txtLegalNoticePublish.Value = String.Empty
    End If
  End Sub

#End Region

#Region "Page Control"

  ''' <summary>
  ''' Sizes the details tab strip from the page height left after every visible header piece. It
  ''' picks a height for the selected tab, then clamps it between a per-tab minimum and 75% of the
  ''' space available.
  ''' </summary>
  Private Sub AutoSizeEditor()
    Dim lHeight As Integer
    Dim lAvailable As Integer
    Dim lMin As Integer = 50

    lAvailable = pgeMinutesItem.Height
    If pnlDetailsHeading.Visible Then lAvailable = lAvailable - pnlDetailsHeading.Height
    If lblDetailError.Visible Then lAvailable = lAvailable - lblDetailError.Height
    If lblMeetingCancelledAlert.Visible Then lAvailable = lAvailable - lblMeetingCancelledAlert.Height
    If pnlItemTitle.Visible Then lAvailable = lAvailable - pnlItemTitle.Height
    If splitVote.Visible Then lAvailable = lAvailable - splitVote.Height
    ' Assigning a Double to an Integer rounds it, so 401 available pixels give a maximum of 301.
    Dim lMax As Integer = lAvailable * 0.75

    If pgeAttendance.Tab.Selected Then
      lMin = 148
      lHeight = lAvailable * 0.75
    ElseIf pgeStatement.Tab.Selected Then
      ' The link height plus twice its top offset leaves equal space above and below the link.
      ' Because the minimum equals this height, only the 75% cap can change it.
      lHeight = lnkMakeMotion.Height + (lnkMakeMotion.Top * 2)
      lMin = lHeight
    Else
      If gridMinutesItemVote.Visible Then
        ' A 22-pixel header plus 21 pixels per visible row, so 3 rows give 85. The minimum of 120
        ' set below still raises small grids, so rows start adding height only from 5 rows, which
        ' gives 127.
        lHeight = 22 + (gridMinutesItemVote.Rows.VisibleRowCount * 21)

        If lHeight < 50 Then lHeight = 50
      ElseIf cboNextMeetingID.Visible Then
        lHeight = 112
      Else
        lHeight = 70
      End If
      lMin = 120
      ' Places the work-items link 8 pixels under whichever dropdown is the lowest one visible.
      If cboNextMeetingID.Visible Then
        lnkEditWorkItems.Top = cboNextMeetingID.Bottom + 8
      Else
        lnkEditWorkItems.Top = cboVoteResultID.Bottom + 8
      End If
      If pnlLegalNotice.Visible Then lHeight += pnlLegalNotice.Height
      If pnlPublicHearing.Visible Then lHeight += pnlPublicHearing.Height
    End If
    ' When the minimum exceeds the cap, as on a short form, the minimum wins because the ElseIf is
    ' skipped.
    If lHeight < lMin Then
      lHeight = lMin
    ElseIf lHeight > lMax Then
      lHeight = lMax
    End If
    tabItemDetails.Height = lHeight
    If pnlVoteResult.Visible Then
      Dim lVoteWidth As Integer

      ' The result panel gets half of the width left after the VoteID and VoterRoleID columns. For
      ' example, 600 - (150 + 100) gives 175, and each ComboTextBox inside it is then 165 wide.
      lVoteWidth = pnlVote.Width - (gridMinutesItemVote.DisplayLayout.Bands(0).Columns("VoteID").Width + gridMinutesItemVote.DisplayLayout.Bands(0).Columns("VoterRoleID").Width)
      If lVoteWidth > 0 Then pnlVoteResult.Width = lVoteWidth / 2
      For Each oControl As Control In pnlVoteResult.Controls
        If TypeOf oControl Is ComboTextBox Then
          oControl.Width = pnlVoteResult.Width - 10
        End If
      Next
    End If
  End Sub

  Private Sub cboVoteResultID_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboVoteResultID.ValueChanged
    If Not mCurrentItem Is Nothing Then
      ' Saving first puts the newly picked result on the row before the next-meeting dropdown and
      ' the grid visibility are worked out from it.
      SaveEditorVoteResult()
      Dim oSelectedVoteResult As VoteResultRow = Main.Data.Cache.Util.GetVoteResult(ToInt(cboVoteResultID.SelectedValueLong))
      ' The next-meeting controls show only for a result that reroutes the item.
      lblNextMeetingID.Visible = (Not oSelectedVoteResult Is Nothing AndAlso oSelectedVoteResult.VoteResultRoutingID <> VoteResultRoutings.NoRerouting)
      cboNextMeetingID.Visible = lblNextMeetingID.Visible
      RefreshNextMeetingDropDown(CurrentItemAsMinutesItem, True)
      gridMinutesItemVote.Visible = gridMinutesItemVote.Rows.VisibleRowCount > 0 OrElse (Not oSelectedVoteResult Is Nothing AndAlso oSelectedVoteResult.RequireVoteInfo)
      ' While an item is loading, only visibility changes here. No records are filled, no prompt
      ' appears and the save chain does not run.
      If Not mfLoadingCurrentItem Then
        If cboVoteResultID.SelectedValueLong > 0 AndAlso Not oSelectedVoteResult Is Nothing Then
          ' Vote records are filled when the result needs them and the grid is empty. When the
          ' result doesn't need them but rows exist, deletion is offered, except during e-voting.
          If gridMinutesItemVote.Rows.VisibleRowCount <= 0 AndAlso oSelectedVoteResult.RequireVoteInfo Then
            FillVoteRecords(CurrentItemAsMinutesItem)
          ElseIf gridMinutesItemVote.Rows.VisibleRowCount > 0 AndAlso Not oSelectedVoteResult.RequireVoteInfo AndAlso Not IsEVoting Then
            If MsgBox("This Vote result does not require Vote records but there are some present." & vbCrLf & "Would you like to delete them?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Vote Records?") = vbYes Then
              VoteClear(CurrentItemAsMinutesItem, False)
              gridMinutesItemVote.Visible = gridMinutesItemVote.Rows.VisibleRowCount > 0 OrElse (Not oSelectedVoteResult Is Nothing AndAlso oSelectedVoteResult.RequireVoteInfo)
            End If
          End If
        End If
        ' The panels are refreshed before AutoSizeEditor because it reads their visibility and
        ' heights.
        CheckStart()
        SaveEditorVoteResult()
        RefreshMinutesItemPublicHearing()
        RefreshMinutesItemLegalNotice()
        RefreshDetailError(False)
        AutoSizeEditor()
        RefreshWorkItemAddLink()
        RefreshEBVoteFromUIChange()

      End If
    End If
  End Sub

  Private Sub RefreshEBVoteFromUIChange()
    'When we change stuff like the VoteResults dropdown, the grid needs to be refreshed to fill in any new votes
    If moEBServer IsNot Nothing Then
      'If we aren't voting
      If moEBClient.IsVoting = False Then
        Dim oVoteInfo As EBVoteInfo
        oVoteInfo = EBCopyVoteFromDataset()
        EBOnVoteChanged(oVoteInfo)
      End If
    End If
  End Sub

  ''' <summary> Save the info from the current editor. </summary>
  Private Sub SaveEditorAll(Optional ByVal setStartTime As Boolean = True)
    ' sometimes when the tab changes outside of click, this routine is called inside of
    ' changes to the minutes items.  If this is the case, the row could be deleted and the
    ' findry will present a round hole / square peg situation whose underlying row structure
    ' will assert.   So, we will avoid this call if the line has been deleted.
    If Not CurrentItemAsMinutesItem Is Nothing AndAlso Not mfLoadingCurrentItem AndAlso
       CurrentItemAsMinutesItem.RowState <> DataRowState.Deleted AndAlso
       CurrentItemAsMinutesItem.RowState <> DataRowState.Detached AndAlso
       Not mfSavingCurrentItem Then
      Try
        ' The flag is set before any saver runs, because savers can raise events that call back
        ' into this method. The Finally block clears both flags even if a saver throws.
        mfSavingCurrentItem = True
        mfDisableTreeRefreshes = True
        SaveEditorTitle(setStartTime)
        ' The vote result must be saved before the next meeting, because SaveEditorNextMeeting
        ' looks up the routing from the vote result on the row.
        SaveEditorVoteResult(setStartTime)
        SaveEditorNextMeeting(setStartTime)
        ' Commits pending grid edits so that ValidateItem sees them.
        gridMinutesItemVote.UpdateData()
        SaveEditorDuration(setStartTime)
        SaveEditorStart()
        SaveEditorComments(setStartTime)
        ValidateItem(CurrentItemAsMinutesItem, False, Nothing)
        ' Tree refreshes are turned back on before UpdateTreeItem, so that call can redraw the
        ' item's text.
        mfDisableTreeRefreshes = False
        ' Causes the tree to refresh the text for display based on the edits we just made.
        UpdateTreeItem(CurrentItemAsMinutesItem, False)
      Finally
        mfSavingCurrentItem = False
        mfDisableTreeRefreshes = False
      End Try
    ElseIf CurrentItemAsMinutesItem Is Nothing Then
      SaveEditorComments(setStartTime) ' an item that is no row (a speaker's under its item): its comments
    End If
  End Sub

  ''' <summary>
  ''' Resolution titles go through ResolutionUpdateTitle with trimmed text. For other items an empty
  ''' box nulls Title, and speaker and ad hoc items also copy the title to the signup row and the
  ''' outline view.
  ''' </summary>
  Private Sub SaveEditorTitle(Optional ByVal setStartTime As Boolean = True)
    Dim lType As MinuteTraqMisc.Enums.MinutesItemType
    Dim fSpeakerRefresh As Boolean

    If Not mCurrentItem Is Nothing AndAlso Not mfLoadingCurrentItem AndAlso Not txtTitle.ReadOnly Then
      If mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
        ResolutionUpdateTitle(txtTitle.Text.Trim, CurrentItemAsMinutesItem)
      Else
        If txtTitle.IsEmpty Then
          If Not CurrentItemAsMinutesItem.IsTitleNull Then
            CurrentItemAsMinutesItem.SetTitleNull()
          End If
        Else
          lType = mCurrentItem.ItemType
          If lType = MinuteTraqMisc.Enums.MinutesItemType.Speaker OrElse lType = MinuteTraqMisc.Enums.MinutesItemType.AdHoc Then
            Dim sTitle As String = txtTitle.Text
            Dim oSpeakerSignupRow As SpeakerSignupRow

            ' This compare, like the = tests below under Option Compare Text, ignores case. An
            ' edit that only changes case is still stored, but it does not by itself trigger
            ' RefreshTreeForSpeakers.
            If Not String.Equals(mCurrentItem.OverrideTitle, sTitle, StringComparison.InvariantCultureIgnoreCase) Then
              fSpeakerRefresh = True
            End If
            mCurrentItem.OverrideTitle = sTitle
            If mCurrentItem.ChildType = MinuteTraqMisc.Enums.M2Table.SpeakerSignup Then
              oSpeakerSignupRow = dsMain.SpeakerSignup.FindBySpeakerSignupID(ToInt(mCurrentItem.Child.ID))
              If Not oSpeakerSignupRow Is Nothing AndAlso Not String.Equals(oSpeakerSignupRow.Name, sTitle, StringComparison.InvariantCultureIgnoreCase) Then
                fSpeakerRefresh = True
              End If
              If Not oSpeakerSignupRow Is Nothing Then oSpeakerSignupRow.Name = sTitle
              Dim oSpeakerOutline As ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView = mSpeakerSignupHandler.SpeakerCollection.FindByID(ToInt(mCurrentItem.Child.ID))
              If Not oSpeakerOutline Is Nothing Then
                If Not oSpeakerOutline.ContactInfo.Name = sTitle Then
                  fSpeakerRefresh = True
                End If
                oSpeakerOutline.ContactInfo.Name = sTitle
              End If
            End If
            If Not txtTitle.Text = sTitle Then fSpeakerRefresh = True
            txtTitle.Text = sTitle
            If fSpeakerRefresh Then RefreshTreeForSpeakers()
          Else
            ' Unlike the speaker branch, this compare is case-sensitive, so an edit that only
            ' changes case does update the override title.
            If CurrentItemAsMinutesItem.IsTitleNull OrElse Not mCurrentItem.OverrideTitle.Equals(txtTitle.Text, StringComparison.InvariantCulture) Then
              mCurrentItem.OverrideTitle = txtTitle.Text
            End If
          End If
          ' Runs after every non-empty title save, even when nothing changed.
          CheckStart(setStartTime)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' The combo's value is stored only when the item requires a vote and the combo has a value;
  ''' otherwise VoteResultID is cleared. A number is assigned only after a new result is written.
  ''' </summary>
  Private Sub SaveEditorVoteResult(Optional ByVal setStartTime As Boolean = True)
    If Not CurrentItem Is Nothing AndAlso Not mfLoadingCurrentItem Then
      If Main.Data.MinutesItemVoteRequired(CurrentItemAsMinutesItem, Nothing) AndAlso Not cboVoteResultID.IsEmpty Then
        If CurrentItemAsMinutesItem.IsVoteResultIDNull OrElse CurrentItemAsMinutesItem.VoteResultID <> cboVoteResultID.SelectedValueLong Then
          CurrentItemAsMinutesItem.VoteResultID = cboVoteResultID.SelectedValueLong
          CopyConsentValue("VoteResultID")
          NumberingHelper.AssignNumberIfNeeded(CurrentItemAsMinutesItem, True)
          CheckStart(setStartTime)
        End If
      Else
        If Not CurrentItemAsMinutesItem.IsVoteResultIDNull Then
          CurrentItemAsMinutesItem.SetVoteResultIDNull()
          CopyConsentValue("VoteResultID")
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' The stored next meeting and any pending referral work items are dropped when there is no
  ''' result, no rerouting, or no selected meeting.
  ''' </summary>
  Private Sub SaveEditorNextMeeting(Optional ByVal setStartTime As Boolean = True)
    If Not mCurrentItem Is Nothing AndAlso Not mfLoadingCurrentItem Then
      Dim oVoteResultRow As VoteResultRow = Main.Data.Cache.Util.GetVoteResult(CurrentItemAsMinutesItem)

      If oVoteResultRow Is Nothing OrElse
         oVoteResultRow.VoteResultRoutingID = VoteResultRoutings.NoRerouting OrElse
         cboNextMeetingID.IsEmpty Then
        If Not CurrentItemAsMinutesItem.IsNextMeetingIDNull Then
          CurrentItemAsMinutesItem.SetNextMeetingIDNull()
          CopyConsentValue("NextMeetingID")
        End If
        DeletePendingReferralWorkItems()
      Else
        If CurrentItemAsMinutesItem.IsNextMeetingIDNull OrElse
           CurrentItemAsMinutesItem.NextMeetingID <> cboNextMeetingID.SelectedValueLong Then
          ' Only MeetingNumber routing stores the meeting on the row. Other routings keep the
          ' column null and create referral work items for all selected items, targeting the
          ' chosen meeting.
          If oVoteResultRow.VoteResultRoutingID = VoteResultRoutings.MeetingNumber Then
            CurrentItemAsMinutesItem.NextMeetingID = cboNextMeetingID.SelectedValueLong
          Else
            If cboNextMeetingID.SelectedValueLong <> 0 Then
              ' Because the column stays null for these routings, the null test above holds on
              ' every save, so this branch runs on each call that has a selected meeting.
              CurrentItemAsMinutesItem.SetNextMeetingIDNull()
              CreateReferralWorkItems(mCurrentItems, cboNextMeetingID.SelectedValueLong)
            End If
          End If
          CopyConsentValue("NextMeetingID")
          CheckStart(setStartTime)
        End If
      End If
    End If
  End Sub

  Private Sub SaveEditorStart()
    If Not mCurrentItem Is Nothing AndAlso Not mfLoadingCurrentItem Then
      Dim lDate As Date

      If Not txtStart.IsEmpty Then
        ' A value with a year before 1900 is taken as a time only and placed on the meeting's
        ' date, so a bare 14:30 becomes 14:30 on the meeting day.
        If txtStart.ValueDateTime.Year < 1900 Then
          lDate = DateTimeMerge(moMeeting.MeetingDate, txtStart.ValueDateTime)
        Else
          lDate = txtStart.ValueDateTime
        End If
      End If

      If IsValidDate(lDate) Then
        If (Not mCurrentItem.StartTime.HasValue OrElse mCurrentItem.StartTime.Value <> lDate) Then
          mCurrentItem.StartTime = lDate
          CopyConsentValue("Start")
        End If
        ' The media index is recalculated on every save with a valid date, even when the start is
        ' unchanged.
        mTimeGridHelper.CalcMediaIndex(mCurrentItem)
      ElseIf mCurrentItem.StartTime.HasValue Then
        mCurrentItem.StartTime = Nothing
        CopyConsentValue("Start")
      End If
    End If
  End Sub

  Private Sub SaveEditorDuration(Optional ByVal setStartTime As Boolean = True)
    If Not mCurrentItem Is Nothing AndAlso Not mfLoadingCurrentItem AndAlso Not txtDuration.ReadOnly Then
      Dim lSecs As Integer

      ' An empty, zero or negative box clears the duration.
      If txtDuration.IsEmpty OrElse txtDuration.ValueInt32 <= 0 Then
        If mCurrentItem.Duration.HasValue Then
          mCurrentItem.Duration = Nothing
          CopyConsentValue("Duration")
        End If
      Else
        ' The box holds minutes and the row holds seconds, so 5 is stored as 300.
        lSecs = txtDuration.ValueInt32 * 60
        If Not mCurrentItem.Duration.HasValue OrElse (mCurrentItem.Duration.Value <> lSecs) Then
          mCurrentItem.Duration = lSecs
          CopyConsentValue("Duration")
          CheckStart(setStartTime)
        End If
      End If
    End If
  End Sub

  Private Sub SaveEditorComments(Optional ByVal setStartTime As Boolean = True)
    If Not mCurrentItem Is Nothing AndAlso Not mfLoadingCurrentItem Then
      ' Comments are saved to the working path only when the fragment changed. While the fragment
      ' is being edited in Word, ClerkComments is left as it is and CheckStart does not run.
      If fragComments.HasChanges Then
        fragComments.SaveFile(msCurrentItemWorkPath)
        If fragComments.IsEmpty Then
          CurrentItem.ClerkComments = Nothing
        ElseIf Not fragComments.IsEditingInWord Then
          CurrentItem.ClerkComments = fragComments.ToDataFile(CType(CurrentItem.ClerkCommentsDataFileType, DataFileType))
          CheckStart(setStartTime)
        End If
      Else
        ' With no changes, a file format left on the row without file data is cleared.
        If CurrentItemAsMinutesItem IsNot Nothing AndAlso Not CurrentItemAsMinutesItem.IsFileFormatNull AndAlso CurrentItemAsMinutesItem.IsFileDataNull Then CurrentItemAsMinutesItem.SetFileFormatNull() ' a row's (not a speaker's under its item)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Saves only when asked and an item is open; the current item is cleared either way.
  ''' </summary>
  Private Sub CloseEditor(ByVal bSave As Boolean)
    If bSave AndAlso Not mCurrentItem Is Nothing Then
      SaveEditorAll()
    End If
    mCurrentItem = Nothing
    mCurrentItem = Nothing
  End Sub

  Private ReadOnly Property IsEditorOpen() As Boolean
    Get
      Return (pgeMinutesItem.Tab.Selected)
    End Get
  End Property

#End Region

#Region " Helper Functions for opening new tabs "

  Private Sub SetupTab(ByVal TabKey As String, ByVal ImageName As String, ByVal Heading As String, ByVal Subject As String)
    ' A null image name shows the tile's default image. The error label and the grid toolbar are
    ' refreshed for the newly selected tab.
    tabDetails.Tabs(TabKey).Selected = True
    If ImageName Is Nothing Then
      pbDetailsTile.Image = pbDetailsTile.DefaultImage
    Else
      pbDetailsTile.Image = MTCUtil.StandardUtil.GetEmbeddedImage(ImageName)
    End If
    lblDetailsTitle.Text = Heading
    lblDetailsSubject.Text = Subject
    RefreshDetailError(False)
    RefreshChangeGridToolbar()
  End Sub

  Private Sub RefreshDetailError(ByVal Revalidate As Boolean)
    Dim lError As String = String.Empty
    Dim oMinutesItem As MinutesItemRow

    ' The error shown comes from the selected item's RowError, revalidated first only when asked.
    oMinutesItem = AgendaItemWrapperUtil.AsMinutesItem(GetSelectedItem)
    If Not oMinutesItem Is Nothing Then
      If Revalidate Then ValidateItem(oMinutesItem, True, Nothing)
      lError = oMinutesItem.RowError
    End If
    ' The first character is dropped from the shown text, but the full string goes to
    ' GetErrorColor. An error of one character or less clears the label.
    If Not lError Is Nothing AndAlso lError.Length > 1 Then
      lblDetailError.Text = lError.Substring(1)
      lblDetailError.Appearance.ForeColor = GetErrorColor(lError)
    Else
      lblDetailError.Text = String.Empty
    End If
  End Sub

#End Region

  Private Sub CheckStart(Optional ByVal setStartTime As Boolean = True)
    ' Runs only while the start box is empty, and never while the encoder is stopped, stopping
    ' or waiting on the streaming server. A missing encoder does not block it.
    If IsNullOrEmptyOrWhitespace(txtStart.Text) Then
      If MeetingEncoder Is Nothing OrElse Not EqualsAny(MeetingEncoder.Status, EncoderStatus.Stopped, EncoderStatus.StoppedPending, EncoderStatus.StreamingServerNotReady) Then
        ' With setStartTime False no time is stamped, but the row save and the platform status
        ' check below still run.
        If setStartTime Then
          ' Platform integration and G3 encoders take the local clock; other encoders take
          ' TimeSyncManager's time.
          If Main.App.TallerioPlatformIntegrationEnabled Then
            txtStart.Value = Date.Now
          ElseIf Main.App.EncoderRemoteControl.CurrentEncoder.IsG3Encoder Then
            txtStart.Value = Date.Now
          Else
            txtStart.Value = TimeSyncManager.GetCurrentLocalTime()
          End If
        End If
        ' Writes the stamped time to the row. If the boxes are emptied below, the row keeps this
        ' start until the next SaveEditorStart finds the box empty and clears it.
        SaveEditorStart()
        CopyConsentValue("Start")
        If Main.App.TallerioPlatformIntegrationEnabled Then
          ' Connects before the status call, which needs the synced event's GUID.
          ConnectGPClient() 'make sure we are connected
          Try
            'Get Status of the Encoder
            Dim oGPEncoderstatus As GPEncoderStatus = moGPClient.GetEncoderStatusAPI(moSyncedEvent.EventSyncDetails.GUID)
            ' On the Tallerio platform, the boxes are emptied unless the encoder reports
            ' Recording. Any exception from the status call is ignored.
            If oGPEncoderstatus.EncoderStatus <> GPEncoderStatus.EncoderState.Recording Then
              txtStart.Value = String.Empty
              txtDuration.Text = String.Empty
            End If
          Catch ex As Exception
          End Try
        End If
      End If
    End If
  End Sub

#Region "Agenda item "
  ''' <summary>
  ''' Creates an agenda item for the given minutes item and saves it.
  ''' </summary>
  Function SaveNewAgendaItem(oMinutesItem As M2Common.DB_1_0.MinutesItemRow, Optional ByVal oAgendaItemParent As M2Common.DB_1_0.AgendaItemRow = Nothing)
    ' Builds the agenda item in a fresh dataset, not in dsMain. With a parent it joins the
    ' parent's agenda under that item; without one it is placed at the top of the agenda whose
    ' MeetingID matches the minutes' meeting.
    Dim AI_DB As New M2Common.DB
    If Not oMinutesItem Is Nothing Then
      Dim oAgendaItemRow = AI_DB.AgendaItem.NewAgendaItemRow
      If oAgendaItemParent IsNot Nothing Then
        ' A parent with an empty ID leaves both AgendaID and ParentItemID unset.
        If NotNullOrEmpty(oAgendaItemParent.AgendaItemID) Then
          oAgendaItemRow.AgendaID = oAgendaItemParent.AgendaID
          oAgendaItemRow.ParentItemID = oAgendaItemParent.AgendaItemID
        End If
      Else
        Dim oAgendaRow As AgendaRow
        oAgendaRow = FindRow(dsMain.Agenda, "MeetingID=" & oMinutesItem.MinutesRow.MeetingID)
        oAgendaItemRow.AgendaID = oAgendaRow.AgendaID
      End If
      ' Type, title and number are copied from the minutes item, and the new row starts expanded,
      ' at Sort 1, with the default speaker signup policy.
      oAgendaItemRow.MinutesItemTypeID = oMinutesItem.MinutesItemTypeID
      oAgendaItemRow.Title = oMinutesItem.Title
      oAgendaItemRow.ContinuousNumbering = True
      oAgendaItemRow.GUIExpanded = True
      oAgendaItemRow.ItemNum = oMinutesItem.ItemNum
      oAgendaItemRow.Sort = 1
      oAgendaItemRow.SetSpeakerSignupPolicy(MinuteTraqMisc.Enums.SpeakerSignupPolicy.Default)
      AI_DB.AgendaItem.AddAgendaItemRow(oAgendaItemRow)
      ' The returned dataset's first agenda item is what the function returns.
      dsReturn = Main.Data.AgendaUpdate(AI_DB, False)
    Else
      MsgBox("Error in saving MinutesItem and Agenda Item")
      Return Nothing
    End If
    Return dsReturn.AgendaItem(0)
  End Function
#End Region

End Class

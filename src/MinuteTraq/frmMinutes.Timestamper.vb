' Part of the minutes form. It sends a timestamp for a minutes item to the Tallerio service: first
' it finds or creates the matching agenda item, then it measures seconds from the meeting event
' start, posts the entry and saves the record. It also seeds vote rows for an item from voting
' attendees and sponsors. It creates, edits and deletes the public hearing and legal notice rows
' that a resolution item originates, all kept in dsMain. It runs a foot pedal that drives the
' media viewer during transcription, releases form state in Dispose, and chooses between the live
' encoder or recording and the form's cached ones.
#Region " Imports "

Imports System.Drawing
Imports System.Threading.Thread
Imports System.IO
Imports System.ComponentModel
Imports System.Text

Imports ri = M2Common.RelativityInterop
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.RemoteClient
Imports ElteVia.ViewModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.MediaEncoderModels
Imports ElteVia.PresentationModels.TranscriptModels
Imports DigitalBoardroomProtocol
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinGrid
Imports M2Common.DB_1_0
Imports Keyoti.RapidSpell
Imports MinuteTraqDataClient

#End Region

Partial Public Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop


#Region " Tallerio Timestamper "

    ''' <summary>
    ''' This is what the GP time stamp should look like when the item is saved. 
    ''' </summary>    
    Private Sub GPTimestampSyn(ByVal gpTMinutesItem As MinutesItemRow, Optional gpTAgendaItem As AgendaItemRow = Nothing, Optional gpTAgendaItemParent As AgendaItemRow = Nothing)
        ' Nothing happens unless an item is passed and the form's current item is not empty. The
        ' timestamp's name and the stored media position are taken from CurrentItemAsMinutesItem,
        ' not from gpTMinutesItem.
        If gpTMinutesItem IsNot Nothing Then
            If mCurrentItem.IsEmpty Then
                Return
            End If
            Try
                Dim oAgendaItem As AgendaItemRow

                ' Handle AgendaItem
                ConnectGPClient()

                ' dsReturn is a field. UpdatedAgendaItemFromMinutesItem filters
                ' dsReturn.AgendaItem and the grandparent lookup below reads dsReturn.MinutesItem,
                ' so the agenda and the minutes are loaded into it before either runs.
                dsReturn = Main.Data.AgendaGet(0, gpTMinutesItem.MinutesRow.MeetingID)
                dsReturn.Merge(Main.Data.MinutesGet(0, gpTMinutesItem.MinutesRow.MeetingID))

                ' The agenda item is chosen in this order: the one the caller passed, a match
                ' found in the freshly loaded dsReturn, and then the cache lookup.
                If gpTAgendaItem IsNot Nothing Then
                    oAgendaItem = gpTAgendaItem
                ElseIf dsReturn IsNot Nothing Then
                    oAgendaItem = UpdatedAgendaItemFromMinutesItem(gpTMinutesItem)
                Else
                    oAgendaItem = Main.Data.Cache.Util.GetAgendaItemFromMinutesItem(gpTMinutesItem)
                End If

                ' With no matching agenda item, new ones are saved for this item and for up to two
                ' ancestors. The parent's agenda item is reused if it can be matched; otherwise it
                ' is created, under a newly created grandparent when the parent itself has a
                ' parent. The parent row is read from dsMain and the grandparent row from
                ' dsReturn.
                If oAgendaItem Is Nothing Then
                    If gpTMinutesItem.IsParentItemIDNull Then
                        oAgendaItem = SaveNewAgendaItem(gpTMinutesItem, Nothing)
                    Else
                        Dim oParentMinutesItem As MinutesItemRow = FindRow(dsMain.MinutesItem, "MinutesItemID=" & gpTMinutesItem.ParentItemID)
                        Dim oUpdatedParentAgendaItem As AgendaItemRow = UpdatedAgendaItemFromMinutesItem(oParentMinutesItem)
                        If oUpdatedParentAgendaItem IsNot Nothing Then
                            oAgendaItem = SaveNewAgendaItem(gpTMinutesItem, oUpdatedParentAgendaItem)
                            ' The parent is recorded here so the timestamp can use its UID below
                            ' without another table lookup.
                            gpTAgendaItemParent = oUpdatedParentAgendaItem
                        Else
                            Dim oAgendaItemGrandparent As AgendaItemRow
                            If Not oParentMinutesItem.IsParentItemIDNull Then
                                Dim oGrandparentMinutesItem As MinutesItemRow = FindRow(dsReturn.MinutesItem, "MinutesItemID=" & oParentMinutesItem.ParentItemID)
                                oAgendaItemGrandparent = SaveNewAgendaItem(oGrandparentMinutesItem, Nothing)
                                oUpdatedParentAgendaItem = SaveNewAgendaItem(oParentMinutesItem, oAgendaItemGrandparent)
                            Else
                                oUpdatedParentAgendaItem = SaveNewAgendaItem(oParentMinutesItem, Nothing)
                            End If
                            oAgendaItem = SaveNewAgendaItem(gpTMinutesItem, oUpdatedParentAgendaItem)
                            gpTAgendaItemParent = oUpdatedParentAgendaItem
                        End If
                    End If
                End If

                ' Handle TimeStamp
                moGPIntegration = New TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
                moGPMedia = New MediaPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)

                Dim view As MediaRecordingView = Me.moGPMedia.GetRecordingView(Me.moRecord.MeetingID)
                ' Seconds elapsed from the meeting event start to the current agency time. For
                ' example, a start of 10:00:00 and a current time of 10:02:05.4 give 125.4.
                Dim currentTime As Decimal = CType(M2Common.Util.CAgencyTime(DateTime.Now, True).Subtract(CDate(view.MtgEvtStart)).TotalSeconds, Decimal)

                ' Find Current RemoteClipUID
                Dim oRemoteClipUIDs As ElteVia.Models.PresentationModels.TallerioModels.MeetingSyncUpdateModel = moGPIntegration.GetRemoteClipUid(moRecord.MeetingID)
                Dim strRemoteClipUid As String = oRemoteClipUIDs.RemoteClipUId

                ' The timestamp is only sent when the service reports a remote clip UID and a
                ' recording view exists.
                If strRemoteClipUid IsNot Nothing AndAlso view IsNot Nothing Then
                    timestamp = New TallerioPlatformClient.Models.TimeStamp
                    timestamp.id = ""
                    timestamp.uid = oAgendaItem.AgendaItemUID

                    ' A top-level agenda item gets an empty parentuid. A child item uses the
                    ' parent found above, or else searches the agenda item's own table for its
                    ' parent ID.
                    If Not oAgendaItem.IsParentItemIDNull Then
                        If gpTAgendaItemParent IsNot Nothing Then
                            timestamp.parentuid = gpTAgendaItemParent.AgendaItemUID
                        Else
                            ' We don't have a parent UID, MUST get it from DB.
                            Dim sQuery As String = "AgendaItemID = " & oAgendaItem.ParentItemID
                            Dim oParentAgenItem As AgendaItemRow
                            ' When several rows match, the last one wins.
                            For Each parentAgendItem As AgendaItemRow In oAgendaItem.Table.Select(sQuery)
                                oParentAgenItem = parentAgendItem
                            Next
                            timestamp.parentuid = oParentAgenItem.AgendaItemUID
                        End If
                    Else
                        timestamp.parentuid = ""
                    End If

                    timestamp.sourceuid = moSyncedEvent.EventSyncDetails.GUID
                    ' Convert.ToInt32 rounds a Decimal to the nearest whole number, with halves
                    ' going to the even number, so 125.4 becomes 125 and 124.5 becomes 124.
                    ' MediaPosition below keeps the unrounded value.
                    timestamp.entrytime = Convert.ToInt32(currentTime)

                    Dim title1 As String = Main.Data.Cache.Util.GetItemTitle(Me.CurrentItemAsMinutesItem, False, True, True)
                    timestamp.name = title1

                    timestamp.visibility = "Public"
                    timestamp.type = "agenda"

                    ' The entry is posted before the local save, so a failure in SaveRecord leaves
                    ' the remote timestamp in place. Any exception in the Try ends the method
                    ' without a message.
                    moGPClient.EventTiemStamp(timestamp, strRemoteClipUid)
                    CurrentItemAsMinutesItem.MediaPosition = currentTime
                    SaveRecord(False)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Matches a minutes item to its agenda item in dsReturn, which must already be loaded. The
    ''' filter always includes the meeting's agenda and the item type, plus one key taken in
    ''' priority order: resolution, attachment, communication, public hearing, then title. For
    ''' example, resolution 42 of type 10 in agenda 7 gives "AgendaID = 7 AND MinutesItemTypeID=10
    ''' AND ResolutionID = 42".
    ''' </summary>
    Public Function UpdatedAgendaItemFromMinutesItem(ByVal oMinutesItem As MinutesItemRow) As AgendaItemRow
        OpenRecord(oMinutesItem.MinutesID, oMinutesItem.MinutesRow.MeetingID)
        If oMinutesItem.MinutesRow IsNot Nothing Then
            Dim oAgenda As AgendaRow = FindRow(dsMain.Agenda, "MeetingID=" & oMinutesItem.MinutesRow.MeetingID)
            ' A meeting with no agenda row in dsMain has nothing to match against.
            If oAgenda Is Nothing Then Return Nothing
            Dim sFilter As String = String.Format("AgendaID = {0} AND MinutesItemTypeID={1}", oAgenda.AgendaID, oMinutesItem.MinutesItemTypeID)
            If Not oMinutesItem.IsResolutionIDNull Then
                sFilter &= " AND ResolutionID = " & oMinutesItem.ResolutionID
            ElseIf Not oMinutesItem.IsAttachmentIDNull Then
                sFilter &= " AND AttachmentID = " & oMinutesItem.AttachmentID
            ElseIf Not oMinutesItem.IsCommunicationIDNull Then
                sFilter &= " AND CommunicationID = " & oMinutesItem.CommunicationID
            ElseIf Not oMinutesItem.IsPublicHearingIDNull Then
                sFilter &= " AND PublicHearingID = " & oMinutesItem.PublicHearingID
            ElseIf oMinutesItem.IsTitleNull Then
                sFilter &= " AND Title is NULL"
            Else
                sFilter &= " AND Title = " & M2Common.Util.Quote(oMinutesItem.Title)
            End If
            ' Exactly one match is returned at once. Otherwise the parent chain is used to choose
            ' among several matches, or to look the item up by number when none match.
            Dim oAgendaItems As AgendaItemRow() = dsReturn.AgendaItem.Select(sFilter)
            Dim sParentFilter As String
            If oAgendaItems.Length = 1 Then
                Return oAgendaItems(0)
            Else
                If oMinutesItem.IsParentItemIDNull Then
                    sParentFilter = " AND ParentItemID IS NULL"
                Else
                    ' Resolves the parent's agenda item recursively, one level at a time up the
                    ' chain. If the parent cannot be matched, sParentFilter stays Nothing and adds
                    ' nothing to the filter.
                    Dim oUpdatedParent As AgendaItemRow = UpdatedAgendaItemFromMinutesItem(oMinutesItem.MinutesItemRowParent)
                    If oUpdatedParent IsNot Nothing Then
                        sParentFilter = " AND ParentItemID=" & oUpdatedParent.AgendaItemID
                    End If
                End If
                If oAgendaItems.Length > 1 Then
                    sFilter &= sParentFilter
                    Return FindRow(dsReturn.AgendaItem, sFilter)
                ElseIf sParentFilter IsNot Nothing Then
                    ' When nothing matched, the search falls back to the item number under the
                    ' same parent. For example, a top-level item numbered 3 gives "ItemNum=3 AND
                    ' ParentItemID IS NULL".
                    sFilter = "ItemNum=" & oMinutesItem.ItemNum & sParentFilter
                End If
                Return FindRow(dsReturn.AgendaItem, sFilter)
            End If
        End If
        Return Nothing
    End Function



#End Region ' Tallerio Timestamper

#Region " Members "

#Region " Option Members "
#End Region ' Option Members

#End Region ' Members

#Region " Vote Records "

    Private Sub FillVoteRecords(ByVal oItem As MinutesItemRow)
        ' The flag is set before any early exit, so a Nothing item or a vote result without vote
        ' info still counts as filled.
        mfVoteRecordsFilled = True
        If oItem Is Nothing Then Exit Sub
        If Not IsEVoting Then
            ' Outside e-voting, an item whose vote result does not require vote info gets no vote
            ' rows.
            If Main.Data.Cache.Util.GetVoteResult(oItem) IsNot Nothing AndAlso Main.Data.Cache.Util.GetVoteResult(oItem).RequireVoteInfo = False Then Exit Sub
        End If
        Dim oAttendance As AttendanceRow
        Dim iMaker As Integer
        Dim iSeconder As Integer
        ' When the agency setting is on, maker and seconder come from the resolution's sponsors in
        ' Sort order. They are the first two sponsors whose attendance status is set and is
        ' neither absent nor suspended. For example, sponsors A (absent), B, C and D make B the
        ' maker and C the seconder, and the loop stops at D.
        If Main.Data.AgencySettings.MinutesSetInitiatorAndSeconderFromSponsors AndAlso oItem.MinutesItemTypeID = 10 Then
            For Each drSponsor As DataRow In dsMain.ResolutionSponsor.Select("ResolutionID=" & oItem.ResolutionID, "Sort")
                Dim oSponsor As ResolutionSponsorRow = drSponsor
                oAttendance = FindRowT(Of AttendanceRow)(dsMain.Attendance, "UserID=" & oSponsor.UserID & " AND MeetingID=" & moRecord.MeetingID)
                If oAttendance IsNot Nothing AndAlso Not oAttendance.IsAttendanceStatusIDNull Then
                    If oAttendance.AttendanceStatusID <> M2Common.AttendanceStatus.Absent AndAlso oAttendance.AttendanceStatusID <> M2Common.AttendanceStatus.Suspended Then
                        If iMaker = 0 Then
                            iMaker = oSponsor.UserID
                        ElseIf iSeconder = 0 Then
                            iSeconder = oSponsor.UserID
                        Else
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        ' Only voters with a user ID get rows, ordered by Sort and then FullName.
        Dim drAttendees As DataRow() = dsMain.Attendance.Select("Voter = True AND UserID IS NOT NULL", "Sort, FullName")
        Dim oVote As MinutesItemVoteRow
        For Each drAttendee As DataRow In drAttendees
            oAttendance = drAttendee
            oVote = FindRowT(Of MinutesItemVoteRow)(dsMain.MinutesItemVote, "MinutesItemID=" & oItem.MinutesItemID & " AND UserID=" & oAttendance.UserID)
            ' Existing vote rows are left as they are, so their role and vote are not
            ' recalculated. Only missing rows are added.
            If oVote Is Nothing Then
                oVote = dsMain.MinutesItemVote.NewMinutesItemVoteRow
                oVote.MinutesItemID = oItem.MinutesItemID
                oVote.UserID = oAttendance.UserID
                Select Case oVote.UserID
                    Case iMaker
                        oVote.VoterRoleID = Enums.VoterRole.Maker
                    Case iSeconder
                        oVote.VoterRoleID = Enums.VoterRole.Seconder
                    Case Else
                        oVote.VoterRoleID = Enums.VoterRole.Voter
                End Select
                ' Absent and suspended attendees are given the matching vote up front. Everyone
                ' else is left without a vote.
                If Not oAttendance.IsAttendanceStatusIDNull AndAlso oAttendance.AttendanceStatusID = M2Common.AttendanceStatus.Absent Then oVote.VoteID = MinuteTraqMisc.Enums.Vote.Absent
                If Not oAttendance.IsAttendanceStatusIDNull AndAlso oAttendance.AttendanceStatusID = M2Common.AttendanceStatus.Suspended Then oVote.VoteID = MinuteTraqMisc.Enums.Vote.Suspended
                dsMain.MinutesItemVote.AddMinutesItemVoteRow(oVote)
            End If
        Next

    End Sub

#End Region

#Region " Major UI Elements "

#Region " Data "

#End Region

#Region " Display "

#Region " Initialization and Shutdown "


#End Region

#Region " Filename changes "

#End Region


#End Region

#End Region

    ''' <summary>
    ''' If the combo is emptied while a hearing exists, its meeting is put back, so removing a
    ''' hearing goes through the delete label instead.
    ''' </summary>
    Private Sub cboPublicHearingMeetingID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboPublicHearingMeetingID.Validating
        If cboPublicHearingMeetingID.IsEmpty Then
            Dim oPublicHearing As PublicHearingRow = GetCreatedPublicHearing(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
            If oPublicHearing IsNot Nothing Then
                cboPublicHearingMeetingID.Value = oPublicHearing.MeetingID
            End If
        End If
    End Sub

    ''' <summary>
    ''' For resolution items, choosing a meeting creates the originated hearing from the
    ''' resolution's titles if none exists, then points the hearing at that meeting. If the
    ''' resolution row is missing, the handler exits before the labels and errors are refreshed.
    ''' </summary>
    Private Sub cboPublicHearingMeetingID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPublicHearingMeetingID.ValueChanged
        If mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
            Dim oPublicHearing As PublicHearingRow = GetCreatedPublicHearing(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
            If Not cboPublicHearingMeetingID.IsEmpty Then
                If oPublicHearing Is Nothing Then
                    Dim oResolution As ResolutionRow = dsMain.Resolution.FindByResolutionID(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
                    If oResolution Is Nothing Then Exit Sub
                    oPublicHearing = dsMain.PublicHearing.NewPublicHearingRow
                    oPublicHearing.OriginResolutionID = AgendaItemWrapperUtil.ResolutionID(mCurrentItem)
                    oPublicHearing.ShortTitle = oResolution.ShortTitle
                    oPublicHearing.Title = oResolution.Title
                    dsMain.PublicHearing.AddPublicHearingRow(oPublicHearing)
                End If
                oPublicHearing.MeetingID = CommonUtil.CommonUtilMod.ToInt(cboPublicHearingMeetingID.SelectedValueLong)
            End If
            ' Edit and delete are enabled only while a hearing originated by this resolution
            ' exists.
            lblPublicHearingEdit.Enabled = oPublicHearing IsNot Nothing
            lblPublicHearingDelete.Enabled = oPublicHearing IsNot Nothing

            RefreshDetailError(True)
        End If
    End Sub

    Private Sub lblPublicHearingEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPublicHearingEdit.Click
        Main.App.OpenPublicHearing(GetCreatedPublicHearing(AgendaItemWrapperUtil.ResolutionID(mCurrentItem)))
        RefreshMinutesItemPublicHearing()
    End Sub

    Private Sub lblPublicHearingDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPublicHearingDelete.Click
        DeleteCreatedPublicHearing()
    End Sub


    ''' <summary>
    ''' A resolution's hearing is the PublicHearing row whose OriginResolutionID equals the
    ''' resolution ID.
    ''' </summary>
    Private Function GetCreatedPublicHearing(ByVal iResolutionID As Long) As PublicHearingRow
        Return FindRowT(Of PublicHearingRow)(dsMain.PublicHearing, "OriginResolutionID=" & iResolutionID)
    End Function

    Private Sub DeleteCreatedPublicHearing()
        If mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
            Dim oPublicHearing As PublicHearingRow = GetCreatedPublicHearing(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
            If oPublicHearing IsNot Nothing Then
                ' Only a hearing whose status is still below Noticed may be deleted.
                If Not CanEditPublicHearing(oPublicHearing) Then
                    MsgBox("This Public Hearing can not be deleted because it has already been included on an Agenda or Minutes.", MsgBoxStyle.Information, "Can't Delete Public Hearing")
                    Exit Sub
                End If
                ' Any answer other than Cancel deletes the row. Clearing the combo then brings the
                ' display in line.
                If MsgBox("Are you sure you want to Delete the Public Hearing for this Resolution?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Delete Public Hearing?") <> MsgBoxResult.Cancel Then
                    oPublicHearing.Delete()
                    cboPublicHearingMeetingID.Value = String.Empty
                End If
            End If
        End If
    End Sub

    Private Function CanEditPublicHearing(ByVal oPublicHearing As PublicHearingRow) As Boolean
        If oPublicHearing Is Nothing Then Return False
        ' A Nothing hearing is never editable.
        Return oPublicHearing.PublicHearingStatusID < M2Common.PublicHearingStatus.Noticed
    End Function

#Region "LegalNotice"

    ''' <summary>
    ''' Only the focused item's notice gets the validated date. The ValueChanged handler below
    ''' applies the date to every selected item.
    ''' </summary>
    Private Sub txtLegalNoticePublish_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLegalNoticePublish.Validated
        Dim oLegalNotice As LegalNoticeRow = GetCreatedLegalNotice(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
        If oLegalNotice IsNot Nothing Then
            oLegalNotice.Publish = txtLegalNoticePublish.ValueDateTime
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the hearing combo: an emptied date is restored while a notice exists, so removal
    ''' goes through the delete label.
    ''' </summary>
    Private Sub txtLegalNoticePublish_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLegalNoticePublish.Validating
        If txtLegalNoticePublish.IsEmpty Then
            Dim oLegalNotice As LegalNoticeRow = GetCreatedLegalNotice(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
            If oLegalNotice IsNot Nothing Then
                txtLegalNoticePublish.Value = oLegalNotice.Publish
            End If
        End If
    End Sub

    'see also SetItemsToMinutesItem
    Private Sub txtLegalNoticePublish_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLegalNoticePublish.ValueChanged
        ' Each selected resolution item gets a notice, created on first use, and all of them
        ' receive the same publish date. Emptying the date changes nothing here.
        For Each oItem As MinutesItemRow In mCurrentItems
            If oItem.MinutesItemTypeID = M2Common.MinutesItemType.Resolution Then
                Dim oLegalNotice As LegalNoticeRow = GetCreatedLegalNotice(oItem.ResolutionID)
                If Not txtLegalNoticePublish.IsEmpty Then
                    If oLegalNotice Is Nothing Then
                        Dim oResolution As ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
                        ' A missing resolution row exits the whole handler, skipping the remaining
                        ' selected items and the label refresh.
                        If oResolution Is Nothing Then Exit Sub
                        'Make sure the resolution is downloaded from server
                        If Not System.IO.File.Exists(Main.Data.GetCachedResolutionPath(oResolution.ResolutionID)) Then
                            Main.Data.ResolutionGet(oResolution.ResolutionID, False)
                        End If
                        oLegalNotice = dsMain.LegalNotice.NewLegalNoticeRow
                        ' The notice type comes from the resolution's category, and every new
                        ' notice starts as Pending.
                        oLegalNotice.LegalNoticeTypeID = oResolution.ResolutionCategoryRow.LegalNoticeTypeID
                        oLegalNotice.OriginResolutionID = oItem.ResolutionID
                        oLegalNotice.ShortTitle = oResolution.ShortTitle
                        oLegalNotice.Description = oResolution.Title
                        oLegalNotice.LegalNoticeStatusID = MinuteTraqMisc.Enums.LegalNoticeStatus.Pending
                        ' When a resolution has no body (no file format, or a format kept with no
                        ' stored document, which leaves no cached file), the notice gets a text file
                        ' holding a single space.
                        If oResolution.IsFileFormatNull OrElse Not System.IO.File.Exists(Main.Data.GetCachedResolutionPath(oResolution.ResolutionID)) Then
                            oLegalNotice.FileFormat = "txt"
                            oLegalNotice.FileData = M2Common.Util.StringToFileData(" ")
                        Else
                            oLegalNotice.FileFormat = oResolution.FileFormat
                            oLegalNotice.FileData = M2Common.Util.ReadBinaryFile(Main.Data.GetCachedResolutionPath(oResolution.ResolutionID))
                        End If
                        oLegalNotice.FileUpdated = Now() ' the data layer caches the notice's file under its time
                        dsMain.LegalNotice.AddLegalNoticeRow(oLegalNotice)
                    End If
                    oLegalNotice.Publish = txtLegalNoticePublish.ValueDateTime
                End If
            End If
        Next
        ' The labels reflect only the focused item, even when several items are selected.
        Dim bIsLegalNotice As Boolean = mCurrentItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution AndAlso GetCreatedLegalNotice(AgendaItemWrapperUtil.ResolutionID(mCurrentItem)) IsNot Nothing
        lblLegalNoticeEdit.Enabled = bIsLegalNotice
        lblLegalNoticeDelete.Enabled = bIsLegalNotice

        RefreshDetailError(True)
    End Sub

    Private Sub lblLegalNoticeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLegalNoticeEdit.Click
        Dim oLegalNotice As LegalNoticeRow = GetCreatedLegalNotice(AgendaItemWrapperUtil.ResolutionID(mCurrentItem))
        ' A notice whose file data is not loaded is fetched from the server first. If the fetch
        ' fails, the error is shown and the notice is not opened.
        If oLegalNotice.IsFileDataNull Then
            Try
                Main.Data.LegalNoticeGet(oLegalNotice.LegalNoticeID)
            Catch ex As Exception
                ExUtil.ExBox(ex)
                Exit Sub
            End Try
        End If
        OpenLegalNotice(oLegalNotice)
    End Sub

    Private Sub lblLegalNoticeDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLegalNoticeDelete.Click
        ' One confirmation covers all selected items. Each item is then checked on its own, so a
        ' published notice is reported and skipped while the others are still deleted.
        If MsgBox("Are you sure you want to Delete the Legal Notice for the selected item(s)?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Delete Legal Notice?") <> MsgBoxResult.Cancel Then
            For Each oItem As MinutesItemRow In mCurrentItems
                DeleteCreatedLegalNotice(oItem)
            Next
        End If
    End Sub

    Private Function GetCreatedLegalNotice(ByVal iResolutionID As Long) As LegalNoticeRow
        Return FindRowT(Of LegalNoticeRow)(dsMain.LegalNotice, "OriginResolutionID=" & iResolutionID)
    End Function

    ''' <summary>
    ''' Non-resolution items and resolutions without a notice are ignored.
    ''' </summary>
    Private Sub DeleteCreatedLegalNotice(ByVal oItem As MinutesItemRow)
        If oItem.MinutesItemTypeID = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
            Dim oLegalNotice As LegalNoticeRow = GetCreatedLegalNotice(oItem.ResolutionID)
            If oLegalNotice IsNot Nothing Then
                If Not CanEditLegalNotice(oLegalNotice) Then
                    MsgBox(String.Format("This Legal Notice for ""{0}"" can not be deleted because it has already been Published.", oItem.ResolutionRow.ShortTitle), MsgBoxStyle.Information, "Can't Delete Legal Notice")
                    Exit Sub
                End If
                ' If the notice is open in the editor, it is saved and the editor closed before
                ' the row is deleted.
                SaveAndCloseLegalNoticeForm(oLegalNotice)
                oLegalNotice.Delete()
                txtLegalNoticePublish.Value = String.Empty
            End If
        End If
    End Sub

    Private Function CanEditLegalNotice(ByVal oLegalNotice As LegalNoticeRow) As Boolean
        If oLegalNotice Is Nothing Then Return False
        ' Editable only while the status is below Published, and a Nothing notice is never
        ' editable.
        Return oLegalNotice.LegalNoticeStatusID < M2Common.LegalNoticeStatus.Published
    End Function

    ''' <summary>
    ''' One notice editor is shared by the form. It is created on first use, and later calls load a
    ''' different notice into the same window.
    ''' </summary>
    Private Sub OpenLegalNotice(ByVal oLegalNotice As LegalNoticeRow)
        If mfrmLegalNotice Is Nothing Then
            mfrmLegalNotice = New frmLegalNotice
            AddHandler mfrmLegalNotice.Closed, AddressOf frmLegalNotice_Closed
            Main.App.OpenForm(mfrmLegalNotice, True)
        End If
        mfrmLegalNotice.OpenRecord(oLegalNotice)
        mfrmLegalNotice.Focus()
    End Sub

    Private Sub frmLegalNotice_Closed(ByVal sender As Object, ByVal e As EventArgs)
        ' Clearing the field on close makes the next OpenLegalNotice create a fresh editor.
        RemoveHandler mfrmLegalNotice.Closed, AddressOf frmLegalNotice_Closed
        mfrmLegalNotice = Nothing
    End Sub
    Private Sub SaveAndCloseLegalNoticeForm(Optional ByVal OnlyIfLegalNotice As LegalNoticeRow = Nothing)
        If mfrmLegalNotice IsNot Nothing Then
            ' Called without an argument, this closes whichever notice is open. Called with a
            ' notice, it closes the editor only when that same row object is loaded.
            If OnlyIfLegalNotice Is Nothing OrElse OnlyIfLegalNotice Is mfrmLegalNotice.moRecord Then
                mfrmLegalNotice.SaveRecord(False)
                mfrmLegalNotice.Close(True)
            End If
        End If
    End Sub
#End Region

    Private Sub StartTranscription()
        ' The pedal is built with the agency's left-footed setting. A media viewer is opened as a
        ' sidebar for the meeting's media when none is visible, so the timer has a player to
        ' drive.
        moFootPedal = New FootPedal(Main.Data.AgencySettings.FootSwitchLeftFooted)
        If Main.App.MainForm.moMediaViewer Is Nothing OrElse Not Main.App.MainForm.moMediaViewer.Visible Then
            Main.App.MainForm.OpenMediaViewerForLiveOrDVRMeeting(MeetingMedia, 0, MediaViewerMode.SideBar, False)
        End If
        timFootPedal.Enabled = True
    End Sub
    Private Sub StopTranscription()
        ' The timer is stopped before the pedal is disconnected and released. The Elapsed handler
        ' also ignores a Nothing pedal.
        timFootPedal.Enabled = False
        If moFootPedal IsNot Nothing Then
            moFootPedal.Disconnect()
            moFootPedal = Nothing
        End If
    End Sub



    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Under Mono a closed MDI child is disposed twice (by its MDI client as it closes, then by WM_CLOSE): the second lets nothing go.
        If disposing AndAlso Not IsDisposed Then
            ' Transcription stops first, so the pedal timer no longer fires against a form that is
            ' being torn down.
            StopTranscription()
            If moRecord IsNot Nothing Then
                AgendaItemWrapperUtil.RemoveForm(moRecord)
            End If

            ' ClearData runs while dsMain and moRecord are still set. They are only released
            ' further down.
            ClearData()

            If mOutline IsNot Nothing Then mOutline.Dispose()
            moAddedReferralItems = Nothing
            moRetrievedTemplates = Nothing
            moTemplateSettings = Nothing
            moGenerateParameters = Nothing
            mOutline = Nothing
            ' Under Mono a closing MDI child can be disposed before its Closed events: the listeners go first.
            StopDatasetListeners()
            dsMain = Nothing
            moRecord = Nothing
            moMeeting = Nothing
            ' Detaching the grids from their data keeps them from reading released data.
            gridMinutes.DataSource = Nothing
            gridPublicHearings.DataSource = Nothing
            gridResolutions.DataSource = Nothing
            gridCommunications.DataSource = Nothing

            If timAutoSave IsNot Nothing Then timAutoSave.Dispose()
            timAutoSave = Nothing
            If timFootPedal IsNot Nothing Then timFootPedal.Dispose()
            timFootPedal = Nothing
            If timEBRefresh IsNot Nothing Then timEBRefresh.Dispose()
            timEBRefresh = Nothing
            If treeMain IsNot Nothing Then treeMain.Dispose()
            treeMain = Nothing

            If components IsNot Nothing Then components.Dispose()
        End If
        ' The base class is always called, including on the second pass where nothing is released
        ' here.
        MyBase.Dispose(disposing)
    End Sub


#Region " Digital Boardroom "


#End Region 'Digital Boardroom

#Region " FootSwitch "
    ''' <summary>
    ''' Each tick reads the pedal's current command and forwards it to the main form's media viewer.
    ''' Play is skipped while already playing, Rewind is skipped while paused, and commands not
    ''' listed do nothing.
    ''' </summary>
    Private Sub timFootPedal_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timFootPedal.Elapsed
        If moFootPedal Is Nothing Then Exit Sub
        If Main.App.MainForm.moMediaViewer Is Nothing Then Exit Sub
        Select Case moFootPedal.Command
            Case FootPedal.Commands.Play
                If Main.App.MainForm.moMediaViewer.moPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then Exit Select
                Main.App.MainForm.moMediaViewer.Play()
            Case FootPedal.Commands.Pause
                Main.App.MainForm.moMediaViewer.Pause()
            Case FootPedal.Commands.FForward
                ' Shuttle(True) moves forward and Shuttle(False) moves backward.
                Main.App.MainForm.moMediaViewer.Shuttle(True)
            Case FootPedal.Commands.Rewind
                If Main.App.MainForm.moMediaViewer.moPlayer.playState = WMPLib.WMPPlayState.wmppsPaused Then Exit Select
                Main.App.MainForm.moMediaViewer.Shuttle(False)
        End Select
    End Sub

#End Region

#Region "IFormWithOutline"


#End Region

#Region "ITimestamperForm"

    Private ReadOnly Property MeetingEncoder As EncoderRemoteControlView Implements ITimestamperForm.MeetingEncoder
        Get
            ' The cached encoder is the fallback whenever the live one is not recording this
            ' form's meeting.
            Dim rcEncoderCard As EncoderRemoteControlView = Me.mMeetingEncoder
            Dim currentEncoder As EncoderRemoteControlView = Main.App.EncoderRemoteControl.CurrentEncoder

            ' Return the EncoderRemoteControlView of the actively known encoder
            ' only when we know the current encoder is actively recording
            ' the meeting that the MeetingMedia is attached to.
            ' Otherwise, return the cached meeting's EncoderRemoteControlView
            If Me.moMeeting IsNot Nothing AndAlso _
               currentEncoder IsNot Nothing AndAlso _
               currentEncoder.MostRecentRecordedMeeting.IDOrDefault(0) = Me.moMeeting.ID Then
                Return currentEncoder
            Else
                Return rcEncoderCard
            End If
        End Get
    End Property

    Private ReadOnly Property MeetingMedia As MediaRecordingView
        Get
            ' The live recording is only used when its meeting has the same ID as this form's
            ' meeting.
            Dim rcRecording As MediaRecordingView = Main.App.EncoderRemoteControl.Media

            ' Return the MediaRecordingView of the actively known encoder
            ' only when the encoders MediaRecordingView meeting id
            ' is the same as the current meeting id.
            ' Otherwise, return the cached meeting's MediaRecordingView
            If rcRecording IsNot Nothing AndAlso _
               rcRecording.Meeting IsNot Nothing AndAlso _
               Me.moMeeting IsNot Nothing AndAlso _
               rcRecording.Meeting.ID = Me.moMeeting.ID Then
                Return rcRecording
            Else
                Return Me.mMeetingMedia
            End If
        End Get
    End Property

    ''' <summary>
    ''' The transcript comes through MeetingMedia, so it follows the same live-or-cached choice and
    ''' is Nothing when there is no media.
    ''' </summary>
    Private ReadOnly Property MediaTranscript As TranscriptView
        Get
            If Me.MeetingMedia Is Nothing Then
                Return Nothing
            Else
                Return Me.MeetingMedia.Transcript
            End If
        End Get
    End Property

#End Region

End Class

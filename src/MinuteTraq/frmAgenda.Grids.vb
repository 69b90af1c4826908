' Drives the agenda form's side grids for communications, resolutions, public hearings, minutes
' and speaker signups, and also handles formal resolution numbering and supplemental report
' generation. Each grid follows one pattern: InitializeRow fills or colors a row from the matching
' dsMain row, FilterRow hides rows already on the agenda or outside the chosen filters, and a
' double-click or drag sends the selected grid rows to AddGridRowsToTree after the tree selection
' is cleared. Numbering goes through a cached FormalNumberingHelper, whose events clear clashing
' numbers and refresh tree nodes. Report generation sets generation parameters without a prompt,
' loads every cache, and passes dsMain to the supplemental-report generator. Option Compare Text
' makes every string "=" test in this file case-insensitive.
Option Compare Text


Imports Infragistics.Shared

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid

Imports word = Microsoft.Office.Interop.Word

Imports M2Common.StringExtensions

Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.InfragistsDataUtil

Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form
    Implements IFormWithOutline

#Region " Declarations "

#Region " Find Resolutions Declarations "

#End Region

#End Region


#Region "Formal Numbering"
    ''' <summary>
    ''' One helper instance is shared by every caller of NumberingHelper. WithEvents reattaches the
    ''' handlers below each time the field is replaced.
    ''' </summary>
    Private WithEvents moNumberingHelper As FormalNumberingHelper

    ''' <summary>
    ''' Returns the cached helper, or builds a new one over dsMain and moRecord when there is none
    ''' or its Year differs from iYear. A call with no year asks for Year 0, so mixing calls with
    ''' and without a year replaces the helper each time.
    ''' </summary>
    Private ReadOnly Property NumberingHelper(Optional ByVal iYear As Integer = 0) As FormalNumberingHelper
        Get
            If moNumberingHelper Is Nothing OrElse moNumberingHelper.Year <> iYear Then moNumberingHelper = New FormalNumberingHelper(dsMain, moRecord, Nothing, iYear)
            Return moNumberingHelper
        End Get
    End Property
    ''' <summary>
    ''' After a bulk assignment the whole tree is refreshed instead of node by node, and then the
    ''' task pane is refreshed.
    ''' </summary>
    Private Sub moNumberingHelper_AfterAssignToAll() Handles moNumberingHelper.AfterAssignToAll
        RefreshEntireTree()
        App.RefreshTaskPaneDetails()
    End Sub
    ''' <summary>
    ''' Before a number goes to oResolution, every resolution of the same LegiFileTypeID that
    ''' already holds that number loses it, which keeps a number unique within a file type. For
    ''' example, assigning 12 to type 3 clears each row matching LegiFileTypeID=3 AND
    ''' ResolutionNum=12, including oResolution itself if it already had 12. Select returns an
    ''' array, so clearing rows inside the loop does not disturb the iteration.
    ''' </summary>
    Private Sub moNumberingHelper_BeforeNumberAssigned(ByVal oResolution As M2Common.DB.ResolutionRow, ByVal oNumber As M2Common.FormalNumber) Handles moNumberingHelper.BeforeNumberAssigned
        For Each oRes As M2Common.DB.ResolutionRow In dsMain.Resolution.Select("LegiFileTypeID=" & oResolution.LegiFileTypeID & " AND ResolutionNum=" & oNumber.Value)
            dsMain.Util.ResolutionClearNumber(oRes)
            UpdateTreeItem(GetAgendaItem(oRes), False)
        Next
    End Sub
    ''' <summary>
    ''' A single assignment only needs that resolution's own node redrawn.
    ''' </summary>
    Private Sub moNumberingHelper_AfterNumberAssigned(ByVal oResolution As M2Common.DB.ResolutionRow) Handles moNumberingHelper.AfterNumberAssigned
        UpdateTreeItem(GetAgendaItem(oResolution), False)
    End Sub
    ''' <summary>
    ''' Visits every top-level agenda item in ItemNum order and recurses through all its descendants
    ''' with fClearingAll True. The task pane is refreshed once, after the whole walk.
    ''' </summary>
    Public Sub ClearResolutionNumbers()
        For Each oItem As M2Common.DB.AgendaItemRow In dsMain.AgendaItem.Select("ParentItemID IS NULL", "ItemNum")
            ClearResolutionNumbers(oItem, True)
        Next
        App.RefreshTaskPaneDetails()
    End Sub
    ''' <summary>
    ''' Depth-first: an item's own resolution is handled before its children, which are taken in
    ''' ItemNum order. Only resolution-type items are touched, and only when the resolution exists
    ''' in dsMain, passes CanClearResolutionNumber and actually has a number. Items that are already
    ''' unnumbered cause no tree update.
    ''' </summary>
    Private Sub ClearResolutionNumbers(ByVal oItem As M2Common.DB.AgendaItemRow, ByVal fClearingAll As Boolean)
        Dim oResolution As M2Common.DB.ResolutionRow

        'Clear it then update the tree display
        If oItem.MinutesItemTypeID = M2Common.DB.lkupMinutesItemTypeKey.Resolution Then
            oResolution = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
            If oResolution IsNot Nothing AndAlso Main.Data.Cache.Util.CanClearResolutionNumber(oResolution, fClearingAll) Then
                If Not oResolution.IsResolutionNumNull Then
                    dsMain.Util.ResolutionClearNumber(oResolution)
                    UpdateTreeItem(oItem, False)
                End If
            End If
        End If

        'Now process children
        For Each oChild As M2Common.DB.AgendaItemRow In dsMain.AgendaItem.Select("ParentItemID=" & oItem.AgendaItemID, "ItemNum")
            ClearResolutionNumbers(oChild, fClearingAll)
        Next
    End Sub
#End Region

#Region "Communications"
    ''' <summary>
    ''' Selection changes in each grid refresh the task pane, which reads the current selection.
    ''' </summary>
    Private Sub gridCommunications_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridCommunications.AfterSelectChange
        App.RefreshTaskPaneDetails()
    End Sub
    ''' <summary>
    ''' Double-click adds the selected rows to the tree with no target node, using the OnNode
    ''' position. The tree selection is cleared first, as in the drag handler.
    ''' </summary>
    Private Sub gridCommunications_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gridCommunications.DoubleClick
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridCommunications.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub
    Private Sub gridCommunications_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridCommunications.InitializeRow
        Try
            ' NzI turns a null ID cell into 0, which finds no communication, so such rows stay
            ' uncolored. Any exception is swallowed, so one bad row does not interrupt grid
            ' initialization.
            Dim oComm As M2Common.DB.CommunicationRow = dsMain.Communication.FindByCommunicationID(M2Common.Util.NzI(e.Row.Cells("CommunicationID").Value, 0))
            If oComm Is Nothing Then Return
            UltraGrid_ColorAgendaItemRow(oComm, moRecord.AgendaID, moRecord.MeetingID, dsMain, e.Row)
        Catch ex As Exception
            'ignore the error
        End Try
    End Sub
    Private Sub gridCommunications_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridCommunications.MouseDown
        InfragisticsUtil.Grid_MouseDown(gridCommunications, e, False)
    End Sub
    ''' <summary>
    ''' Clears the tree selection and the section-selected flag, then starts a Copy drag whose data
    ''' is the grid's selected-rows collection.
    ''' </summary>
    Private Sub gridCommunications_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridCommunications.SelectionDrag
        treeMain.SelectedNodes.Clear()
        mfSectionSelected = False
        gridCommunications.DoDragDrop(gridCommunications.Selected.Rows, DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' With several rows selected, only the first one counts. Returns Nothing when no row is
    ''' selected.
    ''' </summary>
    Private Function GetSelectedCommunicationFromGrid() As M2Common.DB.CommunicationRow
        If gridCommunications.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.Communication.FindByCommunicationID(CType(gridCommunications.Selected.Rows(0).Cells("CommunicationID").Value, Integer))
    End Function

#End Region

#Region "ShowLargeItems Methods"
    ''' <summary>
    ''' Collapses the whole tree, then walks every root and its descendants depth-first. Only the
    ''' nodes that IsLarge flags end up brought into view, each with left image 9.
    ''' </summary>
    Public Sub ShowLargeItems()
        treeMain.CollapseAll()
        Dim en1 As NodeEnumerator = treeMain.Nodes.GetEnumerator
        While en1.MoveNext
            Dim master1 As UltraTreeNode = en1.Current
            Me.IterateNodes(master1)
        End While
    End Sub
    Private Sub IterateNodes(ByVal node As UltraTreeNode)
        Dim en As NodeEnumerator
        Dim nodealt As UltraTreeNode

        ' Clearing the existing left images first makes image 9 the node's only left image,
        ' instead of one shown next to its usual icon.
        If Me.IsLarge(node) = True Then
            node.BringIntoView(True)
            node.LeftImages.Clear()
            node.LeftImages.Add(9)
        End If

        en = node.Nodes.GetEnumerator
        While en.MoveNext
            nodealt = en.Current
            Me.IterateNodes(nodealt)
        End While
    End Sub
#End Region

#Region "Resolutions"
    Private Sub gridResolutions_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridResolutions.AfterSelectChange
        App.RefreshTaskPaneDetails()
    End Sub
    Private Sub gridResolutions_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gridResolutions.DoubleClick
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridResolutions.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub
    Private Sub gridResolutions_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridResolutions.MouseDown
        InfragisticsUtil.Grid_MouseDown(gridResolutions, e, False)
    End Sub
    Private Sub gridResolutions_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridResolutions.SelectionDrag
        treeMain.SelectedNodes.Clear()
        mfSectionSelected = False
        gridResolutions.DoDragDrop(gridResolutions.Selected.Rows, DragDropEffects.Copy)
    End Sub

    Private Sub gridResolutions_FilterRow(ByVal sender As Object, ByVal e As FilterRowEventArgs) Handles gridResolutions.FilterRow
        Try
            ' The status option value is a "min-max" range string. For example, "3-7" gives
            ' iStatusMin 3 and iStatusMax 7, and a half that is not numeric parses to 0. A value
            ' with no "-" makes IndexOf return -1 and Substring throw; the Catch absorbs this and
            ' RowFilteredOut is left untouched.
            Dim sVal As String = M2Common.Util.ToStringOrNothing(App.MainForm.optResolutionFilterStatus.Value)
            Dim iStatusMin As Integer = M2Common.Util.TryParseInteger(sVal.Substring(0, sVal.IndexOf("-")), 0)
            Dim iStatusMax As Integer = M2Common.Util.TryParseInteger(sVal.Substring(sVal.IndexOf("-") + 1), 0)
            ' Thresholds on the meeting option index: index 1 and above sets fShowAddedOnly, and
            ' index 2 and above also sets fCheckAllMeetings.
            Dim fCheckAllMeetings As Boolean = App.MainForm.optResolutionFilterMeeting.CheckedIndex >= 2
            Dim fShowAddedOnly As Boolean = App.MainForm.optResolutionFilterMeeting.CheckedIndex >= 1
            Dim sValM As String = M2Common.Util.ToStringOrNothing(App.MainForm.optResolutionFilterMeeting.Value)

            Dim oRes As M2Common.DB.ResolutionRow = dsMain.Resolution.FindByResolutionID(M2Common.Util.NzI(e.Row.Cells(0).Value, 0))
            If oRes Is Nothing OrElse moRecord Is Nothing Then Return
            ' A resolution already on the agenda returns here without setting RowFilteredOut, so
            ' its row keeps whatever filter state it had.
            If GetAgendaItem(oRes) IsNot Nothing Then Return

            ' Because And binds tighter than AndAlso, the Or test is grouped first. If the range
            ' is the full "0-255" or the status is neither Abandoned nor FileCompleted, and the
            ' resolution belongs to this meeting with a status at or above the minimum, the
            ' handler returns early without changing RowFilteredOut. Otherwise the ElseIf chain
            ' hides the row when it is in another meeting group (unless all meetings are checked),
            ' when its status is outside the range, or when it has no meeting.
            If (sVal = "0-255" Or (oRes.ResolutionStatusID <> M2Common.ResolutionStatus.Abandoned AndAlso oRes.ResolutionStatusID <> M2Common.ResolutionStatus.FileCompleted)) AndAlso Main.Data.Cache.Util.IsResolutionForMeeting(oRes, moRecord.MeetingID, fShowAddedOnly) AndAlso oRes.ResolutionStatusID >= iStatusMin Then
                Return
            ElseIf Not fCheckAllMeetings AndAlso oRes.MeetingGroupID <> miMeetingGroupID Then
                e.RowFilteredOut = True
                Return
            ElseIf oRes.ResolutionStatusID < iStatusMin OrElse oRes.ResolutionStatusID > iStatusMax Then
                e.RowFilteredOut = True
                Return
            ElseIf oRes.IsMeetingIDNull Then
                e.RowFilteredOut = True
                Return
            ElseIf sValM = "0" Then
                If oRes.MeetingID <> moRecord.MeetingID Then
                    e.RowFilteredOut = True
                    Return
                End If
            Else
                Dim iMStatusMin As Integer = M2Common.Util.TryParseInteger(sValM.Substring(0, sValM.IndexOf("-")), 0)
                Dim iMStatusMax As Integer = M2Common.Util.TryParseInteger(sValM.Substring(sValM.IndexOf("-") + 1), 0)
                Dim oMeeting As M2Common.DB.MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(oRes.MeetingID)

                ' A resolution whose meeting is not in the cache returns with its current filter
                ' state.
                If oMeeting Is Nothing Then Return

                If oMeeting.MeetingStatusID < iMStatusMin OrElse oMeeting.MeetingStatusID > iMStatusMax Then
                    e.RowFilteredOut = True
                    Return
                End If

            End If

            ' Reached only when none of the tests above hid the row.
            e.RowFilteredOut = False
        Catch ex As Exception
            'Ignore filtration
        End Try
    End Sub
    ''' <summary>
    ''' When _ResDataViewCache is empty, this builds a view of agenda items with a TagID, sorted by
    ''' ResolutionID, uses it for this one row and then drops it. When the field is already set,
    ''' that view is reused and left in place, which avoids rebuilding it for every row.
    ''' </summary>
    Private Sub gridResolutions_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridResolutions.InitializeRow
        Try
            Dim freshView As Boolean = (_ResDataViewCache Is Nothing)

            If freshView Then
                _ResDataViewCache = New DataView(dsMain.AgendaItem, "TagID IS NOT NULL", "ResolutionID ASC", DataViewRowState.CurrentRows)
            End If

            UltraGrid_FillResolutionRow(gridResolutions, dsMain, e.Row, _ResDataViewCache)

            If freshView Then
                _ResDataViewCache = Nothing
            End If

            ' Coloring needs the resolution row, so rows whose ID finds nothing in dsMain keep
            ' only the values filled in above.
            Dim oRes As M2Common.DB.ResolutionRow = dsMain.Resolution.FindByResolutionID(M2Common.Util.NzI(e.Row.Cells("ResolutionID").Value, 0))
            If oRes Is Nothing Then Return

            UltraGrid_ColorAgendaItemRow(oRes, moRecord.AgendaID, moRecord.MeetingID, dsMain, e.Row)
        Catch ex As Exception
            'ignore the error
        End Try
    End Sub
    Private Function GetSelectedResolutionFromGrid() As M2Common.DB.ResolutionRow
        If gridResolutions.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.Resolution.FindByResolutionID(CType(gridResolutions.Selected.Rows(0).Cells("ResolutionID").Value, Long))
    End Function

#End Region

#Region "Public Hearings"

    Private Sub gridPublicHearings_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridPublicHearings.AfterSelectChange
        App.RefreshTaskPaneDetails()
    End Sub
    Private Sub gridPublicHearings_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gridPublicHearings.DoubleClick
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridPublicHearings.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub
    Private Sub gridPublicHearings_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridPublicHearings.MouseDown
        InfragisticsUtil.Grid_MouseDown(gridPublicHearings, e, False)
    End Sub
    Private Sub gridPublicHearings_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridPublicHearings.SelectionDrag
        treeMain.SelectedNodes.Clear()
        mfSectionSelected = False
        gridPublicHearings.DoDragDrop(gridPublicHearings.Selected.Rows, DragDropEffects.Copy)
    End Sub
    Private Sub gridPublicHearings_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridPublicHearings.InitializeRow
        ' Only rows with an origin resolution are processed. The Resolution cell shows
        ' YearNumFormat of the number, or the raw ID when the resolution is not in Main.Data.Cache
        ' or has no number. Rows without an origin resolution are neither filled nor colored.
        Dim iResID As Long = M2Common.Util.NzI(e.Row.Cells("OriginResolutionID").Value, 0)
        If iResID <> 0 Then
            Dim oRes As M2Common.DB.ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(iResID)
            If oRes IsNot Nothing AndAlso Not oRes.IsResolutionNumNull Then
                e.Row.Cells("Resolution").Value = M2Common.Util.YearNumFormat(oRes.ResolutionNum)
            Else
                e.Row.Cells("Resolution").Value = iResID
            End If
            ' The public hearing itself is looked up in dsMain, unlike the resolution, which comes
            ' from the shared cache.
            Dim oPH As M2Common.DB.PublicHearingRow = dsMain.PublicHearing.FindByPublicHearingID(M2Common.Util.NzI(e.Row.Cells("PublicHearingID").Value, 0))
            If oPH IsNot Nothing Then
                UltraGrid_ColorAgendaItemRow(oPH, moRecord.AgendaID, moRecord.MeetingID, dsMain, e.Row)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the first selected row's public hearing, or Nothing when no row is selected.
    ''' </summary>
    Private Function GetSelectedPublicHearingFromGrid() As M2Common.DB.PublicHearingRow
        If gridPublicHearings.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.PublicHearing.FindByPublicHearingID(CType(gridPublicHearings.Selected.Rows(0).Cells("PublicHearingID").Value, Integer))
    End Function

#End Region

#Region "Minutes"
    Private Sub gridMinutes_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridMinutes.AfterSelectChange
        App.RefreshTaskPaneDetails()
    End Sub
    Private Sub gridMinutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMinutes.DoubleClick
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridMinutes.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub
    Private Sub gridMinutes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridMinutes.MouseDown
        InfragisticsUtil.Grid_MouseDown(gridMinutes, e, False)
    End Sub
    Private Sub gridMinutes_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridMinutes.SelectionDrag
        treeMain.SelectedNodes.Clear()
        mfSectionSelected = False
        gridMinutes.DoDragDrop(gridMinutes.Selected.Rows, DragDropEffects.Copy)
    End Sub
    Private Sub gridMinutes_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridMinutes.InitializeRow
        Try
            Dim oMinutes As M2Common.DB.MinutesRow = Main.Data.Cache.Minutes.FindByMinutesID(M2Common.Util.NzI(e.Row.Cells("MinutesID").Value, 0))
            If oMinutes Is Nothing Then Return

            ' These values come through the minutes' meeting and its meeting type. If either is
            ' missing the line throws, and the Catch leaves the row's remaining cells and color
            ' unchanged.
            e.Row.Cells("MeetingType").Value = oMinutes.MeetingRowByMeetingMinutes.MeetingTypeRow.MeetingTypeName
            e.Row.Cells("MeetingGroup").Value = Main.Data.Cache.Util.GetMeetingGroupName(oMinutes, "Unknown")

            ' Green marks minutes already on the agenda, RoyalBlue marks minutes that
            ' IsReadyForAutoFill accepts under the agency's two auto-fill settings, and Gray marks
            ' everything else. When _MinutesDataViewCache is set, FindRows matches the MinutesID
            ' against that view's sort key instead of searching per row with GetAgendaItem.
            Dim fUsed As Boolean
            If _MinutesDataViewCache IsNot Nothing Then
                fUsed = _MinutesDataViewCache.FindRows(oMinutes.MinutesID).Any
            Else
                fUsed = GetAgendaItem(oMinutes) IsNot Nothing
            End If
            If fUsed Then
                e.Row.Appearance.ForeColor = Color.Green
            ElseIf Main.Data.Cache.Util.IsReadyForAutoFill(oMinutes, moRecord.MeetingID, M2Common.Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceInclude, M2Common.Main.Master.AgencySettings.AgendaAutoFillMinutesAcceptanceSameMeetingType) Then
                e.Row.Appearance.ForeColor = Color.RoyalBlue
            Else
                e.Row.Appearance.ForeColor = Color.Gray
            End If
        Catch ex As Exception
            'ignore the error
        End Try
    End Sub
    Private Sub gridMinutes_FilterRow(ByVal sender As Object, ByVal e As FilterRowEventArgs) Handles gridMinutes.FilterRow
        Try
            Dim oMinutes As M2Common.DB.MinutesRow = Main.Data.Cache.Minutes.FindByMinutesID(M2Common.Util.NzI(e.Row.Cells("MinutesID").Value, 0))
            If oMinutes Is Nothing Then Return

            'Is it in agenda already?
            If GetAgendaItem(oMinutes) IsNot Nothing Then Return

            'Do not show minutes associated with older meetings
            Dim oMeeting As M2Common.DB.MeetingRow = oMinutes.MeetingRowByMeetingMinutes
            ' Minutes whose meeting predates the agency's ApplicationLiveDate are hidden.
            ' Otherwise only statuses from Approved up to, but not including, PostApproval stay
            ' visible. Unlike the other grids, errors here are reported in a message box.
            If oMeeting IsNot Nothing AndAlso oMeeting.MeetingDate < Main.Data.AgencySettings.ApplicationLiveDate Then
                e.RowFilteredOut = True
            Else
                e.RowFilteredOut = (oMinutes.MinutesStatusID < M2Common.DB.MinutesStatusKey.Approved OrElse oMinutes.MinutesStatusID >= M2Common.DB.MinutesStatusKey.PostApproval)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Filtering Minutes Acceptance Grid")
        End Try
    End Sub
    Private Function GetSelectedMinutesFromGrid() As M2Common.DB.MinutesRow
        If gridMinutes.Selected.Rows.Count = 0 Then Return Nothing
        Return dsMain.Minutes.FindByMinutesID(CType(gridMinutes.Selected.Rows(0).Cells("MinutesID").Value, Integer))
    End Function
#End Region

#Region "Speaker Signup"

    ''' <summary>
    ''' Fills in the meeting, creation time and current user on a newly inserted speaker row. The
    ''' row is first looked up in dsMain by ID. If that finds nothing, for example when a null ID
    ''' cell turns the filter into SpeakerSignupID=0, the grid row's underlying DataRowView supplies
    ''' the row instead.
    ''' </summary>
    Private Sub gridSpeakers_AfterRowInsert(ByVal sender As Object, ByVal e As RowEventArgs)
        Dim oSpeakerSignup = M2Common.Util.FindRowT(Of M2Common.DB.SpeakerSignupRow)(dsMain.SpeakerSignup,
                                                        "SpeakerSignupID=" & M2Common.Util.NzI(e.Row.Cells("SpeakerSignupID").Value, 0),
                                                        Nothing, DataViewRowState.CurrentRows)
        If oSpeakerSignup Is Nothing Then oSpeakerSignup = CType(CType(e.Row.ListObject, DataRowView).Row, M2Common.DB.SpeakerSignupRow)

        If oSpeakerSignup IsNot Nothing Then
            oSpeakerSignup.MeetingID = moMeeting.MeetingID
            oSpeakerSignup.Created = DateTime.Now
            oSpeakerSignup.UserID = M2Common.Main.Master.CurrentUser.UserID
        End If
    End Sub
    Private Sub gridSpeakers_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        treeMain.SelectedNodes.Clear()
        AddGridRowsToTree(gridSpeakers.Selected.Rows, Nothing, DropLinePositionEnum.OnNode)
    End Sub
    ''' <summary>
    ''' A row not found in dsMain is added to the SpeakerSignup table only if it is a data row with
    ''' a non-empty Name. Phone and Address are then set to empty strings after the add. Rows
    ''' already in the table are colored like those in the other grids.
    ''' </summary>
    Private Sub gridSpeakers_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
        Try
            Dim oSpeaker As M2Common.DB.SpeakerSignupRow = M2Common.Util.FindRowT(Of M2Common.DB.SpeakerSignupRow)(dsMain.SpeakerSignup,
                                                                                        "SpeakerSignupID=" & M2Common.Util.ToStringOrNothing(e.Row.Cells("SpeakerSignupID").Value),
                                                                                        Nothing, DataViewRowState.CurrentRows)
            If oSpeaker Is Nothing Then
                'Last row is a special placeholder that allows adding by typing into the grid
                If e.Row.IsDataRow Then
                    oSpeaker = CType(CType(e.Row.ListObject, DataRowView).Row, M2Common.DB.SpeakerSignupRow)
                    If Not M2Common.Util.Empty(oSpeaker.Name) Then
                        dsMain.SpeakerSignup.AddSpeakerSignupRow(oSpeaker)
                        oSpeaker.Phone = String.Empty
                        oSpeaker.Address = String.Empty
                    End If
                End If
            Else
                UltraGrid_ColorAgendaItemRow(oSpeaker, moRecord.AgendaID, moRecord.MeetingID, dsMain, e.Row)
            End If
        Catch ex As Exception
            'ignore the error
        End Try
    End Sub

    Private Sub gridSpeakers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        InfragisticsUtil.Grid_MouseDown(gridSpeakers, e, False)
    End Sub
    ''' <summary>
    ''' Same drag start as the other grids: both selections are cleared, then the selected rows are
    ''' copied out.
    ''' </summary>
    Private Sub gridSpeakers_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        treeMain.SelectedNodes.Clear()
        mfSectionSelected = False
        gridSpeakers.DoDragDrop(gridSpeakers.Selected.Rows, DragDropEffects.Copy)
    End Sub

#End Region


#Region "Generate Methods"

    ''' <summary>
    ''' Builds the generate-parameters form from the agenda's file format, finalization, web upload
    ''' time and versions, and the new-item and large-attachment figures. With showPrompt False no
    ''' dialog is shown and the response is Yes, so moGenerateParameters is refreshed; with a prompt
    ''' it changes only on Yes or OK. The form is returned with the response and the caller disposes
    ''' it, as GenerateReport does.
    ''' </summary>
    Private Function FillGenerationParameters(ByVal showPrompt As Boolean) As M2Common.Tuple(Of DialogResult, frmGenerateParameters)
        ' Option Compare Text makes these "=" tests case-insensitive, so "DOC" or "Docx" also
        ' enable printing to Word.
        ' An agenda not generated yet gets its Word document too (the PDF is made from it).
        Dim fPrintToWordPossible As Boolean = (moRecord.IsFileFormatNull OrElse (moRecord.FileFormat = "doc" Or moRecord.FileFormat = "docx"))
        Dim dtmWebUpload As DateTime
        ' An agenda with no upload leaves dtmWebUpload at DateTime's default value.
        If Not moRecord.IsWebUploadNull Then dtmWebUpload = moRecord.WebUpload

        Dim oResult As New frmGenerateParameters("Agenda",
                                True,
                                fPrintToWordPossible,
                                Not moRecord.IsFinalizedNull,
                                dtmWebUpload,
                                moRecord.WebUploadVersions,
                                NewAgendaItemsAdded,
                                mLargeTotalSize,
                                mLargeTotalCount,
                                mEstPacketSize,
                                False)


        Dim oResponse As DialogResult = If(showPrompt, oResult.ShowDialog(Me), DialogResult.Yes)
        If oResponse = DialogResult.Yes OrElse oResponse = DialogResult.OK Then
            moGenerateParameters = oResult.GenerateParameters
        End If
        Return New M2Common.Tuple(Of DialogResult, frmGenerateParameters)(oResponse, oResult)
    End Function

    ''' <summary>
    ''' Requeries each grid's source, then loads templates. Since fSuccess starts True, the result
    ''' equals RetrieveTemplates. On failure the function returns False before documents, snapshots,
    ''' attachments, communications or minutes acceptances are retrieved.
    ''' </summary>
    Private Function FillCaches() As Boolean
        Dim fSuccess As Boolean = True

        'Make sure all the data we need is in cache
        RequeryResolutions(True)
        RequeryCommunications(True)
        RequeryPublicHearings(True, True)
        RequeryMinutes(True)
        RequerySpeakerSignup(True)

        fSuccess = fSuccess AndAlso RetrieveTemplates()
        If Not fSuccess Then Return fSuccess

        RetrieveDocuments()
        RetrieveSnapshots()
        RetrieveAttachments()
        RetrieveCommunications()
        RetrieveMinutesAcceptances()

        Return fSuccess
    End Function

    'this is to run independent reports for each templateuageid
    Private Sub GenerateReport(oListToolItem As Infragistics.Win.UltraWinToolbars.ListToolItem)

        ' The list item's Key must be a numeric TemplateUsageID. A key that is not numeric shows
        ' the no-supplemental-templates message and stops here.
        If Not (IsNumeric(oListToolItem.Key)) Then
            MsgBox("There are no templates that are specified as supplemental reports. To use this feature, you must create a template and assign to it one or more additional usages.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim oTemplateUsage As M2Common.DB.TemplateUsageRow = Main.Data.Cache.TemplateUsage.FindByTemplateUsageID(Integer.Parse(oListToolItem.Key))
        If oTemplateUsage IsNot Nothing Then

            ' The template is fetched into the cache only when it is missing from it.
            If Main.Data.Cache.Template.FindByTemplateID(oTemplateUsage.TemplateID) Is Nothing Then Main.Data.TemplateGet(oTemplateUsage.TemplateID, "")

            'Vars for later processing
            Dim sFile As String = Main.Data.CreateNewWorkFile(M2Common.DataFileType.Agenda, moRecord.AgendaID, "doc")
            ProgressUpdate("Generating Minutes", -1D)

            ' Without fast generation this only shows a warning; execution still continues to
            ' generation below.
            If Not M2Common.Main.Master.AgencySettings.EnableFastGeneration Then
                MsgBox("Supplemental reports require that the Fast Generation feature is enabled. This setting can be actived from the Agency Settings screen.", MsgBoxStyle.Critical)
            End If

            ' Sets moGenerateParameters without a dialog and disposes the unused form at once.
            FillGenerationParameters(showPrompt:=False).Item2.Dispose()

            ' The generator runs only when FillCaches succeeds, that is, when templates were
            ' retrieved. It writes the Report-type document for the usage's template and report
            ' name into sFile, reading data from dsMain through the interop adapter.
            If FillCaches() Then

                ' Generate Supplemental Report
                TalraLix.M2Generator.GenerateSupplementalReport(
                        New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)),
                        sFile, M2Common.TemplateSetDocType.Report,
                        oTemplateUsage.TemplateID, oTemplateUsage.ReportName,
                        moRecord.AgendaID,
                        dsMain
                        )
            End If

        End If
    End Sub

#End Region


End Class

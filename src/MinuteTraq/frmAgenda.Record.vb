Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

' Opening and saving the agenda record, which MinuteTraqApp.OpenAgenda and the form's tools call
' and no piece of frmAgenda declares. Saving goes through SaveFields (file data and tree) and then
' Main.Data.AgendaUpdate with the dataset's changes.
Partial Class frmAgenda

    ''' <summary>
    ''' Loads the agenda with AgendaID, or the meeting's agenda when AgendaID is 0 (a new one is
    ''' added when the meeting has none). Pending changes are offered for saving first.
    ''' </summary>
    Public Sub OpenRecord(ByVal AgendaID As Long, ByVal MeetingID As Integer)
        If moRecord IsNot Nothing AndAlso SaveRecord(True) = MsgBoxResult.Cancel Then Return
        CloseEditor(True)

        dsMain.Clear()
        moRecord = Nothing
        If AgendaID <> 0 OrElse MeetingID <> 0 Then
            ' The wizard's load, as the Minutes Maker's: the agenda with its items, the meeting and, as the main
            ' window's filters ask, the meeting's legislative files, hearings and communications.
            Dim ar As IAsyncResult = Main.Data.BeginAgendaGet_Wizard(CInt(AgendaID), MeetingID, Util.ToStringOrNothing(Main.App.MainForm.optResolutionFilterStatus.Value),
                   CType(Choose(Main.App.MainForm.optResolutionFilterMeeting.CheckedIndex + 1, MinuteTraqService.MeetingFilter.ItemsOnly, MinuteTraqService.MeetingFilter.ItemsWithResolutions, MinuteTraqService.MeetingFilter.ItemsWithPublicHearings), MinuteTraqService.MeetingFilter),
                   AddressOf MinuteTraqApp.CloseLoading, Nothing)
            Main.App.OpenLoading("Loading...", Nothing, Nothing)
            Dim dsAgenda As M2Common.DB = Main.Data.EndAgendaGet_Wizard(ar)
            ' The server's rows hold no changes: the items' documents the data layer moved to its cache (their FileData cleared) are none.
            dsAgenda.AcceptChanges()
            ' The grids' row filters read moRecord while the merge fills them: the fetched row
            ' stands in until dsMain's own row is found below.
            moRecord = If(AgendaID <> 0, dsAgenda.Agenda.FindByAgendaID(CInt(AgendaID)), CType(dsAgenda.Agenda.Select("MeetingID=" & MeetingID).FirstOrDefault, AgendaRow))
            dsMain.Merge(dsAgenda)
            moRecord = Nothing
        End If
        ' The files' types and departments, which their formal numbers read through the dataset (as the Minutes Maker merges them).
        dsMain.Merge(Main.Data.Cache.LegiFileType)
        dsMain.Merge(Main.Data.Cache.Department)
        If AgendaID <> 0 Then
            moRecord = dsMain.Agenda.FindByAgendaID(CInt(AgendaID))
        ElseIf dsMain.Agenda.Rows.Count > 0 Then
            moRecord = CType(dsMain.Agenda.Select("MeetingID=" & MeetingID).FirstOrDefault, AgendaRow)
        End If
        If moRecord Is Nothing Then
            If AgendaID <> 0 Then
                MsgBox("The Agenda with ID " & AgendaID & " could not be found." & vbNewLine &
                       "It is possible that the Agenda was deleted.", MsgBoxStyle.Exclamation, "Agenda not Found")
                Close(True)
                Return
            End If
            moRecord = dsMain.Agenda.NewAgendaRow
            moRecord.MeetingID = MeetingID
            dsMain.Agenda.AddAgendaRow(moRecord)
        End If
        AgendaItemWrapperUtil.SetForm(moRecord, Me)
        moMeeting = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
        If moMeeting IsNot Nothing AndAlso Not moMeeting.IsDepartmentIDNull Then miMeetingGroupID = moMeeting.DepartmentID

        mSpeakerSignupHandler.ReloadData(True)
        LoadFields()
        ' A saved agenda is listed under Recent Documents, as the Minutes Maker lists its minutes.
        If moRecord.RowState <> DataRowState.Added Then Main.App.AddMRU(moRecord)
        InitDatasetListeners()
    End Sub

    ''' <summary>
    ''' Saves the agenda when a value differs from the one loaded (SaveTree writes the items' parents
    ''' back unchanged). Prompt asks first (Cancel keeps the form open); ShowSaved plays the save
    ''' sound; Quiet shows errors in the log only.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean, Optional ByVal ShowSaved As Boolean = False,
                               Optional ByVal Quiet As Boolean = False, Optional ByVal KeepOpen As Boolean = False) As MsgBoxResult
        If moRecord Is Nothing OrElse dsMain Is Nothing Then Return MsgBoxResult.No
        SaveFields()
        If Not dsMain.Tables.Cast(Of DataTable).Any(Function(t) M2Common.Util.HasChanges(t)) AndAlso Not mSpeakerSignupHandler.HasChanges Then Return MsgBoxResult.Yes
        ' A new agenda left untouched (no items, nothing generated or imported) is not offered for saving, as a blank new meeting is not.
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso moRecord.IsGeneratedNull AndAlso Not dsMain.Tables.Cast(Of DataTable).Any(Function(t) t IsNot dsMain.Agenda AndAlso M2Common.Util.HasChanges(t)) AndAlso Not mSpeakerSignupHandler.HasChanges Then Return MsgBoxResult.No

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Agenda", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer

        Try
            Dim iMeetingID As Integer = moRecord.MeetingID
            ' A new item in the editor makes way for its saved row too: it is found again by its place in the outline (Sort, which SaveFields numbered).
            Dim iEditorSort As Short = If(moCurrentItem IsNot Nothing AndAlso moCurrentItem.RowState = DataRowState.Added, moCurrentItem.Sort, 0S)
            ' The speakers go with the save, as the Minutes Maker's send theirs (the BlobStorage row the server stores them from); the list then shows them as saved.
            mSpeakerSignupHandler.BeforeSave(dsMain)
            Dim dsResult As M2Common.DB = Main.Data.AgendaUpdate(CType(dsMain.GetChanges, M2Common.DB), False)
            mSpeakerSignupHandler.AfterSave()
            If dsResult IsNot Nothing Then
                ' Added rows come back under the keys the server gave them: the rows under temporary keys make way.
                M2Common.Util.RemoveRowsSavedUnderNewKeys(dsMain, dsResult)
                dsMain.Merge(dsResult)
            End If
            ' The record is found again before AcceptChanges, whose row events the outline listeners compare with it.
            Dim oSaved As AgendaRow = CType(dsMain.Agenda.Select("MeetingID=" & iMeetingID).FirstOrDefault, AgendaRow)
            If oSaved IsNot Nothing Then moRecord = oSaved
            ' The Time grid lists the items under the agenda's saved key (LoadFields filtered it on the key before the save); items added from now on take it (LoadFields' default).
            DirectCast(gridTime.DataSource, DataView).RowFilter = "AgendaID=" & moRecord.AgendaID
            M2Common.Util.SetDefault(dsMain.AgendaItem, "AgendaID", moRecord.AgendaID)
            ' The outline's items, which the speakers' items are picked from (the list's drop-down) and placed by, are the saved rows, as the Minutes Maker's save has them; then the speakers are listed.
            GetTreeOutlineItems.ForceRefresh()
            mSpeakerSignupGridHandler.ReloadGrid()
            If iEditorSort <> 0 Then
                moCurrentItem = CType(dsMain.AgendaItem.Select("AgendaID=" & moRecord.AgendaID & " AND Sort=" & iEditorSort)(0), AgendaItemRow)
                mCurrentItemNew = AgendaItemWrapperUtil.Wrap(moCurrentItem)
            End If
            dsMain.AcceptChanges()
            Main.App.AddMRU(moRecord)
            ' The saved documents are the work files' baseline: they come again from the cache, as LoadFields has them.
            ResetWorkFiles()
            If ShowSaved Then StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            If Quiet Then
                ExUtil.ExLog(ex)
            Else
                ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Agenda")
            End If
            Return MsgBoxResult.Cancel
        End Try
    End Function

End Class

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

' Saving the attachment, which the form's tools and closing call and no piece declares: the
' controls' edits are copied into the record and checked (a damaged PDF offered for repair, a new attachment
' logged in its file's log), then Main.Data.AttachmentUpdate gets the dataset's changes.
Partial Class frmAttachment

    ''' <summary>
    ''' Prompt asks first (Cancel keeps the form open); ShowSaved plays the save sound; Quiet logs
    ''' errors instead of showing them.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean, Optional ByVal ShowSaved As Boolean = False, Optional ByVal Quiet As Boolean = False, Optional ByVal KeepOpen As Boolean = False) As MsgBoxResult
        If moRecord Is Nothing OrElse dsMain Is Nothing Then Return MsgBoxResult.No
        ' HasChanges first copies the controls' values into the record.
        If Not HasChanges Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Attachment", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        ' A repaired PDF is shown for review first; OK then saves it.
        If Not ValidateCurrentFile() Then Return MsgBoxResult.Cancel
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel
        If moRecord.RowState = DataRowState.Added Then CreateLogEntry() ' once the title is validated

        Try
            Dim iID As Long = moRecord.AttachmentID
            Dim dsResult As M2Common.DB = Main.Data.AttachmentUpdate(CType(dsMain.GetChanges, M2Common.DB))
            If dsResult IsNot Nothing Then
                ' A new attachment comes back under the key the server gave it: the row under the temporary key makes way.
                If moRecord.RowState = DataRowState.Added AndAlso dsResult.Attachment.Count > 0 Then iID = dsResult.Attachment(0).AttachmentID
                M2Common.Util.RemoveRowsSavedUnderNewKeys(dsMain, dsResult)
                dsMain.Merge(dsResult)
            End If
            dsMain.AcceptChanges()
            Dim oSaved As AttachmentRow = dsMain.Attachment.FindByAttachmentID(iID)
            If oSaved IsNot Nothing Then
                moRecord = oSaved
                Main.App.RegisterAttachmentForm(Me, iID) ' a new one: found under its saved ID from now on
                Main.App.AddMRU(moRecord)
            End If
            ' The saved document is the work file's baseline: it takes the time the server keeps, as the cached copy does.
            mfWorkFileChanged = False
            If msWorkPath IsNot Nothing AndAlso IO.File.Exists(msWorkPath) AndAlso Not moRecord.IsFileUpdatedNull Then IO.File.SetLastWriteTime(msWorkPath, moRecord.FileUpdated)
            If ShowSaved Then StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            If Quiet Then ExUtil.ExLog(ex) Else ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Attachment")
            Return MsgBoxResult.Cancel
        End Try
    End Function

End Class

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

' Saving the user account, which the form's tools and closing call and no piece declares: the
' controls' edits are committed, then Main.Data.UserAccountUpdate gets the dataset's changes.
Partial Class frmUserAccount

    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse dsMain Is Nothing Then Return MsgBoxResult.No
        Me.Validate()
        If Not dsMain.HasChanges Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("User Account", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer

        Try
            Dim iUserID As Integer = moRecord.UserID
            Dim dsResult As M2Common.DB = Main.Data.UserAccountUpdate(CType(dsMain.GetChanges, M2Common.DB))
            If dsResult IsNot Nothing Then dsMain.Merge(dsResult)
            dsMain.AcceptChanges()
            Dim oSaved As UserAccountRow = dsMain.UserAccount.FindByUserID(iUserID)
            If oSaved IsNot Nothing Then moRecord = oSaved
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving User Account")
            Return MsgBoxResult.Cancel
        End Try
    End Function

End Class

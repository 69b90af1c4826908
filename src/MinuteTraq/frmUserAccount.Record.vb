Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

' Saving the user account, which the form's tools and closing call and no piece declares: the
' controls' values are copied into the record and checked, then Main.Data.UserAccountUpdate gets the
' dataset's changes.
Partial Class frmUserAccount

    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse dsMain Is Nothing Then Return MsgBoxResult.No
        gridUserDepartment.UpdateData()
        If Not Me.ReadOnly Then SaveFields()
        If Not (Util.HasChanges(dsMain.UserAccount) OrElse Util.HasChanges(dsMain.UserDepartment) OrElse Util.HasChanges(dsMain.UserDelegate) OrElse Util.HasChanges(dsMain.ContentFile)) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("User Account", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim sLogin As String = moRecord.UserLogin
            Dim dsResult As M2Common.DB = Main.Data.UserAccountUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.AcceptChanges()
            ' The account comes back under the server's key (a new one's differs from the form's):
            ' the form shows it as saved.
            Dim oSaved As UserAccountRow = dsResult.UserAccount.Cast(Of UserAccountRow).FirstOrDefault(Function(r) r.UserLogin = sLogin)
            If oSaved IsNot Nothing Then OpenRecord(oSaved.UserID)
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving User Account")
            Return MsgBoxResult.Cancel
        End Try
    End Function

    ''' <summary>
    ''' The controls' values into the record, each control to the column LoadFields shows in it; a
    ''' password typed in is kept as the data layer's password call sends it (its MD5 hash).
    ''' </summary>
    Private Sub SaveFields()
        moRecord.UserName = txtUserName.Text.Trim
        moRecord.UserLogin = txtUserLogin.Text.Trim
        If Not txtPassword.IsEmpty Then moRecord.Password = Util.HashMD5BinHex(txtPassword.Text)
        moRecord.Salutation = cboSalutation.Text.Trim
        moRecord.FirstName = txtFirstName.Text.Trim
        If txtMiddleName.IsEmpty Then moRecord.SetMiddleNameNull() Else moRecord.MiddleName = txtMiddleName.Text.Trim
        moRecord.LastName = txtLastName.Text.Trim
        If cboTitle.IsEmpty Then moRecord.SetTitleNull() Else moRecord.Title = cboTitle.Text.Trim
        If txtEmail.IsEmpty Then moRecord.SetEmailNull() Else moRecord.Email = txtEmail.Text.Trim
        If txtPhone.IsEmpty Then moRecord.SetPhoneNull() Else moRecord.Phone = txtPhone.Text.Trim
        moRecord.RecipientAutoUpdate = chkRecipientAutoUpdate.Checked

        Dim iPermissions As ClerkPermissions = ClerkPermissions.None
        If chkClerkMinutes.Checked Then iPermissions = iPermissions Or ClerkPermissions.ClerkMinutes
        If chkClerkAgenda.Checked Then iPermissions = iPermissions Or ClerkPermissions.ClerkAgenda
        If chkClerkLetterFactory.Checked Then iPermissions = iPermissions Or ClerkPermissions.ClerkLetterFactory
        If chkClerkBoardsAndCommissions.Checked Then iPermissions = iPermissions Or ClerkPermissions.ClerkBoardsAndCommissions
        moRecord.ClerkPermissions = iPermissions
        moRecord.Sponsor = chkSponsor.Checked
        moRecord.Admin = chkAdmin.Checked
        moRecord.Manager = chkManager.Checked
        moRecord.MediaManager = chkMediaManager.Checked
        moRecord.NoApprovals = chkNoApprovals.Checked
        moRecord.NoEmailNotices = chkNoEmailNotices.Checked
        moRecord.NoEmailDashboard = chkNoEmailDashboard.Checked
        moRecord.MeetingGroupID = CInt(Util.Nz(cboMeetingGroupID.SelectedValue, 0))
        moRecord.Disabled = chkDisabled.Checked
        moRecord.Inactive = chkInactive.Checked

        moRecord.ChangePW = chkSecurityUserMustChangePW.Checked
        If chkSecurityAccountExpires.Checked AndAlso IsDate(txtSecurityExpires.Value) Then moRecord.Expires = CDate(txtSecurityExpires.Value) Else moRecord.SetExpiresNull()
        If moCustomFieldsHelper IsNot Nothing Then moCustomFieldsHelper.SaveFieldValues()
    End Sub

End Class

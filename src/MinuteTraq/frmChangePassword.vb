Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Changes a user's password through the data layer (UserAccountSetPassword), checking the new
''' one against the agency's minimum length and password strength (Security settings).
''' Tools > Change Password opens it for the signed-in user, asking for the current password.
''' </summary>
Public Class frmChangePassword

    Private miUserID As Integer
    Private msUserLogin As String
    ' The current password, or its stored hash, when the form does not ask for it.
    Private msOldPassword As String
    Private mfAskOldPassword As Boolean

#Region "Form Level"

    ''' <summary>
    ''' The signed-in user's own password; the current password is asked for unless
    ''' fDontAskForOldPassword is set.
    ''' </summary>
    Public Sub New(ByVal fDontAskForOldPassword As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        miUserID = M2Common.Main.Master.CurrentUser.UserID
        msUserLogin = M2Common.Main.Master.CurrentUserAccount.UserLogin
        msOldPassword = M2Common.Main.Master.ConnectionInfo.ConnectPassword
        mfAskOldPassword = Not fDontAskForOldPassword
        ShowUser()
    End Sub

    ''' <summary>
    ''' Another user's password, set by an administrator: the stored hash stands for the current
    ''' password, which the data layer accepts in either form.
    ''' </summary>
    Public Sub New(ByVal UserID As Long)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        miUserID = CInt(UserID)
        Dim oAccount As UserAccountRow = Main.Data.Cache.UserAccount.FindByUserID(miUserID)
        If oAccount IsNot Nothing Then
            msUserLogin = oAccount.UserLogin
            msOldPassword = If(oAccount.IsPasswordNull, String.Empty, oAccount.Password)
        End If
        mfAskOldPassword = False
        ShowUser()
    End Sub

    ''' <summary>
    ''' The user UserName, whose current password the caller already holds (CurrentPassword), must
    ''' choose a new one.
    ''' </summary>
    Public Sub New(ByVal CurrentPassword As String, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        msUserLogin = UserName
        msOldPassword = CurrentPassword
        miUserID = M2Common.Main.Master.CurrentUser.UserID
        Dim aoRows() As DataRow = Main.Data.Cache.UserAccount.Select("UserLogin = " & M2Common.Util.Quote(UserName))
        If aoRows.Length = 1 Then miUserID = CType(aoRows(0), UserAccountRow).UserID
        mfAskOldPassword = False
        ShowUser()
    End Sub

    Private Sub ShowUser()
        lblUserName.Text = msUserLogin
        lblOldPassword.Visible = mfAskOldPassword
        txtOldPassword.Visible = mfAskOldPassword
        txtOldPassword.RequiredField = mfAskOldPassword
        txtNewPassword.RequiredField = True
        txtConfirm.RequiredField = True
        lblRules.Text = RulesText()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SavePassword() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

#End Region

#Region "Rules"

    ''' <summary>
    ''' The agency's password rules, as frmSettings describes them.
    ''' </summary>
    Private Shared Function RulesText() As String
        Dim iMinLength As Integer = M2Common.Main.Master.AgencySettings.SecurityMinPasswordLength
        Dim sText As String = "Passwords must have at least " & iMinLength & " characters."
        Select Case M2Common.Main.Master.AgencySettings.SecurityPasswordStrength
            Case PasswordStrength.Low
                sText &= " They must contain letters and at least one number or special character."
            Case PasswordStrength.Medium
                sText &= " They must contain letters, a number and a special character, must not contain the user name, and must not repeat a character more than 3 times in a row."
            Case PasswordStrength.High
                sText &= " They must contain upper and lower case letters, a number and a special character, must not contain the user name, and must not repeat a character more than 2 times in a row."
        End Select
        Return sText
    End Function

    ''' <summary>
    ''' What keeps Password from meeting the rules, or Nothing when it meets them.
    ''' </summary>
    Public Shared Function CheckPassword(ByVal Password As String, ByVal UserLogin As String, ByVal MinLength As Integer, ByVal Strength As PasswordStrength) As String
        If Password.Length < MinLength Then Return "The password must have at least " & MinLength & " characters."
        If Strength = PasswordStrength.None Then Return Nothing

        Dim fLetter As Boolean, fUpper As Boolean, fLower As Boolean, fDigit As Boolean, fSpecial As Boolean
        For Each c As Char In Password
            If Char.IsLetter(c) Then
                fLetter = True
                If Char.IsUpper(c) Then fUpper = True
                If Char.IsLower(c) Then fLower = True
            ElseIf Char.IsDigit(c) Then
                fDigit = True
            Else
                fSpecial = True
            End If
        Next

        Select Case Strength
            Case PasswordStrength.Low
                If Not fLetter OrElse Not (fDigit OrElse fSpecial) Then Return "The password must contain letters and at least one number or special character."
                Return Nothing
            Case PasswordStrength.Medium
                If Not fLetter OrElse Not fDigit OrElse Not fSpecial Then Return "The password must contain letters, at least one number and at least one special character."
            Case Else
                If Not fUpper OrElse Not fLower OrElse Not fDigit OrElse Not fSpecial Then Return "The password must contain upper and lower case letters, at least one number and at least one special character."
        End Select

        If Not String.IsNullOrEmpty(UserLogin) AndAlso Password.IndexOf(UserLogin, StringComparison.OrdinalIgnoreCase) >= 0 Then
            Return "The password must not contain the user name."
        End If
        Dim iMaxRun As Integer = If(Strength = PasswordStrength.Medium, 3, 2)
        Dim iRun As Integer = 1
        For i As Integer = 1 To Password.Length - 1
            iRun = If(Password(i) = Password(i - 1), iRun + 1, 1)
            If iRun > iMaxRun Then Return "The password must not repeat a character more than " & iMaxRun & " times in a row."
        Next
        Return Nothing
    End Function

#End Region

#Region "Save"

    Private Function SavePassword() As Boolean
        If Not ValidateAll(True) Then Return False
        If txtNewPassword.Text <> txtConfirm.Text Then
            MsgBox("The new password and its confirmation do not match.", MsgBoxStyle.Exclamation, "Change Password")
            Return False
        End If
        Dim sProblem As String = CheckPassword(txtNewPassword.Text, msUserLogin, M2Common.Main.Master.AgencySettings.SecurityMinPasswordLength, M2Common.Main.Master.AgencySettings.SecurityPasswordStrength)
        If sProblem IsNot Nothing Then
            MsgBox(sProblem, MsgBoxStyle.Exclamation, "Change Password")
            Return False
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.UserAccountSetPassword(miUserID, If(mfAskOldPassword, txtOldPassword.Text, msOldPassword), txtNewPassword.Text)
            Return True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Changing Password")
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

#End Region

End Class

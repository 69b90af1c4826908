Option Compare Text

''' <summary>
''' Asks for the connection (server, agency, login, password, secure, timeout) and connects
''' through MinuteTraqApp.ConnectTo; the values are filled from, and remembered in, the user's
''' options. A failed connection shows its message and leaves the window open.
''' </summary>
Public Class frmConnect

    Public Sub New()
        InitializeComponent()
        Text = "Connect to " & ProgramName
        With Main.App
            txtServer.Text = .ConnectServer
            chkSecure.Checked = .ConnectSecure
            txtAgency.Text = .ConnectAgency
            txtLogin.Text = .ConnectUserLogin
            txtPassword.Text = .ConnectPassword
            chkRememberPassword.Checked = Not Util.Empty(txtPassword.Text)
            chkAutoConnect.Checked = .ConnectAutoConnect
            numTimeout.Value = Math.Max(numTimeout.Minimum, Math.Min(numTimeout.Maximum, .ConnectTimeout \ 1000))
        End With
    End Sub

    Private Sub frmConnect_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Util.Empty(txtAgency.Text) Then
            txtAgency.Focus()
        ElseIf Util.Empty(txtPassword.Text) Then
            txtPassword.Focus()
        End If
    End Sub

    Private Sub chkAutoConnect_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoConnect.CheckedChanged
        ' Connecting at start needs the remembered password.
        If chkAutoConnect.Checked Then chkRememberPassword.Checked = True
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        If Util.Empty(txtServer.Text) OrElse Util.Empty(txtAgency.Text) OrElse Util.Empty(txtLogin.Text) Then
            lblError.Text = "Enter the server, the agency and your login."
            Return
        End If
        lblError.Text = String.Empty
        Cursor = Cursors.WaitCursor
        Try
            Main.App.ConnectTo(chkSecure.Checked, txtServer.Text.Trim(), txtAgency.Text.Trim(), CInt(numTimeout.Value) * 1000, txtLogin.Text.Trim(), txtPassword.Text, chkRememberPassword.Checked, chkAutoConnect.Checked)
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            lblError.Text = ex.Message
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class

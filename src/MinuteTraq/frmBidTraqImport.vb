' Edits and checks the connection settings for the BidTraq import. The constructor fills the form
' from the stored agency settings and the credentials the application holds. Test builds its
' connection string from what is on the form, not from what was saved. Save writes the form back
' and persists it with SaveAgencySettings. Neither button does the other's work, so a connection
' can be saved untested.
Imports M2Common
Imports System.Data.SqlClient

''' <summary>
''' The BidTraq import's connection (Tools > BidTraq Import): the SQL Server database bids are
''' imported from, kept in the agency settings (BidTraqServer, BidTraqDatabase, BidTraqLoginType,
''' BidTraqNextStartDate; the user name and password encrypted through MinuteTraqApp's
''' BidTraqUserName and BidTraqPassword). Test opens the database with them; Save keeps them.
''' </summary>
Public Class frmBidTraqImport

    ''' <summary>
    ''' These are the item values of the login combo and also the text stored in BidTraqLoginType,
    ''' so a saved value selects its item directly.
    ''' </summary>
    Private Const CLoginSQL As String = "SQL"
    Private Const CLoginWindows As String = "Windows"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        cboLoginType.Items.Add(CLoginSQL, "SQL Server login")
        cboLoginType.Items.Add(CLoginWindows, "Windows login")

        With Main.Data.AgencySettings
            txtServer.Text = .BidTraqServer
            txtDatabase.Text = .BidTraqDatabase
            ' Any stored value other than Windows, including an empty one, opens as a SQL Server
            ' login.
            cboLoginType.SelectedValue = If(.BidTraqLoginType = CLoginWindows, CLoginWindows, CLoginSQL)
            txtNextStartDate.ValueDateTime = .BidTraqNextStartDate
        End With
        txtUserName.Text = Main.App.BidTraqUserName
        txtPassword.Text = Main.App.BidTraqPassword
        RefreshControls()
    End Sub

    Private ReadOnly Property UsesSQLLogin() As Boolean
        Get
            Return M2Common.Util.Ne(cboLoginType.SelectedValue, CLoginSQL) = CLoginSQL
        End Get
    End Property

    Private Sub RefreshControls()
        txtUserName.Enabled = UsesSQLLogin
        txtPassword.Enabled = UsesSQLLogin
        ' Only the user name becomes required, so the password may be left blank.
        txtUserName.RequiredField = UsesSQLLogin
    End Sub

    Private Sub cboLoginType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLoginType.ValueChanged
        RefreshControls()
    End Sub

    ''' <summary>
    ''' The connection string for the settings on the form.
    ''' </summary>
    Private Function ConnectionString() As String
        Dim oBuilder As New SqlConnectionStringBuilder
        oBuilder.DataSource = txtServer.Text.Trim
        oBuilder.InitialCatalog = txtDatabase.Text.Trim
        ' A Windows login sets IntegratedSecurity, which connects as the account running the
        ' program, so no user ID or password goes into the string.
        If UsesSQLLogin Then
            oBuilder.UserID = txtUserName.Text.Trim
            ' Unlike the other fields, the password is not trimmed, so leading or trailing spaces
            ' stay part of it.
            oBuilder.Password = txtPassword.Text
        Else
            oBuilder.IntegratedSecurity = True
        End If
        ' This limits how long Test holds the window under the wait cursor when the server cannot
        ' be reached.
        oBuilder.ConnectTimeout = 15
        Return oBuilder.ConnectionString
    End Function

    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        If Not ValidateAll(True) Then Return
        Me.Cursor = Cursors.WaitCursor
        Try
            Using oConnection As New SqlConnection(ConnectionString())
                oConnection.Open()
                lblStatus.Text = "Connected to " & oConnection.Database & " on " & oConnection.DataSource & " (SQL Server " & oConnection.ServerVersion & ")."
            End Using
        Catch ex As Exception
            lblStatus.Text = "Unable to connect: " & ex.Message
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not ValidateAll(True) Then Return
        Try
            With Main.Data.AgencySettings
                .BidTraqServer = txtServer.Text.Trim
                .BidTraqDatabase = txtDatabase.Text.Trim
                .BidTraqLoginType = If(UsesSQLLogin, CLoginSQL, CLoginWindows)
                .BidTraqNextStartDate = txtNextStartDate.GetDateTime(Today)
            End With
            ' With a Windows login, the stored user name and password are cleared rather than
            ' kept.
            Main.App.BidTraqUserName = If(UsesSQLLogin, txtUserName.Text.Trim, String.Empty)
            Main.App.BidTraqPassword = If(UsesSQLLogin, txtPassword.Text, String.Empty)
            Main.App.SaveAgencySettings()
            lblStatus.Text = "The settings were saved."
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Saving BidTraq Settings")
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class

' Syncs MinuteTraq user accounts with the users of an LDAP or Active Directory server, using the
' settings object shared through ActiveDirectoryHelper. Sync first connects to MinuteTraq, or
' reuses the existing connection. It then reads the directory users, keeping only group members
' when a group is set. Finally it merges them into a copy of the account table and sends back only
' the rows that changed. Accounts missing from the directory are never deleted or disabled here.
' mfAuthenticatedFromMinuteTraq removes the need for the MinuteTraq connection settings, disables
' their fields and stops the automatic sync on Shown.
Option Compare Text

Imports System.DirectoryServices
Imports M2Common

''' <summary>
''' Keeps MinuteTraq's user accounts in step with the directory: the members of the directory's
''' user group get an account (new ones with the default password, to be changed at first login),
''' and the names, e-mail, phone, title and disabled state of existing accounts follow the
''' directory. Accounts are matched by login (also "DOMAIN\login"). Started with
''' -ActiveDirectorySync (a task) it connects and syncs on its own, then closes.
''' </summary>
Public Class frmActiveDirectorySync

    ''' <summary>
    ''' Set only by AuthenticateFromMinuteTraq and never cleared.
    ''' </summary>
    Private mfAuthenticatedFromMinuteTraq As Boolean

    ''' <summary>
    ''' One user read from the directory.
    ''' </summary>
    Private Class DirectoryUser
        ''' <summary>
        ''' Taken from sAMAccountName, or uid when that is empty. Users with neither are dropped by
        ''' ReadDirectoryUsers.
        ''' </summary>
        Public Login As String
        ''' <summary>
        ''' Compared, after NormalizeDN, with the member DNs of the user group.
        ''' </summary>
        Public DistinguishedName As String
        Public UserName As String
        Public FirstName As String
        Public LastName As String
        Public Email As String
        Public Phone As String
        Public Title As String
        Public Disabled As Boolean
    End Class

    ''' <summary>
    ''' Opened from MinuteTraq: the sync uses that program's connection.
    ''' </summary>
    Public Sub AuthenticateFromMinuteTraq(ByVal oData As MinuteTraqData)
        ' The helper is set up first, then the flag, then RefreshControls, so the connection
        ' fields are disabled as soon as the flag is on.
        ActiveDirectoryHelper.AuthenticateFromMinuteTraq(oData)
        mfAuthenticatedFromMinuteTraq = True
        RefreshControls()
    End Sub

    ''' <summary>
    ''' Reads and writes both go to the helper's object, so what SaveSettings stores is what Sync
    ''' and SettingsComplete read.
    ''' </summary>
    Private ReadOnly Property Settings As UtilSettings
        Get
            Return ActiveDirectoryHelper.Settings
        End Get
    End Property

#Region " Form "

    Private Sub frmActiveDirectorySync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSettings()
        RefreshControls()
    End Sub

    Private Sub frmActiveDirectorySync_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The automatic sync needs all four conditions. A failed sync leaves the form open with
        ' its log showing.
        If ActiveDirectoryHelper.RunningAsTask AndAlso Not mfAuthenticatedFromMinuteTraq AndAlso Settings.AutoConnect AndAlso SettingsComplete() Then
            ' Lets the form paint before the synchronous sync takes over the UI thread.
            Application.DoEvents()
            Dim fOK As Boolean = Sync()
            If fOK Then Close()
        End If
    End Sub

    Private Sub LoadSettings()
        txtServerName.Text = Settings.ServerName
        txtDomainName.Text = Settings.DomainName
        txtUserGroup.Text = Settings.UserGroup
        txtConnectServer.Text = Settings.ConnectServer
        txtConnectAgency.Text = Settings.ConnectAgency
        txtMTUserName.Text = Settings.MinuteTraqUserName
        txtMTPassword.Text = Settings.MinuteTraqPassword
        txtDefaultPassword.Text = Settings.DefaultUserPassword
        chkConnectSecure.Checked = Settings.ConnectSecure
        chkAutoConnect.Checked = Settings.AutoConnect
    End Sub

    Private Sub SaveSettings()
        Settings.ServerName = txtServerName.Text.Trim()
        Settings.DomainName = txtDomainName.Text.Trim()
        Settings.UserGroup = txtUserGroup.Text.Trim()
        Settings.ConnectServer = txtConnectServer.Text.Trim()
        Settings.ConnectAgency = txtConnectAgency.Text.Trim()
        Settings.MinuteTraqUserName = txtMTUserName.Text.Trim()
        ' The passwords are not trimmed, unlike the other fields, so leading and trailing spaces
        ' are kept.
        Settings.MinuteTraqPassword = txtMTPassword.Text
        Settings.DefaultUserPassword = txtDefaultPassword.Text
        Settings.ConnectSecure = chkConnectSecure.Checked
        Settings.AutoConnect = chkAutoConnect.Checked
        Settings.Save()
    End Sub

    Private Function SettingsComplete() As Boolean
        ' The directory server is always required. The MinuteTraq server, agency and login are
        ' required only for a standalone sync, and the password never is.
        If M2Common.Util.Empty(Settings.ServerName) Then Return False
        If mfAuthenticatedFromMinuteTraq Then Return True
        Return Not (M2Common.Util.Empty(Settings.ConnectServer) OrElse M2Common.Util.Empty(Settings.ConnectAgency) OrElse M2Common.Util.Empty(Settings.MinuteTraqUserName))
    End Function

    ''' <summary>
    ''' The MinuteTraq connection fields are only for a sync of its own, not when opened from
    ''' MinuteTraq.
    ''' </summary>
    Private Sub RefreshControls()
        grpMinuteTraq.Enabled = Not mfAuthenticatedFromMinuteTraq
    End Sub

    Private Sub cmdSaveSettings_Click(sender As Object, e As EventArgs) Handles cmdSaveSettings.Click
        SaveSettings()
        Log("Settings saved.")
    End Sub

    Private Sub cmdSync_Click(sender As Object, e As EventArgs) Handles cmdSync.Click
        ' Saving first means the check and the sync both use the values now on the form.
        SaveSettings()
        If Not SettingsComplete() Then
            ActiveDirectoryHelper.ShowMessageBox("Enter the directory server and the MinuteTraq server, agency and login first.")
            Exit Sub
        End If
        Sync()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub Log(ByVal sText As String)
        lstLog.Items.Add(Now.ToString("HH:mm:ss") & " - " & sText)
        ' Scrolls to the newest entry, and Refresh repaints it while the sync blocks the message
        ' loop.
        lstLog.TopIndex = lstLog.Items.Count - 1
        lstLog.Refresh()
    End Sub

#End Region

#Region " Sync "

    ''' <summary>
    ''' Reads the group's users from the directory and updates the accounts on the MinuteTraq
    ''' server. Returns False when a step failed (it is logged and shown).
    ''' </summary>
    Private Function Sync() As Boolean
        Cursor = Cursors.WaitCursor
        cmdSync.Enabled = False
        Try
            Log("Connecting to MinuteTraq...")
            ' Connecting first means a failed MinuteTraq connection stops the sync before the
            ' directory is read.
            ConnectMinuteTraq()

            Log("Reading users from " & Settings.ServerName & "...")
            Dim oUsers As List(Of DirectoryUser) = ReadDirectoryUsers()
            Log(oUsers.Count & " users found" & If(M2Common.Util.Empty(Settings.UserGroup), ".", " in group " & Settings.UserGroup & "."))

            UpdateUserAccounts(oUsers)
            Return True
        Catch ex As Exception
            Log("ERROR: " & ex.Message)
            Try
                ExUtil.ExLog(ex, MTErrorLevel.ErrorQuiet, True)
            Catch
                ' Error reporting needs the MinuteTraq connection, which a failed connect lacks.
            End Try
            ActiveDirectoryHelper.ShowMessageBox("The sync failed: " & ex.Message)
            Return False
        Finally
            ' The Sync button is re-enabled and the cursor restored on both success and failure.
            cmdSync.Enabled = True
            Cursor = Cursors.Default
        End Try
    End Function

    Private Sub ConnectMinuteTraq()
        ' An existing connection is reused, for example the one passed in by
        ' AuthenticateFromMinuteTraq.
        If Main.Data Is Nothing Then Main.Data = New MinuteTraqData
        If Not Main.Data.Connected Then
            Main.Data.Connect(Settings.ConnectSecure, Settings.ConnectServer, Settings.ConnectAgency, 100000, LM.Auth.Models.UserType.User,
                              Settings.MinuteTraqUserName, Settings.MinuteTraqPassword)
        End If
        ActiveDirectoryHelper.CheckData()
    End Sub

    ''' <summary>
    ''' The LDAP path of the directory: its server and, from a dotted domain name, its base
    ''' (example.local gives DC=example,DC=local).
    ''' </summary>
    Private Function DirectoryPath() As String
        Dim sPath As String = "LDAP://" & Settings.ServerName
        Dim sDomain As String = Settings.DomainName
        If Not M2Common.Util.Empty(sDomain) AndAlso sDomain.Contains(".") Then
            sPath &= "/" & String.Join(",", sDomain.Split("."c).Select(Function(s) "DC=" & s))
        End If
        Return sPath
    End Function

    ''' <summary>
    ''' The people of the directory (Active Directory users or LDAP inetOrgPersons). With a user
    ''' group set, only its members: by member DN (group, groupOfNames) or by memberUid
    ''' (posixGroup).
    ''' </summary>
    Private Function ReadDirectoryUsers() As List(Of DirectoryUser)
        Dim oUsers As New List(Of DirectoryUser)
        Using oRoot As New DirectoryEntry(DirectoryPath())
            Dim oMemberDNs As HashSet(Of String) = Nothing
            Dim oMemberUids As HashSet(Of String) = Nothing
            If Not M2Common.Util.Empty(Settings.UserGroup) Then
                ' Looks the group up by cn across three group classes. The name is escaped so
                ' characters such as parentheses cannot change the filter.
                Using oGroupSearch As New DirectorySearcher(oRoot, "(&(|(objectClass=group)(objectClass=groupOfNames)(objectClass=posixGroup))(cn=" & EscapeFilter(Settings.UserGroup) & "))")
                    oGroupSearch.SearchScope = SearchScope.Subtree
                    Dim oGroup As SearchResult = oGroupSearch.FindOne()
                    ' A missing group aborts the sync instead of falling back to every user.
                    If oGroup Is Nothing Then Throw New Exception("The user group '" & Settings.UserGroup & "' was not found in the directory.")
                    ' Both sets ignore case and drop nulls. Member DNs are normalized so spaces
                    ' after commas do not stop a match.
                    oMemberDNs = New HashSet(Of String)(ADUtil.SearchPropertyReadArray(oGroup, "member").Where(Function(s) s IsNot Nothing).Select(Function(s) NormalizeDN(s)), StringComparer.OrdinalIgnoreCase)
                    oMemberUids = New HashSet(Of String)(ADUtil.SearchPropertyReadArray(oGroup, "memberUid").Where(Function(s) s IsNot Nothing), StringComparer.OrdinalIgnoreCase)
                End Using
            End If

            Using oSearch As New DirectorySearcher(oRoot, "(|(&(objectClass=user)(objectCategory=person))(objectClass=inetOrgPerson))")
                oSearch.SearchScope = SearchScope.Subtree
                ' A nonzero PageSize makes DirectorySearcher fetch results in pages, so large
                ' directories are read in full.
                oSearch.PageSize = 500
                ' The result collection holds unmanaged resources, hence the Using.
                Using oResults As SearchResultCollection = oSearch.FindAll()
                    For Each oResult As SearchResult In oResults
                        Dim oUser As DirectoryUser = ReadDirectoryUser(oResult)
                        If M2Common.Util.Empty(oUser.Login) Then Continue For
                        ' With a group set, a user is kept if its DN or its login is among the
                        ' members. oMemberUids is never Nothing when oMemberDNs is set.
                        If oMemberDNs IsNot Nothing AndAlso Not oMemberDNs.Contains(NormalizeDN(oUser.DistinguishedName)) AndAlso Not oMemberUids.Contains(oUser.Login) Then Continue For
                        oUsers.Add(oUser)
                    Next
                End Using
            End Using
        End Using
        Return oUsers
    End Function

    Private Function ReadDirectoryUser(ByVal oResult As SearchResult) As DirectoryUser
        Dim oUser As New DirectoryUser
        oUser.Login = ADUtil.SearchPropertyRead(oResult, "sAMAccountName")
        If M2Common.Util.Empty(oUser.Login) Then oUser.Login = ADUtil.SearchPropertyRead(oResult, "uid")
        oUser.DistinguishedName = ADUtil.SearchPropertyRead(oResult, "distinguishedName")
        If M2Common.Util.Empty(oUser.DistinguishedName) Then oUser.DistinguishedName = oResult.Path.Substring(oResult.Path.LastIndexOf("/"c) + 1)
        oUser.FirstName = ADUtil.SearchPropertyRead(oResult, "givenName")
        oUser.LastName = ADUtil.SearchPropertyRead(oResult, "sn")
        oUser.UserName = ADUtil.SearchPropertyRead(oResult, "displayName")
        If M2Common.Util.Empty(oUser.UserName) Then oUser.UserName = ADUtil.SearchPropertyRead(oResult, "cn")
        ' The display name falls back to cn and then to the login, so a kept user never has an
        ' empty name.
        If M2Common.Util.Empty(oUser.UserName) Then oUser.UserName = oUser.Login
        oUser.Email = ADUtil.SearchPropertyRead(oResult, "mail")
        oUser.Phone = ADUtil.SearchPropertyRead(oResult, "telephoneNumber")
        oUser.Title = ADUtil.SearchPropertyRead(oResult, "title")
        ' Active Directory's ACCOUNTDISABLE flag (2) of userAccountControl.
        oUser.Disabled = (ADUtil.SearchPropertyReadLong(oResult, "userAccountControl") And 2L) <> 0
        Return oUser
    End Function

    Private Shared Function NormalizeDN(ByVal sDN As String) As String
        ' "CN=u1, OU=Staff" becomes "CN=u1,OU=Staff". Only spaces around the commas are removed.
        Return String.Join(",", sDN.Split(","c).Select(Function(s) s.Trim()))
    End Function

    ''' <summary>
    ''' Escapes a value for an LDAP filter (RFC 4515).
    ''' </summary>
    Private Shared Function EscapeFilter(ByVal sValue As String) As String
        ' The backslash is escaped first so the backslashes added by later replacements are not
        ' escaped again. "a*(b)" becomes "a\2a\28b\29".
        Return sValue.Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29").Replace(Chr(0), "\00")
    End Function

    Private Sub UpdateUserAccounts(ByVal oUsers As List(Of DirectoryUser))
        Dim oData As MinuteTraqData = ActiveDirectoryHelper.Data
        Dim ds As New DB
        ' The accounts are merged into a new DB, so row states track changes against what was
        ' loaded.
        ds.Merge(oData.UserAccountGet(0))

        Dim iAdded As Integer = 0
        Dim iUpdated As Integer = 0
        For Each oUser In oUsers
            ' The search also covers rows added earlier in this loop, so a login that appears
            ' twice gets only one new account.
            Dim oRow As DB_1_0.UserAccountRow = FindUserAccount(ds, oUser.Login)
            If oRow Is Nothing Then
                oRow = ds.UserAccount.NewUserAccountRow
                oRow.UserTypeID = M2Common.UserType.NormalUser
                oRow.UserLogin = oUser.Login
                oRow.Password = Settings.DefaultUserPassword
                ' New accounts get the default password and must change it at first login.
                oRow.ChangePW = True
                oRow.RecipientAutoUpdate = True
                ' The account editor reads the salutation as the bulk import writes it (no null).
                oRow.Salutation = String.Empty
                ' The values are copied before the row is added to the table, and the change flag
                ' is not needed for a new row.
                CopyDirectoryUser(oUser, oRow)
                ds.UserAccount.AddUserAccountRow(oRow)
                iAdded += 1
                Log("New account: " & oUser.Login)
            ElseIf CopyDirectoryUser(oUser, oRow) Then
                iUpdated += 1
                Log("Updated account: " & oRow.UserLogin)
            End If
        Next

        If ds.HasChanges() Then
            ' GetChanges sends only the added and modified rows. Nothing is sent when every
            ' account already matched.
            oData.UserAccountUpdate(CType(ds.GetChanges(), DB))
        End If
        Log(iAdded & " accounts added, " & iUpdated & " updated.")
    End Sub

    ''' <summary>
    ''' The account whose login is the directory login, or ends with "\" and it.
    ''' </summary>
    Private Shared Function FindUserAccount(ByVal ds As DB, ByVal sLogin As String) As DB_1_0.UserAccountRow
        For Each oRow As DB_1_0.UserAccountRow In ds.UserAccount
            ' Deleted rows and rows without a login are never matched.
            If oRow.RowState = DataRowState.Deleted OrElse oRow.IsUserLoginNull Then Continue For
            If String.Equals(oRow.UserLogin, sLogin, StringComparison.OrdinalIgnoreCase) OrElse
               oRow.UserLogin.EndsWith("\" & sLogin, StringComparison.OrdinalIgnoreCase) Then
                Return oRow
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies the directory's values into the account; True when one changed.
    ''' </summary>
    Private Shared Function CopyDirectoryUser(ByVal oUser As DirectoryUser, ByVal oRow As DB_1_0.UserAccountRow) As Boolean
        Dim fChanged As Boolean = False
        ' Or, not OrElse, makes every SetField run even after an earlier one reported a change.
        fChanged = SetField(oRow, "UserName", oUser.UserName) Or fChanged
        fChanged = SetField(oRow, "FirstName", oUser.FirstName) Or fChanged
        fChanged = SetField(oRow, "LastName", oUser.LastName) Or fChanged
        fChanged = SetField(oRow, "Email", oUser.Email) Or fChanged
        fChanged = SetField(oRow, "Phone", oUser.Phone) Or fChanged
        fChanged = SetField(oRow, "Title", oUser.Title) Or fChanged
        fChanged = SetField(oRow, "Disabled", oUser.Disabled) Or fChanged
        Return fChanged
    End Function

    Private Shared Function SetField(ByVal oRow As DataRow, ByVal sColumn As String, ByVal oValue As Object) As Boolean
        Dim oCurrent As Object = oRow(sColumn)
        ' An empty directory value does not overwrite a null or empty column, and this counts as
        ' no change.
        If TypeOf oValue Is String AndAlso M2Common.Util.Empty(oValue) AndAlso (oCurrent Is DBNull.Value OrElse M2Common.Util.Empty(oCurrent)) Then Return False
        If oCurrent IsNot DBNull.Value AndAlso Object.Equals(oCurrent, oValue) Then Return False
        ' A directory Disabled of False over a null column counts as no change. True over null is
        ' written.
        If TypeOf oValue Is Boolean AndAlso oCurrent Is DBNull.Value AndAlso Not CBool(oValue) Then Return False
        ' Anything else is written, for example "" over "x", which clears the field and returns
        ' True.
        oRow(sColumn) = oValue
        Return True
    End Function

#End Region

End Class

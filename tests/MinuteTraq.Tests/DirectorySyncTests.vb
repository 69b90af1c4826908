Imports NUnit.Framework

''' <summary>
''' The directory sync as `MinuteTraq.exe -ActiveDirectorySync` starts it (Main.StartActiveDirectorySync:
''' frmActiveDirectorySync as a dialog, with no MinuteTraq connection yet), against a local directory
''' (OpenLDAP's slapd on 127.0.0.1, started from LocalDirectory/slapd-local with this fixture's users) and the
''' stand-in MinuteTraq server (ClientSession's). The directory's address is the form's server setting.
''' Needs a display (Xvfb), the stand-in server and Debian's slapd package.
''' </summary>
<TestFixture>
Public Class DirectorySyncTests

    Private msFolder As String
    Private miPort As Integer
    Private msKey As String

    Private ReadOnly Property Script As String
        Get
            Return IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "LocalDirectory", "slapd-local")
        End Get
    End Property

    Private Function Login(ByVal sWho As String) As String
        Return "ldap-" & msKey & "-" & sWho
    End Function

    <OneTimeSetUp>
    Public Sub StartTheDirectory()
        ClientSession.Connect()
        msKey = Guid.NewGuid.ToString("N").Substring(0, 8)
        ' An account the program has already, under the directory's domain: the sync updates it.
        Dim ds As New M2Common.DB
        Dim oRow = ds.UserAccount.NewUserAccountRow
        oRow.UserTypeID = M2Common.UserType.NormalUser
        oRow.UserLogin = "MINUTETRAQ\" & Login("b")
        oRow.UserName = "Old Name"
        oRow.Password = "old-password"
        oRow.Email = "old@mail.example"
        ds.UserAccount.AddUserAccountRow(oRow)
        Main.Data.UserAccountUpdate(CType(ds.GetChanges(), M2Common.DB))

        Dim sBase = "dc=minutetraq,dc=test"
        Dim sLdif As New Text.StringBuilder
        sLdif.AppendLine("dn: " & sBase).AppendLine("objectClass: dcObject").AppendLine("objectClass: organization").AppendLine("dc: minutetraq").AppendLine("o: MinuteTraq").AppendLine()
        sLdif.AppendLine("dn: ou=People," & sBase).AppendLine("objectClass: organizationalUnit").AppendLine("ou: People").AppendLine()
        For Each sWho In {"a", "b", "c"}
            sLdif.AppendLine("dn: uid=" & Login(sWho) & ",ou=People," & sBase).AppendLine("objectClass: inetOrgPerson").AppendLine("uid: " & Login(sWho))
            sLdif.AppendLine("cn: Person " & sWho.ToUpper).AppendLine("givenName: Person").AppendLine("sn: " & sWho.ToUpper)
            sLdif.AppendLine("mail: " & Login(sWho) & "@mail.example").AppendLine("title: Planner " & sWho).AppendLine("telephoneNumber: 555-010" & Asc(sWho(0)) Mod 10).AppendLine()
        Next
        ' The group the sync takes: a and b; c is not a member.
        sLdif.AppendLine("dn: cn=Clerks-" & msKey & ",ou=People," & sBase).AppendLine("objectClass: groupOfNames").AppendLine("cn: Clerks-" & msKey)
        sLdif.AppendLine("member: uid=" & Login("a") & ",ou=People," & sBase).AppendLine("member: uid=" & Login("b") & ",ou=People," & sBase).AppendLine()

        msFolder = IO.Path.Combine(IO.Path.GetTempPath(), "slapd-" & msKey)
        IO.Directory.CreateDirectory(msFolder)
        IO.File.WriteAllText(IO.Path.Combine(msFolder, "users.ldif"), sLdif.ToString())
        Dim oFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oFree.Start()
        miPort = CType(oFree.LocalEndpoint, Net.IPEndPoint).Port
        oFree.Stop()
        RunScript("start", IO.Path.Combine(msFolder, "data"), miPort.ToString(), IO.Path.Combine(msFolder, "users.ldif"))
    End Sub

    <OneTimeTearDown>
    Public Sub StopTheDirectory()
        RunScript("stop", IO.Path.Combine(msFolder, "data"))
        IO.Directory.Delete(msFolder, True)
    End Sub

    Private Sub RunScript(ParamArray args As String())
        Dim oStart As New ProcessStartInfo("bash", """" & Script & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Using p = Process.Start(oStart)
            Dim sError = p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.AreEqual(0, p.ExitCode, "slapd-local " & args(0) & ": " & sError)
        End Using
    End Sub

    ''' <summary>
    ''' Runs the sync window as Main's -ActiveDirectorySync switch does (not connected to MinuteTraq),
    ''' enters the directory server and the group, clicks Sync and closes the window; gives the window's log
    ''' and the caption of the message box the sync showed (Nothing when none).
    ''' </summary>
    Private Function RunSync(ByVal sDirectoryServer As String, ByRef sMessageBox As String) As String()
        Dim oData = Main.Data
        Dim iConnection = M2Common.Main.Master.ConnectionInfo.ConnectionID
        Dim sLog As String() = Nothing
        Dim sBox As String = Nothing
        ' Message boxes are answered from a timer of their own, as the click that shows one waits for it.
        Dim oBoxTimer As New Timer With {.Interval = 200}
        AddHandler oBoxTimer.Tick, Sub()
                                       Dim oBox = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso TypeOf f IsNot frmActiveDirectorySync)
                                       If oBox Is Nothing Then Exit Sub
                                       sBox = oBox.Text
                                       oBox.DialogResult = DialogResult.OK
                                   End Sub
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim frm = Application.OpenForms.OfType(Of frmActiveDirectorySync)().FirstOrDefault(Function(f) f.Visible)
                                    If frm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    frm.txtServerName.Text = sDirectoryServer
                                    frm.txtDomainName.Text = "minutetraq.test"
                                    frm.txtUserGroup.Text = "Clerks-" & msKey
                                    frm.txtConnectServer.Text = ClientSession.Server
                                    frm.txtConnectAgency.Text = "master"
                                    frm.txtMTUserName.Text = "admin"
                                    frm.txtMTPassword.Text = "admin"
                                    frm.txtDefaultPassword.Text = "first-" & msKey
                                    frm.chkConnectSecure.Checked = False
                                    frm.chkAutoConnect.Checked = True ' the saved setting the -ActiveDirectorySync run reads
                                    frm.cmdSync.PerformClick()
                                    sLog = frm.lstLog.Items.Cast(Of String)().ToArray()
                                    frm.Close()
                                End Sub
        oBoxTimer.Start()
        oTimer.Start()
        ' A data layer not yet connected, as the sync's own program has (the main window of the test's session
        ' keeps one to read).
        Main.Data = New MinuteTraqData
        Try
            Main.StartActiveDirectorySync()
        Finally
            oTimer.Dispose()
            oBoxTimer.Dispose()
            Main.Data = oData
            M2Common.Main.Master.ConnectionInfo.ConnectionID = iConnection
        End Try
        sMessageBox = sBox
        Assert.IsNotNull(sLog, "The sync ran.")
        Return sLog
    End Function

    Private Function AccountsOnServer() As M2Common.DB_1_0.UserAccountDataTable
        Return Main.Data.UserAccountGet(0).UserAccount
    End Function

    <Test>
    Public Sub MembersOfTheDirectoryGroupBecomeOrUpdateUserAccounts()
        Dim sBox As String = Nothing
        Dim sLog = RunSync("127.0.0.1:" & miPort, sBox)

        Assert.IsNull(sBox, "No error: " & String.Join(" / ", sLog))
        StringAssert.EndsWith("1 accounts added, 1 updated.", sLog.Last())
        Dim oAccounts = AccountsOnServer()
        Dim oNew = oAccounts.Single(Function(u) u.UserLogin = Login("a"))
        Assert.AreEqual("Person A", oNew.UserName)
        Assert.AreEqual(Login("a") & "@mail.example", oNew.Email)
        Assert.IsTrue(oNew.ChangePW, "A new account changes its password at first login.")
        ' The account under the domain's name is the directory user's: updated, not added again.
        Dim oOld = oAccounts.Single(Function(u) u.UserLogin.EndsWith(Login("b")))
        Assert.AreEqual("MINUTETRAQ\" & Login("b"), oOld.UserLogin)
        Assert.AreEqual(Login("b") & "@mail.example", oOld.Email)
        Assert.AreEqual("Planner b", oOld.Title)
        Assert.IsFalse(oAccounts.Any(Function(u) u.UserLogin.EndsWith(Login("c"))), "Someone outside the group gets no account.")

        ' The new account opens in Tools > User Manager > Edit.
        ClientSession.ClickMainTool("ToolsUserManager")
        Dim oList = ClientSession.OpenedForm(Of frmUserAccountList)()
        ClientSession.ClickTool(oList.tbForm, "UserAccountRefresh")
        ClientSession.SelectRow(oList.gridMain, "UserID", oNew.UserID)
        ClientSession.ClickTool(oList.tbForm, "UserAccountEdit")
        Assert.AreEqual("Person A", ClientSession.OpenedForm(Of frmUserAccount)().txtUserName.Text, "The synced account opens in its editor.")
        ClientSession.CloseOpenForms()
    End Sub

    <Test>
    Public Sub RunWithTheSwitchSyncsWithTheSavedSettingsAndCloses()
        Dim sBox As String = Nothing
        RunSync("127.0.0.1:" & miPort, sBox)
        ' The account is changed on the server; the next run of `MinuteTraq.exe -ActiveDirectorySync` (a
        ' scheduled task) syncs with the settings the window saved, puts the directory's title back and closes.
        Dim ds As New M2Common.DB
        ds.Merge(Main.Data.UserAccountGet(0))
        ds.UserAccount.Single(Function(u) u.UserLogin.EndsWith(Login("b"))).Title = "Changed"
        Main.Data.UserAccountUpdate(CType(ds.GetChanges(), M2Common.DB))

        Dim oStart As New ProcessStartInfo("mono", """" & IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "MinuteTraq.exe") & """ -ActiveDirectorySync") With {.UseShellExecute = False}
        Using p = Process.Start(oStart)
            Dim fClosed = p.WaitForExit(60000)
            If Not fClosed Then p.Kill()
            Assert.IsTrue(fClosed, "The run closes by itself after the sync.")
        End Using
        Assert.AreEqual("Planner b", AccountsOnServer().Single(Function(u) u.UserLogin.EndsWith(Login("b"))).Title)
    End Sub

    <Test>
    Public Sub DirectoryThatDoesNotAnswerIsReportedAndNoAccountChanges()
        Dim oFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oFree.Start()
        Dim iGone = CType(oFree.LocalEndpoint, Net.IPEndPoint).Port
        oFree.Stop()
        Dim iBefore = AccountsOnServer().Count
        Dim sBox As String = Nothing

        Dim sLog = RunSync("127.0.0.1:" & iGone, sBox)

        Assert.AreEqual(Main.ProgramName, sBox, "The failure is shown.")
        StringAssert.StartsWith("ERROR: ", sLog.Last().Substring(11))
        Assert.AreEqual(iBefore, AccountsOnServer().Count)
    End Sub

End Class

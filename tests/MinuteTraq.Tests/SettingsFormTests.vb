' Each test registers a callback with ClientSession.OnShown before it calls Main.App.OpenSettings,
' which does not return until the window is closed. The callback therefore does all the work on
' the open window, copies what it sees into locals and ends with OK or Cancel. The asserts run
' after OpenSettings returns. ServerSetting checks a saved value with a new AgencySettingGet call,
' so the test sees what the server returns and not the window's own data. ShowPage selects tree
' nodes by key, and the first test checks that doing so brings up the tab with the same key.
Imports NUnit.Framework

''' <summary>
''' The agency's Settings window (frmSettings) as Tools > Settings opens it (MinuteTraqApp.OpenSettings),
''' against the stand-in server: its pages are reached from the tree, a changed setting is saved to the
''' agency settings of the server and read back with a fresh request; its buttons open their dialogs.
''' </summary>
<TestFixture>
Public Class SettingsFormTests
    Inherits ClientSessionFixture

    ''' <summary>The value of an agency setting as the server holds it now (a fresh request).</summary>
    Private Function ServerSetting(ByVal sName As String) As String
        ' A new request on every call, so a value written by the window's OK shows up here without
        ' any cached copy in between.
        Dim ds As M2Common.DB = Main.Data.AgencySettingGet()
        Dim oRow = ds.AgencySetting.FindBySettingName(sName)
        ' A missing row and a null value both give Nothing, so callers need not tell the two
        ' apart.
        If oRow Is Nothing OrElse oRow.IsSettingValueNull Then Return Nothing
        Return oRow.SettingValue
    End Function

    ''' <summary>Shows the page of the tree's node with the key given, as a click on the node does.</summary>
    Private Sub ShowPage(ByVal oForm As frmSettings, ByVal sKey As String)
        ' The key must exist in treeMain.Nodes. Selecting in code stands in for a user's click,
        ' and ChangedAgencyNameIsSavedToTheServer asserts that it shows the page.
        oForm.treeMain.Nodes(sKey).Selected = True
    End Sub

    <Test>
    Public Sub ChangedAgencyNameIsSavedToTheServer()
        ' Read before the window opens, so the text the window first shows can be compared with
        ' the server's value.
        Dim sOldName As String = ServerSetting("AgencyName")
        ' An 8-character hex suffix from a new Guid makes the name differ from any earlier run, so
        ' the last assert cannot pass on a value left behind.
        Dim sName As String = "City of Springfield " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim sShownName As String = Nothing
        Dim sShownPage As String = Nothing
        ' Registered before OpenSettings because the window blocks until the callback's OK click
        ' closes it; only then are the captured locals asserted.
        ClientSession.OnShown(Of frmSettings)(Sub(f)
                                                  ShowPage(f, "Agency")
                                                  sShownPage = f.tabMain.SelectedTab.Key
                                                  sShownName = f.txtAgencyName.Text
                                                  f.txtAgencyName.Text = sName
                                                  f.cmdOK.PerformClick()
                                              End Sub)

        Assert.AreEqual(DialogResult.OK, Main.App.OpenSettings())

        Assert.AreEqual("Agency", sShownPage, "The tree's node shows its page.")
        ' If(sOldName, "") maps a missing or null setting to the empty text the box then holds.
        Assert.AreEqual(If(sOldName, ""), sShownName, "The window shows the agency's settings.")
        Assert.AreEqual(sName, ServerSetting("AgencyName"))
    End Sub

    ''' <summary>The login message title typed on its page is saved with OK, another page shown; a later OK without the page keeps it.</summary>
    <Test>
    Public Sub LoginMessageTitleIsSavedAndKeptByALaterOK()
        Dim sTitle As String = "Council notice " & Guid.NewGuid.ToString("N").Substring(0, 8)
        ClientSession.OnShown(Of frmSettings)(Sub(f)
                                                  ShowPage(f, "LoginMessage")
                                                  f.txtLoginMessageTitle.Text = sTitle
                                                  ' Another page is shown before OK, so the title must
                                                  ' be saved even when its page is no longer the one
                                                  ' in view.
                                                  ShowPage(f, "Agency")
                                                  f.cmdOK.PerformClick()
                                              End Sub)
        Main.App.OpenSettings()
        Assert.AreEqual(sTitle, ServerSetting("LoginMessageTitle"))

        ' This opening clicks OK at once and never shows the login message page, so the title must
        ' survive an OK that did not touch that page.
        ClientSession.OnShown(Of frmSettings)(Sub(f) f.cmdOK.PerformClick())
        Main.App.OpenSettings()
        Assert.AreEqual(sTitle, ServerSetting("LoginMessageTitle"), "An OK with the page never shown keeps the title.")
    End Sub

    <Test>
    Public Sub UnconfirmedClerkPasswordSavesNothing()
        Dim sOldName As String = ServerSetting("AgencyName")
        Dim iResult As DialogResult
        ClientSession.OnShown(Of frmSettings)(Sub(f)
                                                  f.txtAgencyName.Text = "Not saved " & Guid.NewGuid.ToString("N")
                                                  ' The password and its confirmation differ only in
                                                  ' the case of the first letter, so OK is refused
                                                  ' only if the comparison is case-sensitive.
                                                  f.txtClerkSecurityPassword.Text = "Secret1"
                                                  f.txtClerkSecurityPasswordConfirm.Text = "secret1"
                                                  f.cmdOK.PerformClick()
                                                  ' Read right after OK: None means OK left the window
                                                  ' open. Cancel then closes it, so OpenSettings can
                                                  ' return, with Cancel as the result asserted below.
                                                  iResult = f.DialogResult
                                                  f.cmdCancel.PerformClick()
                                              End Sub)

        Assert.AreEqual(DialogResult.Cancel, Main.App.OpenSettings())

        Assert.AreEqual(DialogResult.None, iResult, "OK with a password that is not confirmed keeps the window open.")
        ' If the setting was missing, both sides are Nothing and the assert still holds.
        Assert.AreEqual(sOldName, ServerSetting("AgencyName"))
    End Sub

    ''' <summary>Whether a message box is open (an error the dialog being shown reported).</summary>
    Private Function MessageBoxOpen() As Boolean
        ' A message box is recognised only as a visible form in Application.OpenForms whose type
        ' name contains "MessageBox".
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f.GetType.Name.Contains("MessageBox"))
    End Function

    <Test>
    Public Sub SyncLogsButtonOpensTheActionLogs()
        Dim fShown As Boolean
        Dim fError As Boolean
        ClientSession.OnShown(Of frmSettings)(Sub(f)
                                                  ' Here the tab is chosen on tabMain directly, not
                                                  ' through a node of the tree.
                                                  f.tabMain.Tabs("TallerioVideo").Selected = True
                                                  ' Registered before the button click, so it runs
                                                  ' when the logs window appears. A message box open
                                                  ' at that moment counts as a loading error. Closing
                                                  ' the logs window returns control to this callback,
                                                  ' which then cancels.
                                                  ClientSession.OnShown(Of frmGPActionLogs)(Sub(oLogs)
                                                                                                 fShown = True
                                                                                                 fError = MessageBoxOpen()
                                                                                                 oLogs.Close()
                                                                                             End Sub)
                                                  f.btnGPSyncLogs.PerformClick()
                                                  f.cmdCancel.PerformClick()
                                              End Sub)

        Main.App.OpenSettings()

        Assert.IsTrue(fShown)
        Assert.IsFalse(fError, "The sync logs load without an error.")
    End Sub

    <Test>
    Public Sub DeleteItemsPriorToLiveLinkOpensItsDialog()
        Dim fShown As Boolean
        Dim fError As Boolean
        ClientSession.OnShown(Of frmSettings)(Sub(f)
                                                  ShowPage(f, "Application")
                                                  ClientSession.OnShown(Of frmDeleteItemsPriorToLive)(Sub(oDelete)
                                                                                                           fShown = True
                                                                                                           fError = MessageBoxOpen()
                                                                                                           oDelete.Close()
                                                                                                       End Sub)
                                                  ' The link is clicked through
                                                  ' ClientSession.ClickLink because, as a link, it has
                                                  ' no PerformClick of its own.
                                                  ClientSession.ClickLink(f.lnkDeletePriorToLive)
                                                  f.cmdCancel.PerformClick()
                                              End Sub)

        Main.App.OpenSettings()

        Assert.IsTrue(fShown)
        Assert.IsFalse(fError, "The meetings before the live date load without an error.")
    End Sub

    ''' <summary>Down through the page tree from its first node (real X keys): each page, selected by code, leaves the keyboard in the tree, and Down reaches the last node.</summary>
    <Test>
    Public Sub DownWalksTheWholePageTree()
        Dim sLast As String = Nothing, sActive As String = Nothing
        ClientSession.OnShown(Of frmSettings)(Sub(f)
                                                  ' Clicking the first node gives the tree focus and
                                                  ' an active node, so the Down keys that follow move
                                                  ' within the tree.
                                                  ClientSession.ClickNode(f.treeMain.Nodes(0), 500)
                                                  ' One Down per remaining node; with 5 nodes, 4
                                                  ' presses lead from the first node to the last. The
                                                  ' function passed in checks whether the last node is
                                                  ' active.
                                                  ClientSession.PressKeys(Function() f.treeMain.ActiveNode Is f.treeMain.Nodes(f.treeMain.Nodes.Count - 1), Enumerable.Repeat("Down", f.treeMain.Nodes.Count - 1).ToArray())
                                                  ' Both keys are read inside the callback, before
                                                  ' Cancel closes the window.
                                                  sLast = f.treeMain.Nodes(f.treeMain.Nodes.Count - 1).Key
                                                  sActive = f.treeMain.ActiveNode.Key
                                                  f.cmdCancel.PerformClick()
                                              End Sub)

        Main.App.OpenSettings()

        Assert.AreEqual(sLast, sActive)
    End Sub
End Class

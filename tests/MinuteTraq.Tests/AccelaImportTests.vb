Imports Newtonsoft.Json.Linq
Imports NUnit.Framework

''' <summary>
''' Tools > Automation Import (frmAccelaAutomationImport, opened as the main window's command does)
''' against a seeded local Accela store (the Accela.Web.SDK stand-in's file, named by ACCELA_LOCAL_STORE)
''' and the stand-in MinuteTraq server (ClientSession): a record and its document become a legislative
''' file with an attachment on the server; an expired Accela token is renewed; a record gone from Accela
''' is reported. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class AccelaImportTests

    Private msStore As String
    Private msOldStore As String
    Private msOverride As String

    <OneTimeSetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
        msOldStore = Environment.GetEnvironmentVariable("ACCELA_LOCAL_STORE")
        msStore = IO.Path.Combine(IO.Path.GetTempPath(), "accela-" & Guid.NewGuid.ToString("N") & ".json")
        Dim oStore As New JObject From {
            {"apps", New JArray(New JObject From {{"id", "minutetraq-local"}, {"secret", "local-app-secret-placeholder"}})},
            {"users", New JArray(New JObject From {{"username", "clerk"}, {"password", "clerk-password"}, {"agency", "LOCALCITY"}})},
            {"records", New JArray()},
            {"documents", New JArray()}}
        IO.File.WriteAllText(msStore, oStore.ToString())
        Environment.SetEnvironmentVariable("ACCELA_LOCAL_STORE", msStore)
        ' The agency's Accela login (Tools > Settings); the helper is made again from the settings.
        Main.AgencySettings.AccelaIntegrationUserName = "clerk"
        Main.AgencySettings.AccelaIntegrationPassword = "clerk-password"
        Main.AgencySettings.AccelaIntegrationAgency = "LOCALCITY"
        ' The token endpoint on a free port of this machine (AccelaIntegration.config in the user's settings
        ' folder overrides the built-in 127.0.0.1:8004), read when the helper is made.
        Dim oFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oFree.Start()
        Dim sTokenUrl = "http://127.0.0.1:" & CType(oFree.LocalEndpoint, Net.IPEndPoint).Port & "/oauth2/token"
        oFree.Stop()
        Dim sOldConfigHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath(), "accela-config-" & Guid.NewGuid.ToString("N")))
        Try
            Dim oOverride As New ConstructSDKIntegration.ConfigOverride
            msOverride = oOverride.Path
            oOverride.SetValue(ConstructSDKIntegration.ConfigKey.token_url.ToString(), sTokenUrl, False)
            oOverride.SetValue(ConstructSDKIntegration.ConfigKey.token_request_url.ToString(), sTokenUrl, False)
            Main.App.ResetIntegrationHelper()
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", sOldConfigHome)
        End Try
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveStore()
        Environment.SetEnvironmentVariable("ACCELA_LOCAL_STORE", msOldStore)
        IO.File.Delete(msStore)
        IO.File.Delete(msOverride)
    End Sub

    <TearDown>
    Public Sub CloseForm()
        If Main.App.AccelaAutomationImport IsNot Nothing Then Main.App.AccelaAutomationImport.Close()
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Adds a record opened today, with a condition of the import's group and one document; gives the record's name.</summary>
    Private Function AddRecord(ByRef sCustomID As String, ByVal sDocumentText As String) As String
        Dim sKey = Guid.NewGuid.ToString("N")
        sCustomID = "PMT-" & sKey.Substring(0, 10)
        Dim sName = "Deck addition " & sKey
        Dim oStore = JObject.Parse(IO.File.ReadAllText(msStore))
        ' Accela's document IDs are unique in Accela, as the server keeps the imported ones.
        Dim iDocument = New Random().Next(1, Integer.MaxValue)
        CType(oStore("records"), JArray).Add(New JObject From {
            {"id", "LOCALCITY-" & sKey}, {"customId", sCustomID}, {"name", sName},
            {"openedDate", Today.ToString("yyyy-MM-dd") & " 00:00:00"},
            {"status", New JObject From {{"value", "Submitted"}}},
            {"type", New JObject From {{"type", "Residential"}, {"group", "Permits"}}},
            {"conditions", New JArray(New JObject From {{"id", 1}, {"group", New JObject From {{"value", "Legislative Management"}}}, {"status", New JObject From {{"value", "Applied"}}}})}})
        CType(oStore("documents"), JArray).Add(New JObject From {
            {"id", iDocument}, {"recordId", "LOCALCITY-" & sKey}, {"fileName", "site-plan.txt"},
            {"content", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(sDocumentText))}})
        IO.File.WriteAllText(msStore, oStore.ToString())
        Return sName
    End Function

    Private Sub ChangeStore(ByVal fnChange As Action(Of JObject))
        Dim oStore = JObject.Parse(IO.File.ReadAllText(msStore))
        fnChange(oStore)
        IO.File.WriteAllText(msStore, oStore.ToString())
    End Sub

    ''' <summary>Opens the import window (Tools > Automation Import) and searches today's records for the text.</summary>
    Private Function SearchRecords(ByVal sSearch As String) As frmAccelaAutomationImport
        Main.App.OpenAccelaAutomationImporter()
        ClientSession.DoEvents()
        Dim frm = Main.App.AccelaAutomationImport
        Assert.IsNotNull(frm, "The import window is open.")
        frm.txtSearch.Text = sSearch
        frm.cmdSearch.PerformClick()
        ClientSession.DoEvents()
        Return frm
    End Function

    ''' <summary>The legislative file of that title, read again from the server, with its attachments.</summary>
    Private Function FileOnServer(ByVal sTitle As String) As M2Common.DB
        Dim ds = Main.Data.ResolutionGet(0)
        Dim oFile = ds.Resolution.FirstOrDefault(Function(r) r.ShortTitle = sTitle)
        Assert.IsNotNull(oFile, "The server has the legislative file '" & sTitle & "'.")
        Return Main.Data.ResolutionGet(oFile.ResolutionID)
    End Function

    <Test>
    Public Sub RecordAndItsDocumentAreImportedAsLegislativeFileAndAttachment()
        Dim sCustomID As String = Nothing
        Dim sName = AddRecord(sCustomID, "Site plan of the deck")
        Dim frm = SearchRecords(sCustomID)
        Assert.AreEqual(1, frm.lstRecords.Items.Count, "The search lists the record.")
        Assert.IsTrue(frm.lstRecords.GetItemChecked(0), "A record not yet imported is checked.")

        frm.cmdImport.PerformClick()
        ClientSession.DoEvents()

        Assert.AreEqual("Imported 1 record(s) and 1 document(s).", frm.lblStatus.Text)
        Dim ds = FileOnServer(sName)
        Dim oAttachment = ds.Attachment.Single(Function(a) a.ResolutionID = ds.Resolution(0).ResolutionID)
        Assert.AreEqual("site-plan.txt", oAttachment.Title)
        Assert.AreEqual("Site plan of the deck", Text.Encoding.UTF8.GetString(oAttachment.FileData))
        Dim oStore = JObject.Parse(IO.File.ReadAllText(msStore))
        Dim oRecord = Enumerable.First(CType(oStore("records"), JArray), Function(r) CStr(r("customId")) = sCustomID)
        Assert.AreEqual("Condition Met", CStr(oRecord("conditions")(0)("status")("value")), "The record's condition is marked met in Accela.")

        ' Searching again: the record is listed as imported, unchecked, and can't be imported twice.
        frm.cmdSearch.PerformClick()
        ClientSession.DoEvents()
        StringAssert.EndsWith("(imported)", CStr(frm.lstRecords.Items(0)))
        Assert.IsFalse(frm.cmdImport.Enabled)
    End Sub

    <Test>
    Public Sub ExpiredAccelaTokenIsRenewedAndTheImportGoesOn()
        Dim sCustomID As String = Nothing
        Dim sName = AddRecord(sCustomID, "Elevations")
        Dim frm = SearchRecords(sCustomID)
        ' Accela lets the token the search used expire.
        ChangeStore(Sub(s)
                        For Each oToken In CType(s("tokens"), JArray)
                            oToken("expires") = Date.UtcNow.AddMinutes(-1).ToString("o")
                        Next
                    End Sub)

        frm.cmdImport.PerformClick()
        ClientSession.DoEvents()

        Assert.AreEqual("Imported 1 record(s) and 1 document(s).", frm.lblStatus.Text)
        Assert.AreEqual(1, FileOnServer(sName).Attachment.Count)
        Dim oTokens = CType(JObject.Parse(IO.File.ReadAllText(msStore))("tokens"), JArray)
        Assert.IsTrue(oTokens.Any(Function(t) CDate(t("expires")).ToUniversalTime() > Date.UtcNow), "A new token was issued.")
    End Sub

    <Test>
    Public Sub RecordRemovedFromAccelaIsReportedAndItsDocumentsAreNotImported()
        Dim sCustomID As String = Nothing
        Dim sName = AddRecord(sCustomID, "Survey")
        Dim frm = SearchRecords(sCustomID)
        ' The record is removed from Accela between the search and the import.
        ChangeStore(Sub(s) Enumerable.First(CType(s("records"), JArray), Function(r) CStr(r("customId")) = sCustomID).Remove())
        Dim sCaption As String = Nothing
        ClientSession.OnShown(Of Form)(Sub(f)
                                           sCaption = f.Text
                                           f.DialogResult = DialogResult.OK
                                       End Sub)

        frm.cmdImport.PerformClick()
        ClientSession.DoEvents()

        Assert.AreEqual(frm.Text, sCaption, "The import shows which records could not be imported.")
        Assert.AreEqual("Imported 0 record(s) and 0 document(s).", frm.lblStatus.Text)
        Assert.AreEqual(0, FileOnServer(sName).Attachment.Count, "No document of the missing record is attached.")
    End Sub

End Class

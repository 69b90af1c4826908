' Each test writes a fresh JSON store into its own temporary folder. It points two process-wide
' environment variables at that store, overrides the token URLs with a port on this machine, and
' builds an IntegrationHelper over the in-memory document, attachment and settings classes. The
' tests drive record search, import, document import, token renewal, error reporting and
' extra-field flattening. Several tests read the store file back to check what the helper wrote
' there. TearDown restores both variables and deletes the folder.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports ConstructSDKIntegration
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports Newtonsoft.Json.Linq
Imports NUnit.Framework

''' <summary>
''' Importing Accela records and their documents as meeting documents and attachments. The Accela
''' side is the local replacement (a JSON store in a temporary folder, its token endpoint on this
''' machine, named by AccelaIntegration.config); the MinuteTraq server side is kept in memory.
''' </summary>
<TestFixture>
Public Class IntegrationHelperTests

    ''' <summary>
    ''' The store holds this text as base64 of its UTF-8 bytes, and the import test decodes the
    ''' uploaded bytes the same way to compare them. A change here changes both sides together.
    ''' </summary>
    Private Const DocumentText As String = "Site plan: deck across the back of the house."

    ''' <summary>
    ''' The field is Shared because the port is chosen once per fixture and every test reuses the
    ''' same token URL.
    ''' </summary>
    Private Shared msTokenUrl As String
    Private msFolder As String
    Private msStore As String
    Private msOldConfigHome As String
    Private msOldStore As String
    Private moSettings As MemoryAgencySettings
    Private moDocs As FakeMeetingDocService
    Private moAttachments As FakeAttachmentService
    Private moHelper As IntegrationHelper

    <OneTimeSetUp>
    Public Sub PickTokenPort()
        ' Port 0 lets the operating system choose a free loopback port. The listener is stopped
        ' straight after reading the port, so only the number is kept.
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        msTokenUrl = "http://127.0.0.1:" & CType(oListener.LocalEndpoint, IPEndPoint).Port & "/oauth2/token"
        oListener.Stop()
    End Sub

    <SetUp>
    Public Sub MakeStore()
        ' A new GUID folder for each test keeps stores and tokens from leaking from one test into
        ' the next.
        msFolder = Path.Combine(Path.GetTempPath(), "ConstructTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(msFolder)
        ' The earlier values are saved so that RemoveStore can restore them. NUnit runs TearDown
        ' even after a failed test, so the process-wide variables never stay pointed at a deleted
        ' folder.
        msOldConfigHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        msOldStore = Environment.GetEnvironmentVariable("ACCELA_LOCAL_STORE")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", msFolder)

        Dim oOverride As New ConfigOverride
        oOverride.SetValue(ConfigKey.token_url.ToString(), msTokenUrl, False)
        oOverride.SetValue(ConfigKey.token_request_url.ToString(), msTokenUrl, False)

        msStore = Path.Combine(msFolder, "accela.json")
        ' Both records have "deck" in their names and were opened in 2015, yet the tests expect
        ' the search to return only one. The first record is the only one with a condition, in the
        ' "Legislative Management" group with status "Applied". Its one document carries
        ' DocumentText.
        Dim oStore As New JObject From {
            {"apps", New JArray(New JObject From {{"id", "minutetraq-local"}, {"secret", "local-app-secret-placeholder"}})},
            {"users", New JArray(New JObject From {{"username", "clerk"}, {"password", "clerk-password"}, {"agency", "CITY"}})},
            {"records", New JArray(
                New JObject From {
                    {"id", "CITY-15-00003"}, {"customId", "PMT15-00001"}, {"name", "Residential addition of a deck"},
                    {"openedDate", "2015-04-22 00:00:00"},
                    {"type", New JObject From {{"type", "Residential"}, {"group", "Permits"}, {"subType", "New"}}},
                    {"conditions", New JArray(New JObject From {{"id", 1}, {"group", New JObject From {{"value", "Legislative Management"}}}, {"status", New JObject From {{"value", "Applied"}}}})},
                    {"customForms", New JArray(New JObject From {{"id", "PMT_RES-GENERAL"}, {"Proposed Use", "1 & 2 Family Residence"}})}},
                New JObject From {
                    {"id", "CITY-15-00004"}, {"customId", "PMT15-00002"}, {"name", "Residential deck repair"},
                    {"openedDate", "2015-05-02 00:00:00"}})},
            {"documents", New JArray(New JObject From {
                {"id", 11}, {"recordId", "CITY-15-00003"}, {"fileName", "site-plan.txt"}, {"uploadedDate", "2015-04-23 10:00:00"},
                {"content", Convert.ToBase64String(Encoding.UTF8.GetBytes(DocumentText))}})}
        }
        ' The store file is written before the variable that names it is set, so the file exists
        ' as soon as the variable points at it.
        File.WriteAllText(msStore, oStore.ToString())
        Environment.SetEnvironmentVariable("ACCELA_LOCAL_STORE", msStore)

        moSettings = New MemoryAgencySettings
        ' The user name, password and agency match the user in the store. Doc type 4 and template
        ' 9 are the values the import test later expects on the created meeting document.
        moSettings.AccelaIntegrationUserName = "clerk"
        moSettings.AccelaIntegrationPassword = "clerk-password"
        moSettings.AccelaIntegrationAgency = "CITY"
        moSettings.AccelaIntegrationEnvironment = "PROD"
        moSettings.AccelaIntegrationDefaultLegiFileTypeID = 4
        moSettings.AccelaIntegrationDefaultTemplateID = 9
        moDocs = New FakeMeetingDocService
        moAttachments = New FakeAttachmentService
        moHelper = NewHelper()
    End Sub

    <TearDown>
    Public Sub RemoveStore()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", msOldConfigHome)
        Environment.SetEnvironmentVariable("ACCELA_LOCAL_STORE", msOldStore)
        ' The recursive delete also removes anything the helper wrote into the folder during the
        ' test, such as tokens added to the store.
        Directory.Delete(msFolder, True)
    End Sub

    Private Function NewHelper() As IntegrationHelper
        Dim oConfig As New IntegrationConfig(moSettings, New Lookup(2), New Lookup(7))
        Dim oTokens As New TokenManager(oConfig)
        Return New IntegrationHelper(oConfig, oTokens, IConstructAPIManagerUtil.CreateConstructAPIManager(oConfig, oTokens), moDocs, moAttachments)
    End Function

    Private Function FindRecords() As RecordToLegiFile()
        ' The search covers the whole of 2015 with the term "deck". It is called again after each
        ' import or change to the store, so its results reflect the current state.
        Return moHelper.GetRecordsForImport(#1/1/2015#, #12/31/2015#, "deck", True)
    End Function

    <Test>
    Public Sub RecordAndItsDocumentsBecomeAMeetingDocumentAndAttachments()
        ' Single fails the test unless the search returns exactly one record.
        Dim oRecord = FindRecords().Single()

        Dim oDoc As MeetingDocHeader = moHelper.ImportRecord(oRecord)
        For Each oDocument In moHelper.GetAttachmentsForImport(oRecord, True)
            moHelper.ImportDocument(oDocument, Nothing)
        Next

        Dim oCreated = moDocs.Created.Single()
        Assert.AreEqual("PMT15-00001", oCreated.ExternalKey.ExternalID)
        Assert.AreEqual(4L, oCreated.DocType.ID)
        Assert.AreEqual(9L, oCreated.CreateParams.Template.ID)
        Assert.AreEqual("1 & 2 Family Residence", oCreated.ExtraData("customForms.PMT_RES-GENERAL.Proposed Use"))
        Assert.AreEqual("New", oCreated.ExtraData("type.subType"))
        ' The store is read back from disk. The import is expected to have changed the first
        ' record's first condition from "Applied" to "Condition Met".
        Assert.AreEqual("Condition Met", JObject.Parse(File.ReadAllText(msStore))("records")(0)("conditions")(0)("status")("value").ToString())

        Dim oAttachment = moAttachments.Created.Single()
        Assert.AreEqual("site-plan.txt", oAttachment.Title)
        Assert.AreEqual(oDoc.ID, oAttachment.MeetingDocument.ID)
        ' The uploaded bytes are looked up by the token value that the created attachment carries,
        ' which shows that the attachment points at the upload holding the document's content.
        Assert.AreEqual(DocumentText, Encoding.UTF8.GetString(moAttachments.Uploaded(oAttachment.Token.Value)))

        ' The created meeting document and attachment stay in the in-memory lists, so the second
        ' search is expected to mark both the record and its document as already imported.
        Dim oAgain = FindRecords().Single()
        Assert.IsTrue(oAgain.AlreadyImported)
        Assert.IsTrue(moHelper.GetAttachmentsForImport(oAgain, True).Single().AlreadyImported)
    End Sub

    <Test>
    Public Sub ExpiredTokenIsRenewedAndTheCallMadeAgain()
        ' The first search leaves a token in the store. That token's expiry is then set one minute
        ' in the past, in round-trip "o" format.
        FindRecords()
        Dim oStore = JObject.Parse(File.ReadAllText(msStore))
        oStore("tokens")(0)("expires") = DateTime.UtcNow.AddMinutes(-1).ToString("o")
        File.WriteAllText(msStore, oStore.ToString())

        Assert.AreEqual(1, FindRecords().Length)
        ' A second token in the store shows that the expired one was replaced by a new one rather
        ' than reused.
        Assert.AreEqual(2, JObject.Parse(File.ReadAllText(msStore))("tokens").Count())
    End Sub

    <Test>
    Public Sub ImportedRecordMissingFromAccelaIsNotFound()
        ' The header has ID 12 and an external key whose record does not exist in the store, so
        ' looking it up by that ID is expected to fail with the missing ID in the message.
        moDocs.Docs.Add(New MeetingDocHeader With {.ID = 12, .ShortTitle = "Old permit",
                        .ExternalKey = New ExternalKeyView(Enums.ImportSystem.Accela, "record", "PMT14-00099")})

        Dim oError = Assert.Throws(Of RecordNotFoundException)(Sub() moHelper.GetImportedRecord(12))
        StringAssert.Contains("PMT14-00099", oError.Message)
    End Sub

    <Test>
    Public Sub WrongPasswordGivesTheTokenEndpointsAnswer()
        ' The helper is rebuilt after the password changes, so that the new config and token
        ' manager are created with the wrong password.
        moSettings.AccelaIntegrationPassword = "wrong"
        moHelper = NewHelper()

        Dim oError = Assert.Throws(Of Exception)(Sub() FindRecords())
        ' The message is expected to begin with the helper's own text and to include the token
        ' endpoint's "invalid_grant" answer.
        StringAssert.StartsWith("Unable to get new access token", oError.Message)
        StringAssert.Contains("invalid_grant", oError.Message)
    End Sub

    <Test>
    Public Sub SearchTermsWithTwoSpacesInARowStillFilter()
        ' The double space must not create an empty term that matches every record. Neither record
        ' name contains "porch" or "patio", so nothing is expected.
        Assert.IsEmpty(moHelper.GetRecordsForImport(#1/1/2015#, #12/31/2015#, "porch  patio", True))
    End Sub

    ''' <summary>
    ''' The timeout makes the test fail instead of hanging if flattening a DateTimeOffset does not
    ''' finish within 60 seconds.
    ''' </summary>
    <Test, Timeout(60000)>
    Public Sub ExtraFieldsOfADateWithOffsetAreItsOwnValues()
        ' Keys join property names with dots, so the offset's own members appear as "opened.Year"
        ' and "opened.Offset.Hours", each with its value as text.
        Dim oFields = RecordExtraFieldsToDictionary.Convert(New With {.opened = New DateTimeOffset(2015, 4, 22, 9, 30, 0, TimeSpan.Zero)})

        Assert.AreEqual("2015", oFields("opened.Year"))
        Assert.AreEqual("0", oFields("opened.Offset.Hours"))
    End Sub

    <Test>
    Public Sub ExtraFieldsKeepTheListAfterAnEmptyElement()
        ' The Nothing first element still takes index 0, so the second address is expected under
        ' the key "addresses.1.city".
        Dim oRecord As New Accela.Web.SDK.Models.Record With {.addresses = New List(Of Accela.Web.SDK.Models.Address) From {
            Nothing, New Accela.Web.SDK.Models.Address With {.city = "Springfield"}}}

        Assert.AreEqual("Springfield", RecordExtraFieldsToDictionary.Convert(oRecord)("addresses.1.city"))
    End Sub

End Class

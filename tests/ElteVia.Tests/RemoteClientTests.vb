' Runs each REST client against a fresh LocalApi, so the tests can check the method, path, headers
' and body a client actually sends and how it turns the reply into a result or an error. SetUp
' starts a new server for every test and TearDown disposes it, so Requests holds only that test's
' calls. Connection builds client settings that point at that server. The one-time set-up
' initialises M2Common's master data before any client runs.
Imports System.IO
Imports System.Net
Imports System.Text
Imports NUnit.Framework
Imports Newtonsoft.Json.Linq
Imports LM.Auth.Models
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.RemoteClient
Imports ElteVia.Services.Remote
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.Models.PresentationModels.TallerioModels

''' <summary>
''' The REST clients against a local server: the URL each one builds, the JSON it sends and reads
''' back, and its error paths.
''' </summary>
<TestFixture>
Public Class RemoteClientTests

    Private mApi As LocalApi

    ''' <summary>
    ''' The clients log their failures through M2Common's master data, as the program sets it up at
    ''' start (no error logger, so nothing is written).
    ''' </summary>
    <OneTimeSetUp>
    Public Sub SetUpMasterData()
        Dim oMaster As New M2Common.ClientMasterData("ElteVia.Tests", New System.Version(1, 0), Function() Nothing, Function(t, id, f) Nothing)
        ' Done once per fixture because the master data is shared state that the clients read.
        M2Common.Main.Initialize(Function() oMaster)
    End Sub

    <SetUp>
    Public Sub StartServer()
        ' A new server per test gives a new port and an empty Requests list, so the counts and
        ' Last refer only to this test.
        mApi = New LocalApi()
    End Sub

    <TearDown>
    Public Sub StopServer()
        mApi.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a new ConnectionInfo on each call, so a test can change its copy, as the login test
    ''' does, without affecting the others; Secure is off because LocalApi serves plain HTTP only.
    ''' </summary>
    Private Function Connection() As ConnectionInfo
        Return New ConnectionInfo With {.ConnectServer = mApi.Server, .Secure = False, .ConnectAgency = "master",
                                        .ConnectUserLogin = "admin", .ConnectPassword = "admin",
                                        .ConnectUserType = UserType.Basic, .Timeout = 5000}
    End Function

    <Test>
    Public Sub StartupDataIsReadOnceFromTheAgencyController()
        ' The reply is set before the service exists; LocalApi answers every request with it.
        mApi.Reply(200, "{""CurrentAgency"":{""Name"":""master""},""LicenseInfo"":{""HasAgendasAndMinutes"":true}}")
        Dim oService As New AgencyPresentationServiceRemote(Connection(), Function() True)

        ' The second call must return the same object without a second request, so StartupData
        ' keeps its first result.
        Dim oData = oService.StartupData()
        Dim oAgain = oService.StartupData()

        Assert.AreEqual("master", oData.CurrentAgency.Name)
        Assert.IsTrue(oData.LicenseInfo.HasAgendasAndMinutes)
        Assert.AreSame(oData, oAgain)
        Assert.AreEqual(1, mApi.Requests.Count)
        Assert.AreEqual("GET", mApi.Last.Method)
        Assert.AreEqual("/api/Agency/StartupData", mApi.Last.RawUrl)
        ' The header sent must equal what ConnectionInfo computes for the same credentials.
        Assert.AreEqual(Connection().AuthorizationHeader, mApi.Last.Headers("Authorization"))
    End Sub

    <Test>
    Public Sub RecordingViewOfAMeetingComesFromMedia()
        ' The numeric Status in the JSON must come back as the MediaStatus enum value checked
        ' below.
        mApi.Reply(200, "{""ID"":31,""Status"":100,""FileFormat"":""mp4""}")

        Dim oView = New MediaPresentationServiceRemote(Connection(), Function() True).GetRecordingView(9)

        Assert.AreEqual("/api/Media/FromMeeting/9", mApi.Last.RawUrl)
        Assert.AreEqual(31, oView.ID)
        Assert.AreEqual(Enums.MediaStatus.Available, oView.Status)
    End Sub

    <Test>
    Public Sub MediaListPostsTheFilterAsJson()
        mApi.Reply(200, "[{""ID"":4},{""ID"":5}]")

        ' The filter goes in a POST body rather than the query, as JSON whose MeetingIDs array is
        ' checked below.
        Dim aList = New MediaPresentationServiceRemote(Connection(), Function() True).GetList(New MediaListFilter With {.MeetingIDs = {7, 8}})

        Assert.AreEqual("POST", mApi.Last.Method)
        Assert.AreEqual("/api/Media/List", mApi.Last.RawUrl)
        StringAssert.StartsWith("application/json", mApi.Last.Headers("Content-Type"))
        CollectionAssert.AreEqual({7, 8}, JObject.Parse(mApi.Last.Text)("MeetingIDs").ToObject(Of Integer()))
        CollectionAssert.AreEqual({4, 5}, aList.Select(Function(m) m.ID).ToArray())
    End Sub

    <Test>
    Public Sub MediaStatusGoesByNameInTheQueryAndTheIdInTheBody()
        ' In the result model Status is a plain string, unlike the enum that was sent.
        mApi.Reply(200, "{""ID"":5,""Status"":""done""}")

        Dim oResult = New MediaPresentationServiceRemote(Connection(), Function() True).UpdateStatus(5, Enums.MediaStatus.Uploaded)

        Assert.AreEqual("PUT", mApi.Last.Method)
        ' The enum goes by name in the query, and the body carries only the id, as the bare JSON
        ' number 5.
        StringAssert.EndsWith("/UpdateStatus?id=5&status=Uploaded", mApi.Last.RawUrl)
        Assert.AreEqual("5", mApi.Last.Text)
        Assert.AreEqual("done", oResult.Status)
    End Sub

    <Test>
    Public Sub RecordingStartIsSentAsAJsonString()
        mApi.Reply(200, "true")
        ' Local kind, so the expected text uses the same round-trip ("o") form the client writes.
        Dim dStart As New DateTime(2024, 3, 5, 10, 0, 0, DateTimeKind.Local)

        Dim fDone = New MeetingPresentationServiceRemote(Connection(), Function() True).UpdateRecordingTimestampStart(9, dStart, 1500UI)

        Assert.IsTrue(fDone)
        Assert.AreEqual("/api/Meeting/9/UpdateRecordingTimestampStart", mApi.Last.RawUrl)
        ' The body is a JSON string made of the offset, an underscore and the start time: 1500UI
        ' gives the prefix 1500_ in front of the round-trip date.
        Assert.AreEqual("1500_" & dStart.ToString("o"), Newtonsoft.Json.JsonConvert.DeserializeObject(Of String)(mApi.Last.Text))
    End Sub

    <Test>
    Public Sub MeetingSyncIsPatchedUnderTheIntegrationRoute()
        Dim oService As New TallerioIntegrationPresentationServiceRemote(Connection(), Function() True)

        ' No reply is set, so the default 200 with an empty body answers; only the request is
        ' checked.
        oService.UpdateMeeting(New MeetingSyncUpdateModel With {.MeetingID = 7})

        Assert.AreEqual("PATCH", mApi.Last.Method)
        Assert.AreEqual("/api/Internal/TallerioIntegration/Meeting/7", mApi.Last.RawUrl)
        Assert.AreEqual(7, JObject.Parse(mApi.Last.Text)("MeetingID").Value(Of Integer))
    End Sub

    <Test>
    Public Sub OtherDocumentIsDeletedById()
        ' Nothing for the file helper, since deleting uses no local files.
        Dim oService As New OtherDocumentsPresentationServiceRemote(Connection(), Nothing, Function() True)

        oService.Delete(3L)

        Assert.AreEqual("DELETE", mApi.Last.Method)
        Assert.AreEqual("/api/OtherDocument/3", mApi.Last.RawUrl)
    End Sub

    <Test>
    Public Sub DeviceListUsesTheAgencyVersionOneRoute()
        mApi.Reply(200, "{}")

        ' The route puts the agency from Connection ("master") after v1.
        Call New EncoderPresentationServiceRemote(Connection(), Function() True).GetG3DeviceList(12)

        Assert.AreEqual("/api/v1/master/Devices/12/Index", mApi.Last.RawUrl)
    End Sub

    <Test>
    Public Sub UploadSendsRawBytesWithTheirFormat()
        mApi.Reply(200, "{""Value"":""tok-1"",""Format"":""pdf""}")
        ' ASCII bytes, so the body can be compared byte for byte with what arrived.
        Dim abFile As Byte() = Encoding.ASCII.GetBytes("%PDF-1.4 test")

        Dim oToken = New OtherDocumentsPresentationServiceRemote(Connection(), Nothing, Function() True).UploadTemporaryFile(New MemoryStream(abFile), "pdf", Nothing)

        Assert.AreEqual("PUT", mApi.Last.Method)
        Assert.AreEqual("/api/OtherDocument/Upload", mApi.Last.RawUrl)
        ' Raw bytes rather than JSON: the format travels in the x-FileFormat header instead.
        Assert.AreEqual("application/octet-stream", mApi.Last.Headers("Content-Type"))
        Assert.AreEqual("pdf", mApi.Last.Headers("x-FileFormat"))
        CollectionAssert.AreEqual(abFile, mApi.Last.Body)
        Assert.AreEqual("tok-1", oToken.Value)
    End Sub

    <Test>
    Public Sub DownloadedFileTakesTheExtensionTheServerNames()
        ' A unique temp folder per run keeps downloaded files apart, and Finally removes it even
        ' when an assertion fails.
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "ElteViaTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        Try
            mApi.ReplyBody = Encoding.ASCII.GetBytes("comments")
            ' The extension comes only from this response header; the body is written as is.
            mApi.ReplyHeaders("x-Format") = "docx"
            Dim oService As New SpeakerSignupPresentationServiceRemote(Connection(), New FolderFiles(sFolder), Function() True)

            Dim oDownload = oService.DownloadClerkAgendaCommentsFile(11)

            Assert.AreEqual("/api/Meeting/SpeakerSignupAgendaComments/11", mApi.Last.RawUrl)
            ' The local name follows FolderFiles: file type number 70, an underscore, id 11, then
            ' the server's format as the extension.
            Assert.AreEqual("70_11.docx", oDownload.Name)
            Assert.AreEqual("comments", File.ReadAllText(Path.Combine(sFolder, "70_11.docx")))
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    <Test>
    Public Sub ServerErrorMessageReachesTheException()
        ' The message sits under Model.Message in the error JSON.
        mApi.Reply(500, "{""Model"":{""Message"":""No such meeting""}}")
        Dim oService As New MeetingPresentationServiceRemote(Connection(), Function() True)

        ' The exception text must name both the server message and the request path with its
        ' query, and the service keeps the same object as LatestError.
        Dim oError = Assert.Throws(Of RemoteClientException)(Sub() oService.GetRecordingSummaryEnhanced(3))

        StringAssert.Contains("No such meeting", oError.Message)
        StringAssert.Contains("/api/Meeting/RecordingSummaryEnhanced?id=3", oError.Message)
        Assert.AreSame(oError, oService.LatestError)
    End Sub

    <Test>
    Public Sub FailedReadWithoutLoginRethrowsTheWebError()
        mApi.Reply(404, "")
        Dim oConnection = Connection()
        ' Without a login, the failed read surfaces as the raw WebException instead of
        ' RemoteClientException.
        oConnection.ConnectUserLogin = Nothing

        Assert.Throws(Of WebException)(Sub() Call New MeetingPresentationServiceRemote(oConnection, Function() True).GetRecordingSummaryEnhanced(3))
    End Sub

    <Test>
    Public Sub NothingIsSentWhileDisconnected()
        ' The connectivity check returns False, so CreateMedia returns a default result with ID 0
        ' and the server sees nothing.
        Dim oResult = New MediaPresentationServiceRemote(Connection(), Function() False).CreateMedia(New MediaCreateView)

        Assert.AreEqual(0, mApi.Requests.Count)
        Assert.AreEqual(0, oResult.ID)
    End Sub

    <Test>
    Public Sub ESignatureFolderIsReadFromTheServiceWithBasicAuth()
        mApi.Reply(200, "{""Id"":""f1""}")
        ' The server is given here as a full URL with a trailing slash, while the next test passes
        ' host and port only; both reach the same route.
        Dim oClient As New ESignatureServiceRemoteClient(New ESignatureServiceRemoteClient.ESignatureServiceRemoteParameters With {
            .MTConnection = Connection(), .ESignatureServer = "http://" & mApi.Server & "/", .ApiVersion = "v1",
            .EncryptedAccessTokens = "not a token", .CurrentUserEmail = "clerk@example.org", .CurrentUserName = "Clerk"})

        Dim oFolder = oClient.GetFolder("f1")

        Assert.AreEqual("f1", oFolder.Id)
        Assert.AreEqual("/api/v1/Folder/f1", mApi.Last.RawUrl)
        ' Basic credentials join an empty first field, the user email and the user name with
        ' colons, and no token header is added.
        Assert.AreEqual("Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(":clerk@example.org:Clerk")), mApi.Last.Headers("Authorization"))
        Assert.IsNull(mApi.Last.Headers("JaltaDexAuthToken"))
    End Sub

    <Test>
    Public Sub ESignatureFolderThatFailsComesBackAsNothing()
        ' Errors are listed by property; the client turns the failed call into Nothing instead of
        ' an exception.
        mApi.Reply(500, "{""Errors"":[{""Property"":""Id"",""Message"":""unknown""}]}")
        Dim oClient As New ESignatureServiceRemoteClient(New ESignatureServiceRemoteClient.ESignatureServiceRemoteParameters With {
            .MTConnection = Connection(), .ESignatureServer = mApi.Server, .ApiVersion = "v1"})

        Assert.IsNull(oClient.GetFolder("f9"))
        Assert.AreEqual("/api/v1/Folder/f9", mApi.Last.RawUrl)
    End Sub

    <Test>
    Public Sub LegiFileIsMarkedComplete()
        mApi.Reply(200, "true")

        ' The id travels both in the path and, as a bare JSON number, in the body.
        Dim fDone = New LegiFileServiceRemoteClient(Connection(), Function() True).SetLegiFileFileCompleted(42)

        Assert.IsTrue(fDone)
        Assert.AreEqual("PUT", mApi.Last.Method)
        Assert.AreEqual("/api/LegiFile/42/complete", mApi.Last.RawUrl)
        Assert.AreEqual("42", mApi.Last.Text)
    End Sub

    ''' <summary>Data files kept as "&lt;type number&gt;_&lt;id&gt;[.format]" in one folder.</summary>
    Private Class FolderFiles
        Implements ILocalFileHelperService

        Private ReadOnly mFolder As String

        Public Sub New(folder As String)
            mFolder = folder
        End Sub

        Public Function GetDataFilePath(FileType As Enums.DataFileType, ID As Long, Format As String) As String Implements ILocalFileHelperService.GetDataFilePath
            ' Type number, an underscore and the ID, plus a dot and the format only when a format
            ' is given: type 70, ID 11 and docx give 70_11.docx.
            Return Path.Combine(mFolder, CInt(FileType) & "_" & ID & If(String.IsNullOrEmpty(Format), "", "." & Format))
        End Function

        Public Function GetDataFolder(FileType As Enums.DataFileType, ID As Long) As String Implements ILocalFileHelperService.GetDataFolder
            ' Every data file shares the one folder, whatever its type or ID.
            Return mFolder
        End Function

        Public Function GetEncoderProfileFileInfo(Profile As Enums.MediaEncoderPreset) As FileInfo Implements ILocalFileHelperService.GetEncoderProfileFileInfo
            Return Nothing
        End Function

        Public Function GetLogsFolder() As String Implements ILocalFileHelperService.GetLogsFolder
            Return mFolder
        End Function

        Public Function GetTempFilePath(Filename As String, Format As String) As String Implements ILocalFileHelperService.GetTempFilePath
            Return Path.Combine(mFolder, Filename & "." & Format)
        End Function

        Public Function GetTempFilePath(FileName As String) As String Implements ILocalFileHelperService.GetTempFilePath
            Return Path.Combine(mFolder, FileName)
        End Function

        Public Function GetWebRootPath() As String Implements ILocalFileHelperService.GetWebRootPath
            Return mFolder
        End Function
    End Class

End Class

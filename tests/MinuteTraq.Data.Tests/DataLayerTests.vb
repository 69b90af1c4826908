' Drives MinuteTraqData against a SoapListener on the loopback interface. Each test scripts the
' server's replies per operation, makes real SOAP calls, then inspects the requests the listener
' recorded along with the data layer's caches and connection state. SetUp builds a new listener
' and a new MinuteTraqData, plus a ClientMasterData whose cache and file-path callbacks point at
' that data object, and registers it through Main.Initialize so that Main.Master reflects this
' test's connection. Replies must be registered before Connect, because connecting calls the
' server at once and an unscripted operation comes back as a fault.
Imports NUnit.Framework
Imports M2Common
Imports MinuteTraq

<TestFixture>
Public Class DataLayerTests

    Private moServer As SoapListener
    Private moData As MinuteTraqData

    <SetUp>
    Public Sub SetUp()
        moServer = New SoapListener
        moData = New MinuteTraqData
        ' The lambdas close over moData, so Main.Master reads the cache and cached-file paths of
        ' the MinuteTraqData built just above.
        Dim oMaster As New ClientMasterData("MinuteTraq", New Version(1, 0), Function() moData.Cache, Function(t, id, f) moData.GetCachedFilePath(t, id, f))
        M2Common.Main.Initialize(Function() oMaster)
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Closing the HttpListener stops its callback loop and releases its port.
        moServer.Dispose()
    End Sub

    ''' <summary>The start-up data of a connection: one user account and one user setting.</summary>
    Private Shared Function StartupData(ByVal ParamArray asLogins As String()) As DB_1_0
        ' Constraints are off so rows can be added without related rows. User IDs start at 7 and
        ' rise by one per login, so the single setting belongs to the first login. AcceptChanges
        ' leaves every row unchanged before the data is served.
        Dim ds As New DB_1_0
        ds.EnforceConstraints = False
        Dim iID As Integer = 7
        For Each sLogin As String In asLogins
            Dim oUser As DB_1_0.UserAccountRow = ds.UserAccount.NewUserAccountRow()
            oUser.UserID = iID
            oUser.UserTypeID = CByte(LM.Auth.Models.UserType.Basic)
            oUser.UserLogin = sLogin
            ds.UserAccount.AddUserAccountRow(oUser)
            iID += 1
        Next
        Dim oSetting As DB_1_0.UserSettingRow = ds.UserSetting.NewUserSettingRow()
        oSetting.UserID = 7
        oSetting.SettingName = "Theme"
        oSetting.SettingValue = "Blue"
        ds.UserSetting.AddUserSettingRow(oSetting)
        ds.AcceptChanges()
        Return ds
    End Function

    Private Sub Connect(Optional ByVal sLogin As String = "admin")
        moData.Connect(False, moServer.Server, "master", 5000, LM.Auth.Models.UserType.Basic, sLogin, "admin")
    End Sub

    <Test>
    Public Sub Connect_SendsAuthorizationVersionAndEncodingHeaders()
        moServer.Answer("Connect", StartupData("admin"))
        Connect()

        Dim oRequest As SoapListener.Request = moServer.Requests.Single()
        Assert.AreEqual("Connect", oRequest.Operation)
        ' No reply has arrived before the first request, so the connection ID position of the
        ' Authorization header holds 0. The application name appears further along the header.
        StringAssert.StartsWith("Basic:admin@master:admin:0:", oRequest.Headers("Authorization"))
        StringAssert.Contains(":MinuteTraq:", oRequest.Headers("Authorization"))
        Assert.IsNotEmpty(oRequest.Headers("MinuteTraqVersion"))
        StringAssert.Contains("gzip", oRequest.Headers("Accept-Encoding"))
    End Sub

    <Test>
    Public Sub Connect_MergesStartupDataIntoTheCacheAndFindsTheUser()
        ' Two accounts arrive. The first login, admin with ID 7, is expected to be the connected
        ' user, and its setting is expected in the work cache.
        moServer.Answer("Connect", StartupData("admin", "clerk"))
        Connect()

        Assert.IsTrue(moData.Connected)
        Assert.AreEqual(2, moData.Cache.UserAccount.Count)
        Assert.AreEqual("Blue", moData.WorkCache.UserSetting.Single().SettingValue)
        Assert.AreEqual(7, Main.Master.ConnectionInfo.ConnectUserID)
    End Sub

    <Test>
    Public Sub Connect_MatchesADomainLogin()
        ' A login stored with a domain prefix is still expected to match the plain login admin.
        moServer.Answer("Connect", StartupData("CITY\admin"))
        Connect()

        Assert.AreEqual(7, Main.Master.ConnectionInfo.ConnectUserID)
    End Sub

    <Test>
    Public Sub Connect_WithoutTheUsersAccount_FailsAndForgetsTheConnection()
        moServer.Answer("Connect", StartupData("someoneelse"))

        ' A reply without the user's account must throw. It must also leave no connection behind:
        ' Connected is false and ConnectionInfo has no server.
        Dim ex As Exception = Assert.Catch(Sub() Connect())
        StringAssert.Contains("did not contain your User account record", ex.Message)
        Assert.IsFalse(moData.Connected)
        Assert.IsNull(Main.Master.ConnectionInfo.ConnectServer)
    End Sub

    <Test>
    Public Sub Connect_WithTwoAccountsOfTheLogin_Fails()
        ' Both accounts match admin once their domain prefixes are set aside, which counts as
        ' duplicates and must fail.
        moServer.Answer("Connect", StartupData("CITY\admin", "TOWN\admin"))

        Dim ex As Exception = Assert.Catch(Sub() Connect())
        StringAssert.Contains("duplicate User account records", ex.Message)
    End Sub

    <Test>
    Public Sub ConnectionID_FromTheAnswerIsKeptAndSentWithTheNextCall()
        moServer.Answer("Connect", StartupData("admin"))
        moServer.Answer("KeepAlive", Nothing)
        ' Every reply carries this ConnectionID header. After Connect, ConnectionInfo is expected
        ' to hold 42, and the KeepAlive request is expected to send 2A where the first request
        ' sent 0.
        moServer.ConnectionID = "2A"
        Connect()
        moData.KeepAlive()

        Assert.AreEqual(42, Main.Master.ConnectionInfo.ConnectionID)
        Assert.AreEqual("KeepAlive", moServer.Requests(1).Operation)
        StringAssert.StartsWith("Basic:admin@master:admin:2A:", moServer.Requests(1).Headers("Authorization"))
    End Sub

    <Test>
    Public Sub GzipAnswer_IsRead()
        ' With Gzip on, every body is compressed, so the data layer's decompressed response figure
        ' must exceed the received one.
        moServer.Gzip = True
        moServer.Answer("Connect", StartupData("admin"))
        Connect()

        Assert.AreEqual(1, moData.Cache.UserSetting.Count)
        Assert.Greater(moData.LastResponseDecompressed, moData.LastResponse)
    End Sub

    <Test>
    Public Sub CommunicationGet_OfAll_CachesTheReturnedFileUnderItsOwnID()
        moServer.Answer("Connect", StartupData("admin"))
        Dim ds As New DB_1_0
        ds.EnforceConstraints = False
        Dim oCommunication As DB_1_0.CommunicationRow = ds.Communication.NewCommunicationRow()
        oCommunication.CommunicationID = 31
        oCommunication.FileData = New Byte() {1, 2, 3}
        oCommunication.FileUpdated = #3/5/2024 10:00:00 AM#
        ds.Communication.AddCommunicationRow(oCommunication)
        ' Replies are looked up by operation name, so both can be registered before connecting.
        moServer.Answer("CommunicationGet", ds)
        Connect()

        ' ID 0 asks for all communications. The returned row's bytes must land in the cache file
        ' for that row's own ID, 31.
        moData.CommunicationGet(0, #1/2/0001#)

        Assert.AreEqual(New Byte() {1, 2, 3}, IO.File.ReadAllBytes(moData.GetCachedCommunicationPath(31)))
    End Sub

    <Test>
    Public Sub Disconnect_TellsTheServerAndClearsTheCaches()
        moServer.Answer("Connect", StartupData("admin"))
        moServer.Answer("Disconnect", Nothing)
        Connect()
        moData.Disconnect()

        ' Disconnect must still reach the server, and afterwards both the cache and the work cache
        ' must be empty.
        Assert.AreEqual("Disconnect", moServer.Requests.Last().Operation)
        Assert.IsFalse(moData.Connected)
        Assert.AreEqual(0, moData.Cache.UserAccount.Count)
        Assert.AreEqual(0, moData.WorkCache.UserSetting.Count)
    End Sub

    <Test>
    Public Sub License_RefusedByTheServer_GrantsNothing()
        moServer.Answer("Connect", StartupData("admin"))
        ' The fault detail carries a LicenseStatus element in the service namespace. The license
        ' is expected to take Expired from it and grant no features.
        moServer.Fault("LicenseGet", "No licence", "<LicenseStatus xmlns=""" & SoapListener.Ns & """>Expired</LicenseStatus>")
        Connect()

        Dim oLicense As License = License.Current()
        Assert.AreEqual(LicenseStatus.Expired, oLicense.Status)
        Assert.IsFalse(oLicense.HasAgendasAndMinutes)
        Assert.IsFalse(oLicense.HasCivicStreaming)
        Assert.IsFalse(oLicense.HasDigitalBoardroom)
    End Sub

    <Test>
    Public Sub License_GrantsTheFeaturesOfTheAgencyRow()
        moServer.Answer("Connect", StartupData("admin"))
        Dim ds As New DB_1_0
        ds.EnforceConstraints = False
        Dim oAgency As DB_1_0.AgencyRow = ds.Agency.NewAgencyRow()
        oAgency.AgencyID = 1
        oAgency.AgencyName = "master"
        oAgency.HasMinuteTraq = True
        oAgency.HasMediaTraq = False
        oAgency.HasEBoardroom = True
        ds.Agency.AddAgencyRow(oAgency)
        moServer.Answer("LicenseGet", ds)
        moServer.ConnectionID = "2B"
        Connect()

        ' Each feature follows its Agency flag: HasMinuteTraq gives agendas and minutes,
        ' HasMediaTraq gives streaming, and HasEBoardroom gives the digital boardroom.
        Dim oLicense As License = License.Current()
        Assert.AreEqual(LicenseStatus.Valid, oLicense.Status)
        Assert.IsTrue(oLicense.HasAgendasAndMinutes)
        Assert.IsFalse(oLicense.HasCivicStreaming)
        Assert.IsTrue(oLicense.HasDigitalBoardroom)
    End Sub

End Class

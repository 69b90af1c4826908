' Test support for the MinuteTraq client: it builds the shared client state, polls for conditions
' and checks how remote calls behave against connection timeouts. InitData hooks M2Common's master
' data to callbacks that read Main.Data, then connects, loads startup data and creates the app, so
' a test must run it before it touches Main. TestTimout drives the private TestTimeout three
' times, and the time measured on the first run sets the limits for the next two. Each run
' reconnects with its own timeout and disconnects afterwards.
Imports M2Common
Imports M2Common.Interfaces
Imports LM.Auth.Models
Imports MinuteTraqMisc
Imports ElteVia.RemoteClient
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports Microsoft.VisualStudio.TestTools.UnitTesting

Namespace Tests
<TestClass>
Partial Public Class ClientTestHelper

    <TestInitialize>
    Public Shared Sub InitDataAsAdmin()
        InitData(New ConnectionInfo With {.ConnectAgency = "master", .ConnectServer = "localhost:8002", .ConnectUserLogin = "admin", .ConnectPassword = "admin"})
    End Sub

    <TestInitialize>
    Public Shared Sub InitData(connectionInfo As ConnectionInfo)
        ' A Nothing argument is replaced with a default instance, so the property reads below
        ' cannot throw.
        If connectionInfo Is Nothing Then connectionInfo = New ConnectionInfo
        Util.IsRunningTests = True
        ' The cache and local-path callbacks read Main.Data only when they are invoked, so they
        ' follow the instance assigned below and any instance a later InitData call assigns.
        Dim masterData As New M2Common.ClientMasterData("MinuteTraq", M2Common.Util.M2CommonVersion, AddressOf GetCurrentDataCache, AddressOf GetLocalPath)
        M2Common.Main.Initialize(Function() masterData)
        Main.Data = New MinuteTraqData
        Main.Data.Connect(True, Util.Ne(connectionInfo.ConnectServer, "devserver.example"), Util.Ne(connectionInfo.ConnectAgency, "Developer"), 5000, MinuteTraqMisc.Enums.UserType.NormalUser, Util.Ne(connectionInfo.ConnectUserLogin, "testadmin"), Util.Ne(connectionInfo.ConnectPassword, "<password>"), 100000)
        Main.Data.StartupDataGet()
        Main.App = New MinuteTraqApp
        TestHelper.LocalFileService = ClientLocalFileHelper.Instance
    End Sub
    Private Shared Function GetCurrentDataCache() As DB
        Return Main.Data.Cache
    End Function
    Private Shared Function GetLocalPath(iFileType As M2Common.DataFileType, ID As Long, FileFormat As String) As String
        Return Main.Data.GetCachedFilePath(iFileType, ID, FileFormat)
    End Function

    ''' <summary>
    ''' The condition is checked first and then every 200 ms until it holds or the timeout passes.
    ''' With a zero or negative timeout the loop never runs, and the test fails without checking the
    ''' condition at all.
    ''' </summary>
    Public Shared Sub WaitUntil(condition As System.Func(Of Boolean), timeout As TimeSpan, timeoutMessage As String)
        Dim startTime = Date.Now
        Do While SecondsAgo(startTime) < timeout.TotalSeconds
            If condition.Invoke() Then Exit Sub
            Threading.Thread.Sleep(200)
        Loop
        Assert.Fail(timeoutMessage)
    End Sub

    ''' <summary>
    ''' Example: if the first run at the expected limit takes 3 s, the second run allows 6 s. The
    ''' third allows 3 / 2 = 1.5, which VB rounds to even as 2, so it must either finish within 2 s
    ''' or throw a RemoteClientException after at least 2 s.
    ''' </summary>
    Public Shared Sub TestTimout(connectionInfo As ConnectionInfo, expectedTimeoutSecounds As Integer, testFunction As Action(Of ConnectionInfo))
        Dim higherTimeoutTestSecounds = TestTimeout(connectionInfo, expectedTimeoutSecounds, False, testFunction)
        TestTimeout(connectionInfo, higherTimeoutTestSecounds * 2, False, testFunction)
        TestTimeout(connectionInfo, higherTimeoutTestSecounds / 2, True, testFunction)
    End Sub
    ''' <summary>
    ''' Returns the whole seconds elapsed. A normal finish must fit within the limit. A
    ''' RemoteClientException is caught and its timing is checked: at or past the limit when
    ''' expectedResult is True, below it otherwise. Other exceptions, including failed asserts,
    ''' propagate after the disconnect.
    ''' </summary>
    Private Shared Function TestTimeout(connectionInfo As ConnectionInfo, expectedTimeoutSecounds As Integer, expectedResult As Boolean, testFunction As Action(Of ConnectionInfo)) As Integer
        Dim timeSpan As TimeSpan
        Dim timer = Stopwatch.StartNew
        Try
            connectionInfo.Timeout = expectedTimeoutSecounds * 1000
            ' The master's connection info gets the same millisecond timeout, so code that reads
            ' it there sees the value under test.
            M2Common.Main.Master.ConnectionInfo.Timeout = connectionInfo.Timeout
            Main.Data.Connect(connectionInfo.Secure, connectionInfo.ConnectServer, connectionInfo.ConnectAgency, connectionInfo.Timeout, connectionInfo.ConnectUserType, connectionInfo.ConnectUserLogin, connectionInfo.ConnectPassword, Integer.MaxValue)
            testFunction(connectionInfo)
            timeSpan = timer.Elapsed
            ' The whole seconds of the elapsed time are compared, so 2.9 s compares as
            ' 2.
            Assert.IsTrue(CInt(Math.Truncate(timeSpan.TotalSeconds)) <= expectedTimeoutSecounds, $"Expected = {expectedTimeoutSecounds} seconds, Actual = {CInt(Math.Truncate(timeSpan.TotalSeconds))} seconds")
        Catch e As RemoteClientException
            timeSpan = timer.Elapsed
            If expectedResult = True Then
                Assert.IsTrue(CInt(Math.Truncate(timeSpan.TotalSeconds)) >= expectedTimeoutSecounds, $"Expected = {expectedTimeoutSecounds} seconds, Actual = {CInt(Math.Truncate(timeSpan.TotalSeconds))} seconds")
            Else
                Assert.IsTrue(CInt(Math.Truncate(timeSpan.TotalSeconds)) < expectedTimeoutSecounds, $"Expected = {expectedTimeoutSecounds} seconds, Actual = {CInt(Math.Truncate(timeSpan.TotalSeconds))} seconds")
            End If
        Finally
            ' Runs on every path, so each run starts from its own Connect.
            Main.Data.Disconnect()
        End Try
        Return CInt(Math.Truncate(timeSpan.TotalSeconds))
    End Function

End Class
End Namespace

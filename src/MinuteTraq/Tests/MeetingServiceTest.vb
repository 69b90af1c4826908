' NUnit fixture that times a remote meeting-list request against connection timeouts. Init builds
' the connection info once for the fixture and then takes the master's copy after
' SetConnectionInfo. Each test case hands that info to ClientTestHelper.TestTimout, whose callback
' creates the remote service and fetches the meeting list for every run.
Imports ElteVia.RemoteClient
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports NUnit.Framework

Namespace Tests
<TestFixture>
Public Class MeetingServiceTest
    Private mMeetingService As IMeetingPresentationService
    Private mConnectionInfo As LM.Auth.Models.ConnectionInfo

#Region " Init "
    <OneTimeSetUp>
    Public Sub Init()
        Dim secure As Boolean = False
        Dim server As String = "localhost:8002"
        Dim agency As String = "melbefen"
        ' This value is in seconds, while Timeout and SetConnectionInfo take milliseconds, hence
        ' the multiplication by 1000.
        Dim timeoutSeconds As Integer = 100
        Dim userType As MinuteTraqMisc.Enums.UserType = MinuteTraqMisc.Enums.UserType.NormalUser
        Dim userLogin As String = "testadmin"
        Dim password As String = "<password>"
        Dim sourceAddress As String = "1"
        mConnectionInfo = New LM.Auth.Models.ConnectionInfo With {.Secure = secure, .ConnectServer = server, .ConnectAgency = agency, .Timeout = timeoutSeconds * 1000, .ConnectUserType = userType, .ConnectUserLogin = userLogin, .ConnectPassword = password, .SourceAddress = sourceAddress}
        Assert.Fail("Need to redo this code")
        M2Common.Main.Master.SetConnectionInfo(server, agency, userType, userLogin, password, sourceAddress, timeoutSeconds * 1000, secure)
        mConnectionInfo = M2Common.Main.Master.ConnectionInfo
    End Sub
#End Region

    ''' <summary>
    ''' 2147483 s times 1000 is 2,147,483,000 ms, just under Integer.MaxValue of 2,147,483,647. A
    ''' value of 2147484 would overflow that multiplication.
    ''' </summary>
    <TestCase(2147483)>
    Public Sub MeetingListTest(timeoutSeconds As Integer)
        ClientTestHelper.TestTimout(mConnectionInfo, timeoutSeconds,
            Sub(connInfo As LM.Auth.Models.ConnectionInfo)
                ' The service is built inside the callback, so each run uses the connection info
                ' that carries that run's timeout. The connected check is a lambda, so
                ' Main.Data.Connected is read each time the service invokes it.
                mMeetingService = New MeetingPresentationServiceRemote(connInfo, Function() Main.Data.Connected)
                mMeetingService.GetList(New MinuteTraqMisc.FilterModel.MeetingListFilter(MinuteTraqMisc.Enums.MeetingRangeType.All, 0, 0))
            End Sub)
    End Sub
End Class
End Namespace

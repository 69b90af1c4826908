' Drives the client data object against a running server over the network, with a fresh object and
' master for each test. SetUp registers a master whose cache and cached-file lookups call back
' into that object, each test connects, and TearDown disconnects only if a connection is still
' open. Tests make their own rows with new or unique values and take reference IDs from the cached
' startup lists, so the server needs at least two departments and one meeting type and location.
Imports System.Web.Services.Protocols
Imports NUnit.Framework
Imports M2Common

''' <summary>
''' The data layer's jobs through MinuteTraqData against the stand-in MinuteTraq server, joined as
''' the program joins them (https, agency master, admin/admin). The server is the one .ci/run starts:
''' MINUTETRAQ_SERVER names it, localhost:8002 when unset.
''' </summary>
<TestFixture>
Public Class ServerTests

    ''' <summary>
    ''' Replaced in each SetUp; the master's lambdas read this field on every call, so they reach
    ''' the current test's object.
    ''' </summary>
    Private moData As MinuteTraqData

    Private Shared ReadOnly Property Server As String
        Get
            Dim sServer As String = Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER")
            ' An unset or empty variable falls back to the local default.
            Return If(String.IsNullOrEmpty(sServer), "localhost:8002", sServer)
        End Get
    End Property

    <SetUp>
    Public Sub SetUp()
        moData = New MinuteTraqData
        Dim oMaster As New ClientMasterData("MinuteTraq", M2Common.Util.M2CommonVersion, Function() moData.Cache, Function(t, id, f) moData.GetCachedFilePath(t, id, f))
        ' The master is registered before any connect, so each test starts with a newly registered
        ' one.
        M2Common.Main.Initialize(Function() oMaster)
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Guarded because some tests disconnect on their own or never connect.
        If moData.Connected Then moData.Disconnect()
    End Sub

    Private Sub Connect(Optional ByVal sPassword As String = "admin")
        ' Only the password varies, so the refusal test can pass a wrong one.
        moData.Connect(True, Server, "master", 30000, LM.Auth.Models.UserType.Basic, "admin", sPassword)
    End Sub

    <Test>
    Public Sub Connect_AsAdminOfMaster()
        Connect()

        Assert.IsTrue(moData.Connected)
        Assert.AreNotEqual(0, Main.Master.ConnectionInfo.ConnectionID)
        ' The user ID from the connection info finds the login's account in the cache, so
        ' connecting fills the user table.
        Assert.AreEqual("admin", moData.Cache.UserAccount.FindByUserID(CInt(Main.Master.ConnectionInfo.ConnectUserID)).UserLogin)
    End Sub

    <Test>
    Public Sub StartupDataGet_FillsTheCacheWithTheAgencysLists()
        Connect()
        ' Later picks take the first entries of these lists, so none of them may be empty.
        moData.StartupDataGet()

        Assert.IsNotEmpty(moData.Cache.Department)
        Assert.IsNotEmpty(moData.Cache.MeetingType)
        Assert.IsNotEmpty(moData.Cache.MeetingLocation)
    End Sub

    <Test>
    Public Sub MeetingUpdate_SavesAMeetingThatMeetingGetReadsBack()
        Connect()
        moData.StartupDataGet()
        Dim dsMain As New DB
        Dim oMeeting As DB_1_0.MeetingRow = dsMain.Meeting.NewMeetingRow
        oMeeting.MeetingDate = New Date(2031, 3, 4, 19, 0, 0)
        oMeeting.ResolutionDueDate = New Date(2031, 2, 25)
        ' The first cached type and location are used so the meeting refers to the server's own
        ' reference data.
        oMeeting.MeetingTypeID = moData.Cache.MeetingType(0).MeetingTypeID
        oMeeting.MeetingLocationID = moData.Cache.MeetingLocation(0).MeetingLocationID
        oMeeting.MeetingStatusID = CByte(MeetingStatus.Scheduled)
        dsMain.Meeting.AddMeetingRow(oMeeting)

        ' Only the changes are sent; the returned dataset carries the ID the server gave the new
        ' row, which MeetingGet then reads back.
        Dim iID As Integer = moData.MeetingUpdate(CType(dsMain.GetChanges, DB)).Meeting(0).MeetingID
        Dim oSaved As DB_1_0.MeetingRow = moData.MeetingGet(iID, Nothing, Nothing, Nothing, 0).Meeting.Single()

        Assert.Greater(iID, 0)
        Assert.AreEqual(New Date(2031, 3, 4, 19, 0, 0), oSaved.MeetingDate)
        ' Saving also puts the meeting into the client cache.
        Assert.IsNotNull(moData.Cache.Meeting.FindByMeetingID(iID))
    End Sub

    ''' <summary>A user's department changed (User Accounts' department grid) is stored in place of the old one.</summary>
    <Test>
    Public Sub UserAccountUpdate_StoresAChangedDepartmentInPlaceOfTheOld()
        Connect()
        moData.StartupDataGet()
        Dim dsMain As New DB
        Dim oUser As DB_1_0.UserAccountRow = dsMain.UserAccount.NewUserAccountRow
        oUser.UserTypeID = CByte(LM.Auth.Models.UserType.Basic)
        ' A unique login each run keeps this user from clashing with ones left by earlier runs.
        oUser.UserLogin = "clerk" & Guid.NewGuid.ToString("N").Substring(0, 12)
        oUser.UserName = oUser.UserLogin
        dsMain.UserAccount.AddUserAccountRow(oUser)
        Dim oDepartment As DB_1_0.UserDepartmentRow = dsMain.UserDepartment.NewUserDepartmentRow
        ' Links the department row to the new user before either has a server ID, and the save has
        ' to keep that link.
        oDepartment.UserID = oUser.UserID
        oDepartment.DepartmentID = moData.Cache.Department(0).DepartmentID
        dsMain.UserDepartment.AddUserDepartmentRow(oDepartment)
        Dim iUserID As Integer = moData.UserAccountUpdate(dsMain).UserAccount(0).UserID

        Dim dsSaved As DB = moData.UserAccountGet(iUserID)
        ' Only the department changes; sending just the changes has to replace the old link, so
        ' one department, the second, is read back.
        dsSaved.UserDepartment.Single().DepartmentID = moData.Cache.Department(1).DepartmentID
        moData.UserAccountUpdate(CType(dsSaved.GetChanges, DB))

        Assert.AreEqual({moData.Cache.Department(1).DepartmentID}, moData.UserAccountGet(iUserID).UserDepartment.Select(Function(r) r.DepartmentID).ToArray)
    End Sub

    <Test>
    Public Sub Disconnect_ClosesTheConnectionOnTheServer()
        Connect()
        ' Kept so the closed connection's ID can be put back after a new setup.
        Dim iConnectionID As Long = Main.Master.ConnectionInfo.ConnectionID
        moData.Disconnect()

        Assert.IsFalse(moData.Connected)
        ' Disconnecting empties the cached user table.
        Assert.AreEqual(0, moData.Cache.UserAccount.Count)
        ' The closed connection's ID no longer serves.
        moData.ConnectSetup(True, Server, "master", 30000, LM.Auth.Models.UserType.Basic, "admin", "admin")
        ' The old ID is forced back into the connection info, so KeepAlive sends a closed
        ' connection's ID and the server answers with a SOAP fault.
        Main.Master.ConnectionInfo.ConnectionID = iConnectionID
        Assert.Throws(Of SoapException)(Sub() moData.KeepAlive())
    End Sub

    <Test>
    Public Sub Connect_WithAWrongPassword_IsRefused()
        ' Assert.Catch accepts any exception type, so the exact message is what the check rests
        ' on.
        Dim ex As Exception = Assert.Catch(Sub() Connect("wrong"))

        Assert.AreEqual("Invalid login or password.", ex.Message, "The fault carries the message only (no server stack trace).")
        Assert.IsFalse(moData.Connected)
        ' A refused login leaves no server recorded in the connection info.
        Assert.IsNull(Main.Master.ConnectionInfo.ConnectServer)
    End Sub

    <Test>
    Public Sub License_IsRefusedAndGrantsNothing()
        Connect()

        ' Read after connecting, the license is Invalid and each feature flag checked is off.
        Dim oLicense As License = License.Current()
        Assert.AreEqual(LicenseStatus.Invalid, oLicense.Status)
        Assert.IsFalse(oLicense.HasAgendasAndMinutes)
        Assert.IsFalse(oLicense.HasCivicStreaming)
        Assert.IsFalse(oLicense.HasDigitalBoardroom)
    End Sub

End Class

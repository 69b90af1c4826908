' Builds a small clerk's DataSet in memory and checks what the mapping code derives from it: the
' vote history of minutes 3 with each vote's outcome, and which attendants count as present
' voters. NewMeeting supplies one meeting, minutes, pass basis and three present voters, and each
' test then adds or alters rows. AddRow fills every non-null column before applying the name/value
' pairs it is given, so tests set only the columns they care about. EBUsersCollection is filled
' from the attendance rows and passed, with a MeetingInfoMessage, to GetVoteHistory.
Imports NUnit.Framework
Imports M2Common
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Mapping
Imports EBoardroom.Messages
Imports Vote = MinuteTraqMisc.Enums.Vote

''' <summary>
''' The clerk's data (019's DataSet) turned into what the boardroom sends: attendance and the vote
''' history of the minutes with each vote's outcome.
''' </summary>
<TestFixture>
Public Class MappingTests

    <Test>
    Public Sub MinutesGiveTheVoteHistoryWithOutcomes()
        Dim ds = NewMeeting()
        ' Motion and Consent items require a vote and Statement items do not, so statement items
        ' 202 and 300 get no history entry.
        AddRow(ds.MinutesItemType, "MinutesItemTypeID", CInt(MinutesItemType.Motion), "RequireVote", True)
        AddRow(ds.MinutesItemType, "MinutesItemTypeID", CInt(MinutesItemType.Consent), "RequireVote", True)
        AddRow(ds.MinutesItemType, "MinutesItemTypeID", CInt(MinutesItemType.Statement), "RequireVote", False)
        AddRow(ds.MinutesItem, "MinutesItemID", 100, "MinutesID", 3, "MinutesItemTypeID", CInt(MinutesItemType.Motion))
        AddRow(ds.MinutesItem, "MinutesItemID", 200, "MinutesID", 3, "MinutesItemTypeID", CInt(MinutesItemType.Consent))
        ' Items 201 and 202 are children of consent item 200. The history then has one entry for
        ' 200 carrying its voted child 201, plus a separate entry for 201.
        AddRow(ds.MinutesItem, "MinutesItemID", 201, "MinutesID", 3, "ParentItemID", 200, "MinutesItemTypeID", CInt(MinutesItemType.Motion))
        AddRow(ds.MinutesItem, "MinutesItemID", 202, "MinutesID", 3, "ParentItemID", 200, "MinutesItemTypeID", CInt(MinutesItemType.Statement))
        AddRow(ds.MinutesItem, "MinutesItemID", 300, "MinutesID", 3, "MinutesItemTypeID", CInt(MinutesItemType.Statement))
        ' On motion 100 voter 1 moves and votes yes, voter 2 seconds and votes no, and voter 3
        ' casts nothing, so GetUserVote(3) is Undefined.
        AddVote(ds, 51, 100, 1, Vote.Yes, VoterRole.Mover)
        AddVote(ds, 52, 100, 2, Vote.No, VoterRole.Seconder)
        AddVote(ds, 61, 200, 1, Vote.Yes, VoterRole.Mover)
        AddVote(ds, 62, 200, 2, Vote.Yes, VoterRole.Seconder)
        AddVote(ds, 63, 200, 3, Vote.Yes, 0)
        Dim users As New EBUsersCollection()
        users.Fill(ds.Attendance.Cast(Of DB_1_0.AttendanceRow)().ToArray())
        ' AllPresent is the unanimity rule for this meeting. All three present voters vote yes on
        ' item 200, and that is asserted as Unanimous.
        Dim meeting As New MeetingInfoMessage With {.MeetingID = 7, .MinutesUnanimousVote = UnanimousVoteOption.AllPresent}

        Dim history = ds.Minutes.FindByMinutesID(3).GetVoteHistory(meeting, users)

        ' The motion, the consent agenda with its voted item, and that item on its own.
        Assert.AreEqual({"100", "200,201", "201"}, history.Items.Select(Function(v) String.Join(",", v.VoteItems)).ToArray())
        Dim motion = history.GetVoteInfo({100L}, Nothing, True)
        Assert.AreEqual(1, motion.MoverID)
        Assert.AreEqual(2, motion.SeconderID)
        Assert.AreEqual(EBVote.Undefined, motion.GetUserVote(3))
        ' The expected rank, 51, equals the ID of the first vote row on item 100.
        Assert.AreEqual(51L, motion.OrderingRank)
        Assert.AreEqual(VoteSuccess.Failed, motion.Result.VoteSuccess)
        Assert.AreEqual("Motion NOT Carried", motion.Result.VoteResultText)

        ' The IDs are passed in the opposite order to the entry's VoteItems "200,201".
        Dim consent = history.GetVoteInfo({201L, 200L}, Nothing, True)
        ' The three votes 61 to 63 are all on item 200.
        Assert.AreEqual(3, consent.VotedCount)
        Assert.AreEqual(VoteSuccess.Unanimous, consent.Result.VoteSuccess)
        Assert.AreEqual("Motion Carried", consent.Result.VoteResultText)
    End Sub

    <Test>
    Public Sub AttendanceWithoutStatusIsNotPresent()
        Dim ds = NewMeeting()
        ' Attendant 3 keeps the row but loses its status. It is still found by GetAttendant but is
        ' left out of GetPresentVoters.
        ds.Attendance.FindByAttendanceID(3).SetAttendanceStatusIDNull()

        Dim users As New EBUsersCollection()
        users.Fill(ds.Attendance.Cast(Of DB_1_0.AttendanceRow)().ToArray())

        Assert.AreEqual("User 3", users.GetAttendant(3).UserName)
        Assert.AreEqual({1, 2}, users.GetPresentVoters().Select(Function(a) a.UserID).ToArray())
    End Sub

    ''' <summary>
    ''' Meeting 7 (minutes 3) of department 1, with voters 1 to 3 present.
    ''' </summary>
    Private Shared Function NewMeeting() As DB
        Dim ds As New DB()
        ' Turned off so rows can be added without meeting every key and relation rule of the
        ' DataSet.
        ds.EnforceConstraints = False
        AddRow(ds.VotePassBasis, "VotePassBasisID", 10, "CountMembers", 1, "PassPercent", 50)
        AddRow(ds.Department, "DepartmentID", 1)
        AddRow(ds.MeetingType, "MeetingTypeID", 1)
        AddRow(ds.Meeting, "MeetingID", 7, "DepartmentID", 1, "MeetingTypeID", 1)
        AddRow(ds.Minutes, "MinutesID", 3, "MeetingID", 7)
        For iUser = 1 To 3
            AddRow(ds.UserAccount, "UserID", iUser, "UserName", "User " & iUser)
            ' AttendanceID equals UserID, which tests rely on when they look up attendance 3 as
            ' user 3.
            AddRow(ds.Attendance, "AttendanceID", iUser, "MeetingID", 7, "UserID", iUser, "Voter", True, "AttendanceStatusID", CInt(AttendanceStatus.Present))
        Next
        Return ds
    End Function

    Private Shared Sub AddVote(ByVal ds As DB, ByVal id As Integer, ByVal itemID As Integer, ByVal userID As Integer, ByVal vote As Vote, ByVal role As Integer)
        ' The vote enum is stored as its integer value in VoteID.
        AddRow(ds.MinutesItemVote, "MinutesItemVoteID", id, "MinutesItemID", itemID, "UserID", userID, "VoteID", CInt(vote), "VoterRoleID", role)
    End Sub

    ''' <summary>
    ''' Adds a row with the given column values; other columns that take no null get their type's
    ''' empty value.
    ''' </summary>
    Private Shared Function AddRow(ByVal table As DataTable, ByVal ParamArray values As Object()) As DataRow
        Dim row = table.NewRow()
        For Each column As DataColumn In table.Columns
            ' Only columns that refuse null and still hold DBNull are filled. Columns with a
            ' default value keep it, and auto-increment columns are left for the table to number.
            If Not column.AllowDBNull AndAlso Convert.IsDBNull(row(column)) AndAlso Not column.AutoIncrement Then
                ' Strings and DateTime get explicit values because Activator.CreateInstance has no
                ' parameterless String constructor. Other value types get their default, such as 0
                ' for Integer or False for Boolean.
                row(column) = If(column.DataType Is GetType(String), CObj(""), If(column.DataType Is GetType(DateTime), CObj(#1/1/2014#), Activator.CreateInstance(column.DataType)))
            End If
        Next
        ' The values come in name/value pairs. An odd count makes values(i + 1) run past the end
        ' of the array.
        For i = 0 To values.Length - 1 Step 2
            row(CStr(values(i))) = values(i + 1)
        Next
        ' The defaults were set first, so the given pairs override them before the row joins the
        ' table.
        table.Rows.Add(row)
        Return row
    End Function

End Class

Imports M2Common.Model.Abstraction

Namespace Model.Logic
''' <summary>
''' Summary description for UserEBPermissionsViewModule
''' </summary>
Public Module UserEBPermissionsViewModule
#Region "DB_1_0.AttendanceRow"
  ''' <summary>
  ''' Determines whether a user is a chairperson or member
  ''' </summary>
  ''' <param name="attendanceRow"></param>
  ''' <returns></returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function IsChairperson(ByVal attendanceRow As DB_1_0.AttendanceRow) As Boolean

    ' Tables without a Chairperson column are not an error: nobody in them counts as chairperson.
    If Not attendanceRow.Table.Columns.Contains("Chairperson") Then
      Return False
    End If
    Return attendanceRow.FieldValueSafe(Of Boolean)("Chairperson", False)
  End Function

  <System.Runtime.CompilerServices.Extension()> _
    Public Sub SetChairperson(ByVal attendanceRow As DB_1_0.AttendanceRow, ByVal value As Boolean)
    ' Adding a column changes the schema of the shared table. The check and the add both run under
    ' the table lock so two callers cannot add the column twice.
    SyncLock attendanceRow.Table
      If Not attendanceRow.Table.Columns.Contains("Chairperson") Then

        With attendanceRow.Table.Columns.Add("Chairperson", GetType(Boolean))
          .DefaultValue = False
          .AllowDBNull = False
        End With

        ' Rows that already exist are set by hand, so every row holds False and none is left empty
        ' under the non-null rule.
        For Each row As DB_1_0.AttendanceRow In attendanceRow.Table.Rows
          row.Item("Chairperson") = False
        Next
      End If
      attendanceRow.Item("Chairperson") = value
    End SyncLock
  End Sub
#End Region

  ''' <summary>
  ''' Creates a view (summary) of the user's permissions in EB
  ''' </summary>
  ''' <param name="user">User role data from database. It is also possible to pass unsaved user account for previewing</param>
  ''' <param name="meeting">Meeting for which to create view</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function ToUserEBPermissionsView(ByVal user As DB_1_0.UserAccountRow, ByVal meeting As MeetingDetail) As UserEBPermissionsView
    Dim view As New UserEBPermissionsView

    ' If the user has no attendance row for this meeting, chairperson, voter and attendance keep
    ' their defaults. Clerk status still comes from the meeting's department.
    Dim attendanceRow As DB_1_0.AttendanceRow = user.DS _
         .Attendance() _
         .FindTableRow(Of DB_1_0.AttendanceRow)("UserID=" & user.ID & " AND MeetingID=" & meeting.ID, "", DataViewRowState.CurrentRows)

    view.ID = user.ID
    view.UserLogin = user.UserLogin
    view.UserName = user.UserName
    view.Password = user.FieldValueSafe(Of String)("Password", Nothing)

    view.IsMeetingGroupClerk = DBUtil.IsUserClerk(user, meeting.Department.ID)

    If attendanceRow IsNot Nothing Then
      view.IsChairperson = attendanceRow.IsChairperson
      view.IsVoter = attendanceRow.Voter
      If Not attendanceRow.IsAttendanceStatusIDNull Then
        view.Attendance = attendanceRow.AttendanceStatusID
      End If
    End If

    Return view
  End Function

  ''' <summary>
  ''' Shows whether a user in EB has the right to start voting.
  ''' </summary>
  ''' <param name="user">User in EB with Clerk/Chairperson/Member permissions</param>
  ''' <returns></returns>
  ''' <remarks>Clerk is always allowed to start voting. Chairperson can always start voting.
  ''' Member depends on a preference that is not stored in the database</remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function CanStartVote(ByVal user As UserEBPermissionsView,
                               ByVal OnlyClerksAndChairpersonCanStartVote As Boolean) As Boolean
    ' Clerks and chairpersons may always start a vote. A voter may do so only while the
    ' restriction flag is False; for example, a voter with the flag set to True gets False.
    Return user.IsMeetingGroupClerk Or _
      user.IsChairperson Or _
      (user.IsVoter And Not OnlyClerksAndChairpersonCanStartVote)
  End Function

  ''' <summary>
  ''' Shows whether a status should be considered present. For clients that use different status codes than the DB.
  ''' </summary>
  ''' <param name="status"></param>
  ''' <returns></returns>
  <System.Runtime.CompilerServices.Extension()>
  Public Function IsPresentStatus(ByVal status As AttendanceStatus) As Boolean
    ' Late and Remote count as present, like Present. Every other status counts as absent.
    Select Case status
      Case AttendanceStatus.Present, AttendanceStatus.Late, AttendanceStatus.Remote
        Return True
      Case Else
        Return False
    End Select
  End Function

End Module
End Namespace

' Extension methods that link user rows to their attendance at one meeting.
Imports System.Runtime.CompilerServices

Public Module UserExtensions

    <Extension()>
    Public Function GetTitle(oUser As DB_1_0.AttendanceRow) As String
        ' Looks up the title using the attendee's department and meeting.
        Return oUser.Util.GetUserTitle(oUser.UserID, oUser.MeetingRow.DepartmentID, oUser.MeetingID, Nothing)
    End Function

    <Extension()>
    Function GetAttendance(oUser As DB_1_0.UserAccountRow, iMeetingID As Long) As DB_1_0.AttendanceRow
        ' A null user or a meeting ID of zero or less returns Nothing without searching.
        If oUser Is Nothing OrElse iMeetingID <= 0 Then Return Nothing
        Dim soDB As DB = oUser.DS
        If soDB Is Nothing Then Return Nothing
        ' Matches on both meeting and user, so it returns that user's attendance row for that
        ' meeting only.
        Return Util.FindRow(soDB.Attendance, "MeetingID=" & iMeetingID & " AND UserID=" & oUser.UserID)
    End Function

    <Extension()>
    Function GetArrivalTime(oAttendee As DB_1_0.UserAccountRow, iMeetingID As Long) As String
        If oAttendee Is Nothing Then Return String.Empty
        Dim oAttendance As DB_1_0.AttendanceRow = oAttendee.GetAttendance(iMeetingID)
        ' An empty string means there is no attendance row for that meeting.
        If oAttendance IsNot Nothing Then Return oAttendance.GetArrivalTime()

        Return String.Empty
    End Function

End Module

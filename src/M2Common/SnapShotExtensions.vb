' Decides whether the current user may read a snapshot usage row. It walks from the row to its
' meeting and checks that the user is a member of the meeting's department.
Imports System.Runtime.CompilerServices

Public Module SnapShotExtensions

    <Extension()>
    Public Function CanCurrentUserRead(oRow As DB_1_0.SnapshotUsageRow) As Boolean
        If oRow Is Nothing Then Return False

        oRow.DS()

        ' The agenda item link is tried first. If it reaches a meeting, that answer is final. If
        ' any step in the chain is missing, the check falls through to the minutes item link.
        If Not oRow.IsAgendaItemIDNull() Then
            Dim oAgendaItem As DB_1_0.AgendaItemRow = oRow.AgendaItemRow
            Dim oAgenda As DB_1_0.AgendaRow = Nothing
            Dim oMeeting As DB_1_0.MeetingRow = Nothing
            If oAgendaItem IsNot Nothing Then
                oAgenda = oAgendaItem.AgendaRow
            End If
            If oAgenda IsNot Nothing Then
                oMeeting = oAgenda.MeetingRow
            End If
            If oMeeting IsNot Nothing Then
                Return Main.Master.CurrentUser.IsMember(oMeeting.DepartmentID)
            End If
        End If

        If Not oRow.IsMinutesItemIDNull() Then
            Dim oMinutesItem As DB_1_0.MinutesItemRow = oRow.MinutesItemRow
            Dim oMinutes As DB_1_0.MinutesRow = Nothing
            Dim oMeeting As DB_1_0.MeetingRow = Nothing
            If oMinutesItem IsNot Nothing Then
                oMinutes = oMinutesItem.MinutesRow
            End If
            If oMinutes IsNot Nothing Then
                oMeeting = oMinutes.MeetingRowByMeetingMinutes
            End If
            If oMeeting IsNot Nothing Then
                Return Main.Master.CurrentUser.IsMember(oMeeting.DepartmentID)
            End If
        End If


        ' Reached when neither link leads to a meeting, so the answer defaults to no access.
        Return False

    End Function

End Module

' Declares vote page refresh, a voting-in-progress flag, and attendance rows.
Imports M2Common.DB_1_0

Public Interface IEBVoteRefresher

    Sub RefreshVotePage()

    ReadOnly Property IsCurrentlyVoting() As Boolean

    Function GetAttendance() As AttendanceRow()

End Interface

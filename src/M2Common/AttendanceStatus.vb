''' <summary>
''' Attendance codes stored in one byte: the main states step by ten from 10 to 50, and three more
''' take 1 to 3.
''' </summary>
Public Enum AttendanceStatus As Byte
  Present = 10
  Late = 20
  Absent = 30
  Excused = 40
  Remote = 50
    IneligibleToVote = 1
    PresentNotVoting = 2
    Suspended = 3
End Enum

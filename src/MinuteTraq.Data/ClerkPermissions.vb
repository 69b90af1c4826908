''' <summary>
''' Bit flags for clerk rights: the module bits 1, 2, 4 and 8 carry Clerk-prefixed aliases, four
''' more bits run from 16 to 128, and Full, 255, sets all eight.
''' </summary>
<Flags()> _
Public Enum ClerkPermissions
  None = 0
  [Agenda] = 1
  Minutes = 2
  LetterFactory = 4
  BoardTraq = 8

  Full = 255
    CanCreateDepartmental = 16
    CanTakeAgenda = 32
    ClerkAgenda = 1
    ClerkBoardsAndCommissions = 8
    ClerkLetterFactory = 4
    ClerkMinutes = 2
    EditMinutes = 64
    Media_CreateViewer = 128
End Enum

''' <summary>
''' Flags combine with Or: Agenda Or Minutes is 3, and Full sets all eight low bits.
''' </summary>
<Flags()> _
Public Enum ClerkPermissions
  None = 0
  [Agenda] = 1
  Minutes = 2
  LetterFactory = 4
  BoardTraq = 8

  Full = 255
End Enum

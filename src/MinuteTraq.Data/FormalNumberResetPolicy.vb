''' <summary>
''' Reset periods coded 10 to 50, with adverb aliases such as Annually for CalendarYear.
''' </summary>
Public Enum FormalNumberResetPolicy
  CalendarYear = 10
  Month = 20
  Day = 30

  OperatingYear = 40

  Never = 50
    Annually = CalendarYear
    Daily = Day
    Monthly = Month
    Operational = OperatingYear
End Enum

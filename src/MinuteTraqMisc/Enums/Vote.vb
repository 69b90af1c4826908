' Byte-backed. The main votes step by ten from Yes to Recused, Aye aliases Yes, and the remaining
' names sit at 2 to 8.
Namespace Enums
    Public Enum Vote As Byte
        Yes = 10
        No = 20
        Abstain = 30
        Absent = 40
        Away = 50
        Excused = 60
        Recused = 70
        Aye = Yes
        Blank = 2
        Required = 3
        LaidonTable = 4
        LaidonTableWithChanges = 5
        LaidonTableWithCorrections = 6
        RemovedfromTable = 7
        Suspended = 8
    End Enum
End Namespace

' Maker aliases Mover (10). Clerk, President and Secretary sit below ten.
Namespace Enums
    Public Enum VoterRole
        Mover = 10
        Seconder = 20
        Voter = 30
        Clerk = 1
        Maker = Mover
        President = 3
        Secretary = 4
    End Enum
End Namespace

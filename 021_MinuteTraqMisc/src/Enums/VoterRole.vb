Namespace Enums
    ''' <summary>
    ''' No member is zero, so an unassigned role matches no name.
    ''' </summary>
    Public Enum VoterRole
        Mover = 10
        Seconder = 20
        Voter = 30
    End Enum
End Namespace

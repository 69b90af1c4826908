' Holds the mover, seconder and their votes for starting a vote.
#If True Then
Namespace Logic
    Public Class EBStartVoteArgs
        Public MoverID As Integer
        Public SeconderID As Integer
        Public MoverVote As EBVote
        Public SeconderVote As EBVote
    End Class
End Namespace
#End If

Namespace EBoardroom
''' <summary>
''' The speaker's position on a topic (Opinion: True approves, False disapproves, Nothing none)
''' and comment.
''' </summary>
Public Class SpeakerPositionAndCommentDisplayModel

    Public Property Approve As Image
    Public Property Disapprove As Image
    Public Property Comment As String
    Public Property Opinion As Boolean?
    Public Property CanHavePosition As Boolean

End Class
End Namespace

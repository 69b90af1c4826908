Namespace EBoardroom
''' <summary>
''' A chosen topic on the kiosk's position and comments page: band 0 shows ItemDescription, the
''' child band SpeakerPosition holds the one row with the approve and disapprove images and the
''' comment.
''' </summary>
Public Class SpeakerSignupCreateItemDisplayModel

    Public Property ItemDescription As String
    Public Property SpeakerPosition As List(Of SpeakerPositionAndCommentDisplayModel)
    Public Property CurrentAgendaOrItem As AgendaOrMinutesItemDisplayModel

    Public Sub New(agendaOrItem As AgendaOrMinutesItemDisplayModel, approveImage As Image, disapproveImage As Image)
        Me.CurrentAgendaOrItem = agendaOrItem
        Me.ItemDescription = agendaOrItem.Title
        Me.SpeakerPosition = New List(Of SpeakerPositionAndCommentDisplayModel) From {
            New SpeakerPositionAndCommentDisplayModel With {.Approve = approveImage,
                                                             .Disapprove = disapproveImage,
                                                             .Comment = String.Empty,
                                                             .CanHavePosition = agendaOrItem.CanHavePosition()}}
    End Sub

End Class
End Namespace

' Carries the sync data for one agenda item: agenda and item IDs and UIDs, meeting details, the
' parent item, the media position, and nested event and clip sync details.
Namespace Models.PresentationModels.TallerioModels
Public Class AgendaSyncApi
    Public Property AgendaID As Integer
    Public Property AgendaItemID As Integer
    Public Property Title As String
    ''' <summary>
    ''' Generated and Updated are kept as strings, not as parsed dates.
    ''' </summary>
    Public Property Generated As String
    Public Property Updated As String
    Public Property AgendaItemUID As String
    Public Property MeetingID As String
    Public Property MeetingDate As DateTime
    Public Property MeetingGroupFormalName As String
    Public Property MeetingType As String
    Public Property ParentItemID As Integer
    Public Property ParentAgendaItemUID As String
    Public Property Mediapostion As Decimal
    Public Property EventSyncDetailsAPI As EventSyncDetailsModel
    Public Property ClipSyncDetailsAPI As ClipSyncDetailsModel

End Class
End Namespace

' Agenda sync payload: agenda and meeting IDs, full and public document details, and outline.
Namespace Model.Abstraction
Public Class AgendaSyncReadModel
    Public Property AgendaID As Integer
    Public Property MeetingID As Integer
    Public Property FullDocumentDetails As AgendaDocumentDetails
    Public Property PublicDocumentDetails As AgendaDocumentDetails
    Public Property Outline As List(Of AgendaOutlineItem)
End Class
End Namespace

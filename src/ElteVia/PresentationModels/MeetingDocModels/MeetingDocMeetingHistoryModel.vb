' Describes one meeting a document passed through: the meeting summary, its agenda and minutes
' placement with comments, and the related links. The agenda and minutes details expose their ID
' through IWithIDInt, so code written against that interface can handle either.
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports ElteVia.Models.PresentationModels.VoteModels
Imports ElteVia.Models.PresentationModels.MeetingModels
Namespace PresentationModels.MeetingDocModels

Public Class MeetingDocMeetingDetailModel
    Public Property ID As Integer
    ''' <summary>
    ''' Meeting, Agenda, Minutes and MeetingLink are public fields, not properties.
    ''' </summary>
    Public Meeting As MeetingSummary
    Public Agenda As MeetingDocAgendaDetailModel
    Public Minutes As MeetingDocMinutesDetailModel
    Public MeetingLink As WebLinkModel
End Class

Public Class MeetingDocAgendaDetailModel
    Implements IWithIDInt

    Public Property ID As Integer Implements IWithIDInt.ID
    Public Property Placement As String
    Public Property Comments As String
    Public Property WebLink As WebLinkModel
End Class
Public Class MeetingDocMinutesDetailModel
    Implements IWithIDInt
    Public Property ID As Integer Implements IWithIDInt.ID
    Public Property Placement As String
    Public Property Comments As String
    Public Property VideoLink As WebLinkModel
    ''' <summary>
    ''' Only the minutes detail carries a vote result and a video link.
    ''' </summary>
    Public Property VoteResult As VoteResultDetailModel
End Class
End Namespace

' Defines list rows that pair a meeting detail with its agenda, minutes and media, in two variants
' that differ only in the meeting detail type they hold.
Imports ElteVia.PresentationModels.DocumentModels
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.MediaModels

Namespace Models.PresentationModels.MeetingModels
Public Class MeetingListItemModel
    Implements IWithIDInt
    Property ID As Integer Implements IWithIDInt.ID
        Get
            ' ID mirrors Meeting.ID, so Meeting must be set before ID is read; the setter discards
            ' its value, so assigning ID changes nothing.
            Return Meeting.ID
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Property Meeting As MeetingDetailModel
    Public Property Agenda As AgendaListItemModel
    Public Property Minutes As MinutesListItemModel
    Public Property Media As MediaShortModel
End Class

Public Class MeetingListItemModelWithMeetingType
    Implements IWithIDInt
    Property ID As Integer Implements IWithIDInt.ID
        Get
            ' Same pass-through as the other row type: reads Meeting.ID and ignores assignments.
            Return Meeting.ID
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Property Meeting As MeetingDetailModelWithMeetingType
    Public Property Agenda As AgendaListItemModel
    Public Property Minutes As MinutesListItemModel
    Public Property Media As MediaShortModel
End Class
End Namespace

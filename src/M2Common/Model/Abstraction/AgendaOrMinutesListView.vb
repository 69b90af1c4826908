' Shared list-row shape for agendas and minutes. Its generated, published and meeting dates are
' exposed through IAgendaReviseHelper by private members, so they read under the interface's
' names.
Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
Public MustInherit Class AgendaOrMinutesListView
    Implements IAgendaReviseHelper

    Public Property ID As Long
    Public Property Documents As List(Of DataFile)

    ''' <summary>
    ''' These dates are nullable here, unlike the outline view, so a missing date stays Nothing
    ''' instead of becoming the Date default.
    ''' </summary>
    Public Property Finalized As Date?
    Public Property Generated As Date?
    Public Property Published As Date?
    Public Property MeetingDate As Date
    ''' <summary>
    ''' Computed from AgendaUpdatedSincePublished on every read rather than stored, so it cannot be
    ''' assigned.
    ''' </summary>
    Public ReadOnly Property Revised As Boolean
        Get
            Return Me.AgendaUpdatedSincePublished
        End Get
    End Property


    Private ReadOnly Property IAgendaReviseHelper_AgendaGenerated As Date? Implements IAgendaReviseHelper.AgendaGenerated
        Get
            Return Me.Generated
        End Get
    End Property

    Private ReadOnly Property IAgendaReviseHelper_AgendaPublished As Date? Implements IAgendaReviseHelper.AgendaPublished
        Get
            Return Me.Published
        End Get
    End Property

    Private ReadOnly Property IAgendaReviseHelper_MeetingDate As Date Implements IAgendaReviseHelper.MeetingDate
        Get
            Return Me.MeetingDate
        End Get
    End Property
End Class
End Namespace

' Holds speaker-signup data. SpeakerSignupInfoModel pairs a meeting summary with the agenda or
' minutes items offered for signup. SpeakerSignupItemDetail records one requested item, with
' comments, approval and request time, and lets callers read or write its agenda or minutes lookup
' through one table-type switch.
Imports ElteVia.PresentationModels.OutlineModels
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports MinuteTraqMisc

Namespace PresentationModels.SpeakerSignupModels
    Public Class SpeakerSignupInfoModel
        Public Property Meeting As MeetingSummary
        Public Property Items As AgendaOrMinutesItem()
    End Class

    Public Class SpeakerSignupItemDetail
        Public Property ID As Long
        Public Property AgendaItem As LookupModels.Lookup
        Public Property MinutesItem As LookupModels.Lookup
        Public Property Comments As String
        ''' <summary>
        ''' Nullable, so an approval that has not been decided stays distinct from a refusal.
        ''' </summary>
        Public Property SpeakerApproves As Boolean?
        Public Property Requested As Date
        ''' <summary>
        ''' Agenda and AgendaItem both pick the agenda lookup, and Minutes and MinutesItem both pick
        ''' the minutes lookup. Any other table returns Nothing.
        ''' </summary>
        Public Function AgendaOrMinutesItem(tableType As Enums.M2Table) As LookupModels.Lookup
            Select Case tableType
                Case Enums.M2Table.Agenda, Enums.M2Table.AgendaItem
                    Return Me.AgendaItem
                Case Enums.M2Table.Minutes, Enums.M2Table.MinutesItem
                    Return Me.MinutesItem
                Case Else
                    Return Nothing
            End Select
        End Function
        ''' <summary>
        ''' A table type outside the four handled ones is silently ignored, and neither lookup
        ''' changes.
        ''' </summary>
        Public Sub SetAgendaOrMinutesItem(tableType As Enums.M2Table, value As LookupModels.Lookup)
            Select Case tableType
                Case Enums.M2Table.Agenda, Enums.M2Table.AgendaItem
                    Me.AgendaItem = value
                Case Enums.M2Table.Minutes, Enums.M2Table.MinutesItem
                    Me.MinutesItem = value
            End Select
        End Sub
    End Class
End Namespace

' Holds a list of pending appointments. Each carries a key, appointment, user and position IDs,
' and a start date with an end date that may be absent.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports System.Collections.Generic

Namespace Models.PresentationModels.AppointmentModels
    Public Class PreAppointmentListModel

        Public Property Appointments() As ICollection(Of PreAppointmentModel)

    End Class

    Public Class PreAppointmentModel

        ''' <summary>
        ''' UniqueKey is a string kept separately from the numeric AppointmentID.
        ''' </summary>
        Public Property UniqueKey() As String

        Public Property AppointmentID() As Integer

        Public Property UserID() As Integer

        Public Property StartDate() As DateWithoutTime

        Public Property EndDate() As DateWithoutTime?

        Public Property PositionID() As Integer

    End Class

End Namespace

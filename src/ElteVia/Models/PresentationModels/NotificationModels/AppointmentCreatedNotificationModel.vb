' Supplies an appointment-created notification with a collection of created appointment
' descriptions; TemplateName "AppointmentCreated" selects its template.
Namespace Models.PresentationModels.NotificationModels

Public Class AppointmentCreatedNotificationModel
    Inherits BaseNotificationModel

    ''' <summary>
    ''' ReadOnly fixes only the reference; the collection itself can still be changed through the
    ''' property.
    ''' </summary>
    Private ReadOnly mCreatedAppointmentDescriptions As ICollection(Of CreatedAppointmentDescription)

    Public ReadOnly Property CreatedAppointmentDescriptions As ICollection(Of CreatedAppointmentDescription)
        Get
            Return mCreatedAppointmentDescriptions
        End Get
    End Property

    Public Overrides ReadOnly Property TemplateName As String
        Get
            Return "AppointmentCreated"
        End Get
    End Property

End Class
End Namespace

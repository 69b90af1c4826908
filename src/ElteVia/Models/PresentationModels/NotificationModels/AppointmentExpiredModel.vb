' Supplies an appointment-expired notification with the appointment and department names;
' TemplateName "AppointmentExpired" selects its template.
Namespace Models.PresentationModels.NotificationModels

''' <summary>
''' not used
''' </summary>
Public Class AppointmentExpiredModel
    Inherits BaseNotificationModel

    ''' <summary>
    ''' Both fields are ReadOnly, so only their declarations or a constructor of this class can set
    ''' them.
    ''' </summary>
    Private ReadOnly mAppointmentName As String
    Private ReadOnly mDepartmentName As String

    Public ReadOnly Property AppointmentName As String
        Get
            Return mAppointmentName
        End Get
    End Property

    Public ReadOnly Property DepartmentName As String
        Get
            Return mDepartmentName
        End Get
    End Property

    Public Overrides ReadOnly Property TemplateName As String
        Get
            Return "AppointmentExpired"
        End Get
    End Property

End Class
End Namespace

' Holds the values for the "PositionWillBeAdvertisedIn5Days" notification: the appointment and
' department names, a link for a new application, an optional expiration date and a flag for an
' existing submitted application.
Namespace Models.PresentationModels.NotificationModels

    Public Class PositionWillBeAdvertisedIn5DaysModel
        Inherits BaseNotificationModel

        Private ReadOnly mAppointmentName As String
        Private ReadOnly mDepartmentName As String
        Private ReadOnly mNewApplicationUrl As String
        ''' <summary>
        ''' Date?, so Nothing marks an unknown expiration date; unlike the Date fields in
        ''' CreatedAppointmentDescription, it does not fall back to Date.MinValue.
        ''' </summary>
        Private ReadOnly mAppointmentExpirationDate As Date?
        ''' <summary>
        ''' A plain Boolean, so it reads False when never set.
        ''' </summary>
        Private ReadOnly mSubmittedApplicationExists As Boolean

        Public ReadOnly Property AppointmentExpirationDate As Date?
            Get
                Return mAppointmentExpirationDate
            End Get
        End Property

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

        Public ReadOnly Property NewApplicationUrl As String
            Get
                Return mNewApplicationUrl
            End Get
        End Property


        Public ReadOnly Property SubmittedApplicationExists As Boolean
            Get
                Return mSubmittedApplicationExists
            End Get
        End Property

        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "PositionWillBeAdvertisedIn5Days"
            End Get
        End Property
    End Class

End Namespace

' Holds the details of one appointment for a notification: the department and position, a
' department link, and the start and end dates. It has no base class and no template name, and
' each property only returns its read-only backing field.
Namespace Models.PresentationModels.NotificationModels

    Public Class CreatedAppointmentDescription

        Private ReadOnly mAppointedDepartment As String
        Private ReadOnly mAppointedPosition As String
        Private ReadOnly mDepartmentUrl As String
        ''' <summary>
        ''' Both dates are plain Date rather than Date?, so an unset start or end reads as
        ''' Date.MinValue instead of Nothing.
        ''' </summary>
        Private ReadOnly mAppointmentStartDate As Date
        Private ReadOnly mAppointmentEndDate As Date

        Public ReadOnly Property AppointedDepartment As String
            Get
                Return mAppointedDepartment
            End Get
        End Property
        Public ReadOnly Property AppointedPosition As String
            Get
                Return mAppointedPosition
            End Get
        End Property
        Public ReadOnly Property DepartmentUrl As String
            Get
                Return mDepartmentUrl
            End Get
        End Property
        Public ReadOnly Property AppointmentStartDate As Date
            Get
                Return mAppointmentStartDate
            End Get
        End Property
        Public ReadOnly Property AppointmentEndDate As Date
            Get
                Return mAppointmentEndDate
            End Get
        End Property
    End Class

End Namespace

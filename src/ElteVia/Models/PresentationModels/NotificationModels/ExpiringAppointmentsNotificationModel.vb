' Groups expiring entries for one notification that uses the "ClerksDailyReport" template. Items
' are kept in two separate collections of ExpiringAppointmentItemNotificationModel, next to an
' optional month count.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.NotificationModels

    Public Class ExpiringAppointmentsNotificationModel
        Inherits BaseNotificationModel

        ''' <summary>
        ''' Nullable, so Nothing means no month count was given, and readers must check HasValue
        ''' before using it.
        ''' </summary>
        Private ReadOnly mMonthsBeforeExpiring As Integer?
        ''' <summary>
        ''' The class neither creates nor fills either collection, so each may be Nothing or empty
        ''' when read.
        ''' </summary>
        Private ReadOnly mExpiringIn6Months As ICollection(Of ExpiringAppointmentItemNotificationModel)
        Private ReadOnly mExpiringIn5Days As ICollection(Of ExpiringAppointmentItemNotificationModel)

        Public ReadOnly Property MonthsBeforeExpiring As Integer?
            Get
                Return mMonthsBeforeExpiring
            End Get
        End Property

        Public ReadOnly Property ExpiringIn6Months As ICollection(Of ExpiringAppointmentItemNotificationModel)
            Get
                Return mExpiringIn6Months
            End Get
        End Property

        Public ReadOnly Property ExpiringIn5Days As ICollection(Of ExpiringAppointmentItemNotificationModel)
            Get
                Return mExpiringIn5Days
            End Get
        End Property

        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "ClerksDailyReport"
            End Get
        End Property

    End Class

End Namespace

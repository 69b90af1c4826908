' Carries a body text and a sender's full name for an internal notification, built on
' BaseNotificationModel like the other notification models.
Namespace Models.PresentationModels.NotificationModels

    Public Class CustomInternalNotificationModel
        Inherits BaseNotificationModel

        Private ReadOnly mBody As String
        Private ReadOnly mFromFullName As String

        Public ReadOnly Property Body As String
            Get
                Return mBody
            End Get
        End Property

        Public ReadOnly Property FromFullName As String
            Get
                Return mFromFullName
            End Get
        End Property

        ''' <summary>
        ''' Returns the fixed name "InternalNotification" whatever Body or FromFullName hold.
        ''' </summary>
        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "InternalNotification"
            End Get
        End Property
    End Class

End Namespace

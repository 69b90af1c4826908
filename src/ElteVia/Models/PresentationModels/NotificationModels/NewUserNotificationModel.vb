' Carries the login and password for the "NewUserEmail" template, both as plain strings in
' read-only fields.
Namespace Models.PresentationModels.NotificationModels

    Public Class NewUserNotificationModel
        Inherits BaseNotificationModel

        ''' <summary>
        ''' Stored as a plain String, so the value stays in memory for as long as the model lives.
        ''' </summary>
        Private ReadOnly mPassword As String
        Private ReadOnly mLogin As String

        Public ReadOnly Property Password As String
            Get
                Return mPassword
            End Get
        End Property

        Public ReadOnly Property Login As String
            Get
                Return mLogin
            End Get
        End Property

        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "NewUserEmail"
            End Get
        End Property
    End Class

End Namespace

' Keeps the reset-link property of ResetPasswordEmailNotificationModel and only sets the template
' name to "ForgotPasswordEmail".
Namespace Models.PresentationModels.NotificationModels

    Public Class ForgotPasswordNotificationModel
        Inherits ResetPasswordEmailNotificationModel

        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "ForgotPasswordEmail"
            End Get
        End Property
    End Class

End Namespace

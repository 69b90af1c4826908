' Abstract base for password e-mail models that adds only the reset link and leaves TemplateName
' to subclasses such as ForgotPasswordNotificationModel.
Imports System.Reflection
Imports log4net

Namespace Models.PresentationModels.NotificationModels

    Public MustInherit Class ResetPasswordEmailNotificationModel
        Inherits BaseNotificationModel

        Private ReadOnly mPasswordResetLink As String

        ''' <summary>
        ''' GetCurrentMethod runs in the constructor here, so the logger is named for
        ''' ResetPasswordEmailNotificationModel even in subclass instances.
        ''' </summary>
        Private ReadOnly Log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

        Public ReadOnly Property PasswordResetLink As String
            Get
                Return mPasswordResetLink
            End Get
        End Property
    End Class

End Namespace

' Supplies an application-changed notification with the applicant, the application's name and URL,
' and a comment, each exposed through a read-only property. The fixed TemplateName
' "ApplicationChanged" selects the template; the recipient name comes from the base class.
Namespace Models.PresentationModels.NotificationModels

Public Class ApplicationChangedNotificationModel
    Inherits BaseNotificationModel

    ''' <summary>
    ''' ReadOnly fields can be assigned only in their declaration or in a constructor of this class.
    ''' </summary>
    Private ReadOnly mApplicationName As String
    Private ReadOnly mApplicationURL As String
    Private ReadOnly mApplicantName As String
    Private ReadOnly mComment As String

    Public ReadOnly Property ApplicantName As String
        Get
            Return mApplicantName
        End Get
    End Property

    Public ReadOnly Property ApplicationURL As String
        Get
            Return mApplicationURL
        End Get
    End Property

    Public ReadOnly Property Comment As String
        Get
            Return mComment
        End Get
    End Property

    Public ReadOnly Property ApplicationName As String
        Get
            Return mApplicationName
        End Get
    End Property

    Public Overrides ReadOnly Property TemplateName As String
        Get
            Return "ApplicationChanged"
        End Get
    End Property

End Class
End Namespace

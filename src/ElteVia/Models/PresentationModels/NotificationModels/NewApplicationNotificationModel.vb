' Holds what a notification about a new application shows: the applicant, the application name and
' URL, and department string pairs. The template is "ApplicationCreated".
Namespace Models.PresentationModels.NotificationModels

    Public Class NewApplicationNotificationModel
        Inherits BaseNotificationModel

        Private ReadOnly mApplicantName As String
        Private ReadOnly mApplicationName As String
        Private ReadOnly mApplicationURL As String
        ''' <summary>
        ''' Each department is an M2Common.Tuple of two strings, the same shape as in
        ''' NextApplicationWorkflowStepNotificationModel and SendBackApplicationNotificationModel.
        ''' </summary>
        Private ReadOnly mDepartments As ICollection(Of M2Common.Tuple(Of String, String))

        Public ReadOnly Property ApplicationURL As String
            Get
                Return mApplicationURL
            End Get
        End Property

        Public ReadOnly Property ApplicationName As String
            Get
                Return mApplicationName
            End Get
        End Property

        Public ReadOnly Property ApplicantName As String
            Get
                Return mApplicantName
            End Get
        End Property

        Public ReadOnly Property Departments As ICollection(Of M2Common.Tuple(Of String, String))
            Get
                Return mDepartments
            End Get
        End Property

        ''' <summary>
        ''' Fixed name, so the application data never changes which template is chosen.
        ''' </summary>
        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "ApplicationCreated"
            End Get
        End Property

    End Class

End Namespace

' Holds the data for the "NextApplicationWorkflowStep" notification: the applicant, the
' application name and URL, the previous reviewers and department string pairs. It has the same
' fields as NewApplicationNotificationModel, plus PreviousReviewers.
Namespace Models.PresentationModels.NotificationModels

    Public Class NextApplicationWorkflowStepNotificationModel
        Inherits BaseNotificationModel

        Private ReadOnly mApplicantName As String
        Private ReadOnly mApplicationName As String
        Private ReadOnly mApplicationURL As String
        ''' <summary>
        ''' Reviewers are held as one String rather than a collection, so the model shows the text
        ''' exactly as given and adds no formatting per reviewer.
        ''' </summary>
        Private ReadOnly mPreviousReviewers As String
        ''' <summary>
        ''' Each department is an M2Common.Tuple of two strings, matching the other application
        ''' notification models.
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

        Public ReadOnly Property PreviousReviewers As String
            Get
                Return mPreviousReviewers
            End Get
        End Property

        Public ReadOnly Property Departments As ICollection(Of M2Common.Tuple(Of String, String))
            Get
                Return mDepartments
            End Get
        End Property

        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "NextApplicationWorkflowStep"
            End Get
        End Property

    End Class

End Namespace

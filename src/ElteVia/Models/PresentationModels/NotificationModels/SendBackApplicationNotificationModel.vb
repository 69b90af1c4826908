' Holds the data for the "SendBackApplication" notification: the applicant, the application name
' and URL, a recipient address, the steps moved from and to, a comment and department string
' pairs. Each property only returns its read-only field.
Namespace Models.PresentationModels.NotificationModels

    Public Class SendBackApplicationNotificationModel
        Inherits BaseNotificationModel

        Private ReadOnly mApplicantName As String
        Private ReadOnly mApplicationName As String
        Private ReadOnly mApplicationURL As String
        ''' <summary>
        ''' Of the application notification models, only this one carries its own recipient address.
        ''' </summary>
        Private ReadOnly mRecipientEmail As String
        ''' <summary>
        ''' FromSteps and ToSteps are each a single String rather than a list of steps.
        ''' </summary>
        Private ReadOnly mFromSteps As String
        Private ReadOnly mToSteps As String
        ''' <summary>
        ''' The comment text is passed through unchanged, and Nothing stays Nothing.
        ''' </summary>
        Private ReadOnly mComment As String
        ''' <summary>
        ''' Each department is an M2Common.Tuple of two strings, the same shape as in the other
        ''' application notification models.
        ''' </summary>
        Private ReadOnly mDepartments As ICollection(Of M2Common.Tuple(Of String, String))

        Public ReadOnly Property ApplicationURL As String
            Get
                Return mApplicationURL
            End Get
        End Property

        Public ReadOnly Property RecipientEmail As String
            Get
                Return mRecipientEmail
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

        Public ReadOnly Property FromSteps As String
            Get
                Return mFromSteps
            End Get
        End Property

        Public ReadOnly Property ToSteps As String
            Get
                Return mToSteps
            End Get
        End Property

        Public ReadOnly Property Comment As String
            Get
                Return mComment
            End Get
        End Property

        Public ReadOnly Property Departments As ICollection(Of M2Common.Tuple(Of String, String))
            Get
                Return mDepartments
            End Get
        End Property

        Public Overrides ReadOnly Property TemplateName As String
            Get
                Return "SendBackApplication"
            End Get
        End Property

    End Class

End Namespace

' Supplies a page's login area with the current user name, a help link, and flags for showing
' registration, anonymous visitors and admins. All five values sit in ReadOnly fields behind
' getter-only properties, and with no constructor declared the class gets the implicit public
' parameterless one.
Namespace Models.PresentationModels.UserModels
    Public Class LoginSectionModel

        Private ReadOnly mCurrentUserName As String

        Private ReadOnly mHelpLink As String

        Private ReadOnly mShowRegistration As Boolean

        Private ReadOnly mIsAnonymous As Boolean

        Private ReadOnly mIsAdmin As Boolean

        Public ReadOnly Property CurrentUserName As String
            Get
                Return mCurrentUserName
            End Get
        End Property

        Public ReadOnly Property HelpLink As String
            Get
                Return mHelpLink
            End Get
        End Property

        Public ReadOnly Property ShowRegistration As Boolean
            Get
                Return mShowRegistration
            End Get
        End Property

        Public ReadOnly Property IsAnonymous As Boolean
            Get
                Return mIsAnonymous
            End Get
        End Property

        Public ReadOnly Property IsAdmin As Boolean
            Get
                Return mIsAdmin
            End Get
        End Property

    End Class
End Namespace

' Exposes the signed-in user's id, display name, login, email, optional portrait id and a
' force-change-password flag through getter-only properties. Every backing field is ReadOnly,
' there are no setters, and the parameterless constructor is Friend, so creation is limited to
' this assembly.
Namespace Models.PresentationModels.UserModels
    Public Class LoggedUserModel

        Private ReadOnly mID As Integer

        Private ReadOnly mName As String

        Private ReadOnly mUserLogin As String

        Private ReadOnly mForceChangePassword As Boolean

        ''' <summary>
        ''' Nullable, so a reader must test HasValue before using Value; reading Value when empty
        ''' throws InvalidOperationException.
        ''' </summary>
        Private ReadOnly mPortraitID As Integer?

        Private ReadOnly mEmail As String

        Friend Sub New()
        End Sub

        Public ReadOnly Property ID As Integer
            Get
                Return mID
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property UserLogin As String
            Get
                Return mUserLogin
            End Get
        End Property

        Public ReadOnly Property ForceChangePassword As Boolean
            Get
                Return mForceChangePassword
            End Get
        End Property

        Public ReadOnly Property PortraitID As Integer?
            Get
                Return mPortraitID
            End Get
        End Property

        Public ReadOnly Property Email As String
            Get
                Return mEmail
            End Get
        End Property

    End Class
End Namespace

' Holds read-only the IDs of an application, intent, position and user, together with an optional
' recommendation; each property returns its ReadOnly backing field.
Imports MinuteTraqMisc.Enums
Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationPositionRecommendation
        Public ReadOnly Property ApplicationID As Integer
            Get
                Return mApplicationID
            End Get
        End Property
        Public ReadOnly Property IntentID As Integer
            Get
                Return mIntentID
            End Get
        End Property
        Public ReadOnly Property PositionID As Integer
            Get
                Return mPositionID
            End Get
        End Property
        Public ReadOnly Property UserID As Integer
            Get
                Return mUserID
            End Get
        End Property
        ''' <summary>
        ''' Nullable, so Nothing is distinct from every Recommendation value; check HasValue before
        ''' reading Value.
        ''' </summary>
        Public ReadOnly Property Recommendation As Recommendation?
            Get
                Return mRecommendation
            End Get
        End Property
        ''' <summary>
        ''' These ReadOnly fields accept assignment only in a constructor or initializer of this
        ''' class.
        ''' </summary>
        Private ReadOnly mApplicationID As Integer
        Private ReadOnly mIntentID As Integer
        Private ReadOnly mPositionID As Integer
        Private ReadOnly mUserID As Integer
        Private ReadOnly mRecommendation As Recommendation?

    End Class
End Namespace

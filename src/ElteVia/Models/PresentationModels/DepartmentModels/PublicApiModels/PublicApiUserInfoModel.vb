' Carries public API contact data for one user: ID, full name, title, email and phone, plus
' separate public email and public phone values. The getters return each field as stored, with no
' fallback from a public value to its private counterpart.
Namespace Models.PresentationModels.DepartmentModels.PublicApiModels
    Public Class PublicApiUserInfoModel
        Private ReadOnly mUserID As Integer
        Private ReadOnly mFullName As String
        Private ReadOnly mEmail As String
        Private ReadOnly mTitle As String

        Friend Sub New()
            ' creates an empty invalid PublicApiUserInfoModel
        End Sub

        Public ReadOnly Property UserID As Integer
            Get
                Return Me.mUserID
            End Get
        End Property
        Public ReadOnly Property FullName As String
            Get
                Return Me.mFullName
            End Get
        End Property
        Public ReadOnly Property Email As String
            Get
                Return Me.mEmail
            End Get
        End Property
        ''' <summary>
        ''' Unlike the other fields, this one is Protected and not ReadOnly, so a derived class can
        ''' assign it at any time, not only during construction; mPublicPhone below follows the same
        ''' rule.
        ''' </summary>
        Protected mPhone As String
        Public ReadOnly Property Phone As String
            Get
                Return Me.mPhone
            End Get
        End Property
        Private ReadOnly mPublicEmail As String
        Public ReadOnly Property PublicEmail As String
            Get
                Return Me.mPublicEmail
            End Get
        End Property
        Protected mPublicPhone As String
        Public ReadOnly Property PublicPhone As String
            Get
                Return Me.mPublicPhone
            End Get
        End Property
        Public ReadOnly Property Title As String
            Get
                Return Me.mTitle
            End Get
        End Property
    End Class
End Namespace

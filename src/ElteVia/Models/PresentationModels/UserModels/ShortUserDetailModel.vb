' Gives a short profile of one user: id, login name, salutation, first, middle and last names,
' email, phone, avatar URL, birth date, and gender and ethnicity lookups. Every value is a
' ReadOnly field exposed through a getter-only property, and the parameterless Friend constructor
' limits creation to this assembly.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.UserModels
    Public Class ShortUserDetailModel

        Private ReadOnly mUserID As Integer

        Private ReadOnly mFirstName As String

        Private ReadOnly mMiddleName As String

        Private ReadOnly mLastName As String

        Private ReadOnly mEmail As String

        Private ReadOnly mUserName As String

        Private ReadOnly mSalutation As String

        Private ReadOnly mPhone As String

        Private ReadOnly mAvatarUrl As String

        Private ReadOnly mGender As Lookup

        Private ReadOnly mEthnicity As Lookup

        ''' <summary>
        ''' Nullable Date, so a missing birth date is Nothing rather than a sentinel such as
        ''' Date.MinValue; test HasValue before reading Value.
        ''' </summary>
        Private ReadOnly mBirthDate As Date?

        Friend Sub New()
        End Sub

        ''' <summary>
        ''' Names are held in three parts with no combined full-name property here, so a caller
        ''' joins them, e.g. "Ann", Nothing, "Lee" becomes "Ann Lee" once the empty middle part is
        ''' skipped.
        ''' </summary>
        Public ReadOnly Property FirstName As String
            Get
                Return mFirstName
            End Get
        End Property

        Public ReadOnly Property MiddleName As String
            Get
                Return mMiddleName
            End Get
        End Property

        Public ReadOnly Property LastName As String
            Get
                Return mLastName
            End Get
        End Property

        Public ReadOnly Property Phone As String
            Get
                Return mPhone
            End Get
        End Property

        Public ReadOnly Property Salutation As String
            Get
                Return mSalutation
            End Get
        End Property

        Public ReadOnly Property UserID As Integer
            Get
                Return mUserID
            End Get
        End Property
        Public ReadOnly Property UserName As String
            Get
                Return mUserName
            End Get
        End Property

        Public ReadOnly Property Email As String
            Get
                Return mEmail
            End Get
        End Property

        Public ReadOnly Property AvatarUrl As String
            Get
                Return mAvatarUrl
            End Get
        End Property

        Public ReadOnly Property BirthDate As Date?
            Get
                Return mBirthDate
            End Get
        End Property


        Public ReadOnly Property Gender As Lookup
            Get
                Return mGender
            End Get
        End Property

        Public ReadOnly Property Ethnicity As Lookup
            Get
                Return mEthnicity
            End Get
        End Property

    End Class
End Namespace

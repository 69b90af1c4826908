' Holds a member's user ID, full name, title and optional roll-call sort value as read-only data;
' the parameterless Friend constructor sets none of them.
Namespace Models.PresentationModels.DepartmentModels.PublicApiModels
    Public Class MemberDetails
        Private ReadOnly mUserID As Integer
        Private ReadOnly mFullName As String
        Private ReadOnly mTitle As String
        ''' <summary>
        ''' Nullable: Nothing means no sort value was stored, so code that orders members by it must
        ''' place or skip those members explicitly.
        ''' </summary>
        Private ReadOnly mRollCallSort As Integer?

        Friend Sub New()
            ' creates an empty invalid MemberDetails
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
        Public ReadOnly Property Title As String
            Get
                Return Me.mTitle
            End Get
        End Property
        Public ReadOnly Property RollCallSort As Integer?
            Get
                Return Me.mRollCallSort
            End Get
        End Property
    End Class
End Namespace

' Exposes a user's identity, contact details, active and locked state, a global permission string,
' per-department permission rows, delegates in both directions and demographic lookups as
' getter-only properties. UserAccountTooltipModel holds its UserDepartmentPermissionModel rows in
' BoardAndDepartmentPermissions. Both classes keep every value in ReadOnly fields, which the
' language lets only a constructor or field initializer assign. Both constructors are Friend, so
' only code in this assembly can create instances.
Imports M2Common.M2Extensions
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.UserModels
    Public Class UserAccountTooltipModel
        ''' <summary>
        ''' With no setters and ReadOnly fields, the stored references cannot be replaced once
        ''' construction finishes.
        ''' </summary>
        Private ReadOnly mAvatarUrl As String
        Private ReadOnly mFullName As String
        Private ReadOnly mEmail As String
        Private ReadOnly mPhone As String
        Private ReadOnly mGlobalPermissions As String
        Private ReadOnly mID As Integer
        Private ReadOnly mIsActive As Boolean
        Private ReadOnly mIsLocked As Boolean

        Private ReadOnly mBoardAndDepartmentPermissions As ICollection(Of UserDepartmentPermissionModel)
        Private ReadOnly mMyDelegates As ICollection(Of Lookup)
        Private ReadOnly mDelegatedToMe As ICollection(Of Lookup)
        Private ReadOnly mGender As Lookup
        Private ReadOnly mEthnicity As Lookup
        Private ReadOnly mBirthDate As Date?

        Public ReadOnly Property AvatarUrl As String
            Get
                Return mAvatarUrl
            End Get
        End Property

        Public ReadOnly Property ID As Integer
            Get
                Return mID
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return mFullName
            End Get
        End Property

        Public ReadOnly Property Email As String
            Get
                Return mEmail
            End Get
        End Property

        Public ReadOnly Property Phone As String
            Get
                Return mPhone
            End Get
        End Property

        Public ReadOnly Property IsActive As Boolean
            Get
                Return mIsActive
            End Get
        End Property

        Public ReadOnly Property IsLocked As Boolean
            Get
                Return mIsLocked
            End Get
        End Property

        Public ReadOnly Property GlobalPermissions As String
            Get
                Return mGlobalPermissions
            End Get
        End Property

        ''' <summary>
        ''' This getter and the two delegate getters return the stored collections themselves, so
        ''' callers can change their contents even though the references are fixed.
        ''' </summary>
        Public ReadOnly Property BoardAndDepartmentPermissions As ICollection(Of UserDepartmentPermissionModel)
            Get
                Return mBoardAndDepartmentPermissions
            End Get
        End Property

        Public ReadOnly Property MyDelegates As ICollection(Of Lookup)
            Get
                Return mMyDelegates
            End Get
        End Property

        Public ReadOnly Property DelegatedToMe As ICollection(Of Lookup)
            Get
                Return mDelegatedToMe
            End Get
        End Property

        ''' <summary>
        ''' A missing birth date is Nothing rather than a placeholder date.
        ''' </summary>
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

        ''' <summary>
        ''' Code outside this assembly can read these models but cannot create them.
        ''' </summary>
        Friend Sub New()

        End Sub
    End Class

    Public Class UserDepartmentPermissionModel
        Private ReadOnly mDepartment As Lookup
        Private ReadOnly mMember As Lookup
        Private ReadOnly mPermissions As String
        Private ReadOnly mRollCallSort As Short?

        Public ReadOnly Property Department As Lookup
            Get
                Return mDepartment
            End Get
        End Property

        Public ReadOnly Property Member As Lookup
            Get
                Return mMember
            End Get
        End Property

        Public ReadOnly Property Permissions As String
            Get
                Return mPermissions
            End Get
        End Property

        ''' <summary>
        ''' Friend, so it is hidden outside the assembly, and Json.NET's default contract, which
        ''' takes only public members, leaves it out of serialized output.
        ''' </summary>
        Friend ReadOnly Property RollCallSort As Short?
            Get
                Return mRollCallSort
            End Get
        End Property

        Friend Sub New()

        End Sub
    End Class
End Namespace

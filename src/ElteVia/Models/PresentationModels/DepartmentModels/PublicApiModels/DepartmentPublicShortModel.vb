' Gives a reduced public API view of a department: the identity, names, description, meeting
' frequency, phone, fax and address of DepartmentPublicModel, without people, seat counts,
' settings or term rules. It does not inherit DepartmentTermInfoModel, so no TermInfo is available
' from it. Each property returns a private ReadOnly field, and the parameterless Friend
' constructor assigns none of them, leaving ID 0 and Nothing elsewhere.
Namespace Models.PresentationModels.DepartmentModels.PublicApiModels
    Public Class DepartmentPublicShortModel
        Private ReadOnly mDepartmentID As Integer
        Private ReadOnly mDepartmentName As String
        Private ReadOnly mDepartmentFormalName As String
        Private ReadOnly mInitials As String
        Private ReadOnly mOrgGroupType As String
        Private ReadOnly mDescription As String
        Private ReadOnly mMeetingFrequency As String
        Private ReadOnly mPhone As String
        Private ReadOnly mFax As String
        ''' <summary>
        ''' A whole DepartmentAddressModel reference, handed out unchanged by the Address property
        ''' rather than copied.
        ''' </summary>
        Private ReadOnly mAddress As DepartmentAddressModel

        Friend Sub New()
            ' creates an empty invalid DepartmentPublicShortModel
        End Sub
        Public ReadOnly Property DepartmentID As Integer
            Get
                Return Me.mDepartmentID
            End Get
        End Property
        Public ReadOnly Property DepartmentName As String
            Get
                Return Me.mDepartmentName
            End Get
        End Property
        Public ReadOnly Property DepartmentFormalName As String
            Get
                Return Me.mDepartmentFormalName
            End Get
        End Property
        Public ReadOnly Property Initials As String
            Get
                Return Me.mInitials
            End Get
        End Property
        Public ReadOnly Property OrgGroupType As String
            Get
                Return Me.mOrgGroupType
            End Get
        End Property
        Public ReadOnly Property Description As String
            Get
                Return Me.mDescription
            End Get
        End Property
        Public ReadOnly Property MeetingFrequency As String
            Get
                Return Me.mMeetingFrequency
            End Get
        End Property
        Public ReadOnly Property Address As DepartmentAddressModel
            Get
                Return Me.mAddress
            End Get
        End Property
        Public ReadOnly Property Phone As String
            Get
                Return Me.mPhone
            End Get
        End Property
        Public ReadOnly Property Fax As String
            Get
                Return Me.mFax
            End Get
        End Property
    End Class
End Namespace

' Carries read-only summary data for a department tooltip: name, phone and fax, meeting-group and
' active flags, chairperson, meeting organizer, and member permission entries. Every property
' returns its field directly. The only constructor shown is a parameterless Friend one that
' assigns nothing, so such an instance reports Nothing for every reference and False for both
' flags.
Imports ElteVia.Models.PresentationModels.UserModels

Namespace Models.PresentationModels.DepartmentModels
    Public Class DepartmentTooltipModel
        Private ReadOnly mName As String
        Private ReadOnly mPhone As String
        Private ReadOnly mFax As String
        Private ReadOnly mIsMeetingGroup As Boolean
        Private ReadOnly mIsActive As Boolean
        Private ReadOnly mChairperson As ShortUserDetailModel
        Private ReadOnly mMeetingOrganizer As ShortUserDetailModel
        Private ReadOnly mMembers As ICollection(Of UserDepartmentPermissionModel)

        Friend Sub New()
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return Me.mName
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
        Public ReadOnly Property IsMeetingGroup As Boolean
            Get
                Return Me.mIsMeetingGroup
            End Get
        End Property
        Public ReadOnly Property IsActive As Boolean
            Get
                Return Me.mIsActive
            End Get
        End Property
        Public ReadOnly Property Chairperson As ShortUserDetailModel
            Get
                Return Me.mChairperson
            End Get
        End Property
        Public ReadOnly Property MeetingOrganizer As ShortUserDetailModel
            Get
                Return Me.mMeetingOrganizer
            End Get
        End Property
        ''' <summary>
        ''' Returns the held collection itself, not a copy, so adding or removing through it changes
        ''' this model's members.
        ''' </summary>
        Public ReadOnly Property Members As ICollection(Of UserDepartmentPermissionModel)
            Get
                Return Me.mMembers
            End Get
        End Property
    End Class
End Namespace

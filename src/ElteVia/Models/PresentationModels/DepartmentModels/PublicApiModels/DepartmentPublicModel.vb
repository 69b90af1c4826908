' Exposes one department through the public API as read-only data: identity and names,
' description, meeting frequency, phone, fax, address, chairperson, meeting organizer, settings,
' and two seat counts. Term rules and the TermInfo sentence come from DepartmentTermInfoModel.
' Every property only returns its private ReadOnly field. The single constructor shown is a
' parameterless Friend one that assigns nothing.
Namespace Models.PresentationModels.DepartmentModels.PublicApiModels
    Public Class DepartmentPublicModel
        Inherits DepartmentTermInfoModel
        Private ReadOnly mDepartmentSettings As DepartmentSettingsModel
        ''' <summary>
        ''' Chairperson and organizer use PublicApiUserInfoModel, unlike the
        ''' PublicPortalUserInfoModel people of DepartmentDetailsModel.
        ''' </summary>
        Private ReadOnly mChairperson As PublicApiUserInfoModel
        Private ReadOnly mMeetingOrganizer As PublicApiUserInfoModel
        ''' <summary>
        ''' Integer here and exposed as Integer, unlike the Long DepartmentId of
        ''' DepartmentDetailsModel.
        ''' </summary>
        Private ReadOnly mDepartmentID As Integer
        'Used only in DistLists
        Private ReadOnly mVacanciesCount As Integer
        ''' <summary>
        ''' Kept as its own count; nothing here adds it to mVacanciesCount or derives a total from
        ''' the two.
        ''' </summary>
        Private ReadOnly mBecomingAvailableSeatsCount As Integer
        Private ReadOnly mDepartmentName As String
        Private ReadOnly mDepartmentFormalName As String
        Private ReadOnly mInitials As String
        Private ReadOnly mOrgGroupType As String
        Private ReadOnly mDescription As String
        Private ReadOnly mMeetingFrequency As String
        Private ReadOnly mPhone As String
        Private ReadOnly mFax As String
        Private ReadOnly mAddress As DepartmentAddressModel

        ''' <summary>
        ''' Nothing is assigned, so such an instance has ID 0 and zero counts, with Nothing for
        ''' every string and object. Because the inherited term duration is also unset, its TermInfo
        ''' is empty.
        ''' </summary>
        Friend Sub New()
            ' creates an empty invalid DepartmentPublicModel
        End Sub
        Public ReadOnly Property DepartmentID As Integer
            Get
                Return Me.mDepartmentID
            End Get
        End Property

        Public ReadOnly Property Chairperson As PublicApiUserInfoModel
            Get
                Return Me.mChairperson
            End Get
        End Property
        Public ReadOnly Property MeetingOrganizer As PublicApiUserInfoModel
            Get
                Return Me.mMeetingOrganizer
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
        '''<Summary>
        '''     Used only in DistLists. 
        ''' </Summary> 
        Public ReadOnly Property VacanciesCount As Integer
            Get
                Return Me.mVacanciesCount
            End Get
        End Property
        '''<Summary>
        '''     Used only in DistLists. 
        ''' </Summary> 
        Public ReadOnly Property BecomingAvailableSeatsCount As Integer
            Get
                Return Me.mBecomingAvailableSeatsCount
            End Get
        End Property
        ''' <summary>
        ''' May be Nothing after the parameterless constructor, so readers must check it before
        ''' using its flags.
        ''' </summary>
        Public ReadOnly Property DepartmentSettings As DepartmentSettingsModel
            Get
                Return Me.mDepartmentSettings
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

' Presents one department's details as read-only display data: identity and names, contact
' address, clerk and chairman, member list, settings, and term rules inherited from
' DepartmentTermInfoModel. Every field is private and ReadOnly, and most properties just return a
' field. Three display flags and a shortened group type are instead computed on each read. The
' flag mHasBoardTraq gates those flags, and ShowJoinDepartmentButton also reads the vacancy counts
' in DepartmentDetailsPositionInformationModel. That second class holds the position counts and
' renders them as a sentence through ToString.
Imports MinuteTraqMisc.Utilities
Imports ElteVia.Models.PresentationModels.UserModels
Namespace Models.PresentationModels.DepartmentModels
    Public Class DepartmentDetailsModel
        Inherits DepartmentTermInfoModel
        ''' <summary>
        ''' Address held as a separate model; the individual strings Address1 through Phone are kept
        ''' alongside it and exposed on their own, and nothing in this class ties one to the other.
        ''' </summary>
        Private ReadOnly mAddressModel As DepartmentAddressModel
        ''' <summary>
        ''' Stored as Integer but exposed by DepartmentId as Long.
        ''' </summary>
        Private ReadOnly mDepartmentID As Integer
        Private ReadOnly mDepartmentName As String
        Private ReadOnly mDepartmentFormalName As String
        Private ReadOnly mInitials As String
        Private ReadOnly mOrgGroupType As String
        ''' <summary>
        ''' Exposed under the property name Message, not Description.
        ''' </summary>
        Private ReadOnly mDescription As String
        Private ReadOnly mMemberList As ICollection(Of UserListItemModel)
        Private ReadOnly mDepartmentSettings As DepartmentSettingsModel
        ''' <summary>
        ''' Single switch behind ShowJoinDepartmentButton, ShowPreviousMembershipsLink and
        ''' ShowTermLimitInformation; when False all three read False and the position counts are
        ''' never consulted.
        ''' </summary>
        Private ReadOnly mHasBoardTraq As Boolean
        Private ReadOnly mClerk As PublicPortalUserInfoModel
        Private ReadOnly mChairman As PublicPortalUserInfoModel
        Private ReadOnly mAddress1 As String
        Private ReadOnly mAddress2 As String
        Private ReadOnly mCity As String
        Private ReadOnly mState As String
        Private ReadOnly mPostal As String
        Private ReadOnly mPhone As String
        Private ReadOnly mMeetingFrequency As String
        ''' <summary>
        ''' Nothing when no parent value was stored; callers must check HasValue before reading
        ''' Value.
        ''' </summary>
        Private ReadOnly mParentDepartmentID As Integer?
        ''' <summary>
        ''' Must be set whenever mHasBoardTraq is True, because ShowJoinDepartmentButton
        ''' dereferences it in that case.
        ''' </summary>
        Private ReadOnly mPositionsInfo As DepartmentDetailsPositionInformationModel
        Private ReadOnly mAffectingLegislation As String

        Public ReadOnly Property PositionsInfo As DepartmentDetailsPositionInformationModel
            Get
                Return Me.mPositionsInfo
            End Get
        End Property
        Public ReadOnly Property ParentDepartmentID As Integer?
            Get
                Return Me.mParentDepartmentID
            End Get
        End Property
        ''' <summary>
        ''' Widens the Integer field to Long; the value itself is unchanged.
        ''' </summary>
        Public ReadOnly Property DepartmentId As Long
            Get
                Return Me.mDepartmentID
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return Me.mDepartmentName
            End Get
        End Property
        Public ReadOnly Property FormalName As String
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
        Public ReadOnly Property Message As String
            Get
                Return Me.mDescription
            End Get
        End Property
        Public ReadOnly Property Clerk As PublicPortalUserInfoModel
            Get
                Return Me.mClerk
            End Get
        End Property
        Public ReadOnly Property Chairman As PublicPortalUserInfoModel
            Get
                Return Me.mChairman
            End Get
        End Property
        Public ReadOnly Property AddressModel As DepartmentAddressModel
            Get
                Return Me.mAddressModel
            End Get
        End Property
        Public ReadOnly Property Address1 As String
            Get
                Return Me.mAddress1
            End Get
        End Property
        Public ReadOnly Property Address2 As String
            Get
                Return Me.mAddress2
            End Get
        End Property
        Public ReadOnly Property City As String
            Get
                Return Me.mCity
            End Get
        End Property
        Public ReadOnly Property State As String
            Get
                Return Me.mState
            End Get
        End Property
        Public ReadOnly Property Postal As String
            Get
                Return Me.mPostal
            End Get
        End Property
        Public ReadOnly Property Phone As String
            Get
                Return Me.mPhone
            End Get
        End Property
        Public ReadOnly Property MemberList As ICollection(Of UserListItemModel)
            Get
                Return Me.mMemberList
            End Get
        End Property
        Public ReadOnly Property MeetingFrequency As String
            Get
                Return Me.mMeetingFrequency
            End Get
        End Property
        Public ReadOnly Property DepartmentSettings As DepartmentSettingsModel
            Get
                Return Me.mDepartmentSettings
            End Get
        End Property
        Public ReadOnly Property ShowJoinDepartmentButton As Boolean
            Get
                ' AndAlso short-circuits, so mPositionsInfo is read only when mHasBoardTraq is
                ' True, and a Nothing mPositionsInfo then throws NullReferenceException. Example:
                ' HasBoardTraq True, 0 vacant and 2 becoming vacant gives True; HasBoardTraq True
                ' with 0 and 0 gives False.
                Return mHasBoardTraq AndAlso (mPositionsInfo.VacantPositionsCount > 0 OrElse mPositionsInfo.BecomingVacantPositionsCount > 0)
            End Get
        End Property
        Public ReadOnly Property ShowPreviousMembershipsLink As Boolean
            Get
                Return mHasBoardTraq
            End Get
        End Property
        ''' <summary>
        ''' Determines whether the term information should be shown to the public (non-logged-in) user or not.
        ''' </summary>
        Public ReadOnly Property ShowTermLimitInformation As Boolean
            Get
                Return mHasBoardTraq
            End Get
        End Property
        Public ReadOnly Property OrgGroupTypeShort As String
            Get
                ' Passes the group type with a limit of 15 and a "..." suffix to
                ' TextUtility.CutText on every read; the result is not cached.
                Return TextUtility.CutText(OrgGroupType, 15, "...")
            End Get
        End Property
        Public ReadOnly Property AffectingLegislation As String
            Get
                Return mAffectingLegislation
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Immutable position counts for one department, set once through the constructor.
    ''' </summary>
    Public Class DepartmentDetailsPositionInformationModel
        Private ReadOnly mIsVisible As Boolean
        Private ReadOnly mVacantPositionsCount As Integer
        Private ReadOnly mOccupiedPositionsCount As Integer
        Private ReadOnly mBecomingVacantPositionsCount As Integer
        Public Sub New(HasBoardTraq As Boolean, VacantPositionsCount As Integer, OccupiedPositionsCount As Integer, BecomingVacantPositionsCount As Integer)
            ' The HasBoardTraq argument is stored as the IsVisible flag.
            mIsVisible = HasBoardTraq
            mVacantPositionsCount = VacantPositionsCount
            mOccupiedPositionsCount = OccupiedPositionsCount
            mBecomingVacantPositionsCount = BecomingVacantPositionsCount
        End Sub
        Public ReadOnly Property IsVisible As Boolean
            Get
                Return mIsVisible
            End Get
        End Property
        Public ReadOnly Property TotalPositionsCount As Integer
            Get
                ' Becoming-vacant positions are not added here; they only affect the text in
                ' ToString. Example: 3 occupied and 2 vacant give 5.
                Return mOccupiedPositionsCount + mVacantPositionsCount
            End Get
        End Property
        Public ReadOnly Property VacantPositionsCount As Integer
            Get
                Return mVacantPositionsCount
            End Get
        End Property
        Public ReadOnly Property BecomingVacantPositionsCount As Integer
            Get
                Return mBecomingVacantPositionsCount
            End Get
        End Property
        Public Overrides Function ToString() As String
            Dim result As String
            Dim message As New Text.StringBuilder()
            ' A zero total returns "No positions." even if a becoming-vacant count is set, because
            ' that count is only appended in the Else branch.
            If TotalPositionsCount = 0 Then
                result = "No positions."
            Else
                message.AppendFormat("{0} in total.", TotalPositionsCount)
                ' The occupied part is omitted when zero, whereas the vacancy part always appears,
                ' as a count or "No vacancies."; example: 3 occupied, 0 vacant, 1 becoming vacant
                ' yields "3 in total. 3 occupied. No vacancies. 1 becoming vacant."
                If mOccupiedPositionsCount > 0 Then
                    message.AppendFormat(" {0} occupied.", mOccupiedPositionsCount)
                End If
                If mVacantPositionsCount = 0 Then
                    message.Append(" No vacancies.")
                Else
                    message.AppendFormat(" {0} vacant.", mVacantPositionsCount)
                End If
                If mBecomingVacantPositionsCount > 0 Then
                    message.AppendFormat(" {0} becoming vacant.", mBecomingVacantPositionsCount)
                End If
                result = message.ToString()
            End If
            Return result
        End Function
    End Class
End Namespace

' Bundles one user's details, their department list, and visibility switches for biography, member
' history, attendance and vote history into a read-only model. The full Friend constructor sets
' every field, while the parameterless one sets none, leaving the collection Nothing and every
' flag False.
Imports ElteVia.Models.PresentationModels.UserModels

Namespace Models.PresentationModels.DepartmentModels
    Public Class MemberDetailsModel
        Private ReadOnly mUserDetails As UserDetailsModel
        Private ReadOnly mDepartments As ICollection(Of UserDepartmentsListView)
        Private ReadOnly mBioEditable As Boolean
        Private ReadOnly mMemberHistoryVisible As Boolean
        Private ReadOnly mBioVisible As Boolean
        Private ReadOnly mAttendanceVisible As Boolean
        Private ReadOnly mVoteHistoryVisible As Boolean
        Friend Sub New()
        End Sub
        Friend Sub New(
            UserDetail As UserDetailsModel,
            Departments As ICollection(Of UserDepartmentsListView),
            BioEditable As Boolean,
            HasBoardTraq As Boolean,
            VoteHistoryVisible As Boolean,
            BioVisible As Boolean,
            AttendanceVisible As Boolean)
            Me.mUserDetails = UserDetail
            Me.mDepartments = Departments
            Me.mBioEditable = BioEditable
            ' The HasBoardTraq argument becomes the member-history flag; there is no separate
            ' history argument.
            Me.mMemberHistoryVisible = HasBoardTraq
            Me.mVoteHistoryVisible = VoteHistoryVisible
            Me.mBioVisible = BioVisible
            Me.mAttendanceVisible = AttendanceVisible
        End Sub
        Public ReadOnly Property User As UserDetailsModel
            Get
                Return Me.mUserDetails
            End Get
        End Property
        Public ReadOnly Property IsVoteHistoryVisible As Boolean
            Get
                Return Me.mVoteHistoryVisible
            End Get
        End Property

        Public ReadOnly Property Departments As List(Of UserDepartmentsListView)
            Get
                ' ToList builds a new list on each read, so changes to the returned list do not
                ' reach mDepartments, though the items are shared; when mDepartments is Nothing,
                ' as after the parameterless constructor, this read throws ArgumentNullException.
                Return Me.mDepartments.ToList()
            End Get
        End Property
        Public ReadOnly Property BioEditable As Boolean
            Get
                Return Me.mBioEditable
            End Get
        End Property
        Public ReadOnly Property MemberHistoryVisible As Boolean
            Get
                Return Me.mMemberHistoryVisible
            End Get
        End Property
        Public ReadOnly Property MemberBiographyVisible As Boolean
            Get
                Return Me.mBioVisible
            End Get
        End Property
        Public ReadOnly Property AttendancePercentageVisible As Boolean
            Get
                Return mAttendanceVisible
            End Get
        End Property
    End Class
End Namespace

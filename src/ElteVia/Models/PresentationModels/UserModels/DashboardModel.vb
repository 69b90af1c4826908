' Holds four dashboard counts: active applications, vacant positions, expiring appointments and
' members not sworn. The Friend constructor takes all four at once and every field is ReadOnly, so
' an instance is fixed once built and only code in this assembly can create one.
Namespace Models.PresentationModels.UserModels

    Public Class DashboardModel

        Private ReadOnly mActiveApplications As Integer

        Private ReadOnly mVacantPositions As Integer

        Private ReadOnly mExpiringAppointments As Integer

        Private ReadOnly mMembersNotSworn As Integer

        ''' <summary>
        ''' Arguments are assigned in parameter order, and since all four are Integer, swapping two
        ''' at a call site still compiles, e.g. passing (5, 2, ...) where (2, 5, ...) was meant
        ''' shows 5 active applications instead of 2.
        ''' </summary>
        Friend Sub New(ActiveApplications As Integer, VacantPositions As Integer, ExpiringAppointments As Integer, MembersNotSworn As Integer)
            mActiveApplications = ActiveApplications
            mVacantPositions = VacantPositions
            mExpiringAppointments = ExpiringAppointments
            mMembersNotSworn = MembersNotSworn
        End Sub

        Public ReadOnly Property ActiveApplications As Integer
            Get
                Return mActiveApplications
            End Get
        End Property

        Public ReadOnly Property VacantPositions As Integer
            Get
                Return mVacantPositions
            End Get
        End Property

        Public ReadOnly Property ExpiringAppointments As Integer
            Get
                Return mExpiringAppointments
            End Get
        End Property

        Public ReadOnly Property MembersNotSworn As Integer
            Get
                Return mMembersNotSworn
            End Get
        End Property

    End Class

End Namespace

' Holds per-department display settings: agency ID, visibility of vote history, member profile and
' board message, and portrait type. These five values are fixed once constructed, while
' ShowClerkAddress alone stays settable and starts True.
Imports M2Common

Namespace Models.PresentationModels.DepartmentModels
    Public Class DepartmentSettingsModel
        Private ReadOnly mAgencyID As Long
        Private ReadOnly mVoteHistoryVisible As Boolean
        Private ReadOnly mBoardMemberProfileVisibile As Boolean
        Private ReadOnly mShowBoardMessage As Boolean
        Private ReadOnly mPortraitType As WebPortalMeetingGroupPortraitType

        ''' <summary>
        ''' The initializer runs under both constructors, so an instance from the empty Friend
        ''' constructor still reports True here.
        ''' </summary>
        Property ShowClerkAddress As Boolean = True

        ''' <summary>
        '''     Creates an empty invalid DepartmentSettingsModel.
        ''' </summary>
        Friend Sub New()
        End Sub

        ''' <summary>
        ''' Copies each argument into its ReadOnly field; nothing is validated, so any AgencyID,
        ''' including zero or negative, is kept.
        ''' </summary>
        Public Sub New(
                  AgencyID As Long,
                  VoteHistoryVisible As Boolean,
                  BoardMemberProfileVisible As Boolean,
                  ShowBoardMessage As Boolean,
                  PortaitType As WebPortalMeetingGroupPortraitType)
            Me.mAgencyID = AgencyID
            Me.mVoteHistoryVisible = VoteHistoryVisible
            Me.mBoardMemberProfileVisibile = BoardMemberProfileVisible
            Me.mShowBoardMessage = ShowBoardMessage
            Me.mPortraitType = PortaitType
        End Sub
        Public ReadOnly Property AgencyId As Long
            Get
                Return Me.mAgencyID
            End Get
        End Property
        Public ReadOnly Property IsVoteHistoryVisible As Boolean
            Get
                Return Me.mVoteHistoryVisible
            End Get
        End Property
        Public ReadOnly Property IsBoardMemberProfileVisible As Boolean
            Get
                Return Me.mBoardMemberProfileVisibile
            End Get
        End Property
        Public ReadOnly Property ShowBoardMessage As Boolean
            Get
                Return Me.mShowBoardMessage
            End Get
        End Property
        ''' <summary>
        ''' Keeps the PortaitType spelling of its constructor parameter; the empty constructor
        ''' leaves it at the enum's default zero value.
        ''' </summary>
        Public ReadOnly Property PortaitType As WebPortalMeetingGroupPortraitType
            Get
                Return Me.mPortraitType
            End Get
        End Property
    End Class
End Namespace

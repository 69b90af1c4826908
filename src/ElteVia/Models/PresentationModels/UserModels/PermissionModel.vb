' Exposes one user's permissions as read-only values: global role flags, flags for which product
' components are present, board id sequences per role, and the agency's settings model. Each
' getter returns its ReadOnly field directly, so the same sequence or settings object comes back
' on every read, not a copy. No constructor is declared, so the class has the implicit public
' parameterless one.
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.AgencyModels

Namespace Models.PresentationModels.UserModels

    Public Class PermissionModel

        Private ReadOnly mIsAdmin As Boolean

        Private ReadOnly mIsGlobalClerk As Boolean

        Private ReadOnly mIsGlobalManager As Boolean

        Private ReadOnly mHasBoardTraqComponent As Boolean

        Private ReadOnly mHasMinuteTraqComponent As Boolean

        Private ReadOnly mHasMediaTraqComponent As Boolean

        Private ReadOnly mHasEBoardroomComponent As Boolean

        ''' <summary>
        ''' Separate from mHasMediaTraqComponent, so the two flags can differ; neither getter
        ''' derives one from the other.
        ''' </summary>
        Private ReadOnly mHasMediaTraqHD As Boolean

        ''' <summary>
        ''' Read only by IsGlobalBoardTraqClerk, whose name spells Traq without the c, so a search
        ''' by either spelling alone finds just one of the pair.
        ''' </summary>
        Private ReadOnly mIsGlobalBoardTracqClerk As Boolean

        Private ReadOnly mIsBoardTraqClerk As Boolean

        Private ReadOnly mIsAnalyticsModuleVisible As Boolean

        ''' <summary>
        ''' Board ids where the user is manager; a per-board test is a Contains over this sequence,
        ''' e.g. {3, 7} gives True for 7 and False for 5. Nothing in this class turns a Nothing
        ''' field into an empty sequence, so guard before enumerating.
        ''' </summary>
        Private ReadOnly mManagerOfBoards As IEnumerable(Of Integer)

        Private ReadOnly mClerkOfBoards As IEnumerable(Of Integer)

        Private ReadOnly mPreparerOfBoards As IEnumerable(Of Integer)

        ''' <summary>
        ''' Kept apart from mClerkOfBoards, so a board id can appear in one of the two sequences and
        ''' not the other.
        ''' </summary>
        Private ReadOnly mBoardTraqClerkOfBoards As IEnumerable(Of Integer)

        Private ReadOnly mAgencySettings As AgencySettingModel


        Public ReadOnly Property IsAdmin As Boolean
            Get
                Return mIsAdmin
            End Get
        End Property

        Public ReadOnly Property IsGlobalClerk As Boolean
            Get
                Return mIsGlobalClerk
            End Get
        End Property
        Public ReadOnly Property IsGlobalManager As Boolean
            Get
                Return mIsGlobalManager
            End Get
        End Property

        Public ReadOnly Property ManagerOfBoards As IEnumerable(Of Integer)
            Get
                Return mManagerOfBoards
            End Get
        End Property

        Public ReadOnly Property ClerkOfBoards As IEnumerable(Of Integer)
            Get
                Return mClerkOfBoards
            End Get
        End Property
        Public ReadOnly Property PreparerOfBoards As IEnumerable(Of Integer)
            Get
                Return mPreparerOfBoards
            End Get
        End Property


        Public ReadOnly Property BoardTraqClerkOfBoards As IEnumerable(Of Integer)
            Get
                Return mBoardTraqClerkOfBoards
            End Get
        End Property

        Public ReadOnly Property HasBoardTraqComponent As Boolean
            Get
                Return mHasBoardTraqComponent
            End Get
        End Property


        Public ReadOnly Property HasMinuteTraqComponent As Boolean
            Get
                Return mHasMinuteTraqComponent
            End Get
        End Property

        Public ReadOnly Property HasMediaTraqComponent As Boolean
            Get
                Return mHasMediaTraqComponent
            End Get
        End Property

        Public ReadOnly Property HasEBoardroomComponent As Boolean
            Get
                Return mHasEBoardroomComponent
            End Get
        End Property

        Public ReadOnly Property IsAnalyticsModuleVisible As Boolean
            Get
                Return mIsAnalyticsModuleVisible
            End Get
        End Property

        Public ReadOnly Property IsGlobalBoardTraqClerk As Boolean
            Get
                Return mIsGlobalBoardTracqClerk
            End Get
        End Property

        Public ReadOnly Property IsBoardTraqClerk As Boolean
            Get
                Return mIsBoardTraqClerk
            End Get
        End Property

        Public ReadOnly Property HasMediaTraqHD As Boolean
            Get
                Return mHasMediaTraqHD
            End Get
        End Property

        Public ReadOnly Property AgencySettings As AgencySettingModel
            Get
                Return mAgencySettings
            End Get
        End Property
    End Class
End Namespace

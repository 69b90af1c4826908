' Read-only row describing one appointment in list views, with custom-field support inherited from
' CustomFieldListItemModel. Every value sits in a ReadOnly field exposed by a getter with no
' setter, so nothing outside construction can change a row. Most values are nullable (Integer?,
' Boolean?, DateWithoutTime?), which keeps "not known" distinct from zero or False. Durations and
' limits are carried as display strings. IsSwornIn is the one property computed from another field
' instead of read straight from its own.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.ItemModels
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.GeneralModels

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentListItemModel
        Inherits CustomFieldListItemModel


        ''' <summary>
        ''' AppointmentID is the only non-nullable integer key. The member, position and board IDs
        ''' are Integer?, so a row may lack any of them.
        ''' </summary>
        Private ReadOnly mAppointmentID As Integer
        Private ReadOnly mStartDate As DateWithoutTime?
        Private ReadOnly mEndDate As DateWithoutTime?
        Private ReadOnly mSwornInDate As DateWithoutTime?
        ''' <summary>
        ''' LastUpdated is a full Date that keeps its time of day, unlike the DateWithoutTime fields
        ''' above it.
        ''' </summary>
        Private ReadOnly mLastUpdated As Date?
        ''' <summary>
        ''' The field is spelled mExpriredSoon and backs the ExpiredSoon property.
        ''' </summary>
        Private ReadOnly mExpriredSoon As Boolean?
        Private ReadOnly mCountAsTerm As Boolean?
        Private ReadOnly mCanDeletePosition As Boolean?
        Private ReadOnly mIsActive As Boolean?
        Private ReadOnly mMemberID As Integer?
        Private ReadOnly mTermNumber As Integer?
        Private ReadOnly mPositionID As Integer?
        Private ReadOnly mBoardID As Integer?
        Private ReadOnly mMaximumNumberOfTerms As Integer?
        ''' <summary>
        ''' AgendaItemID is held as a String, unlike the numeric IDs.
        ''' </summary>
        Private ReadOnly mAgendaItemID As String
        Private ReadOnly mMember As String
        Private ReadOnly mStatus As String
        Private ReadOnly mPosition As String
        Private ReadOnly mType As String
        Private ReadOnly mBoard As String
        Private ReadOnly mApplicationName As String
        Private ReadOnly mSwornBy As String
        Private ReadOnly mAppointedBy As String
        ''' <summary>
        ''' TermLimit, TermDuration and BreakDuration are strings here. AppointmentTooltipModel
        ''' carries the same three as Integer, so values can't be moved between the two models
        ''' without conversion.
        ''' </summary>
        Private ReadOnly mTermLimit As String
        Private ReadOnly mTermDuration As String
        Private ReadOnly mBreakDuration As String
        Private ReadOnly mPredecessor As String
        ''' <summary>
        ''' Private and public contact details are kept as separate pairs (Email/PublicEmail,
        ''' Phone/PublicPhone); the view decides which one to show.
        ''' </summary>
        Private ReadOnly mEmail As String
        Private ReadOnly mPublicEmail As String
        Private ReadOnly mPhone As String
        Private ReadOnly mPublicPhone As String
        ''' <summary>
        ''' IsPositionActive is a plain Boolean that defaults to False, while IsActive is Boolean?
        ''' and can be Nothing. The two are separate flags and shouldn't be swapped.
        ''' </summary>
        Private ReadOnly mIsPositionActive As Boolean

        ''' <summary>
        ''' Friend limits construction to this assembly. The base class receives Nothing as its only
        ''' argument.
        ''' </summary>
        Friend Sub New()
            MyBase.New(Nothing)
        End Sub

        Public ReadOnly Property AppointmentID() As Integer
            Get
                Return Me.mAppointmentID
            End Get
        End Property

        Public ReadOnly Property PositionID() As Integer?
            Get
                Return Me.mPositionID
            End Get
        End Property

        Public ReadOnly Property Position() As String
            Get
                Return Me.mPosition
            End Get
        End Property

        Public ReadOnly Property MemberID() As Integer?
            Get
                Return mMemberID
            End Get
        End Property

        Public ReadOnly Property Member() As String
            Get
                Return Me.mMember
            End Get
        End Property

        Public ReadOnly Property Status() As String
            Get
                Return Me.mStatus
            End Get
        End Property

        ''' <summary>
        ''' StartDate is nullable in this row, even though AppointmentPositionModel requires a start
        ''' date when editing.
        ''' </summary>
        Public ReadOnly Property StartDate() As DateWithoutTime?
            Get
                Return Me.mStartDate
            End Get
        End Property

        Public ReadOnly Property LastUpdated() As Date?
            Get
                Return Me.mLastUpdated
            End Get
        End Property

        Public ReadOnly Property EndDate() As DateWithoutTime?
            Get
                Return Me.mEndDate
            End Get
        End Property

        Public ReadOnly Property BoardID() As Integer?
            Get
                Return Me.mBoardID
            End Get
        End Property

        Public ReadOnly Property Board() As String
            Get
                Return Me.mBoard
            End Get
        End Property

        Public ReadOnly Property SwornInDate() As DateWithoutTime?
            Get
                Return Me.mSwornInDate
            End Get
        End Property

        Public ReadOnly Property MaximumNumberOfTerms() As Integer?
            Get
                Return Me.mMaximumNumberOfTerms
            End Get
        End Property

        Public ReadOnly Property TermDuration() As String
            Get
                Return Me.mTermDuration
            End Get
        End Property

        Public ReadOnly Property BreakDuration() As String
            Get
                Return Me.mBreakDuration
            End Get
        End Property

        Public ReadOnly Property SwornBy() As String
            Get
                Return Me.mSwornBy
            End Get
        End Property

        Public ReadOnly Property AppointedBy() As String
            Get
                Return Me.mAppointedBy
            End Get
        End Property

        Public ReadOnly Property TermLimit() As String
            Get
                Return Me.mTermLimit
            End Get
        End Property

        Public ReadOnly Property Type() As String
            Get
                Return Me.mType
            End Get
        End Property

        ''' <summary>
        ''' Reads mExpriredSoon; Nothing here means the value wasn't supplied, which differs from
        ''' False.
        ''' </summary>
        Public ReadOnly Property ExpiredSoon() As Boolean?
            Get
                Return Me.mExpriredSoon
            End Get
        End Property

        ''' <summary>
        ''' Derived from whether a sworn-in date exists. The declared type is Boolean?, but the
        ''' result is always True or False, never Nothing: a set date gives True and a missing date
        ''' gives False.
        ''' </summary>
        Public ReadOnly Property IsSwornIn() As Boolean?
            Get
                Return Me.mSwornInDate.HasValue
            End Get
        End Property

        Public ReadOnly Property TermNumber() As Integer?
            Get
                Return Me.mTermNumber
            End Get
        End Property

        ''' <summary>
        ''' A tri-state flag: callers must handle Nothing separately from False.
        ''' </summary>
        Public ReadOnly Property CountAsTerm() As Boolean?
            Get
                Return Me.mCountAsTerm
            End Get
        End Property

        Public ReadOnly Property ApplicationName() As String
            Get
                Return mApplicationName
            End Get
        End Property

        ''' <summary>
        ''' IsActive describes this row and is independent of IsPositionActive below.
        ''' </summary>
        Public ReadOnly Property IsActive() As Boolean?
            Get
                Return Me.mIsActive
            End Get
        End Property

        ''' <summary>
        ''' Nothing is possible here, so a caller testing "If CanDeletePosition" must decide how to
        ''' treat a missing value.
        ''' </summary>
        Public ReadOnly Property CanDeletePosition() As Boolean?
            Get
                Return Me.mCanDeletePosition
            End Get
        End Property

        Public ReadOnly Property AgendaItemID() As String
            Get
                Return Me.mAgendaItemID
            End Get
        End Property

        Public ReadOnly Property Predecessor() As String
            Get
                Return mPredecessor
            End Get
        End Property

        ''' <summary>
        ''' This is the only Boolean flag in the row that can't be Nothing.
        ''' </summary>
        Public ReadOnly Property IsPositionActive() As Boolean
            Get
                Return mIsPositionActive
            End Get
        End Property

        Public ReadOnly Property Email() As String
            Get
                Return Me.mEmail
            End Get
        End Property

        Public ReadOnly Property PublicEmail() As String
            Get
                Return Me.mPublicEmail
            End Get
        End Property

        Public ReadOnly Property Phone() As String
            Get
                Return Me.mPhone
            End Get
        End Property

        Public ReadOnly Property PublicPhone() As String
            Get
                Return Me.mPublicPhone
            End Get
        End Property

    End Class
End Namespace

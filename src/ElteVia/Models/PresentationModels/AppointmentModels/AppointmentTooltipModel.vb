' Read-only snapshot of one appointment for a tooltip: person, position, board, contact details,
' appointment type, dates and term figures. The full constructor takes plain Date values and
' converts start and end to DateWithoutTime once, at construction. SwornInDate keeps its plain
' Date? type. Term figures are integers here, unlike the string forms in AppointmentListItemModel.
' The parameterless constructor leaves every field at its default.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.ItemModels
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentTooltipModel

        Private ReadOnly mAvatarUrl As String
        Private ReadOnly mFullName As String
        Private ReadOnly mPositionName As String
        Private ReadOnly mBoardName As String
        Private ReadOnly mPhone As String
        Private ReadOnly mEmail As String
        Private ReadOnly mAppointmentType As String

        Private ReadOnly mStartDate As DateWithoutTime
        Private ReadOnly mEndDate As DateWithoutTime?
        Private ReadOnly mSwornInDate As Date?
        Private ReadOnly mTermDuration As Integer
        Private ReadOnly mTermLimit As Integer
        Private ReadOnly mBreakDuration As Integer
        Private ReadOnly mTermNumber As Integer
        Private ReadOnly mIsLifeTime As Boolean
        ''' <summary>
        ''' No constructor sets this field, so TermNotLimited reads Nothing after either
        ''' constructor.
        ''' </summary>
        Private ReadOnly mTermNotLimited As Boolean?

        ''' <summary>
        ''' Every string is Nothing, every integer is 0, IsLifeTime is False, StartDate is the
        ''' default DateWithoutTime and EndDate is Nothing.
        ''' </summary>
        Friend Sub New()

        End Sub

        ''' <summary>
        ''' Arguments are positional. TermDuration, TermLimit and BreakDuration are three Integers
        ''' in a row, so the compiler won't catch a mix-up among them.
        ''' </summary>
        Friend Sub New(ByVal AvatarUrl As String, ByVal FullName As String, ByVal PositionName As String, ByVal BoardName As String, ByVal Phone As String, ByVal Email As String, ByVal AppointmentType As String, ByVal StartDate As Date, ByVal EndDate As Date?, ByVal SwornInDate As Date?, ByVal TermDuration As Integer, ByVal TermLimit As Integer, ByVal BreakDuration As Integer, ByVal IsLifeTime As Boolean, ByVal TermNumber As Integer)
            mAvatarUrl = AvatarUrl
            mFullName = FullName
            mPositionName = PositionName
            mBoardName = BoardName
            mPhone = Phone
            mEmail = Email
            mAppointmentType = AppointmentType
            ' The typed CType(Nothing, DateWithoutTime?) is required. With a bare Nothing, If
            ' would take DateWithoutTime as its result type, and a missing end date would become a
            ' default date with HasValue True instead of Nothing.
            mEndDate = If(EndDate.HasValue, CType(EndDate.Value, DateWithoutTime), CType(Nothing, DateWithoutTime?))
            Me.mStartDate = CType(StartDate, DateWithoutTime)
            ' SwornInDate is stored unconverted, so it may carry a time of day, unlike the start
            ' and end dates.
            mSwornInDate = SwornInDate
            mTermDuration = TermDuration
            mTermLimit = TermLimit
            mBreakDuration = BreakDuration
            mIsLifeTime = IsLifeTime
            mTermNumber = TermNumber
        End Sub

        Public ReadOnly Property AvatarUrl() As String
            Get
                Return mAvatarUrl
            End Get
        End Property

        Public ReadOnly Property FullName() As String
            Get
                Return mFullName
            End Get
        End Property

        Public ReadOnly Property PositionName() As String
            Get
                Return mPositionName
            End Get
        End Property

        Public ReadOnly Property BoardName() As String
            Get
                Return mBoardName
            End Get
        End Property

        Public ReadOnly Property Phone() As String
            Get
                Return mPhone
            End Get
        End Property

        Public ReadOnly Property Email() As String
            Get
                Return mEmail
            End Get
        End Property

        Public ReadOnly Property AppointmentType() As String
            Get
                Return mAppointmentType
            End Get
        End Property

        Public ReadOnly Property EndDate() As DateWithoutTime?
            Get
                Return mEndDate
            End Get
        End Property

        Public ReadOnly Property StartDate() As DateWithoutTime
            Get
                Return mStartDate
            End Get
        End Property

        Public ReadOnly Property SwornInDate() As Date?
            Get
                Return mSwornInDate
            End Get
        End Property

        Public ReadOnly Property TermDuration() As Integer
            Get
                Return mTermDuration
            End Get
        End Property

        Public ReadOnly Property TermLimit() As Integer
            Get
                Return mTermLimit
            End Get
        End Property

        Public ReadOnly Property BreakDuration() As Integer
            Get
                Return mBreakDuration
            End Get
        End Property

        Public ReadOnly Property TermNotLimited() As Boolean?
            Get
                Return mTermNotLimited
            End Get
        End Property

        ''' <summary>
        ''' IsLifeTime is stored as given, with no check against EndDate or the term figures.
        ''' </summary>
        Public ReadOnly Property IsLifeTime() As Boolean
            Get
                Return mIsLifeTime
            End Get
        End Property

        Public ReadOnly Property TermNumber() As Integer
            Get
                Return mTermNumber
            End Get
        End Property
    End Class
End Namespace

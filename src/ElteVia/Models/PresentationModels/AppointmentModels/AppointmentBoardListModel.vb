' Row and list models for a board's appointments. Each row exposes its seat, board, member, status
' and kind, plus its start and end dates both as values and as text in the portal's slash date
' format. AppointmentBoardListModel wraps the rows in a settable collection.
Imports MinuteTraqMisc

Namespace Models.PresentationModels.AppointmentModels

Public Class AppointmentBoardListItemModel
    Private ReadOnly mStartDate As DateWithoutTime
    Private ReadOnly mEndDate As DateWithoutTime?
    Private ReadOnly mPositionTitle As String
    Private ReadOnly mBoardTitle As String
    Private ReadOnly mStatus As String
    Private ReadOnly mAppointmentKind As String
    Private ReadOnly mMemberName As String


    Friend Sub New()

    End Sub

    ''' <summary>
    ''' Exposed as SeatTitle, although the backing field is mPositionTitle.
    ''' </summary>
    Public ReadOnly Property SeatTitle As String
        Get
            Return mPositionTitle
        End Get
    End Property

    Public ReadOnly Property BoardTitle As String
        Get
            Return mBoardTitle
        End Get
    End Property

    Public ReadOnly Property MemberName As String
        Get
            Return mMemberName
        End Get
    End Property

    Public ReadOnly Property Status As String
        Get
            Return mStatus
        End Get
    End Property

    Public ReadOnly Property AppointmentKind As String
        Get
            Return mAppointmentKind
        End Get
    End Property


    Public ReadOnly Property StartDate As DateWithoutTime
        Get
            Return mStartDate
        End Get
    End Property

    Public ReadOnly Property EndDate As DateWithoutTime?
        Get
            Return mEndDate
        End Get
    End Property

    Public ReadOnly Property StartDateString As String
        Get
            ' Formats the Date part with GlobalSettings.Default.NewPortalDateFormatSlash, so the
            ' text follows that setting rather than the current culture's default pattern.
            Return mStartDate.Date.ToString(GlobalSettings.Default.NewPortalDateFormatSlash)
        End Get
    End Property

    Public ReadOnly Property EndDateString As String
        Get
            ' An appointment with no end date shows "-" rather than an empty string. Otherwise it
            ' uses the same format as StartDateString.
            If Not mEndDate.HasValue Then Return "-"
            Return mEndDate.Value.Date.ToString(GlobalSettings.Default.NewPortalDateFormatSlash)
        End Get
    End Property

End Class

Public Class AppointmentBoardListModel

    Property Items As ICollection(Of AppointmentBoardListItemModel)
End Class
End Namespace

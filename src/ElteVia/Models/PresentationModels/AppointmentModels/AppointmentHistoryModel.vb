' Read-only rows for an appointment history table, plus a wrapper that pairs those rows with a
' flag saying whether the attendance column is shown. Each row keeps typed values in private
' fields and turns them into display strings only when read. Dates use the portal's slash date
' format, and attendance becomes a whole-number percentage. The wrapper adds no logic of its own
' and hands back exactly what it was given.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentHistoryItem
        Private ReadOnly mDepartment As Lookup
        Private ReadOnly mTitle As String
        Private ReadOnly mStatus As String
        Private ReadOnly mStartDate As DateWithoutTime
        Private ReadOnly mEndDate As DateWithoutTime?
        Private ReadOnly mAttendance As Double?

        Public ReadOnly Property Department() As Lookup
            Get
                Return mDepartment
            End Get
        End Property

        Public ReadOnly Property Title() As String
            Get
                Return mTitle
            End Get
        End Property

        Public ReadOnly Property Status() As String
            Get
                Return mStatus
            End Get
        End Property

        Public ReadOnly Property StartDate() As String
            Get
                ' The start date is non-nullable, so it is always formatted.
                Return mStartDate.ToString(GlobalSettings.Default.NewPortalDateFormatSlash)
            End Get
        End Property

        Public ReadOnly Property EndDate() As String
            Get
                ' The null-conditional call gives Nothing for an open-ended row instead of
                ' throwing on a missing end date.
                Return mEndDate?.ToString(GlobalSettings.Default.NewPortalDateFormatSlash)
            End Get
        End Property

        Public ReadOnly Property Attendance() As String
            Get
                ' The "0" format rounds to a whole number, so 87.6 becomes "88%". A missing
                ' attendance yields Nothing, not "0%".
                Return If(mAttendance.HasValue, mAttendance.Value.ToString("0") & "%", Nothing)
            End Get
        End Property
    End Class

    Public Class AppointmentHistoryModel
        Private ReadOnly mItems As ICollection(Of AppointmentHistoryItem)
        Private ReadOnly mShowAttendanceColumn As Boolean

        ''' <summary>
        ''' Keeps the caller's collection reference as given, so later changes the caller makes to
        ''' that collection show through Items.
        ''' </summary>
        Public Sub New(ByVal Items As ICollection(Of AppointmentHistoryItem), ByVal ShowAttendanceColumn As Boolean)
            mItems = Items
            mShowAttendanceColumn = ShowAttendanceColumn
        End Sub

        Public ReadOnly Property ShowAttendanceColumn() As Boolean
            Get
                Return mShowAttendanceColumn
            End Get
        End Property

        Public ReadOnly Property Items() As ICollection(Of AppointmentHistoryItem)
            Get
                Return mItems
            End Get
        End Property
    End Class
End Namespace

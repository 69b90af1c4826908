' Holds criteria for listing meetings: a range type or an explicit date range, an optional
' department and a row limit. It also records the query string for those inputs.
Imports M2Common

Namespace FilterModel
Public Class MeetingListFilter
    Public Property MeetingRangeType As Enums.MeetingRangeType
    Public Property DateRange As DateRange
    Public Property DepartmentID As Integer?
    Public Property MeetingLimit As Integer
    Public Property QueryString As String
    ReadOnly Property StartDate As Date?
        Get
            Return Me.DateRange?.StartDate
        End Get
    End Property
    ReadOnly Property EndDate As Date?
        Get
            Return Me.DateRange?.EndDate
        End Get
    End Property
    Public Sub New(RangeType As Enums.MeetingRangeType, Department As Integer, Optional Limit As Integer = 500)
        Me.MeetingRangeType = RangeType
        Me.MeetingLimit = Limit
        ' Department 0 means all groups: DepartmentID stays Nothing and the query reads Group=All.
        If Department <> 0 Then
            Me.DepartmentID = Department
            Me.QueryString = "Range=" & RangeType.ToString & "&Group=" & Department.ToString
        Else
            Me.QueryString = "Range=" & RangeType.ToString & "&Group=All"
        End If
    End Sub
    Public Sub New(Range As String, Department As String, Optional Limit As Integer = 500)
        Me.DateRange = DateRange.FromString(Range)
        ' Text that parses as a date range sets the type to Specific. Other text is read as a
        ' range type name, with All as the fallback.
        If Me.DateRange Is Nothing Then
            Me.MeetingRangeType = Util.ParseEnum(Of Enums.MeetingRangeType)(Range, Enums.MeetingRangeType.All)
        Else
            Me.MeetingRangeType = Enums.MeetingRangeType.Specific
        End If
        Me.DepartmentID = Department.TryParseInteger(0)
        ' A department of 0 is stored as Nothing, matching the other constructor.
        If Me.DepartmentID = 0 Then Me.DepartmentID = Nothing
        Me.MeetingLimit = Limit
        ' The raw inputs are echoed back, so an empty department gives "Group=" here instead of
        ' "Group=All".
        Me.QueryString = "Range=" & Range & "&Group=" & Department
    End Sub
End Class
End Namespace

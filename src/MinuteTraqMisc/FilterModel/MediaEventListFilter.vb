' Holds media event list criteria: an optional event type, an optional date range, and a result
' limit that defaults to 100.
Imports MinuteTraqMisc.LookupModels

Namespace FilterModel
Public Class MediaEventListFilter
    ''' <summary>
    ''' The media event type to limit the results to, or Nothing for all types
    ''' </summary>
    Public Property MediaEventType As Lookup
    Public Property DateRange As DateRange
    ''' <summary>
    ''' StartDate and EndDate pass through the range's dates and are Nothing when no range is set.
    ''' </summary>
    Public ReadOnly Property StartDate() As DateTime?
        Get
            If (DateRange IsNot Nothing) Then
                Return DateRange.StartDate
            End If
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property EndDate() As DateTime?
        Get
            If (DateRange IsNot Nothing) Then
                Return DateRange.EndDate
            End If
            Return Nothing
        End Get
    End Property
    Public Property MediaEventLimit As Integer

    ''' <summary>
    ''' Both constructors leave MediaEventType Nothing, meaning all types; FilterUtil.GetQueryString
    ''' emits the limit only when it is above 0, so a limit of 0 adds no resultCountLimit.
    ''' </summary>
    Public Sub New(Optional Limit As Integer = 100)
        MediaEventType = Nothing
        MediaEventLimit = Limit
    End Sub
    Public Sub New(Range As String, Optional Limit As Integer = 100)
        MediaEventType = Nothing
        DateRange = DateRange.FromString(Range)
        MediaEventLimit = Limit
    End Sub
End Class
End Namespace

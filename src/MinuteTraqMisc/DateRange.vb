''' <summary>
''' Parses range text, either one date or two dates joined by "~", into start and end dates, and
''' writes them back in the same text form. A single date covers its whole second-to-day, day, month
''' or year: "2021-3" gives 2021-03-01 up to 2021-04-01.
''' </summary>
Public Class DateRange
    Public Property StartDate As Date?
    Public Property EndDate As Date?
    Public Shared Function FromString(Range As String) As DateRange
        If Range Is Nothing Then Return Nothing
        If Range.Contains("~") Then
            ' The start comes from the start of the left side's range and the end from the end of
            ' the right side's range, so "2020~2021-3" spans 2020-01-01 up to 2021-04-01.
            Dim Start As DateRange = InterpretDate(Range.Substring(0, Range.IndexOf("~")))
            Dim [End] As DateRange = InterpretDate(Range.Substring(Range.IndexOf("~") + 1))
            If Start IsNot Nothing AndAlso [End] IsNot Nothing Then
                Return New DateRange With {.StartDate = Start.StartDate, .EndDate = [End].EndDate}
            End If
        End If
        ' Also reached when one side of a "~" pair fails to parse; none of the formats accepts
        ' "~", so that case returns Nothing.
        Return InterpretDate(Range)
    End Function
    Private Shared Function InterpretDate(DateText As String) As DateRange
        Dim result As Date
        ' Formats are tried from most to least specific; only the full timestamp form is read as
        ' UTC, and it still spans one day.
        If Date.TryParseExact(DateText, "yyyy-M-d-H-m-s", Nothing, Globalization.DateTimeStyles.AssumeUniversal, result) Then
            Return New DateRange With {
                .StartDate = result,
                .EndDate = result.AddDays(1)
            }
        ElseIf Date.TryParseExact(DateText, "yyyy-M-d", Nothing, Globalization.DateTimeStyles.None, result) Then
            Return New DateRange With {
                .StartDate = result,
                .EndDate = result.AddDays(1)
            }
        ElseIf Date.TryParseExact(DateText, "yyyy-M", Nothing, Globalization.DateTimeStyles.None, result) Then
            Return New DateRange With {
                .StartDate = result,
                .EndDate = result.AddMonths(1)
            }
        ElseIf Date.TryParseExact(DateText, "yyyy", Nothing, Globalization.DateTimeStyles.None, result) Then
            Return New DateRange With {
                .StartDate = result,
                .EndDate = result.AddYears(1)
            }
        Else
            Return Nothing
        End If
    End Function
    Public Function ToQueryStringFormat() As String
        If StartDate.HasValue AndAlso EndDate.HasValue Then Return FormatForQS(StartDate.Value) & "~" & FormatForQS(EndDate.Value)
        If StartDate.HasValue Then Return FormatForQS(StartDate.Value)
        If EndDate.HasValue Then Return FormatForQS(EndDate.Value)
        Return String.Empty
    End Function
    Private Function FormatForQS([Date] As Date) As String
        ' A nonzero hour or minute is written as a UTC timestamp, matching the AssumeUniversal
        ' parse. Midnight values are written as plain dates, e.g. 2021-03-05 00:00 gives
        ' "2021-3-5".
        If [Date].Hour > 0 Or [Date].Minute > 0 Then
            Return [Date].ToUniversalTime.ToString("yyyy-M-d-H-m-s")
        Else
            Return [Date].ToString("yyyy-M-d")
        End If
    End Function
End Class

' Tests the list filters in both directions: built from request text on the server side, then
' written back as query strings for REST calls. Unknown or unset parts fall back to All or to
' Nothing rather than failing. Date ranges expand a year or a month to whole periods, with an end
' that is the first day after the period.
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels

''' <summary>
''' List filters: what the REST calls send as query strings, what the server side reads back
''' from them, and the date ranges they carry.
''' </summary>
<TestFixture>
Public Class FilterTests

    <Test>
    Public Sub MediaFilterReadFromTheRequestWritesTheSameQuery()
        Dim filter As New MediaListFilter("2024-3", "Live24x7", "3,5", Nothing)

        ' A month such as "2024-3" expands from its first day to the first day of the next month,
        ' and the meeting IDs are passed on as written.
        Assert.AreEqual("Range=2024-3-1~2024-4-1&Status=Live24x7&MeetingIDs=3,5", filter.QueryString)
    End Sub

    <Test>
    Public Sub UnsetOrUnknownMediaCriteriaAreSentAsAll()
        Assert.AreEqual("Range=All&Status=All", New MediaListFilter().QueryString)
        ' Unparsable range and status text both fall back to All, and empty meeting IDs leave that
        ' parameter out.
        Assert.AreEqual("Range=All&Status=All", New MediaListFilter("soon", "Dancing", "", Nothing).QueryString)
    End Sub

    <Test>
    Public Sub MeetingFilterNamesItsRangeAndGroup()
        Assert.AreEqual("Range=Upcoming&Group=12", New MeetingListFilter(MeetingRangeType.Upcoming, 12).QueryString)

        Dim allGroups As New MeetingListFilter(MeetingRangeType.Recent, 0)
        ' Group 0 means every group: it is sent as All and read back as no DepartmentID.
        Assert.AreEqual("Range=Recent&Group=All", allGroups.QueryString)
        Assert.IsNull(allGroups.DepartmentID)
    End Sub

    <Test>
    Public Sub MeetingRangeIsReadAsDatesFirstThenAsARangeName()
        ' The range is tried as dates first, and the end of "2024-1~2024-2" is the first day after
        ' February. A group of "All" or of non-numeric text gives no DepartmentID, and range names
        ' match regardless of case.
        Dim byDates As New MeetingListFilter("2024-1~2024-2", "All")
        Dim byName As New MeetingListFilter("past", "5")
        Dim unknown As New MeetingListFilter("someday", "x")

        Assert.AreEqual(MeetingRangeType.Specific, byDates.MeetingRangeType)
        Assert.AreEqual(New Date(2024, 3, 1), byDates.EndDate)
        Assert.IsNull(byDates.DepartmentID)
        Assert.AreEqual(MeetingRangeType.Past, byName.MeetingRangeType)
        Assert.AreEqual(5, byName.DepartmentID)
        Assert.AreEqual(MeetingRangeType.All, unknown.MeetingRangeType)
        Assert.IsNull(unknown.DepartmentID)
    End Sub

    <Test>
    Public Sub MediaEventQueryStartsWithAQuestionMarkAndSkipsNoLimit()
        Dim filter As New MediaEventListFilter("2024", 25) With {.MediaEventType = New Lookup(3)}

        ' A year expands to the whole year, and the limit and type ID follow the range. With
        ' nothing set and a limit of 0 the result is empty, without even the question mark.
        Assert.AreEqual("?Range=2024-1-1~2025-1-1&resultCountLimit=25&mediaEventTypeID=3", FilterUtil.GetQueryString(filter))
        Assert.AreEqual("", FilterUtil.GetQueryString(New MediaEventListFilter(0)))
    End Sub

    <Test>
    Public Sub DocumentSearchKeyIsTriedAsIDFormalNumberAndExternalKey()
        Dim numeric As New MeetingDocFilter("1042")
        Dim formal As New MeetingDocFilter("2024-17")

        ' Numeric text fills all three keys, while other text fills only the formal number.
        Assert.AreEqual({1042L}, numeric.ResolutionIDs)
        Assert.AreEqual("1042", numeric.FormalNumber)
        Assert.AreEqual({"1042"}, numeric.ExternalFilter.ExternalKeys)
        Assert.IsNull(formal.ResolutionIDs)
        Assert.AreEqual("2024-17", formal.FormalNumber)
    End Sub

    <Test>
    Public Sub DocumentFilterFromTheRequestParsesEachIDAndDefaultsToMeetingDates()
        Dim filter As New MeetingDocFilter("4,x,9", "2024-6", "")

        ' Each comma-separated ID is parsed on its own, and "x" becomes 0 in its place, so
        ' positions are kept. Empty date-range text means Meeting.
        Assert.AreEqual({4L, 0L, 9L}, filter.ResolutionIDs)
        Assert.AreEqual(MeetingDocDateRangeType.Meeting, filter.DateRangeType)
        Assert.AreEqual(New Date(2024, 6, 1), filter.DateRange.StartDate)
        Assert.AreEqual(MeetingDocDateRangeType.Adopted, New MeetingDocFilter("", "", "adopted").DateRangeType)
    End Sub

    <Test>
    Public Sub DateRangeRunsFromTheStartOfTheFirstToTheEndOfTheLast()
        ' The start is the exact day, while the end month expands to the first day after it. An
        ' impossible day or an unparsable end gives Nothing for the whole range.
        Dim range As DateRange = DateRange.FromString("2024-2-29~2024-3")

        Assert.AreEqual(New Date(2024, 2, 29), range.StartDate)
        Assert.AreEqual(New Date(2024, 4, 1), range.EndDate)
        Assert.IsNull(DateRange.FromString("2024-2-30"))
        Assert.IsNull(DateRange.FromString("2024~later"))
    End Sub

    <Test>
    Public Sub ATimedDateIsSentInUniversalTimeAndReadBackAsLocal()
        Dim meetingStart As New Date(2024, 3, 5, 14, 30, 0, DateTimeKind.Local)
        ' A range with a time of day is written in UTC as year-month-day-hour-minute-second, and
        ' reading it back converts it to local time; Date equality compares ticks, not Kind.
        Dim text As String = New DateRange With {.StartDate = meetingStart}.ToQueryStringFormat()

        Assert.AreEqual(meetingStart.ToUniversalTime.ToString("yyyy-M-d-H-m-s"), text)
        Assert.AreEqual(meetingStart, DateRange.FromString(text).StartDate)
    End Sub
End Class

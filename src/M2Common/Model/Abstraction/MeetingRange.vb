' Turns a range choice (a named MeetingRangeType, an explicit pair of dates, or a bare year) into
' a start/end window and filters ds.Meeting rows by it. Named ranges compute their bounds from
' Date.Now on every read, so the window moves with the clock. FilterMeetingsAsListView is the
' public entry point; it hands its projection to FilterMeetings, which picks a query according to
' the range type.
Imports M2Common.Model.Logic

Namespace Model.Abstraction
Public Class MeetingRange
    Private miMeetingRangeID As Integer
    Private mdStart As Date?
    Private mdEnd As Date?

    Public ReadOnly Property MeetingRangeID As Integer
        Get
            Return miMeetingRangeID
        End Get
    End Property

    Public Sub New(id As Identifier)
        ' Unlike the date constructor, this leaves mdStart and mdEnd empty, so the bounds come
        ' from a named case or from the ID read as a year.
        miMeetingRangeID = id.GetIDAsEnumeration(Of MeetingRangeType)()
    End Sub

    Public Sub New(id As Integer)

        miMeetingRangeID = id ' This could be a year

    End Sub

    Public Sub New(dDateStart As Date?, dDateEnd As Date?)
        mdStart = dDateStart
        mdEnd = dDateEnd
        miMeetingRangeID = MeetingRangeType.DateRange

    End Sub

    Public ReadOnly Property StartDate As Date
        Get
            Select Case miMeetingRangeID
                Case MeetingRangeType.All
                    Return #1/1/1800#

                Case MeetingRangeType.HistoryDefault
                    Return Date.Now.AddMonths(-6)

                Case MeetingRangeType.Scheduled
                    Return Date.Now

                Case MeetingRangeType.CurrentMonth
                    Return Date.Now
                Case Else
                    If mdStart.HasValue Then
                        Return mdStart.Value
                    Else
                        ' A bare year as the ID spans a whole calendar year: 2021 yields 1/1/2021
                        ' here and 1/1/2022 from EndDate, which FilterMeetings treats as
                        ' exclusive.
                        Return New Date(miMeetingRangeID, 1, 1)
                    End If

            End Select

        End Get
    End Property

    Public ReadOnly Property EndDate As Date
        Get
            Select Case miMeetingRangeID
                Case MeetingRangeType.All
                    Return #12/31/9999#

                Case MeetingRangeType.HistoryDefault
                    Return Date.Now.AddMonths(1)

                Case MeetingRangeType.Scheduled
                    Return Date.Now.AddMonths(6)

                Case MeetingRangeType.CurrentMonth
                    Return Date.Now.AddDays(14)

                Case Else
                    If mdEnd.HasValue Then
                        Return mdEnd.Value
                    Else
                        ' New Date needs a year from 1 to 9999, so a year ID must stay below 9999
                        ' here.
                        Return New Date(miMeetingRangeID + 1, 1, 1)
                    End If

            End Select
        End Get
    End Property

    Private Function FilterMeetings(Of T)(ds As DB, fnTransform As Func(Of DB_1_0.MeetingRow, T)) As IEnumerable(Of T)

        Dim enm As IEnumerable(Of T)

        Select Case MeetingRangeID

            Case MeetingRangeType.HistoryDefault

                ' HistoryDefault ignores StartDate and EndDate: it keeps the four latest meetings
                ' up to now plus any in the next 14 days, then sorts them ascending. The two sets
                ' cannot overlap, so Union only concatenates them.
                Dim rgPastMeetings As IEnumerable(Of DB_1_0.MeetingRow) = (From o As DB_1_0.MeetingRow In ds.Meeting Where o.MeetingDate <= Date.Now Order By o.MeetingDate Descending).Take(4)
                Dim rgFutureMeetings As IEnumerable(Of DB_1_0.MeetingRow) = (From o As DB_1_0.MeetingRow In ds.Meeting Where o.MeetingDate > Date.Now AndAlso o.MeetingDate < Date.Now.AddDays(14))

                Dim rgAccessible As IEnumerable(Of DB_1_0.MeetingRow) = rgPastMeetings.Union(rgFutureMeetings)

                enm = (From o In rgAccessible Order By o.MeetingDate).Select(fnTransform)

            Case MeetingRangeType.Scheduled

                Dim en As IEnumerable(Of DB_1_0.MeetingRow) = (From o In ds.Meeting Where o.MeetingDate >= StartDate AndAlso o.MeetingDate < EndDate).Take(5) ' We are going to only give them the next 5 significant meetings anyway

                enm = en.Select(fnTransform)

            Case Else
                ' Half-open window: a meeting at exactly EndDate is excluded.
                Dim rowAccessible = (From o As DB_1_0.MeetingRow In ds.Meeting Where o.MeetingDate >= StartDate AndAlso o.MeetingDate < EndDate)

                enm = rowAccessible.Select(fnTransform)

        End Select

        ' The query is deferred, so Date.Now and the bounds are evaluated when the caller
        ' enumerates, and again on each re-enumeration.
        Return enm

    End Function

    Public Function FilterMeetingsAsListView(ds As DB) As IEnumerable(Of MeetingListView)
        Return FilterMeetings(ds, Function(oRow As DB_1_0.MeetingRow) oRow.ToListView)

    End Function

End Class
End Namespace

' Flat record for a live media item: its URLs, date, description, and the linked meeting or event
' as TypedLookups.
Imports Newtonsoft.Json

Namespace Model.Abstraction
Public Class MediaLiveSummaryView

    Public Property ID As Integer

    Public Property StreamURL As String

    Public Property WebcastURL As String

    Public Property [Date] As date

    Public Property Description As String

    Public Property MeetingOrEvent As TypedLookup

    Public Property MeetingOrEventType As TypedLookup

End Class

End Namespace

' Holds one named group of media list rows, tagged with the M2Table value stored in
' MeetingOrEvent.
Imports MinuteTraqMisc

Namespace PresentationModels.MediaModels
Public Class MediaListGroup
    Public Property MeetingOrEvent As Enums.M2Table
    Public Property GroupName As String
    Public Property MediaRecords As MediaListView()
End Class
End Namespace

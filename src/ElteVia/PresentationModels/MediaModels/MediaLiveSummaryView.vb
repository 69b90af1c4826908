' Summary of a live media item. It holds the webcast address, the date with a preformatted date
' string, the description, the encoder, and the meeting or event together with its type.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.MediaModels
Public Class MediaLiveSummaryView
    Public Property ID As Integer
    Public Property WebcastURL As String
    Public Property [Date] As DateTime
    Public Property DateFormatted As String
    Public Property Description As String
    Public Property Encoder As Lookup
    Public Property MeetingOrEvent As TypedLookup
    Public Property MeetingOrEventType As TypedLookup
End Class
End Namespace

' Defines two small data carriers: a location's ID, name and address, and a meeting recording
' summary with group, type, date, a should-be-recorded flag and media.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MediaModels
Namespace PresentationModels.MeetingModels

Public Class MeetingLocationShortModel
    Public Property ID As Long
    Public Property Name As String
    Public Property Address As MinuteTraqMisc.Address
End Class
Public Class MeetingRecordingSummary
    Public ID As Integer
    Public MeetingGroup As Lookup
    Public [Type] As Lookup
    Public [Date] As Date
    Public ShouldBeRecorded As Boolean
    Public Media As MediaShortModel
End Class
End Namespace

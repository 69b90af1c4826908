' Summarizes a meeting by ID, date, group and type, and builds a hyphen-joined title from them.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.MeetingModels
Public Class MeetingSummary
    Public Property ID As Integer
    Public Property [Date] As Date
    Public Property MeetingGroup As Lookup
    Public Property Type As Lookup

    Public Function GetTitle() As String
        ' Group "Council" and type "Regular" give "Council-Regular-<date>", with no spaces around
        ' the hyphens.
        Return $"{MeetingGroup.Name}-{Type.Name}-{M2Common.Util.ToStandardDateFormat([Date])}"
    End Function
End Class
End Namespace

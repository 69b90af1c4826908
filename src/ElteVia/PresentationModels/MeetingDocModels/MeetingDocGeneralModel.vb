' Carries a meeting document's general details: titles, external key, lookups, meeting summary,
' custom fields, change tracking, status and formal number. The fields match the create model
' except that ID is Integer rather than Long, and it holds no file tokens, creation parameters or
' extra data.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.MeetingDocModels
    Public Class MeetingDocGeneralModel
        Public Property ID As Integer

        Public Property ExternalKey As ExternalKeyView
        Public Property ShortTitle As String
        Public Property FullTitle As String

        Public Property DocType As Lookup
        Public Property Category As Lookup
        Public Property Department As Lookup

        Public Property Meeting As Models.PresentationModels.MeetingModels.MeetingSummary
        Public Property MeetingGroup As Lookup
        Public Property Initiator As Lookup
        Public Property Preparer As Lookup

        Public Property CustomFields As MeetingDocCustomFields

        Public Property TrackChanges As Boolean

        Public Property Status As Enums.ResolutionStatus
        Public Property FormalNumber As String
    End Class
End Namespace

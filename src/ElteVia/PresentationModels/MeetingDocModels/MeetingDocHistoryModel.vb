' Bundles a meeting document's identity, status, classification lookups, web link and attachments
' with an array of per-meeting detail entries showing where it appeared.
Imports MinuteTraqMisc
Namespace PresentationModels.MeetingDocModels
Public Class MeetingDocHistoryModel
    Public Property ID As Integer
    Public Property Description As String
    Public Property ExternalKey As ExternalKeyView
    Public Property Status As Enums.ResolutionStatus

    Public Property DocType As LookupModels.Lookup
    Public Property MeetingGroup As LookupModels.Lookup
    Public Property OriginatingDepartment As LookupModels.Lookup

    Public Property WebLink As Models.PresentationModels.GeneralModels.WebLinkModel

    Public Property Attachments() As AttachmentWebLinkModel()
    ''' <summary>
    ''' Each entry pairs one meeting with the document's agenda and minutes details there.
    ''' </summary>
    Public Property History As MeetingDocMeetingDetailModel()
End Class
End Namespace

' IMediaLite gives read-only access to a media item's ID, meeting-or-event lookup, description,
' encoder and MediaStatus. IMediaWithUrls extends it with stream and download URL arrays and
' DataFileModel download files.
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.DocumentModels

Namespace PresentationModels.MediaModels
Public Interface IMediaLite

    ReadOnly Property ID As Integer
    ReadOnly Property MeetingOrEvent As TypedLookup
    ReadOnly Property Description As String
    ReadOnly Property Encoder As Lookup
    ReadOnly Property Status As MinuteTraqMisc.Enums.MediaStatus

End Interface

Public Interface IMediaWithUrls
    Inherits IMediaLite

    ReadOnly Property StreamURLs As MediaURL()
    ReadOnly Property DownloadURLs As MediaURL()
    ReadOnly Property DownloadFiles As DataFileModel()

End Interface
End Namespace

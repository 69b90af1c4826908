' Holds data exchanged when syncing meetings with a remote platform: a read model with meeting
' details plus event and clip sync records, an update model carrying the remote IDs to store, a
' page of sync history logs, and connection settings.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.TallerioModels
Public Class MeetingSyncReadModel
    Public MeetingID As Integer
    Public Property MeetingDate As Date
    Public Property MeetingGroupFormalName As String
    Public Property MeetingType As String
    Public Property MeetingLocationStreet1 As String
    Public Property MeetingLocationStreet2 As String
    Public Property MeetingLocationCity As String
    Public Property MeetingLocationState As String
    Public Property MeetingLocationZip As String
    ''' <summary>
    ''' Each sync-details object records its remote ID and who created and last updated it; the
    ''' event side also keeps a GUID, the clip side a RemoteClipUId.
    ''' </summary>
    Public Property EventSyncDetails As EventSyncDetailsModel
    Public Property ClipSyncDetails As ClipSyncDetailsModel
End Class

Public Class EventSyncDetailsModel
    Public GPRemoteID As Long
    Public Created As Date
    Public CreatedUserID As Integer
    Public Updated As Date
    Public UpdatedUserID As Integer
    Public GUID As String
End Class

Public Class ClipSyncDetailsModel
    Public GPRemoteID As Long
    Public Created As Date
    Public CreatedUserID As Integer
    Public Updated As Date
    Public UpdatedUserID As Integer
    Public RemoteClipUId As String
End Class

Public Class MeetingSyncUpdateModel
    ''' <summary>
    ''' Flattens both sync records into one row: GPEventRemoteID and GUID pair with the event
    ''' details, GPClipRemoteID and RemoteClipUId with the clip details.
    ''' </summary>
    Public MeetingID As Integer
    Public GPEventRemoteID As Long
    Public GPClipRemoteID As Long
    Public GUID As String
    Public SyncActionDescription As String
    ''' <summary>
    ''' currently only used for LM / Tallerio sync
    ''' </summary>
    Public RemoteClipUId As String
End Class

Public Class SyncHistoryLogResult
    Public Logs As List(Of SyncHistoryLog)
    ''' <summary>
    ''' Nullable, so a page of logs can come back without a next history ID.
    ''' </summary>
    Public NextHistoryID As Long?
End Class

Public Class SyncHistoryLog
    Public HistoryID As Long
    Public EntityID As Long
    Public Description As String
    Public Log As String
    Public Created As DateTime
    Public User As MinuteTraqMisc.LookupModels.Lookup
End Class

Public Class SystemSettingsModel
    Public TallerioPlatformHost As String
    Public MemaPresharedKey As String
    Public MemaPresharedKeyType As String
    Public WebPortalHomePageViewID As Long
    Public WebPortalMeetingListViewID As Long
End Class
End Namespace

' Contract for syncing with a remote system: reading and updating system settings, event-creation
' settings looked up three ways, meetings, agenda sync data, clip IDs, media events and history
' logs.
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.TallerioModels
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface ITallerioIntegrationPresentationService

    Function GetSettingsSystem() As SystemSettingsModel

    ''' <summary>
    ''' Settings arrive as a map from GPSettingName to a string value, the same key and value types
    ''' as SystemSettingsModel.ReadOnlySettings.
    ''' </summary>
    Sub UpdateSettingsSystem(settings As Dictionary(Of Enums.GPSettingName, String))

    Function GetSettingsEventCreation(id As Long) As EventCreationSettingsModel

    Function GetSettingsEventCreationByMeetingTypeID(mtID As Long) As EventCreationSettingsModel

    Function GetSettingsEventCreationByMediaEventTypeID(metID As Long) As EventCreationSettingsModel

    Function GetMeeting(id As Integer) As MeetingSyncReadModel

    Function GetMeetingByRemoteEventId(id As Integer) As MeetingSyncReadModel
    Function GetAgendaSyncAPI(UID As String) As List(Of AgendaSyncApi)

    Function GetRemoteClipUid(id As Integer) As MeetingSyncUpdateModel

    Sub UpdateMeeting(meeting As MeetingSyncUpdateModel)

    Function GetMediaEvent(id As Long) As MediaEventSyncModel

    Sub UpdateMediaEvent(evnt As MediaEventSyncModel)

    ''' <summary>
    ''' When a caller omits them, startingHistoryID and recordType default to Nothing and limit
    ''' defaults to 500.
    ''' </summary>
    Function GetHistoryLogs(dateFrom As Date,
                            dateTo As Date,
                            Optional startingHistoryID As Long? = Nothing,
                            Optional recordType As Enums.RecordType? = Nothing,
                            Optional limit As Integer = 500) As SyncHistoryLogResult

End Interface
End Namespace

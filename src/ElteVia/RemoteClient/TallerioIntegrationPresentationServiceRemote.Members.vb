' Reads and updates integration settings and media events on the remote service. Event-creation
' settings can be fetched three ways that share one model: by their own ID in the path, or by a
' meeting type or media event type ID in the query. Media events are read by ID and written back
' with a PATCH of the whole model.
Imports ElteVia.Models.PresentationModels.TallerioModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class TallerioIntegrationPresentationServiceRemote

        Public Function GetSettingsEventCreation(id As Long) As EventCreationSettingsModel Implements ITallerioIntegrationPresentationService.GetSettingsEventCreation
            Return [Get](Of EventCreationSettingsModel)(String.Format("Settings/EventCreation/{0}", id), Nothing)
        End Function

        Public Function GetSettingsEventCreationByMeetingTypeID(mtID As Long) As EventCreationSettingsModel Implements ITallerioIntegrationPresentationService.GetSettingsEventCreationByMeetingTypeID
            ' E.g. mtID 3 gives "Settings/EventCreation?MeetingTypeID=3", while
            ' GetSettingsEventCreation with 3 gives "Settings/EventCreation/3".
            Return [Get](Of EventCreationSettingsModel)(String.Format("Settings/EventCreation?MeetingTypeID={0}", mtID), Nothing)
        End Function

        Public Function GetSettingsEventCreationByMediaEventTypeID(metID As Long) As EventCreationSettingsModel Implements ITallerioIntegrationPresentationService.GetSettingsEventCreationByMediaEventTypeID
            Return [Get](Of EventCreationSettingsModel)(String.Format("Settings/EventCreation?MediaEventTypeID={0}", metID), Nothing)
        End Function

        Public Function GetMediaEvent(id As Long) As MediaEventSyncModel Implements ITallerioIntegrationPresentationService.GetMediaEvent
            Return [Get](Of MediaEventSyncModel)(String.Format("MediaEvent/{0}", id), Nothing)
        End Function

        Public Sub UpdateMediaEvent(evnt As MediaEventSyncModel) Implements ITallerioIntegrationPresentationService.UpdateMediaEvent
            ' No ID goes in the path; the route is the bare "MediaEvent". The reply type is
            ' Object, and the reply is not kept.
            Patch(Of MediaEventSyncModel, Object)("MediaEvent", evnt, Nothing)
        End Sub

    End Class
End Namespace

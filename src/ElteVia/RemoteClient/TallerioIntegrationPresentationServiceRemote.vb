' Client for the Tallerio integration, routed under "Internal/TallerioIntegration". Meetings,
' agendas and minutes are read as sync read models. They are changed by Patch calls that address
' them as "Meeting/{id}", "Agenda/{id}" or "Minutes/{id}" and send the update model as the body,
' with the reply discarded. System settings are read and patched as a whole, and sync history is
' fetched by date range with optional filters. GetAgenda, GetMinutes, UpdateAgenda and
' UpdateMinutes are public but not tied to the interface.
Imports M2Common.Model.Abstraction
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports ElteVia.Models.PresentationModels.TallerioModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class TallerioIntegrationPresentationServiceRemote : Inherits RemoteClientBase : Implements ITallerioIntegrationPresentationService

        ''' <summary>
        ''' Instantiates a <see cref="TallerioIntegrationPresentationServiceRemote"/>.
        ''' </summary>
        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            ' All calls go under "Internal/TallerioIntegration" rather than a top-level route.
            MyBase.New("Internal/TallerioIntegration", connectionInfo, fnIsConnected)
        End Sub

        Public Function GetAgendaSyncAPI(EventUID As String) As List(Of AgendaSyncApi) Implements ITallerioIntegrationPresentationService.GetAgendaSyncAPI
            ' The EventUID goes into the "GetAgendaAPI" query as given, and the reply is read as a
            ' list of agenda sync entries.
            Return [Get](Of List(Of AgendaSyncApi))(String.Format("GetAgendaAPI?EventUID={0}", EventUID), Nothing)
        End Function

        Public Sub UpdateMeeting(meeting As MeetingSyncUpdateModel) Implements ITallerioIntegrationPresentationService.UpdateMeeting
            ' A Nothing meeting is not rejected: its ID falls back to 0, so the Patch goes to
            ' "Meeting/0" with a Nothing body.
            Dim meetingID As Integer = If(meeting IsNot Nothing, meeting.MeetingID, 0)
            Patch(Of MeetingSyncUpdateModel, Object)(String.Format("Meeting/{0}", meetingID), meeting, Nothing)
        End Sub

        Public Sub UpdateAgenda(agendaID As Integer, agenda As AgendaSyncUpdateModel)
            Patch(Of AgendaSyncUpdateModel, Object)(String.Format("Agenda/{0}", agendaID), agenda, Nothing)
        End Sub

        Public Sub UpdateMinutes(minutesID As Integer, minutes As MinutesSyncUpdateModel)
            Patch(Of MinutesSyncUpdateModel, Object)(String.Format("Minutes/{0}", minutesID), minutes, Nothing)
        End Sub

        Public Function GetRemoteClipUid(id As Integer) As MeetingSyncUpdateModel Implements ITallerioIntegrationPresentationService.GetRemoteClipUid
            Return [Get](Of MeetingSyncUpdateModel)(String.Format("GetRemoteClipUid?id={0}", id), Nothing)
        End Function

        Public Function GetMeeting(id As Integer) As MeetingSyncReadModel Implements ITallerioIntegrationPresentationService.GetMeeting
            Return [Get](Of MeetingSyncReadModel)(String.Format("Meeting/{0}", id), Nothing)
        End Function

        Public Function GetMeetingByRemoteEventId(id As Integer) As MeetingSyncReadModel Implements ITallerioIntegrationPresentationService.GetMeetingByRemoteEventId
            Return [Get](Of MeetingSyncReadModel)(String.Format("GetMeetingByRemoteEventId?id={0}", id), Nothing)
        End Function

        Public Function GetAgenda(agendaID As Integer, meetingID As Integer) As AgendaSyncReadModel
            ' A positive agendaID wins and meetingID is ignored; otherwise the meeting is used.
            ' For example, (3, 42) gives "Agenda?AgendaID=3", while (0, 42) or (-1, 42) gives
            ' "Agenda?MeetingID=42".
            Dim query As String = If(agendaID > 0, "AgendaID=" & agendaID, "MeetingID=" & meetingID)
            Return [Get](Of AgendaSyncReadModel)("Agenda?" & query, Nothing)
        End Function

        Public Function GetMinutes(minutesID As Integer, meetingID As Integer) As MinutesSyncReadModel
            ' Makes the same choice as GetAgenda: minutesID 5 gives "Minutes?MinutesID=5", and 0
            ' falls back to "MeetingID=" followed by the meeting id.
            Dim query As String = If(minutesID > 0, "MinutesID=" & minutesID, "MeetingID=" & meetingID)
            Return [Get](Of MinutesSyncReadModel)("Minutes?" & query, Nothing)
        End Function

        Public Function GetSettingsSystem() As SystemSettingsModel Implements ITallerioIntegrationPresentationService.GetSettingsSystem
            Return [Get](Of SystemSettingsModel)("Settings/System", Nothing)
        End Function

        Public Sub UpdateSettingsSystem(settings As Dictionary(Of GPSettingName, String)) Implements ITallerioIntegrationPresentationService.UpdateSettingsSystem
            ' The whole dictionary, keyed by setting name, is the Patch body, and the reply is
            ' discarded.
            Patch(Of Dictionary(Of GPSettingName, String), Object)("Settings/System", settings, Nothing)
        End Sub

        Public Function GetHistoryLogs(dateFrom As Date, dateTo As Date, Optional startingHistoryID As Long? = Nothing, Optional recordType As RecordType? = Nothing, Optional limit As Integer = 500) As SyncHistoryLogResult Implements ITallerioIntegrationPresentationService.GetHistoryLogs
            Dim query As New System.Text.StringBuilder
            ' Each date is wrapped in a DateRange that holds only StartDate, so that
            ' ToQueryStringFormat formats it; the leading "?" is added here.
            query.AppendFormat("?DateFrom={0}&DateTo={1}", (New MinuteTraqMisc.DateRange With {.StartDate = dateFrom}).ToQueryStringFormat(), (New MinuteTraqMisc.DateRange With {.StartDate = dateTo}).ToQueryStringFormat())
            ' The optional filters are added only when they have values. An enum record type
            ' formats as its member name.
            If startingHistoryID.HasValue Then
                query.AppendFormat("&StartingHistoryID={0}", startingHistoryID.Value)
            End If
            If recordType.HasValue Then
                query.AppendFormat("&RecordType={0}", recordType.Value)
            End If
            ' Limit is always sent, and is 500 when omitted. With no optional filters the route is
            ' "SyncHistory?DateFrom=…&DateTo=…&Limit=500".
            query.AppendFormat("&Limit={0}", limit)
            Return [Get](Of SyncHistoryLogResult)(String.Format("SyncHistory{0}", query.ToString), Nothing)
        End Function

    End Class

End Namespace

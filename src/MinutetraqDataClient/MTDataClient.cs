/*
 * Gives callers one entry point for meeting, agenda, minutes, transcript, media and sync-settings
 * data, drawn from two sources held since construction. Record lookups and cached file paths go
 * straight to the local MinuteTraqData object. Every remote read or update builds a fresh
 * presentation-service client from the master data's ConnectionInfo and a lambda over the local
 * object's Connected flag. No state is kept between calls beyond the two injected objects, so
 * methods may be called in any order.
 */
using System.Collections.Generic;
using M2Common;
using MinuteTraqMisc.Enums;
using ElteVia.PresentationModels.MediaModels;
using ElteVia.Models.PresentationModels.MeetingModels;
using M2Common.Model.Abstraction;
using MinuteTraqMisc.FilterModel;
using ElteVia.Models.PresentationModels.TallerioModels;
using System;
using ElteVia.RemoteClient;
using dbMeeting = M2Common.DB;

namespace MinutetraqDataClient
{
    public class MTDataClient {
        /// <summary>
        /// Supplies the current agency and the connection info for every remote call; the
        /// constructor accepts null, but only AgencyName guards against it.
        /// </summary>
        private ClientMasterData _mtMasterData;
        /// <summary>
        /// Serves local lookups and cached paths, and its Connected flag is passed to each remote
        /// client as a lambda, so the flag is read whenever the lambda runs rather than copied
        /// once.
        /// </summary>
        private MinuteTraq.MinuteTraqData _mtData;

        public MTDataClient(ClientMasterData mtMaster, MinuteTraq.MinuteTraqData mtData)
        {
            _mtData = mtData;
            _mtMasterData = mtMaster;
        }

        public string AgencyName {
            get {
                // Returns an empty string when either the master data or its current agency is
                // null.
                string agencyname = "";
                if (_mtMasterData != null && _mtMasterData.CurrentAgency != null) {
                    agencyname = _mtMasterData.CurrentAgency.AgencyName;
                }
                return agencyname;
            }
        }
        public dbMeeting GetAgendaDB(int agendaID, int meetingID)
        {
            // Agenda, minutes and transcript lookups pass both the item ID and its meeting ID
            // through unchanged.
            return _mtData.AgendaGet(agendaID, meetingID);
        }

        public string GetAgendaFileFull(int agendaID)
        {
            return _mtData.GetCachedAgendaPath(agendaID);
        }

        public string GetAgendaFilePublic(int agendaID)
        {
            return _mtData.GetCachedAgendaPublicPath(agendaID);
        }

        public SystemSettingsModel GetGPSystemSettings()
        {
            // A new client is created per call, so nothing is shared across remote calls; a null
            // master data throws here.
            return new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).GetSettingsSystem();
        }

        public AgendaSyncReadModel GetAgendaSyncDetails(int agendaID, int meetingID)
        {
            return new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).GetAgenda(agendaID, meetingID);
        }
        public MediaRecordingView GetMediaByMeetingID(int meetingID)
        {
            return new MediaPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).GetRecordingView(meetingID);
        }
        public dbMeeting GetMeetingDB(int meetingID, DateTime from, DateTime to, string status, int departmentID)
        {
            return _mtData.MeetingGet(meetingID, from, to, status, departmentID);
        }
        public List<MeetingListItemModel> GetMeetings(DateTime start, DateTime end)
        {
            MeetingPresentationServiceRemote meetingPlgSvc = new MeetingPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected);
            // Only the calendar date survives: a start at 14:30 and an end at 09:00 on later days
            // become two yyyy-MM-dd dates joined by a tilde, with times dropped.
            string filterStr = $"{start.ToString("yyyy-MM-dd")}~{end.ToString("yyyy-MM-dd")}";

            // The "0" and 5000 arguments are passed to MeetingListFilter as they stand.
            return meetingPlgSvc.GetList(new MeetingListFilter(filterStr, "0", 5000));
        }

        public MeetingSyncReadModel GetMeetingSyncDetails(int meetingID)
        {
            return new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).GetMeeting(meetingID);
        }

        public MinutesSyncReadModel GetMinutesSyncDetails(int minutesID, int meetingID)
        {
            return new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).GetMinutes(minutesID, meetingID);
        }
        public dbMeeting GetMinutesDB(int minutesID, int meetingID)
        {
            return _mtData.MinutesGet(minutesID, meetingID);
        }

        public string GetMinutesFileFull(int minutesID)
        {
            return _mtData.GetCachedMinutesPath(minutesID);
        }

        public string GetMinutesFilePublic(int minutesID)
        {
            return _mtData.GetCachedMinutesPublicPath(minutesID);
        }

        public dbMeeting GetTranscriptDB(int transcriptID, int meetingID)
        {
            return _mtData.TranscriptGet(transcriptID, meetingID);
        }

        public void UpdateAgendaSyncDetails(int agendaID, AgendaSyncUpdateModel agenda)
        {
            // Update methods return nothing, so no result from the remote call reaches the caller.
            new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).UpdateAgenda(agendaID, agenda);
        }

        public void UpdateMeetingSyncDetails(MeetingSyncUpdateModel meeting)
        {
            new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).UpdateMeeting(meeting);
        }

        public void UpdateMinutesSyncDetails(int minutesID, MinutesSyncUpdateModel minutes)
        {
            new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).UpdateMinutes(minutesID, minutes);
        }

        public void UpdateGPSettingsSystem(Dictionary<GPSettingName, string> settings)
        {
            // The dictionary holds at most one value per GPSettingName and is sent as a whole in a
            // single remote call.
            new TallerioIntegrationPresentationServiceRemote(_mtMasterData.ConnectionInfo, () => _mtData.Connected).UpdateSettingsSystem(settings);
        }
    }
}

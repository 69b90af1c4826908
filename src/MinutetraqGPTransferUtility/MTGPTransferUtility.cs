/*
 * Copies one Minutetraq meeting's content into a remote media system reached through GPDataClient.
 * It builds a folder per meeting group and an event per meeting, puts the agenda outline and
 * document on the event, adds a video or placeholder clip with minutes outline and documents, and
 * sends transcript lines as clip captions. Each step reads Minutetraq's sync records, creates only
 * what those records or a remote lookup don't already show, and writes new remote IDs back through
 * MTDataClient for later runs. The OneWaySyncMeetingContentsToGP overloads run folder, event,
 * agenda, clip, minutes, then captions, since later steps need earlier IDs. Status and per-section
 * errors go out as text through RaiseProgressChangedEvent.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Data;
using System.Linq;
using System.Net;
using Tallerio.MediaManager.SDK;
using TallerioPlatformClient;
using MinutetraqDataClient;
using MinuteTraq;
using System.Diagnostics;
using ElteVia.Models.PresentationModels.TallerioModels;
using ElteVia.Models.PresentationModels.MeetingModels;
using M2Common.Model.Abstraction;
using M2Common;
using static M2Common.DB_1_0;
using MinutetraqGPTransferUtility.Models;

namespace MinutetraqGPTransferUtility
{
    /// <summary>
    /// Holds no per-meeting state: its fields are only the two clients, the temp directory and
    /// constants, so calls for different meetings interact only through the records the clients
    /// store.
    /// </summary>
    public class MTGPTransferUtility
    {
        private MTDataClient _mtClient;
        private GPDataClient _gpClient;
        private string _tempDirectory;

        /// <summary>
        /// Readonly and not assigned in the constructor, so it stays false, and every event created
        /// in this class gets Record and Broadcast set to false.
        /// </summary>
        private readonly bool _defaultEventRecord;
        /// <summary>
        /// Placeholders are filled in order with the meeting date text, the department name and the
        /// meeting type name; only the MeetingRow overload of OneWaySyncMeetingToEvent reads this
        /// field.
        /// </summary>
        private readonly string _defaultEventNameFormat = "{0} - {1} - {2}";
        /// <summary>
        /// Passed unchanged as EventData.Duration for every event either OneWaySyncMeetingToEvent
        /// overload creates.
        /// </summary>
        private readonly int _defaultEventDuration = 28800;

        /// <summary>
        /// _tempIQM2Sub and _tempVideoSub are joined under _tempDirectory by
        /// GetTempIQM2VideoFilePath to form the video download folder.
        /// </summary>
        private readonly string _tempIQM2Sub = "iqm2";
        private readonly string _tempMemaSub = "mema";
        private readonly string _tempVideoSub = "video";

        #region Public Events

        /// <summary>
        /// Carries every status message this class produces, including errors that are caught
        /// instead of thrown, so a subscriber is the only way a caller learns why a section was
        /// skipped.
        /// </summary>
        public event EventHandler<ProgressChangedEventArgs> RaiseProgressChangedEvent;
        protected virtual void OnRaiseProgressChangedEvent(ProgressChangedEventArgs a)
        {
            // Copying the delegate to a local means a handler removed on another thread between
            // the null check and the call cannot leave a null to invoke.
            EventHandler<ProgressChangedEventArgs> handler = RaiseProgressChangedEvent;
            if (handler != null)
            {
                handler(this, a);
            }
        }
        /// <summary>
        /// Wraps the text in a ProgressChangedEventArgs with only Message set and raises it.
        /// </summary>
        private void ReportProgress(string message) //convenience method for string-only progress messages
        {
            OnRaiseProgressChangedEvent(new ProgressChangedEventArgs { Message = message });
        }

        #endregion

        /// <summary>
        /// The clients are stored as given; _tempDirectory is read only when building the video
        /// download folder, so it must be set before any video is synced.
        /// </summary>
        public MTGPTransferUtility(MTDataClient mtClient, GPDataClient gpClient, string tempDirectory)
        {
            _mtClient = mtClient;
            _gpClient = gpClient;
            _tempDirectory = tempDirectory;
        }

        #region Public "smart" methods

        /// <summary>
        /// Highly opinionated option for syncing a single meeting from Minutetraq into MemaXChange based on a given meeting
        /// </summary>
        /// <param name="meetingID"></param>
        public bool OneWaySyncMeetingContentsToGP(M2Common.DB sourceDB, int meetingID)
        {
            bool failuresEncountered = false;

            // The caller's DataSet must be a DB_1_0 or the cast throws; a meeting ID with no row
            // returns false before any remote call is made.
            DB_1_0.MeetingRow meeting = ((DB_1_0)sourceDB).Meeting.FindByMeetingID(meetingID);

            if (meeting == null)
                return false;

            // Sync details carry the group name, meeting date and any remote event and clip IDs
            // already recorded; every section below keys off them.
            MeetingSyncReadModel meetingSyncDetails = _mtClient.GetMeetingSyncDetails(meeting.MeetingID);

            // Finds or creates the remote folder named after the meeting group; this folder ID is
            // reused for a new event, an uploaded video and any placeholder clip.
            int folderID = OneWaySyncDepartmentNameToFolder(meetingSyncDetails.MeetingGroupFormalName);

            // An event is created when Minutetraq has no record of one or when the recorded remote
            // ID no longer resolves; the || short-circuits, so GetEventByID runs only when a
            // record exists. The returned model is a fresh read with EventSyncDetails filled in.
            if (meetingSyncDetails.EventSyncDetails == null || _gpClient.GetEventByID((int)meetingSyncDetails.EventSyncDetails.GPRemoteID) == null)
            {
                ReportProgress($"Creating Event for Meeting ({meetingSyncDetails.MeetingID})");
                meetingSyncDetails = OneWaySyncMeetingToEvent(meetingSyncDetails, folderID);
            }

            // From here eventID is the event tied to this meeting, whether it was found or just
            // created.
            int eventID = (int)meetingSyncDetails.EventSyncDetails.GPRemoteID;
            EventData eventDetails = _gpClient.GetEventByID(eventID);

            #region Agenda

            // Agenda ID 0 makes the lookup go by meeting ID; a null result means no published
            // agenda and the whole agenda section is skipped.
            AgendaSyncReadModel agendaSyncDetails = _mtClient.GetAgendaSyncDetails(0, meeting.MeetingID);
            if (agendaSyncDetails != null)
            {
                //only do this if the agenda and it's child items have not already been synced
                if (string.IsNullOrEmpty(eventDetails.AgendaFile))
                {
                    // Steps run in a set order: outline metadata, GetAgendaDB to fetch the
                    // documents locally, upload from the local path, then deletion of both local
                    // copies. An exception stops the rest of this block, is reported as progress
                    // text, and the method carries on with the clip section.
                    try
                    {
                        ReportProgress($"Syncing agenda for Meeting ({meetingSyncDetails.MeetingID})");
                        OneWaySyncAgendaOutlineToEventMetadata(agendaSyncDetails, eventID);

                        ReportProgress($"Downloading agenda file for Meeting ({meetingSyncDetails.MeetingID})");
                        // The upload step also calls GetAgendaDB itself when the file at the
                        // client's path is missing, so this call and that one meet at the same
                        // paths.
                        _mtClient.GetAgendaDB(agendaSyncDetails.AgendaID, agendaSyncDetails.MeetingID);

                        ReportProgress($"Uploading agenda file for Meeting ({meetingSyncDetails.MeetingID})");
                        OneWaySyncAgendaDocToEventAgendaDoc(agendaSyncDetails, eventID);

                        // Both the full and public paths are deleted whichever one was uploaded;
                        // File.Delete does not throw when the file itself is absent.
                        File.Delete(_mtClient.GetAgendaFileFull(agendaSyncDetails.AgendaID));
                        File.Delete(_mtClient.GetAgendaFilePublic(agendaSyncDetails.AgendaID));

                        // Re-read so eventDetails reflects the new agenda; the clip and minutes
                        // sections read Name, FolderID and UID from it.
                        eventDetails = _gpClient.GetEventByID(eventID); //refresh event now that there's an agenda
                    }
                    catch(Exception e)
                    {
                        ReportProgress($"Error syncing agenda file for Meeting ({meetingSyncDetails.MeetingID}): {e.Message}");
                    }
                }
                else
                {
                    ReportProgress($"Agenda already exists for event - {eventDetails.Name}");
                }
            }
            else
            {
                ReportProgress($"No published agenda for Meeting ({meetingSyncDetails.MeetingID})");
            }

            #endregion

            #region Clip

            // Zero means no clip yet; the minutes section treats any value of zero or less as
            // needing a placeholder clip.
            int clipID = 0;
            if (meetingSyncDetails.ClipSyncDetails != null)
            {
                // A recorded clip ID is used as is, with no remote lookup in this branch.
                clipID = (int)meetingSyncDetails.ClipSyncDetails.GPRemoteID;
            }
            else
            {
                // With no clip record, a clip already carrying this event's UID in the event's
                // folder is adopted and its ID written back, so the next run takes the recorded
                // branch above.
                ClipData existingClipForEvent = _gpClient.SearchForClipByEventUID(eventDetails.FolderID, eventDetails.UID);

                if (existingClipForEvent != null)
                {
                    clipID = existingClipForEvent.ID;
                    _mtClient.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel
                    {
                        MeetingID = meeting.MeetingID,
                        GPEventRemoteID = eventID,
                        GPClipRemoteID = clipID
                    });
                }
                else if (_mtClient.GetMediaByMeetingID(meeting.MeetingID) != null)
                {
                    //video exists in iqm2
                    ReportProgress($"Syncing video for Meeting ({meetingSyncDetails.MeetingID})");
                    // Downloads the best video, uploads it as a clip linked to the event UID and
                    // records the clip ID in Minutetraq inside that call; it returns 0 when no
                    // download URL exists.
                    clipID = OneWaySyncMediaFileToClip(meetingID, folderID, eventDetails.Name, eventDetails.UID);
                }
                else
                {
                    ReportProgress($"No published video for Meeting ({meetingSyncDetails.MeetingID})");
                }
            }

            #endregion

            #region Minutes

            // Same convention as the agenda lookup: ID 0 selects by meeting, and null means no
            // published minutes.
            MinutesSyncReadModel minutesSyncDetails = _mtClient.GetMinutesSyncDetails(0, meeting.MeetingID);

            if (minutesSyncDetails != null)
            {
                // Minutes are attached to a clip, so without one a placeholder clip is created
                // with the meeting date and event name and recorded against both the meeting and
                // the event.
                if (clipID <= 0)
                {
                    ReportProgress($"Creating dummy video for Meeting ({meetingSyncDetails.MeetingID})");
                    //need to create a dummy clip
                    clipID = _gpClient.CreateClip(folderID, meetingSyncDetails.MeetingDate, eventDetails.Name, eventDetails.UID);
                _mtClient.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel
                {
                    MeetingID = meeting.MeetingID,
                    GPEventRemoteID = eventID,
                    GPClipRemoteID = clipID
                });
            }

            // A non-empty MinutesFile on the clip skips the whole upload, so this method never
            // replaces minutes that are already on the clip.
            ClipData clipDetails = _gpClient.GetClipByID(clipID);
            
            //only do this if the minutes and it's child items have not already been synced
            if (string.IsNullOrEmpty(clipDetails.MinutesFile))
            {
                // Same order as the agenda block: outline metadata, GetMinutesDB download, upload,
                // then deletion of both local copies; a failure is reported and the date and
                // caption sections still run.
                try
                {
                    ReportProgress($"Syncing minutes for Meeting ({meetingSyncDetails.MeetingID})");
                    OneWaySyncMinutesOutlineToClipMetadata(minutesSyncDetails, clipID);

                    ReportProgress($"Downloading minutes file for Meeting ({meetingSyncDetails.MeetingID})");
                    _mtClient.GetMinutesDB(minutesSyncDetails.MinutesID, minutesSyncDetails.MeetingID);

                    ReportProgress($"Uploading minutes file for Meeting ({meetingSyncDetails.MeetingID})");
                    OneWaySyncMinutesDocToEventMinutesDoc(minutesSyncDetails, clipID);

                    File.Delete(_mtClient.GetMinutesFileFull(minutesSyncDetails.MinutesID));
                    File.Delete(_mtClient.GetMinutesFilePublic(minutesSyncDetails.MinutesID));
                }
                catch (Exception e)
                {
                    ReportProgress($"Error syncing minutes file for Meeting ({meetingSyncDetails.MeetingID}): {e.Message}");
                }
            }
            else
            {
                ReportProgress($"Minutes already exists for clip - {clipDetails.Name}");
            }
            }
            else
            {
                ReportProgress($"No published minutes for Meeting ({meetingSyncDetails.MeetingID})");
            }

            #endregion

            #region Sync Event/Clip Date

            // Runs for any known clip, including a placeholder made above. StartTime is compared
            // to the meeting date by exact equality, and any difference rewrites both Date and
            // StartTime and sends the clip back.
            if (clipID > 0)
            {
                ClipData clipDetails = _gpClient.GetClipByID(clipID);

                if (clipDetails.StartTime != meetingSyncDetails.MeetingDate)
                {
                    ReportProgress($"Correcting clip date for clip ({clipID})");
                    clipDetails.Date = meetingSyncDetails.MeetingDate;
                    clipDetails.StartTime = meetingSyncDetails.MeetingDate;

                    _gpClient.UpdateClip(clipDetails);
                }
            }

            #endregion

            #region Sync Transcript and Captions

            // Transcript rows come from the caller's DataSet and only the first transcript for the
            // meeting is used. The clip check reads meetingSyncDetails, which this method re-reads
            // only when it creates an event, so the clip ID must be in those details for captions
            // to be sent.
            DataRow[] tRows = ((DB_1_0)sourceDB).Transcript.Select("MeetingID = " + meetingID);
            if (tRows.Any() && meetingSyncDetails.ClipSyncDetails != null && meetingSyncDetails.ClipSyncDetails.GPRemoteID > 0)
            {
                ClipData memaClipDetails = _gpClient.GetClipByID((int)meetingSyncDetails.ClipSyncDetails.GPRemoteID);
                DB_1_0.TranscriptRow iqTranscript = (DB_1_0.TranscriptRow)tRows.First();
                List<DB_1_0.TranscriptLineRow> iqTranscriptLines = ((DB_1_0)sourceDB).TranscriptLine.Where(x => x.TranscriptID == iqTranscript.TranscriptID).ToList();
                OneWaySyncTranscriptToCaptions(iqTranscriptLines, memaClipDetails.UID);
            }

            #endregion

            return failuresEncountered;
        }

        /// <summary>
        /// Runs the same pipeline as the row-based overload but is driven by a ContentComparison.
        /// Sync details come from the comparison instead of a fresh read, Minutetraq lookups use
        /// comparison.IQMeeting.ID, and transcript data is fetched through the client. A null
        /// comparison returns false.
        /// </summary>
        public bool OneWaySyncMeetingContentsToGP(ContentComparison comparison)
        {
            bool failuresEncountered = false;

            if (comparison == null)
                return false;

            // These details date from when the comparison was built; the event is re-verified
            // remotely below, while a recorded clip ID is taken as is.
            MeetingSyncReadModel meetingSyncDetails = comparison.IQSyncDetails;

            int folderID = OneWaySyncDepartmentNameToFolder(meetingSyncDetails.MeetingGroupFormalName);

            if (meetingSyncDetails.EventSyncDetails == null || _gpClient.GetEventByID((int)meetingSyncDetails.EventSyncDetails.GPRemoteID) == null)
            {
                ReportProgress($"Creating Event for Meeting ({meetingSyncDetails.MeetingID})");
                // Replaces the comparison's details with a fresh read that includes the new event
                // record.
                meetingSyncDetails = OneWaySyncMeetingToEvent(meetingSyncDetails, folderID);
            }

            int eventID = (int)meetingSyncDetails.EventSyncDetails.GPRemoteID;
            EventData eventDetails = _gpClient.GetEventByID(eventID);

            #region Agenda

            // Lookups here use the comparison's meeting ID, while progress messages print the sync
            // details' MeetingID.
            AgendaSyncReadModel agendaSyncDetails = _mtClient.GetAgendaSyncDetails(0, comparison.IQMeeting.ID);
            if (agendaSyncDetails != null)
            {
                //only do this if the agenda and it's child items have not already been synced
                if (string.IsNullOrEmpty(eventDetails.AgendaFile))
                {
                    try
                    {
                        ReportProgress($"Syncing agenda for Meeting ({meetingSyncDetails.MeetingID})");
                        OneWaySyncAgendaOutlineToEventMetadata(agendaSyncDetails, eventID);

                        ReportProgress($"Downloading agenda file for Meeting ({meetingSyncDetails.MeetingID})");
                        _mtClient.GetAgendaDB(agendaSyncDetails.AgendaID, agendaSyncDetails.MeetingID);

                        ReportProgress($"Uploading agenda file for Meeting ({meetingSyncDetails.MeetingID})");
                        OneWaySyncAgendaDocToEventAgendaDoc(agendaSyncDetails, eventID);

                        File.Delete(_mtClient.GetAgendaFileFull(agendaSyncDetails.AgendaID));
                        File.Delete(_mtClient.GetAgendaFilePublic(agendaSyncDetails.AgendaID));

                        eventDetails = _gpClient.GetEventByID(eventID); //refresh event now that there's an agenda
                    }
                    catch (Exception e)
                    {
                        ReportProgress($"Error syncing agenda file for Meeting ({meetingSyncDetails.MeetingID}): {e.Message}");
                    }
                }
                else
                {
                    ReportProgress($"Agenda already exists for event - {eventDetails.Name}");
                }
            }
            else
            {
                ReportProgress($"No published agenda for Meeting ({meetingSyncDetails.MeetingID})");
            }

            #endregion

            #region Clip
            int clipID = 0;
            if (meetingSyncDetails.ClipSyncDetails != null)
            {
                clipID = (int)meetingSyncDetails.ClipSyncDetails.GPRemoteID;
            }
            else
            {
                ClipData existingClipForEvent = _gpClient.SearchForClipByEventUID(eventDetails.FolderID, eventDetails.UID);

                if (existingClipForEvent != null)
                {
                    clipID = existingClipForEvent.ID;
                    _mtClient.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel
                    {
                        MeetingID = comparison.IQMeeting.ID,
                        GPEventRemoteID = eventID,
                        GPClipRemoteID = clipID
                    });
                }
                else if (_mtClient.GetMediaByMeetingID(comparison.IQMeeting.ID) != null)
                {
                    //video exists in iqm2
                    ReportProgress($"Syncing video for Meeting ({meetingSyncDetails.MeetingID})");
                    // Same video path as the other overload: best download URL, upload, publish
                    // check and sync record update all happen inside OneWaySyncMediaFileToClip.
                    clipID = OneWaySyncMediaFileToClip(comparison.IQMeeting.ID, folderID, eventDetails.Name, eventDetails.UID);
                }
                else
                {
                    ReportProgress($"No published video for Meeting ({meetingSyncDetails.MeetingID})");
                }
            }

            #endregion

            #region Minutes

            MinutesSyncReadModel minutesSyncDetails = _mtClient.GetMinutesSyncDetails(0, comparison.IQMeeting.ID);

            if (minutesSyncDetails != null)
            {
                if (clipID <= 0)
                {
                    ReportProgress($"Creating dummy video for Meeting ({meetingSyncDetails.MeetingID})");
                    //need to create a dummy clip
                    clipID = _gpClient.CreateClip(folderID, meetingSyncDetails.MeetingDate, eventDetails.Name, eventDetails.UID);
                    _mtClient.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel
                    {
                        MeetingID = comparison.IQMeeting.ID,
                        GPEventRemoteID = eventID,
                        GPClipRemoteID = clipID
                    });
                }

                ClipData clipDetails = _gpClient.GetClipByID(clipID);

                //only do this if the minutes and it's child items have not already been synced
                if (string.IsNullOrEmpty(clipDetails.MinutesFile))
                {
                    try
                    {
                        ReportProgress($"Syncing minutes for Meeting ({meetingSyncDetails.MeetingID})");
                        OneWaySyncMinutesOutlineToClipMetadata(minutesSyncDetails, clipID);

                        ReportProgress($"Downloading minutes file for Meeting ({meetingSyncDetails.MeetingID})");
                        _mtClient.GetMinutesDB(minutesSyncDetails.MinutesID, minutesSyncDetails.MeetingID);

                        ReportProgress($"Uploading minutes file for Meeting ({meetingSyncDetails.MeetingID})");
                        OneWaySyncMinutesDocToEventMinutesDoc(minutesSyncDetails, clipID);

                        File.Delete(_mtClient.GetMinutesFileFull(minutesSyncDetails.MinutesID));
                        File.Delete(_mtClient.GetMinutesFilePublic(minutesSyncDetails.MinutesID));
                    }
                    catch (Exception e)
                    {
                        ReportProgress($"Error syncing minutes file for Meeting ({meetingSyncDetails.MeetingID}): {e.Message}");
                    }
                }
                else
                {
                    ReportProgress($"Minutes already exists for clip - {clipDetails.Name}");
                }
            }
            else
            {
                ReportProgress($"No published minutes for Meeting ({meetingSyncDetails.MeetingID})");
            }

            #endregion

            #region Sync Transcript and Captions
            // Transcript rows come from a DataSet downloaded with GetTranscriptDB (ID 0, selected
            // by meeting) and are filtered again to this meeting; the same clip-ID condition as
            // the other overload decides whether captions are sent.
            DB_1_0 memaDB = (DB_1_0)_mtClient.GetTranscriptDB(0, meetingSyncDetails.MeetingID);
            DataRow[] tRows = memaDB.Transcript.Select("MeetingID = " + meetingSyncDetails.MeetingID);
            if (tRows.Any() && meetingSyncDetails.ClipSyncDetails != null && meetingSyncDetails.ClipSyncDetails.GPRemoteID > 0)
            {
                ClipData memaClipDetails = _gpClient.GetClipByID((int)meetingSyncDetails.ClipSyncDetails.GPRemoteID);
                DB_1_0.TranscriptRow iqTranscript = (DB_1_0.TranscriptRow)tRows.First();
                List<DB_1_0.TranscriptLineRow> iqTranscriptLines = memaDB.TranscriptLine.Where(x => x.TranscriptID == iqTranscript.TranscriptID).ToList();
                OneWaySyncTranscriptToCaptions(iqTranscriptLines, memaClipDetails.UID);
            }
            #endregion

            return failuresEncountered;
        }

        /// <summary>
        /// Reads without creating or updating anything: it fetches the meeting's sync details and
        /// probes the remote event and clip to set flags a caller can inspect before syncing. The
        /// comparison also carries those sync details, which
        /// OneWaySyncMeetingContentsToGP(ContentComparison) then uses directly.
        /// </summary>
        public ContentComparison CompareIQM2MeetingContentToMema(MeetingListItemModel iqMeeting)
        {
            ContentComparison comparison = new ContentComparison();
            comparison.IQMeeting = iqMeeting;

            MeetingSyncReadModel meetingSyncDetails = _mtClient.GetMeetingSyncDetails(iqMeeting.ID);
            comparison.IQSyncDetails = meetingSyncDetails;

            EventData eventDetails = null; //assign it if it exists
            if (meetingSyncDetails.EventSyncDetails != null)
            {
                int eventID = (int)meetingSyncDetails.EventSyncDetails.GPRemoteID;
                eventDetails = _gpClient.GetEventByID(eventID);
                // A recorded event that no longer resolves is flagged missing and eventDetails
                // stays null, which also skips the unsynced-clip search below.
                if (eventDetails == null)
                {
                    comparison.SyncedMemaEventMissing = true;
                }
                else
                {
                    comparison.MemaEventHasAgenda = !string.IsNullOrEmpty(eventDetails.AgendaFile);
                }
            }

            if (meetingSyncDetails.ClipSyncDetails != null)
            {
                long clipRemoteID = meetingSyncDetails.ClipSyncDetails.GPRemoteID;
                ClipData clipDetails = _gpClient.GetClipByID((int)clipRemoteID);
                if (clipDetails == null)
                {
                    comparison.SyncedMemaClipMissing = true;
                }
                else
                {
                    comparison.MemaClipHasMinutes = !string.IsNullOrEmpty(clipDetails.MinutesFile);
                }
            }
            else if (eventDetails != null)
            {
                // Reached only when no clip is recorded but the event exists; a clip with the
                // event's UID in the event's folder means one exists remotely that Minutetraq has
                // no record of.
                if (_gpClient.SearchForClipByEventUID(eventDetails.FolderID, eventDetails.UID) != null)
                {
                    comparison.MemaClipExistsButNotSynced = true;
                }
            }

            return comparison;
        }

        #endregion

        #region Public "lookup" methods

        /// <summary>
        /// General method for adding or updating a folder
        /// </summary>
        /// <param name="meetingGroup"></param>
        /// <returns>Folder ID</returns>
        public int OneWaySyncDepartmentNameToFolder(DepartmentRow meetingGroup)
        {
            // Keys the folder by the department's formal name, the same field the sync-model paths
            // read as MeetingGroupFormalName.
            return OneWaySyncDepartmentNameToFolder(meetingGroup.DepartmentFormalName);
        }

        /// <summary>
        /// Looks up a folder by the name exactly as passed and returns its ID; on a miss it creates
        /// one attached to whichever web portal view IDs are positive. Example: home page view 5
        /// and meeting list view 0 give a collection holding only 5.
        /// </summary>
        public int OneWaySyncDepartmentNameToFolder(string meetingGroup)
        {
            //init
            int remoteFolderID = 0;
            string meetingGroupName = meetingGroup;

            //existing?
            FolderData remoteFolder = _gpClient.GetFolderByName(meetingGroupName);

            if (remoteFolder != null)
            {
                remoteFolderID = remoteFolder.ID;
            }
            else
            {
                // Settings are read only on the create path.
                ElteVia.Models.PresentationModels.TallerioModels.SystemSettingsModel settings = _mtClient.GetGPSystemSettings();
                IntegerCollection webPortalViewIDs = new IntegerCollection();

                if (settings.WebPortalHomePageViewID > 0)
                {
                    webPortalViewIDs.Add((int)settings.WebPortalHomePageViewID);
                }

                if (settings.WebPortalMeetingListViewID > 0)
                {
                    webPortalViewIDs.Add((int)settings.WebPortalMeetingListViewID);
                }

                remoteFolderID = _gpClient.CreateFolder(meetingGroupName, webPortalViewIDs);
            }
            return remoteFolderID;
        }

        /// <summary>
        /// Builds the name from the department and meeting type names (empty when the related row
        /// is null) and the date's default ToString, whose text depends on the current culture. It
        /// reuses an event matching name, date and folder, otherwise creates one on the given
        /// camera. It sets no portal views and writes nothing back to Minutetraq.
        /// </summary>
        public int OneWaySyncMeetingToEvent(MeetingRow meeting, int cameraID, int folderID)
        {
            int remoteEventID = 0;

            //build the object
            string meetingTypeName = meeting.DepartmentRow != null ? meeting.DepartmentRow.DepartmentName : "";
            string meetingTypeDetailed = meeting.MeetingTypeRow != null ? meeting.MeetingTypeRow.MeetingTypeName : "";
            // Example: department "Council" and type "Regular" give "<date text> - Council -
            // Regular"; a missing department gives "<date text> -  - Regular".
            string eventName = String.Format(_defaultEventNameFormat, meeting.MeetingDate.ToString(), meetingTypeName, meetingTypeDetailed);

            //check for existing route first
            EventData remoteEvent = _gpClient.GetEventByDetails(eventName, meeting.MeetingDate, folderID);

            if (remoteEvent != null)
            {
                remoteEventID = remoteEvent.ID;
            }
            else
            {
                EventData newEvent = new EventData();
                newEvent.Name = eventName;
                newEvent.MeetingTime = meeting.MeetingDate;
                newEvent.StartTime = meeting.MeetingDate;

                // The cameraID argument is used as given; this overload does no encoder lookup.
                newEvent.CameraID = cameraID;
                newEvent.FolderID = folderID;
                newEvent.Duration = _defaultEventDuration;
                newEvent.Record = _defaultEventRecord;
                newEvent.Broadcast = _defaultEventRecord;

                remoteEventID = _gpClient.CreateEvent(newEvent);
            }

            return remoteEventID;
        }

        //more complex variation that uses a sync view model to drive display name, plus updates the Minutetraq synchronization details
        public MeetingSyncReadModel OneWaySyncMeetingToEvent(MeetingSyncReadModel meeting, int folderID, int cameraID = 0)
        {
            if (cameraID <= 0)
            {
                ReportProgress($"Retrieving encoder details");
                CameraData firstCamera = GetFirstEncoder();
                if (firstCamera != null)
                {
                    cameraID = firstCamera.ID;
                }
                else
                {
                    cameraID = GetNoVideoEncoderID();
                }
            }

            //get the portal settings for associating the event with the proper web portal (i.e. people can see it)
            IntegerCollection webPortalViewIDs = new IntegerCollection();
            // When settings come back null the collection stays empty and the event gets no views.
            ElteVia.Models.PresentationModels.TallerioModels.SystemSettingsModel settings = _mtClient.GetGPSystemSettings();
            if (settings != null)
            {
                if (settings.WebPortalHomePageViewID > 0)
                {
                    webPortalViewIDs.Add((int)settings.WebPortalHomePageViewID);
                }

                if (settings.WebPortalMeetingListViewID > 0)
                {
                    webPortalViewIDs.Add((int)settings.WebPortalMeetingListViewID);
                }
            }

            //pull display names off meeting model
            string meetingGroupName = meeting.MeetingGroupFormalName ?? "";
            string meetingTypeName = meeting.MeetingType ?? "";

            // The date pattern gives month abbreviation, day, year, 12-hour time and AM/PM
            // designator; group "Planning Board" and type "Special" give a name ending " -
            // Planning Board - Special", and a null group or type leaves an empty segment.
            string eventName = string.Format("{0} - {1} - {2}", meeting.MeetingDate.ToString("MMM d, yyyy h:mm tt"), meetingGroupName, meetingTypeName);

            EventData newEvent = new EventData
            {
                Name = eventName,
                MeetingTime = meeting.MeetingDate,
                StartTime = meeting.MeetingDate,
                CameraID = cameraID,
                FolderID = folderID,
                Duration = _defaultEventDuration,
                Record = _defaultEventRecord,
                Broadcast = _defaultEventRecord
            };

            // Views is assigned only when at least one positive view ID was collected.
            if (webPortalViewIDs.Count > 0)
            {
                newEvent.Views = webPortalViewIDs;
            }

            // The returned ID is recorded in Minutetraq as is.
            int remoteEventID = _gpClient.CreateEvent(newEvent); //create event

            // Only the event ID is sent; the re-read that follows returns the merged record, so
            // callers get EventSyncDetails filled in.
            MeetingSyncUpdateModel syncModel = new MeetingSyncUpdateModel
            {
                MeetingID = meeting.MeetingID,
                GPEventRemoteID = remoteEventID,
            };

            _mtClient.UpdateMeetingSyncDetails(syncModel);

            //return the sync details
            return _mtClient.GetMeetingSyncDetails(meeting.MeetingID);
        }

        /// <summary>
        /// Ties a clip to the meeting's recorded event: it adopts a clip already linked by the
        /// event UID, or creates a placeholder named "No Video - " plus the event name. Only the
        /// clip ID is recorded, then sync details are re-read. With no event record nothing is
        /// created and the current record is returned.
        /// </summary>
        public MeetingSyncReadModel OneWaySyncMeetingToClip(MeetingSyncReadModel meeting, bool checkForIQM2Media)
        {
            if (meeting != null && meeting.EventSyncDetails != null)
            {
                EventData eventDetails = _gpClient.GetEventByID((int)meeting.EventSyncDetails.GPRemoteID);

                int remoteClipID = 0;

                // Searches only the event's folder for a clip carrying the event UID.
                ClipData clipDetails = _gpClient.SearchForClipByEventUID(eventDetails.FolderID, eventDetails.UID);
                if (clipDetails != null)
                {
                    remoteClipID = clipDetails.ID;
                }
                else
                {
                    //create dummy
                    remoteClipID = _gpClient.CreateClip(eventDetails.FolderID, meeting.MeetingDate, "No Video - " + eventDetails.Name, eventDetails.UID);
                }

                MeetingSyncUpdateModel syncModel = new MeetingSyncUpdateModel
                {
                    MeetingID = meeting.MeetingID,
                    GPClipRemoteID = remoteClipID,
                };

                _mtClient.UpdateMeetingSyncDetails(syncModel);
            }

            return _mtClient.GetMeetingSyncDetails(meeting.MeetingID);
        }

        /// <summary>
        /// Returns null when the client lists no encoders, which makes the caller fall back to the
        /// "No Video" encoder.
        /// </summary>
        public CameraData GetFirstEncoder()
        {
            return _gpClient.GetEncoders().FirstOrDefault();
        }

        /// <summary>
        /// Matching lowercases each encoder name, so "NO VIDEO" or "No video" is reused; otherwise
        /// an encoder named "No Video" is created and its new ID returned.
        /// </summary>
        public int GetNoVideoEncoderID()
        {
            int noVideoEncoderID = 0;
            CameraData existingEncoder = _gpClient.GetEncoders().FirstOrDefault(x => x.Name.ToLower() == "no video");

            if (existingEncoder != null)
            {
                noVideoEncoderID = existingEncoder.ID;
            }
            else
            {
                noVideoEncoderID = _gpClient.CreateEncoder(new CameraData { Name = "No Video" });
            }

            return noVideoEncoderID;
        }

        #endregion

        #region Public "one-way support" methods

        #region Agenda

        /// <summary>
        /// Returns an empty array and makes no calls when the agenda or its outline is null or
        /// empty. Otherwise it converts the outline into a metadata tree, creates it under the
        /// event and writes each mapping back: KeyMapping.ForeignID becomes the agenda item ID and
        /// TallerioID the remote metadata ID.
        /// </summary>
        public KeyMapping[] OneWaySyncAgendaOutlineToEventMetadata(AgendaSyncReadModel agenda, int eventID)
        {
            KeyMapping[] keyMap = new KeyMapping[0];

            //sync metadata (agenda outline) for agenda to the event
            if (agenda != null && agenda.Outline != null && agenda.Outline.Any())
            {
                OnRaiseProgressChangedEvent(new ProgressChangedEventArgs { Message = "Creating event's agenda outline" });

                // Conversion can download files over HTTP for children that reference documents;
                // see AgendaItemsToMetadatas.
                MetaDataDataCollection mdCollection = AgendaItemsToMetadatas(agenda.Outline);
                keyMap = _gpClient.CreateAgendaMetaDataTree(eventID, mdCollection);

                //generate update model for metadata sync
                OnRaiseProgressChangedEvent(new ProgressChangedEventArgs { Message = "Updating synchronization info in Minutetraq system" });
                AgendaSyncUpdateModel asuModel = new AgendaSyncUpdateModel();
                asuModel.AgendaItems = new List<AgendaItemRemoteIDPair>();

                // One pair is recorded per returned mapping; an empty mapping array still sends an
                // update with an empty list.
                foreach (KeyMapping km in keyMap)
                {
                    asuModel.AgendaItems.Add(new AgendaItemRemoteIDPair
                    {
                        AgendaItemID = km.ForeignID,
                        RemoteMetadataID = km.TallerioID,
                    });
                }

                _mtClient.UpdateAgendaSyncDetails(agenda.AgendaID, asuModel);
            }

            return keyMap;
        }

        /// <summary>
        /// Uploads one agenda document, preferring the public version and using the full one only
        /// when no public details exist. Nothing is uploaded when both detail objects are null, or
        /// when the file is still missing after the GetAgendaDB retry.
        /// </summary>
        private void OneWaySyncAgendaDocToEventAgendaDoc(AgendaSyncReadModel agenda, int eventID)
        {
            var fileToSync = "";
            string fileType = "";
            DateTime fileModifyDate = DateTime.MinValue;
            var fileVersion = "";

            if (agenda != null)
            {
                if (agenda.PublicDocumentDetails != null) //prefer public docs
                {
                    fileToSync = _mtClient.GetAgendaFilePublic(agenda.AgendaID);
                    fileModifyDate = agenda.PublicDocumentDetails.FileUpdated;
                    fileType = agenda.PublicDocumentDetails.FileFormat;
                    fileVersion = agenda.PublicDocumentDetails.Term;
                }
                else if (agenda.FullDocumentDetails != null) //use full docs only if public doesn't exist
                {
                    fileToSync = _mtClient.GetAgendaFileFull(agenda.AgendaID);
                    fileModifyDate = agenda.FullDocumentDetails.FileUpdated;
                    fileType = agenda.FullDocumentDetails.FileFormat;
                    fileVersion = agenda.FullDocumentDetails.Term;
                }

                //in case not retrieved by initial sync (the session that generated the agenda has it)
                if (fileToSync.Length > 0 && !File.Exists(fileToSync))
                {
                    // Re-downloads through the client, and the FileInfo check below then decides
                    // whether the file is there now.
                    _mtClient.GetAgendaDB(agenda.AgendaID, agenda.MeetingID);
                }

                // When neither public nor full document details exist, fileToSync stays empty
                // (FileInfo refuses an empty path), and nothing is uploaded.
                FileInfo agendaFile = fileToSync.Length == 0 ? null : new FileInfo(fileToSync);
                if (agendaFile != null && agendaFile.Exists)
                {
                    // The name is the event name, a space and the document Term: event "X" with
                    // Term "Agenda" gives "X Agenda", and a null Term leaves a trailing space.
                    string docName = _gpClient.GetEventByID(eventID).Name + " " + fileVersion;
                    Document newDoc = new Document
                    {
                        FileExtension = fileType,
                        Location = docName,
                        FileContents = File.ReadAllBytes(agendaFile.FullName)
                    };
                    _gpClient.CreateAgendaDocument(eventID, newDoc);
                }
            }
        }

        #endregion

        #region Minutes

        /// <summary>
        /// Works like the agenda outline method, but for minutes on a clip: a null or empty outline
        /// returns an empty array with no calls. Otherwise it creates the minutes metadata tree and
        /// records MinutesItemID to remote metadata ID pairs.
        /// </summary>
        public KeyMapping[] OneWaySyncMinutesOutlineToClipMetadata(MinutesSyncReadModel minutes, int clipID)
        {
            KeyMapping[] keyMap = new KeyMapping[0];

            if (minutes != null && minutes.Outline != null && minutes.Outline.Any())
            {
                OnRaiseProgressChangedEvent(new ProgressChangedEventArgs { Message = "Creating clip's minutes outline" });

                MetaDataDataCollection mdCollection = MinutesItemsToMetadatas(minutes.Outline);
                keyMap = _gpClient.CreateMinutesMetaDataTree(clipID, mdCollection);

                //generate update model for metadata sync
                OnRaiseProgressChangedEvent(new ProgressChangedEventArgs { Message = "Updating synchronization info in Minutetraq system" });
                MinutesSyncUpdateModel msuModel = new MinutesSyncUpdateModel();
                msuModel.MinutesItems = new List<MinutesItemRemoteIDPair>();
                
                foreach (KeyMapping km in keyMap)
                {
                    msuModel.MinutesItems.Add(new MinutesItemRemoteIDPair
                    {
                        MinutesItemID = km.ForeignID,
                        RemoteMetadataID = km.TallerioID,
                    });
                }

                _mtClient.UpdateMinutesSyncDetails(minutes.MinutesID, msuModel);
            }

            return keyMap;
        }

        /// <summary>
        /// Reads the clip's existing minutes documents once, then handles the full and public
        /// versions separately, so both can be uploaded. For each one it makes sure the local file
        /// exists, deletes any remote document whose name matches case-insensitively, and uploads a
        /// temp copy under that name. A same-named document is therefore replaced, not duplicated.
        /// </summary>
        private void OneWaySyncMinutesDocToEventMinutesDoc(MinutesSyncReadModel minutes, int clipID)
        {
            var eventMinutesDocs = _gpClient.GetClipMinutesDocumentsByID(clipID);

            if (minutes != null)
            {
                if (minutes.FullDocumentDetails != null)
                {
                    //in case not retrieved by initial sync
                    string fileLocation = _mtClient.GetMinutesFileFull(minutes.MinutesID);
                    // The path is worked out before GetMinutesDB and checked again afterwards; if
                    // the file is still absent, this version is skipped without a message.
                    if (!File.Exists(fileLocation))
                    {
                        _mtClient.GetMinutesDB(minutes.MinutesID, minutes.MeetingID);
                    }

                    if (File.Exists(fileLocation))
                    {
                        // Term is the remote name, or "Full Minutes" when Term is null; names that
                        // are null or empty on the remote side are never matched.
                        string fullMinName = minutes.FullDocumentDetails.Term ?? "Full Minutes";
                        MinutesDocumentData minDoc = eventMinutesDocs.FirstOrDefault(x => !string.IsNullOrEmpty(x.Name) && x.Name.ToLower() == fullMinName.ToLower());
                        if (minDoc != null)
                        {
                            _gpClient.DeleteMinutesDocument(minDoc.UID);
                        }

                        // Leading dots are stripped from FileFormat, so ".pdf" and "pdf" both give
                        // a random temp name ending in ".pdf"; the file at the client's path is
                        // left for the caller to delete.
                        string tempFileName = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + "." + minutes.FullDocumentDetails.FileFormat.TrimStart('.'));
                        File.Copy(fileLocation, tempFileName);
                        _gpClient.CreateMinutesDocument(clipID, tempFileName, fullMinName);
                        // Retries if the upload still holds the file open; if every attempt fails,
                        // the temp copy stays without an error.
                        TryDeleteFile(tempFileName);
                    }
                }

                if (minutes.PublicDocumentDetails != null)
                {
                    //in case not retrieved by initial sync
                    string fileLocation = _mtClient.GetMinutesFilePublic(minutes.MinutesID);
                    if (!File.Exists(fileLocation))
                    {
                        _mtClient.GetMinutesDB(minutes.MinutesID, minutes.MeetingID);
                    }

                    if (File.Exists(fileLocation))
                    {
                        string publicMinName = minutes.PublicDocumentDetails.Term ?? "Public Minutes";
                        MinutesDocumentData minDoc = eventMinutesDocs.FirstOrDefault(x => !string.IsNullOrEmpty(x.Name) && x.Name.ToLower() == publicMinName.ToLower());
                        if (minDoc != null)
                        {
                            _gpClient.DeleteMinutesDocument(minDoc.UID);
                        }

                        string tempFileName = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + "." + minutes.PublicDocumentDetails.FileFormat.TrimStart('.'));
                        File.Copy(fileLocation, tempFileName);
                        _gpClient.CreateMinutesDocument(clipID, tempFileName, publicMinName);
                        TryDeleteFile(tempFileName);
                    }
                }
            }
        }

        #endregion

        #region Full Meeting Process

        /// <summary>
        /// Syncs only the agenda: agendaID 0 with a meetingID looks up by meeting. When no event is
        /// recorded, it creates the folder and event first, then syncs the outline and document. It
        /// does not check that a recorded event still exists remotely, or whether the event already
        /// has an agenda file.
        /// </summary>
        public void OneWaySyncMeetingAndAgendaToEvent(int agendaID, int meetingID = 0)
        {
            AgendaSyncReadModel agendaSyncDetails = _mtClient.GetAgendaSyncDetails(agendaID, meetingID);
            if (agendaSyncDetails != null)
            {
                MeetingSyncReadModel meeting = _mtClient.GetMeetingSyncDetails(agendaSyncDetails.MeetingID);
                // Only a missing record leads to event creation here.
                if (meeting.EventSyncDetails == null)
                {
                    ReportProgress($"Creating Event for Meeting ({meeting.MeetingID})");
                    int folderID = OneWaySyncDepartmentNameToFolder(meeting.MeetingGroupFormalName);
                    meeting = OneWaySyncMeetingToEvent(meeting, folderID);
                }

                ReportProgress($"Syncing agenda ({agendaSyncDetails.AgendaID}) outline with event ({meeting?.EventSyncDetails?.GPRemoteID})");
                OneWaySyncAgendaOutlineToEventMetadata(agendaSyncDetails, (int)meeting?.EventSyncDetails?.GPRemoteID);

                ReportProgress($"Syncing agenda ({agendaSyncDetails.AgendaID}) files with event ({meeting?.EventSyncDetails?.GPRemoteID})");
                OneWaySyncAgendaDocToEventAgendaDoc(agendaSyncDetails, (int)meeting?.EventSyncDetails?.GPRemoteID);
            }
            else
            {
                ReportProgress($"Skipping sync for Agenda ({agendaID}). Not found or not published in Minutetraq.");
            }
        }

        /// <summary>
        /// Syncs only the minutes: it makes sure the event exists, then the clip (a placeholder
        /// when no clip is linked to the event UID), and throws when either record is still absent
        /// after creation. Then it syncs the outline and documents to the recorded clip.
        /// </summary>
        public void OneWaySyncMeetingAndMinutesToEventAndClip(int minutesID, int meetingID = 0, bool checkForIQM2Media = false)
        {
            MinutesSyncReadModel minutesSyncDetails = _mtClient.GetMinutesSyncDetails(minutesID, meetingID);
            if (minutesSyncDetails != null)
            {
                MeetingSyncReadModel meeting = _mtClient.GetMeetingSyncDetails(minutesSyncDetails.MeetingID);
                if (meeting.EventSyncDetails == null)
                {
                    ReportProgress($"Creating Event for Meeting ({meeting.MeetingID})");
                    int folderID = OneWaySyncDepartmentNameToFolder(meeting.MeetingGroupFormalName);
                    meeting = OneWaySyncMeetingToEvent(meeting, folderID);
                    // The re-read record must show the event by now; otherwise the method throws
                    // before any clip or minutes work.
                    if (meeting == null || meeting.EventSyncDetails == null)
                    {
                        throw new Exception("Failed to synchronize meeting with event.");
                    }
                }

                if (meeting.ClipSyncDetails == null)
                {
                    ReportProgress($"Creating Clip for Meeting ({meeting.MeetingID})");
                    meeting = OneWaySyncMeetingToClip(meeting, checkForIQM2Media);
                    // Same guard for the clip record, so the casts of ClipSyncDetails.GPRemoteID
                    // below always have a record to read.
                    if (meeting == null || meeting.ClipSyncDetails == null)
                    {
                        throw new Exception("Failed to synchronize meeting with clip.");
                    }
                }

                ReportProgress($"Syncing Minutes ({minutesSyncDetails.MinutesID}) outline with clip ({meeting.ClipSyncDetails.GPRemoteID})");
                OneWaySyncMinutesOutlineToClipMetadata(minutesSyncDetails, (int)meeting.ClipSyncDetails.GPRemoteID);
                
                ReportProgress($"Syncing Minutes ({minutesSyncDetails.MinutesID}) files with clip ({meeting.ClipSyncDetails.GPRemoteID})");
                OneWaySyncMinutesDocToEventMinutesDoc(minutesSyncDetails, (int)meeting.ClipSyncDetails.GPRemoteID);
            }
            else
            {
                ReportProgress($"Skipping sync for Minutes ({minutesID}). Not found or not published in Minutetraq.");
            }
        }

        #endregion

        #region Medias

        //currently limited to only one video file
        public int OneWaySyncMediaFileToClip(int iqMeetingID, int folderID, string clipTitle, string eventUID)
        {
            // Stays 0 when the meeting has no media or no download URLs; nothing is then uploaded
            // or recorded.
            int vID = 0;
            ElteVia.PresentationModels.MediaModels.MediaRecordingView iqMedia = _mtClient.GetMediaByMeetingID(iqMeetingID);
            // This DataSet is read only for its MeetingType table, to decide whether the clip may
            // be made public.
            M2Common.DB iqDataSet = _mtClient.GetMeetingDB(iqMeetingID, DateTime.MinValue, DateTime.MinValue, null, 0);
            // Each mp4 gets 10000 added to its height (a missing height counts as 0), so any mp4
            // under 10000 tall beats every other format. Example: mp4 at 480 scores 10480, webm at
            // 1080 scores 1080, and mp4 at 720 scores 10720 and is taken. Equal scores keep source
            // order because OrderByDescending is stable.
            if (iqMedia != null && iqMedia.URLInfo != null && iqMedia.URLInfo.DownloadURLS != null && iqMedia.URLInfo.DownloadURLS.Any())
            {
                //take the video with the highest bitrate, representing the highest quality
                ElteVia.PresentationModels.MediaModels.MediaURL highestQualityURL = iqMedia.URLInfo.DownloadURLS
                    .OrderByDescending(x => 
                        (x.Format.ToLower() == "mp4" ? 10000 : 0) //mp4 gets the boost
                        + (x.AspectHeight ?? 0)) //then we go by height
                    .First(); //take the highest

                //assume there's only one file to sync at a time for now
                string videoFilePath = DownloadIQM2VideoFile(highestQualityURL.URL);
                // The clip goes into the given folder with the media's meeting date and is linked
                // to the event by UID.
                vID = _gpClient.CreateClipFromVideoFile(new FileInfo(videoFilePath), folderID, iqMedia.Meeting.Date, clipTitle, eventUID);

                // The clip becomes "Public" only when a publish time exists and is earlier than
                // the local clock and the first MeetingType row is marked public; otherwise its
                // status is left as created.
                bool publishClip = iqMedia.Published != null && iqMedia.Published.Value < DateTime.Now;
                bool meetingPublic = ((DB_1_0)iqDataSet).MeetingType != null && ((DB_1_0)iqDataSet).MeetingType.Any() && ((DB_1_0)iqDataSet).MeetingType.First().PublicMeeting;
                if (publishClip && meetingPublic)
                {
                    ClipData clip = _gpClient.GetClipByID(vID);
                    clip.Status = "Public";
                    _gpClient.UpdateClip(clip);
                }

                //update sync event
                _mtClient.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel
                {
                    MeetingID = iqMeetingID,
                    GPClipRemoteID = vID,
                });

                // The local video is removed after the upload and sync update; an exception before
                // this point leaves it in the temp folder, and the next download of the same name
                // overwrites it.
                TryDeleteFile(videoFilePath);
            }

            return vID;
        }

        #endregion

        #region Transcripts and Captions

        /// <summary>
        /// Sends every Text-type line of one transcript as captions to the clip identified by UID
        /// and returns CreateCaptions' result; other line types are dropped.
        /// </summary>
        private int OneWaySyncTranscriptToCaptions(List<TranscriptLineRow> iqTranscriptLines, string memaClipUID)
        {
            // Only Text lines are turned into captions, and they are sent in
            // TranscriptLineID order rather than by MediaPosition, so the caption order follows
            // the order the lines were stored.
            List<TranscriptLineRow> timeCodedTranscriptLines = iqTranscriptLines.Where(x => x.TranscriptLineTypeID == (byte)TranscriptLineType.Text).OrderBy(y => y.TranscriptLineID).ToList();

            List<GPCaptionService.Caption> captions = new List<GPCaptionService.Caption>();
            for (int i = 0; i < timeCodedTranscriptLines.Count; i++)
            {
                var transcriptLine = timeCodedTranscriptLines[i];
                // Time is MediaPosition times 1000 with an int cast, which drops any fraction:
                // 12.5 becomes 12500 and 3.0004 becomes 3000.
                GPCaptionService.Caption cap = new GPCaptionService.Caption
                                        {
                                            Time = (int)(transcriptLine.MediaPosition * 1000),
                                            Caption1 = transcriptLine.Text,
                                        };
                captions.Add(cap);
            }
            // An empty line list still calls the client, with an empty array.
            return _gpClient.CreateCaptions(memaClipUID, captions.ToArray());
        }

        #endregion

        #endregion

        #region Private helper methods

        /// <summary>
        /// Tries at most numAttempts deletes while the file still exists, sleeping
        /// numSecsBetweenAttempts seconds after each failure. The defaults allow 5 tries and up to
        /// 10 seconds of waiting. The loop ends as soon as the file is gone, returns at once for a
        /// missing file, and gives up silently if deletion keeps failing.
        /// </summary>
        private void TryDeleteFile(string fullPath, int numSecsBetweenAttempts = 2, int numAttempts = 5)
        {
            var tryCnt = numAttempts;
            while (File.Exists(fullPath) && tryCnt > 0)
            {
                tryCnt--;
                try
                {
                    File.Delete(fullPath);
                }
                catch
                {
                    System.Threading.Thread.Sleep(1000 * numSecsBetweenAttempts);
                }
            }
        }

        /// <summary>
        /// Builds the remote metadata tree for an agenda outline: one node per item with ForeignID,
        /// numbered name, OrderID and a bare AgendaItem payload. Every node ends up with a non-null
        /// Children collection, empty for leaves, and node order follows srcItems.
        /// </summary>
        private MetaDataDataCollection AgendaItemsToMetadatas(IEnumerable<AgendaOutlineItem> srcItems)
        {
            MetaDataDataCollection dest = new MetaDataDataCollection();

            if (srcItems != null && srcItems.Any())
            {
                for (int i = 0; i < srcItems.Count(); i++)
                {
                    var item = srcItems.ElementAt(i);

                    MetaDataData mdData = new MetaDataData();
                    mdData.ForeignID = (int)item.AgendaItemID;
                    // Example: ItemNumWithSeparator "3.a. " and Name "Budget" give "3.a. Budget";
                    // the separator is whatever the outline supplies.
                    mdData.Name = item.ItemNumWithSeparator + item.Name;//use the full item number in outline
                    mdData.OrderID = item.OrderID;

                    //assign some arbitrary payload that the web portal will interpret as an agenda item, but has no further realtime functionality
                    mdData.Payload = new Tallerio.MediaManager.SDK.AgendaItem();

                    //check for children
                    if (item.Children != null && item.Children.Count > 0)
                    {
                        mdData.Children = new MetaDataDataCollection();
                        foreach (AgendaOutlineItem child in item.Children)
                        {
                            // Children that reference a document are downloaded and attached as
                            // document metadata. Any other kind of child is added through
                            // recursion on that child alone.
                            if (child.PayloadDetails != null && child.PayloadDetails.PayloadType == M2Common.GPPayloadType.DocumentReference)
                            {
                                // Document children are downloaded from the connected Minutetraq
                                // server. DocumentDownloadURL must split on '~' into at least two
                                // parts, the ID for the query string and the file extension; fewer
                                // parts throw IndexOutOfRangeException.
                                MinuteTraq.MinuteTraqData mtd = new MinuteTraq.MinuteTraqData();

                                //get the agenda item document
                                string[] bits = child.PayloadDetails.DocumentDownloadURL.Split('~');
                                string actionURL = mtd.ConnectedServerAndProtocol + "/Citizens/FileOpen.aspx?Type=" + (int)MinutetraqDataClient.DocumentLinkType.Agenda + "&ID=" + bits[0];

                                //download document
                                string localDocPath = mtd.WorkPath + @"\" + ToLocalFileName(child.Name + "." + bits[1]);
                                // The file is saved under MinuteTraqData.WorkPath with a name
                                // cleaned by ToLocalFileName, and the request carries that
                                // instance's authorization header text.
                                WebClient wc = new WebClient();
                                wc.Headers.Add("Authorization", mtd.AuthorizationHeaderText);
                                wc.Headers.Add("User-Agent", "MinuteTraq");
                                wc.DownloadFile(new Uri(actionURL), localDocPath);

                                //create new document object for metadata
                                Tallerio.MediaManager.SDK.Document doc = new Tallerio.MediaManager.SDK.Document();
                                doc.Description = child.Name;

                                //fill extension and contents manually
                                FileInfo docFile = new FileInfo(localDocPath);
                                // The whole file is read into memory; FileInfo.Extension includes
                                // the leading dot, such as ".pdf".
                                doc.FileContents = File.ReadAllBytes(localDocPath);
                                doc.FileExtension = docFile.Extension;

                                MetaDataData childMDData = new MetaDataData();
                                childMDData.Payload = doc;
                                // The document node reuses the parent item's ForeignID and OrderID
                                // instead of the child's own, and sets Consent and ClosedSession
                                // to 0.
                                childMDData.ForeignID = (int)item.AgendaItemID;
                                childMDData.Name = child.Name;
                                childMDData.OrderID = item.OrderID;
                                childMDData.Consent = 0;
                                childMDData.ClosedSession = 0;

                                mdData.Children.Add(childMDData);
                            }
                            else
                            {
                                // Passing a one-element array yields exactly one node, with its
                                // own subtree, which is appended to this item's children.
                                mdData.Children.AddRange(AgendaItemsToMetadatas(new[] { child })); //recursion (children need children too)
                            }
                            
                        }
                    }
                    else
                    {
                        // Children is null or empty here, so the call returns an empty collection
                        // at once and the recursion ends.
                        mdData.Children = AgendaItemsToMetadatas(item.Children); //recursion (children need children too)
                    }

                    dest.Add(mdData);
                }
            }

            return dest;
        }

        /// <summary>
        /// Replaces each character the platform forbids in file names with '_'. If nothing but dots
        /// is left after trimming, every dot becomes '_', so "." gives "_" and ".." gives "__".
        /// Where ':' is forbidden, "Report: Draft.pdf" gives "Report_ Draft.pdf".
        /// </summary>
        private static string ToLocalFileName(string name)
        {
            char[] invalidChars = Path.GetInvalidFileNameChars();
            string fileName = new string(name.Select(c => invalidChars.Contains(c) ? '_' : c).ToArray());
            return fileName.Trim('.').Length == 0 ? fileName.Replace('.', '_') : fileName;
        }

        /// <summary>
        /// Works like AgendaItemsToMetadatas but downloads no documents: every child recurses
        /// directly. A non-null TimeStampSeconds is copied to TimeStamp through an int cast, and a
        /// null one leaves TimeStamp unset.
        /// </summary>
        private MetaDataDataCollection MinutesItemsToMetadatas(IEnumerable<MinutesOutlineItem> srcItems)
        {
            MetaDataDataCollection dest = new MetaDataDataCollection();

            if (srcItems != null && srcItems.Any())
            {
                for (int i = 0; i < srcItems.Count(); i++)
                {
                    var item = srcItems.ElementAt(i);

                    MetaDataData mdData = new MetaDataData();
                    mdData.ForeignID = (int)item.MinutesItemID;
                    mdData.Name = item.ItemNumWithSeparator + item.Name;//use the full item number in outline
                    mdData.OrderID = item.OrderID;

                    //timestamp
                    if (item.TimeStampSeconds != null)
                    { mdData.TimeStamp = (int)(item.TimeStampSeconds.Value); }

                    //assign some arbitrary payload that the web portal will interpret as an minute item, but has no further realtime functionality
                    mdData.Payload = new Tallerio.MediaManager.SDK.AgendaItem(); //there's supposedly no difference between this and MinutesItem

                    // Null or empty children return an empty collection, so leaves get an empty
                    // Children and the recursion ends.
                    mdData.Children = MinutesItemsToMetadatas(item.Children); //recursion (children need children too)

                    dest.Add(mdData);
                }
            }

            return dest;
        }

        /// <summary>
        /// Saves the URL's last path segment into the agency's video temp folder, replacing any
        /// existing file of that name, and returns the local path; a download failure goes up to
        /// the caller.
        /// </summary>
        private string DownloadIQM2VideoFile(string sourceVideoURL)
        {
            string videoFileName = GetTempIQM2VideoFilePath(Path.GetFileName(sourceVideoURL), true);

            using (WebClient myWebClient = new WebClient())
            {
                myWebClient.DownloadFile(sourceVideoURL, videoFileName);
            }

            return videoFileName;
        }

        private string GetTempIQM2VideoFilePath(string filename, bool overwriteExisting)
        {
            // Example: _tempDirectory "D:\Work\" and AgencyName "Town" give
            // "D:\Work\iqm2\video\Town"; the trailing backslash is trimmed so separators are not
            // doubled.
            string tempDirPath = string.Format(@"{0}\{1}\{2}\{3}", _tempDirectory.TrimEnd('\\'), _tempIQM2Sub.Trim('\\'), _tempVideoSub.Trim('\\'), _mtClient.AgencyName);
            string tempFullFile = Path.Combine(tempDirPath, filename);

            // CreateDirectory makes every missing level of the path in one call.
            if (!Directory.Exists(tempDirPath))
            {
                Directory.CreateDirectory(tempDirPath);
            }

            // An existing file is removed only when overwriteExisting is true; otherwise the path
            // is returned with the old file still in place.
            if (File.Exists(tempFullFile) & overwriteExisting)
            {
                File.Delete(tempFullFile);
            }

            return tempFullFile;
        }

        #endregion
    }
}

/*
 * Declares the WCF service contract through which clients drive a meeting server: probing the
 * channel, loading and running meetings, editing agenda and minutes items, and handling motions,
 * votes, roll calls, attendees, speakers, logins, configuration profiles, a spell-check
 * dictionary, archive uploads and encoder devices. Most structured data crosses the wire as
 * XElement or lists of XElement rather than typed data contracts, so callers and service must
 * agree on element shapes outside this contract. Every member carries OperationContract and none
 * is marked one-way, so each void operation still waits for a reply. ItemPlacement tells the
 * placement operations where an item goes relative to a target.
 */
using System;
using System.Collections.Generic;
using System.ServiceModel;
using System.Text;
using System.Xml.Linq;

namespace Tallerio.MeetingServer.ServiceInterfaces
{
    /// <summary>
    /// With no Name or Namespace set on the attribute, WCF derives the contract name from the
    /// interface name and uses its default namespace, so renaming the interface changes what
    /// clients bind to.
    /// </summary>
    [ServiceContract]
    public interface IMeetingManager
    {   
        #region Channel Management
        /// <summary>
        /// Returns a bool, but a faulted or closed channel shows up on the client as a
        /// communication exception rather than as false.
        /// </summary>
        [OperationContract]
        bool ProbeChannel();
        #endregion

        #region Meeting Management

        [OperationContract]
        List<XElement> GetMeetingList();

        /// <summary>
        /// Takes an XElement rather than a plain identifier, unlike UnloadMeeting, which takes a
        /// string id.
        /// </summary>
        [OperationContract]
        void LoadNewMeeting(XElement meetingID);

        [OperationContract]
        List<XElement> GetLoadedMeetingList();

        /// <summary>
        /// Start, stop and pause take no meeting argument, so the meeting they act on is decided by
        /// server-side state; the contract offers no way to name one of the loaded meetings.
        /// </summary>
        [OperationContract]
        void StartMeeting();

        [OperationContract]
        void StopMeeting();

        [OperationContract]
        void PauseMeeting();

        [OperationContract]
        void CloseAllMeetings();

        /// <summary>
        /// State travels as a plain int; MeetingStates in the REST contract names 0, 1 and 2, but
        /// this signature does not tie the value to that enum.
        /// </summary>
        [OperationContract]
        int GetMeetingState();

        [OperationContract]
        TimeSpan GetRemainingDuration();

        /// <summary>
        /// Takes an increment, not an absolute duration; a negative TimeSpan is representable and
        /// the contract sets no bound on it.
        /// </summary>
        [OperationContract]
        void UpdateDuration(TimeSpan durationIncrement);

        [OperationContract]
        void UnloadMeeting(string agendaTemplateId);

        [OperationContract]
        string GetEncoderBroadcastUrl();

        [OperationContract]
        int GetMaxReceivedMessageSize(string bindingAddress, string bindingContractName);

        [OperationContract]
        string GetEncoderFriendlyName();

        [OperationContract]
        bool GetFinalizeWithDelayEnabled();

        [OperationContract]
        List<XElement> GetMinutesDescriptors();

        [OperationContract]
        string SaveMinutesManual(XElement minutesDescriptor);

        #endregion

        #region Agenda Management

        [OperationContract]
        XElement GetNewItem(string itemType);
        
        /// <summary>
        /// position is an ItemPlacement value read relative to the item whose id is targetItemID;
        /// both arguments are needed together to locate the item.
        /// </summary>
        [OperationContract]
        void ActivateItem(XElement item, string targetItemID, ItemPlacement position);

        /// <summary>
        /// Unlike ActivateItem, preactivation and deactivation also carry the caller's clientID,
        /// and preactivation returns an XElement to the caller.
        /// </summary>
        [OperationContract]
        XElement PreactivateItem(XElement item, string clientID);

        [OperationContract]
        void DeactivateItem(XElement item, string clientID);

        [OperationContract]
        void DeleteItemInAgenda(XElement item);

        [OperationContract]
        void UpdateItemInAgenda(XElement item, string targetItemID, ItemPlacement position);

        /// <summary>
        /// Minutes items have the same delete and update shapes as agenda items, including the
        /// targetItemID and ItemPlacement pair.
        /// </summary>
        [OperationContract]
        void DeleteItemInMinutes(XElement item);

        [OperationContract]
        void UpdateItemInMinutes(XElement item, string targetItemID, ItemPlacement position);

        [OperationContract]
        XElement GetMostRecentItem(string itemType);

        [OperationContract]
        XElement GetPreliminaryVoteItem();

        [OperationContract]
        void ToggleConsentItem(string itemID, string status);

        /// <summary>
        /// Applies one motion and one vote to a set of item ids plus a separate header id; the
        /// signature allows an empty blockItemIDs list.
        /// </summary>
        [OperationContract]
        void RecordBlockVote(List<string> blockItemIDs, string blockHeaderItemID, XElement motion, XElement vote);

        /// <summary>
        /// Stored and applied vote templates are addressed by the same int index; the contract sets
        /// no range, so valid indexes are up to the service.
        /// </summary>
        [OperationContract]
        void StoreVoteAsTemplate(XElement vote, int templateIndex);

        [OperationContract]
        void ApplyVoteTemplate(XElement agendaItem, int templateIndex);

        [OperationContract]
        XElement GetSelectedAgenda();

        [OperationContract]
        XElement GetAgenda();

        [OperationContract]
        XElement GetMinutes();

        #endregion

        #region Motion Management

        [OperationContract]
        XElement GetCurrentMotion();
        [OperationContract]
        XElement GetOTFMotion();

        /// <summary>
        /// Motion, vote and roll-call states all cross the wire as untyped ints.
        /// </summary>
        [OperationContract]
        void UpdateMotionState(int state);

        [OperationContract]
        void UpdateMotion(XElement motion);

        [OperationContract]
        bool IsMotionStartAllowed();

        [OperationContract]
        void ClearUnresolvedMotions();

        [OperationContract]
        List<string> GetMotionActionsList();
        #endregion

        #region Vote Management

        [OperationContract]
        void CastVote(XElement vote);

        [OperationContract]
        XElement GetCurrentVote();

        [OperationContract]
        void UpdateVoteState(int state);

        [OperationContract]
        void UpdateVoteDisplayName(XElement motion);

        [OperationContract]
        void ChangeVote();
        #endregion

        #region RollCall Management
        [OperationContract]
        void CastRollCall(XElement rollCall);

        [OperationContract]
        XElement GetCurrentRollCall();

        [OperationContract]
        void UpdateRollCallState(int state);
        #endregion

        #region Attendee Management
        [OperationContract]
        List<XElement> GetUserList();

        [OperationContract]
        List<XElement> GetAttendeeList();

        [OperationContract]
        void AddAttendees(List<XElement> attendees);
        
        [OperationContract]
        void RemoveAttendees(List<XElement> attendees);

        [OperationContract]
        void UpdateAttendee(XElement attendee);
        #endregion
        
        #region Speaker Management

        /// <summary>
        /// Speaker list operations each name the agenda item XElement they apply to.
        /// </summary>
        [OperationContract]
        void AddSpeaker(XElement speaker, XElement item);
        
        [OperationContract]
        void RemoveSpeaker(XElement speaker, XElement item);

        [OperationContract]
        void UpdateSpeakerList(List<XElement> speakerList, XElement item);

        [OperationContract]
        void RemoveAllSpeakers(XElement item);

        [OperationContract]
        void CallSpeaker(XElement speaker, XElement item);
        
        /// <summary>
        /// The called-speaker operations from here on take no item argument.
        /// </summary>
        [OperationContract]
        void ClearCalledSpeaker();

        [OperationContract]
        void UpdateCalledSpeakerDuration(TimeSpan duration);

        [OperationContract]
        void StartCalledSpeakerTimer();

        [OperationContract]
        void StopCalledSpeakerTimer();

        [OperationContract]
        XElement GetCalledSpeaker();

        [OperationContract]
        List<XElement> GetPersistedSpeakerList();

        [OperationContract]
        List<DateTime> GetSpeakerStartTime();

        [OperationContract]
        string GetUntimedSpeakerType();

        [OperationContract]
        void ChangeSpeakers(string itemID, string sourceID);


        #endregion

        #region User Management

        /// <summary>
        /// Outcome comes back as a bool; LoginUserFromApplication adds an application name, and
        /// LogoutUser needs only personID, not the clientID used at login.
        /// </summary>
        [OperationContract]
        bool LoginUser(string clientID, string personID);

        [OperationContract]
        bool LoginUserFromApplication(string clientID, string personID, string applicationName);

        [OperationContract]
        bool LogoutUser(string personID);

        #endregion

        #region Configuration Management

        /// <summary>
        /// Profiles are read and set per documentID, and profile names are plain strings that can
        /// be listed with GetConfigurationProfileNames.
        /// </summary>
        [OperationContract]
        string GetConfigurationProfile(string documentID);

        [OperationContract]
        void SetConfigurationProfile(string documentID, string profileName);

        [OperationContract]
        List<string> GetConfigurationProfileNames();

        [OperationContract]
        XElement GetLMConfigurationProfile(string profileFileName);

        #endregion

        #region Miscellaneous

        [OperationContract]
        XElement GetStatus();

        [OperationContract]
        string GetSiteID();
        #endregion

        #region Spell Checker
        [OperationContract]
        void UpdateDictionary(XElement dictionary);

        [OperationContract]
        XElement GetDictionary();

        [OperationContract]
        void AddWord(string word);
        #endregion

        #region Meeting Installer

        [OperationContract]
        List<XElement> GetMeetingListFromMema();

        [OperationContract]
        List<string> GetAgendaTemplatesFromMeMa(List<string> agendaDescriptors);

        #endregion

        #region Archive Upload
        [OperationContract]
        List<XElement> GetArchivesToBeUploaded();

        [OperationContract]
        List<XElement> GetUnlinkedArchivesToBeUploaded();

        [OperationContract]
        void UploadArchives(List<XElement> archivesToUpload);
        #endregion

        #region Mobile Encoder

        [OperationContract]
        List<XElement> GetMobileEncodingProfiles();

        [OperationContract]
        string SetMobileEncodingProfile(XElement archiveProfile, XElement audioVideoDevice);

        [OperationContract]
        bool LinkEventToEmptyMeeting(string agendaUploadDescriptor, Guid eventGuid, string eventName, int archiveFolderId);

        [OperationContract]
        XElement GetEmptyAgendaBaseTemplate(string agendaName);

        [OperationContract]
        void StartBandwidthTest();

        [OperationContract]
        XElement GetBandwidthTestResult();

        [OperationContract]
        bool GetMobileEncoderEnabled();

        /// <summary>
        /// Cancels every pending upload, whereas CancelUploadArchive below targets one archive by
        /// file name.
        /// </summary>
        [OperationContract]
        void CancelUploadArchives();

        [OperationContract]
        void CancelUploadArchive(string archiveFilename);

        [OperationContract]
        List<XElement> GetAudioDevices();

        [OperationContract]
        List<XElement> GetVideoDevices();

        /// <summary>
        /// Audio and video devices are set together in one call and identified by string, and the
        /// call returns a list of strings.
        /// </summary>
        [OperationContract]
        List<string> SetAudioAndVideoDevices(string audioDevice, string videoDevice);

        [OperationContract]
        void PurgeAgendaTemplates(List<XElement> agendaDescriptors);

        [OperationContract]
        string StartPreviewEncoder(string encoderProfileName);

    #endregion
}

    /// <summary>
    /// The enum has no DataContract attribute, so the serializer sends its members by name;
    /// renaming a member breaks existing clients just as renumbering would.
    /// </summary>
    public enum ItemPlacement
    {   
        Under = 0,
        Before = 1,
        After = 2,
        InPlace = 3,
        SaveToSelected = 4
    };

}

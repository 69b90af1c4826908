// Stand-in for the MinuteTraq server: the REST routes of the media control panel (020
// EncoderRemoteControlHelper, EncoderRemoteControlUI, frmMediaEncoderPopup and the Minutes Maker, through
// 022's Encoder, Meeting, MediaEvent and Media remote clients), over the meetings, media events, encoders
// and media records (Media rows) of the agency's data. The encoder itself is a device outside the server,
// which the stand-in plays as a plain device (see Command): each encoder record stands for a connected
// device that takes a command, and its status (the MediaEncoder row's Status, 021's MediaEncoderStatus) and
// its media record for the meeting or media event follow as the device reports them:
//   Start (a meeting or media event given): ConnectedRecording (AutoPaused when asked to start paused), a
//     new media record (Recording, or Paused) for the meeting or event; Start while paused resumes
//   Pause: AutoPaused, the media Paused          Stop: ConnectedInactive, the media Stopped with its duration
//   Start24x7 (an encoder that may stream 24x7) / Stop24x7: Active24x7 / ConnectedInactive
// A command the device cannot do (a start with no meeting or event, a pause while not recording) is
// refused (false) and logged as the encoder's error (a History row of the encoder, severity Error), which
// LatestErrors reads. An encoder that has had no command is connected and idle (ConnectedInactive).
// Statuses go out by the enum member's name, media statuses by number (M2Common's MediaStatus, whose Paused
// 022's MinuteTraqMisc.Enums.MediaStatus lacks). The device streams nothing: a media record's only URL is the file it
// keeps (MediaURL: an upload's stored file, the platform's stream), given as its stream and its download; its Created
// (position 0 of the recording, from which MediaRecordingView reckons positions) is when the recording started.
// As a second-generation encoder does, the device keeps the recording's transcript of sync points (the meeting's or
// event's Transcript, begun afresh at its start: Time lines of the time and the seconds recorded, at the start and the
// stop), and while it records reports the point it has reached at each ask; the recording view gives that transcript
// and the status its update time (TranscriptUpdated), from which the Minutes Maker reckons media points.
//   GET  /api/Encoder/{id}/Status                      -> EncoderStatusView
//   GET  /api/Encoder/{id}/RemoteControl/{meetingId}   -> EncoderRemoteControlView
//   GET  /api/Encoder/{id}/LatestErrors?Range=[&Limit=] -> EncoderErrorView[]
//   POST /api/Encoder/{id}/Command                     (EncoderRemoteCommandModel) -> Boolean
//   GET  /api/Encoder/BestForMeeting/{meetingId}       the encoder that recorded the meeting, else one that
//        recorded a meeting of its type, else the first active encoder (ID 0: none) -> EncoderSummaryView
//   GET  /api/Encoder/LiveChannels                     the encoders streaming 24x7 -> Live24x7ChannelSummary[]
//   GET  /api/Encoder/EncodingSettings/{preset}        none kept (the data set has no encoding settings) -> []
//   GET  /api/Meeting/RecordingSummary?Range=&Group=   -> MeetingRecordingSummary[] (ShouldBeRecorded: its type's RecordedMeeting)
//   GET  /api/MediaEvent/RecordingSummary[?Range=&resultCountLimit=&mediaEventTypeID=] -> MediaEventRecordingSummary[]
//   PUT  /api/Meeting/{meetingId}/UpdateRecordingTimestampStart ("delta_start") the meeting's TimestampStart(Delta) -> false (nothing trimmed)
//   GET  /api/Media/FromMeeting/{meetingId}            the meeting's latest media record (null: none) -> MediaRecordingView
//   POST /api/Media/List                               (MediaListFilter) -> MediaListView[]
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Web;
using M2Common;
using Newtonsoft.Json.Linq;
using EncoderStatus = MinuteTraqMisc.Enums.MediaEncoderStatus;
using RemoteCommandType = MinuteTraqMisc.Enums.RemoteCommandType;
using Table = MinuteTraqMisc.Enums.M2Table;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static readonly Version G3EncoderVersion = new Version(9, 0, 0, 0);

        private static object RouteRecording(HttpContext context, Caller c, string verb, List<string> route)
        {
            if (route.Count < 2) return null;
            DB_1_0 db = c.Store.Db;
            string sController = route[0].ToLowerInvariant(), sAction = route[1];
            var q = context.Request.QueryString;
            int iId;
            bool fId = int.TryParse(sAction, NumberStyles.Integer, CultureInfo.InvariantCulture, out iId);
            string sSub = route.Count > 2 ? route[2].ToLowerInvariant() : "";
            if (sController == "encoder")
            {
                if (verb == "GET" && fId && sSub == "status") return EncoderStatusView(db, FindEncoder(db, iId));
                if (verb == "GET" && fId && sSub == "remotecontrol" && route.Count == 4) return RemoteControlView(db, FindEncoder(db, iId), int.Parse(route[3], CultureInfo.InvariantCulture));
                if (verb == "GET" && fId && sSub == "latesterrors") return LatestErrors(db, iId, q["Range"], q["Limit"]);
                if (verb == "POST" && fId && sSub == "command") return Command(c, db, FindEncoder(db, iId), Body(context));
                if (verb == "GET" && sAction.Equals("BestForMeeting", StringComparison.OrdinalIgnoreCase) && route.Count == 3)
                    return BestForMeeting(c, db, int.Parse(route[2], CultureInfo.InvariantCulture));
                JObject extras = EncoderExtras(c);
                if (verb == "GET" && sAction.Equals("LiveChannels", StringComparison.OrdinalIgnoreCase))
                    return Rows(db.MediaEncoder).Where(r => DeviceStatus(r) == EncoderStatus.Active24x7).Select(r => new
                    {
                        Encoder = LookupOrEmpty(r, "MediaEncoderID", "MediaEncoderName"),
                        ChannelName = (string)extras[Convert.ToString(r["MediaEncoderID"], CultureInfo.InvariantCulture)]?["ChannelName"],
                        StreamURL = r["BroadcastURL"] as string,
                        RoutingInfo = (string)null,
                    }).ToList();
                MinuteTraqMisc.Enums.MediaEncoderPreset preset;
                if (verb == "GET" && sAction.Equals("EncodingSettings", StringComparison.OrdinalIgnoreCase) && route.Count == 3)
                    return Enum.TryParse(route[2], true, out preset) ? new object[0] : throw new ApiException(400, "The preset '" + route[2] + "' is not known.");
            }
            if (sController == "meeting" && verb == "GET" && sAction.Equals("RecordingSummary", StringComparison.OrdinalIgnoreCase))
                return MeetingList(context, db, m => new
                {
                    ID = Convert.ToInt32(m["MeetingID"]),
                    MeetingGroup = LookupOrEmpty(m["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(m["DepartmentID"]), "DepartmentID", "DepartmentName"),
                    Type = LookupOrEmpty(db.MeetingType.Rows.Find(m["MeetingTypeID"]), "MeetingTypeID", "MeetingTypeName"),
                    Date = (DateTime)m["MeetingDate"],
                    ShouldBeRecorded = db.MeetingType.Rows.Find(m["MeetingTypeID"])?["RecordedMeeting"] as bool? == true,
                    Media = MediaShort(db, LatestMedia(db, "MeetingID", m["MeetingID"])),
                });
            if (sController == "meeting" && verb == "PUT" && fId && sSub == "updaterecordingtimestampstart")
                return UpdateRecordingTimestampStart(context, c, db, iId);
            if (sController == "mediaevent" && verb == "GET" && sAction.Equals("RecordingSummary", StringComparison.OrdinalIgnoreCase))
            {
                MinuteTraqMisc.DateRange range = MinuteTraqMisc.DateRange.FromString(q["Range"]);
                int iLimit = string.IsNullOrEmpty(q["resultCountLimit"]) ? 500 : int.Parse(q["resultCountLimit"], CultureInfo.InvariantCulture);
                return Rows(db.MediaEvent).Where(e => (range == null || ((DateTime)e["EventDate"] >= range.StartDate && (DateTime)e["EventDate"] < range.EndDate)) &&
                                                      (string.IsNullOrEmpty(q["mediaEventTypeID"]) || Convert.ToString(e["MediaEventTypeID"], CultureInfo.InvariantCulture) == q["mediaEventTypeID"]))
                                          .OrderBy(e => (DateTime)e["EventDate"]).Take(iLimit).Select(e => new
                                          {
                                              ID = Convert.ToInt32(e["MediaEventID"]),
                                              Date = (DateTime)e["EventDate"],
                                              Title = e["Title"] as string,
                                              Type = LookupOrEmpty(db.MediaEventType.Rows.Find(e["MediaEventTypeID"]), "MediaEventTypeID", "MediaEventTypeName"),
                                              Media = MediaShort(db, LatestMedia(db, "MediaEventID", e["MediaEventID"])),
                                          }).ToList();
            }
            if (sController == "media" && verb == "GET" && sAction.Equals("FromMeeting", StringComparison.OrdinalIgnoreCase) && route.Count == 3)
                return MediaRecordingView(db, LatestMedia(db, "MeetingID", int.Parse(route[2], CultureInfo.InvariantCulture))) ?? JValue.CreateNull();
            if (sController == "media" && verb == "POST" && sAction.Equals("List", StringComparison.OrdinalIgnoreCase))
                return MediaList(db, Body(context));
            return null;
        }

        /// <summary>A lookup (ID and name) of a row; an empty one (ID 0) when there is none.</summary>
        private static object LookupOrEmpty(DataRow r, string idColumn, string nameColumn)
        {
            return r == null ? new { ID = 0L, Name = "" } : new { ID = Convert.ToInt64(r[idColumn]), Name = r[nameColumn] as string ?? "" };
        }

        /// <summary>
        /// The status the encoder's device last reported; one that has reported none (the column's default,
        /// Disconnected) is connected and idle, as the plain device always is.
        /// </summary>
        private static EncoderStatus DeviceStatus(DataRow encoder)
        {
            object status = encoder["Status"];
            return status == DBNull.Value || Equals(status, encoder.Table.Columns["Status"].DefaultValue) ? EncoderStatus.ConnectedInactive : (EncoderStatus)Convert.ToInt32(status);
        }

        private static bool IsRecordingStatus(EncoderStatus status)
        {
            return status == EncoderStatus.ConnectedRecording || status == EncoderStatus.AutoPaused;
        }

        /// <summary>The latest media record (highest key) whose column has the value; null when there is none.</summary>
        private static DataRow LatestMedia(DB_1_0 db, string column, object value)
        {
            return Rows(db.Media).Where(m => m[column] != DBNull.Value && Convert.ToInt64(m[column]) == Convert.ToInt64(value))
                                 .OrderByDescending(m => Convert.ToInt64(m["MediaID"])).FirstOrDefault();
        }

        /// <summary>The media record the encoder is recording (while it records), else null.</summary>
        private static DataRow RecordingMedia(DB_1_0 db, DataRow encoder)
        {
            return IsRecordingStatus(DeviceStatus(encoder)) ? LatestMedia(db, "MediaEncoderID", encoder["MediaEncoderID"]) : null;
        }

        private static object MeetingOrEvent(DataRow media)
        {
            if (media == null) return null;
            return media["MeetingID"] != DBNull.Value ? new { ID = Convert.ToInt64(media["MeetingID"]), TableType = (int)Table.Meeting }
                 : media["MediaEventID"] != DBNull.Value ? new { ID = Convert.ToInt64(media["MediaEventID"]), TableType = (int)Table.MediaEvent } : null;
        }

        private static string TimeText(object value)
        {
            return value == DBNull.Value ? null : ((DateTime)value).ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture);
        }

        private static object EncoderStatusView(DB_1_0 db, DataRow encoder)
        {
            DataRow media = RecordingMedia(db, encoder);
            DataRow latest = media ?? LatestMedia(db, "MediaEncoderID", encoder["MediaEncoderID"]);
            return new
            {
                ID = Convert.ToInt32(encoder["MediaEncoderID"]),
                Name = encoder["MediaEncoderName"] as string,
                Status = DeviceStatus(encoder).ToString(),
                MediaStatus = latest == null ? (byte)MediaStatus.Stopped : Convert.ToByte(latest["MediaStatusID"]),
                MeetingOrEvent = MeetingOrEvent(media),
                TranscriptUpdated = TranscriptUpdated(db, latest),
                MediaUpdated = latest == null ? DateTime.MinValue : (DateTime)latest["Updated"],
                EncoderEventID = 0L,
                MtgStartTime = media == null ? null : TimeText(media["Started"]),
                MtgCreatedTime = media == null ? null : TimeText(media["Created"]),
                ServerTime = TimeText(DateTime.Now),
                MtgStartDelta = 0,
            };
        }

        /// <summary>The encoder as the panel shows it for a meeting (M2Common's ToRemoteControlView: the media updated time only for that meeting).</summary>
        private static object RemoteControlView(DB_1_0 db, DataRow encoder, int meetingId)
        {
            DataRow latest = LatestMedia(db, "MediaEncoderID", encoder["MediaEncoderID"]);
            DataRow media = RecordingMedia(db, encoder);
            Version v = EncoderVersion(encoder);
            object meeting = latest == null || latest["MeetingID"] == DBNull.Value ? null : MeetingLookup(db, latest["MeetingID"]);
            return new
            {
                ID = Convert.ToInt32(encoder["MediaEncoderID"]),
                Name = encoder["MediaEncoderName"] as string,
                IsG2Encoder = v >= G2EncoderVersion,
                IsG3Encoder = v >= G3EncoderVersion,
                MediaStatus = latest == null ? (byte)MediaStatus.Stopped : Convert.ToByte(latest["MediaStatusID"]),
                Status = DeviceStatus(encoder).ToString(),
                TranscriptUpdated = meeting != null && Convert.ToInt32(latest["MeetingID"]) == meetingId ? TranscriptUpdated(db, latest) : DateTime.MinValue,
                MediaUpdated = meeting != null && Convert.ToInt32(latest["MeetingID"]) == meetingId ? (DateTime)latest["Updated"] : DateTime.MinValue,
                MostRecentRecordedMeeting = meeting,
                NetworkInfo = new
                {
                    PublicIP = encoder["PublicIP"] as string,
                    LocalURI = encoder["LocalURI"] as string,
                    NetworkName = encoder["NetworkName"] as string,
                    BroadcastPort = ToIntOrZero(encoder["BroadcastPort"]),
                    BroadcastURL = encoder["BroadcastURL"] as string,
                    DirectURL = encoder["DirectURL"] as string,
                },
                LiveStreamEnabled = encoder["LiveStream"] as bool? == true,
                Preset = ToIntOrZero(encoder["MediaEncoderPresetID"]),
                StartTime = media == null || media["Started"] == DBNull.Value ? (DateTime?)null : (DateTime)media["Started"],
            };
        }

        private static object BestForMeeting(Caller c, DB_1_0 db, int meetingId)
        {
            DataRow meeting = db.Meeting.Rows.Find(meetingId);
            DataRow media = LatestMedia(db, "MeetingID", meetingId) ??
                            (meeting == null ? null : Rows(db.Media).Where(m => m["MeetingID"] != DBNull.Value && m["MediaEncoderID"] != DBNull.Value &&
                                                                                 Equals(db.Meeting.Rows.Find(m["MeetingID"])?["MeetingTypeID"], meeting["MeetingTypeID"]))
                                                                    .OrderByDescending(m => Convert.ToInt64(m["MediaID"])).FirstOrDefault());
            DataRow encoder = (media == null || media["MediaEncoderID"] == DBNull.Value ? null : db.MediaEncoder.Rows.Find(media["MediaEncoderID"])) ??
                              Rows(db.MediaEncoder).Where(r => (bool)r["IsEncoder"] && !(bool)r["Inactive"]).OrderBy(r => Convert.ToInt32(r["MediaEncoderID"])).FirstOrDefault();
            return encoder == null ? (object)new { ID = 0 } : EncoderSummary(encoder, EncoderExtras(c)[Convert.ToString(encoder["MediaEncoderID"], CultureInfo.InvariantCulture)]);
        }

        /// <summary>
        /// The plain device takes a command: its status and the media record follow (see the top of the file).
        /// A command it cannot do is refused (false) and logged as the encoder's error.
        /// </summary>
        private static object Command(Caller c, DB_1_0 db, DataRow encoder, JObject command)
        {
            RemoteCommandType type = command["CommandType"]?.ToObject<RemoteCommandType>() ?? RemoteCommandType.None;
            EncoderStatus status = DeviceStatus(encoder);
            DataRow media = RecordingMedia(db, encoder);
            string sError = null;
            EncoderStatus next = status;
            DateTime now = DateTime.Now;
            Action<MediaStatus> mediaStatus = s => { media["MediaStatusID"] = (byte)s; media["Updated"] = now; media["UpdatedUserID"] = c.UserID; };
            switch (type)
            {
                case RemoteCommandType.Start:
                    if (status == EncoderStatus.AutoPaused)
                    {
                        mediaStatus(MediaStatus.Recording);
                        next = EncoderStatus.ConnectedRecording;
                    }
                    else if (status != EncoderStatus.ConnectedRecording)
                    {
                        var target = command["MeetingOrEvent"] as JObject;
                        long iTarget = (long?)target?["ID"] ?? 0;
                        Table table = target?["TableType"]?.ToObject<Table>() ?? Table.Default;
                        DataRow found = table == Table.Meeting ? db.Meeting.Rows.Find((int)iTarget) : table == Table.MediaEvent ? db.MediaEvent.Rows.Find((int)iTarget) : null;
                        if (found == null)
                        {
                            sError = "Start refused: no meeting or media event " + iTarget + " to record.";
                            break;
                        }
                        bool fPaused = ((long?)(command["PauseGraphic"] as JObject)?["ID"] ?? 0) == (long)MinuteTraqMisc.Enums.PauseType.Paused;
                        DataRow added = c.Store.AddRow("Media", m =>
                        {
                            m[table == Table.Meeting ? "MeetingID" : "MediaEventID"] = (int)iTarget;
                            m["MediaEncoderID"] = encoder["MediaEncoderID"];
                            m["MediaStatusID"] = (byte)(fPaused ? MediaStatus.Paused : MediaStatus.Recording);
                            m["MediaEncoderPresetID"] = (int?)command["Preset"] ?? 0;
                            m["Started"] = m["Created"] = m["Updated"] = now;
                            m["CreatedUserID"] = m["UpdatedUserID"] = c.UserID;
                        });
                        AddSyncPoint(c, db, added, now);
                        next = fPaused ? EncoderStatus.AutoPaused : EncoderStatus.ConnectedRecording;
                    }
                    break;
                case RemoteCommandType.Pause:
                    if (status != EncoderStatus.ConnectedRecording) { sError = "Pause refused: the encoder is not recording."; break; }
                    mediaStatus(MediaStatus.Paused);
                    next = EncoderStatus.AutoPaused;
                    break;
                case RemoteCommandType.Stop:
                case RemoteCommandType.ForcedStop:
                    if (media != null)
                    {
                        mediaStatus(MediaStatus.Stopped);
                        media["Duration"] = (int)(now - (DateTime)media["Started"]).TotalSeconds;
                        AddSyncPoint(c, db, media, now);
                    }
                    if (media != null || status == EncoderStatus.Active24x7) next = EncoderStatus.ConnectedInactive;
                    break;
                case RemoteCommandType.Start24x7:
                    if (EncoderExtras(c)[Convert.ToString(encoder["MediaEncoderID"], CultureInfo.InvariantCulture)]?["CanStream24x7"]?.Value<bool>() != true)
                        sError = "Start 24x7 refused: the encoder does not stream 24x7.";
                    else if (status == EncoderStatus.ConnectedInactive) next = EncoderStatus.Active24x7;
                    break;
                case RemoteCommandType.Stop24x7:
                    if (status == EncoderStatus.Active24x7) next = EncoderStatus.ConnectedInactive;
                    break;
            }
            if (sError != null)
                c.Store.AddRow("History", h =>
                {
                    h["RecordTypeID"] = (byte)MinuteTraqMisc.Enums.RecordType.MediaEncoder;
                    h["MediaEncoderID"] = encoder["MediaEncoderID"];
                    h["SeverityID"] = (byte)MinuteTraqMisc.Enums.Severity.Error;
                    h["Comment"] = sError;
                    h["Created"] = now;
                    h["CreatedUserID"] = c.UserID;
                });
            if (next != status)
            {
                encoder["Status"] = (int)next;
                encoder["StatusUpdated"] = now;
            }
            c.Store.Save();
            return sError == null;
        }

        /// <summary>The encoder's errors (History rows of severity Error) in the Range, newest first, at most Limit.</summary>
        private static object LatestErrors(DB_1_0 db, int encoderId, string range, string limit)
        {
            MinuteTraqMisc.DateRange r = MinuteTraqMisc.DateRange.FromString(range);
            return Rows(db.History).Where(h => h["MediaEncoderID"] != DBNull.Value && Convert.ToInt32(h["MediaEncoderID"]) == encoderId &&
                                               h["SeverityID"] != DBNull.Value && Convert.ToInt32(h["SeverityID"]) == (int)MinuteTraqMisc.Enums.Severity.Error &&
                                               (r == null || ((DateTime)h["Created"] >= r.StartDate && (DateTime)h["Created"] < r.EndDate)))
                                   .OrderByDescending(h => (DateTime)h["Created"]).Take(string.IsNullOrEmpty(limit) ? int.MaxValue : int.Parse(limit, CultureInfo.InvariantCulture))
                                   .Select(h => new { Timestamp = (DateTime)h["Created"], Message = h["Comment"] as string }).ToList();
        }

        /// <summary>The meeting's recording start as the Minutes Maker sets it ("delta_start", start in round-trip form).</summary>
        private static object UpdateRecordingTimestampStart(HttpContext context, Caller c, DB_1_0 db, int meetingId)
        {
            DataRow meeting = db.Meeting.Rows.Find(meetingId);
            if (meeting == null) throw new ApiException(404, "The meeting " + meetingId + " was not found.");
            string sBody;
            using (var reader = new StreamReader(context.Request.InputStream)) sBody = reader.ReadToEnd();
            string[] parts = ((string)JToken.Parse(sBody)).Split(new[] { '_' }, 2);
            meeting["TimestampStartDelta"] = (int)uint.Parse(parts[0], CultureInfo.InvariantCulture);
            meeting["TimestampStart"] = DateTimeOffset.Parse(parts[1], CultureInfo.InvariantCulture).LocalDateTime;
            c.Store.Save();
            return false;
        }

        private static object MediaShort(DB_1_0 db, DataRow media)
        {
            if (media == null) return new { ID = 0, Status = (byte)MediaStatus.NoMedia };
            return new
            {
                ID = Convert.ToInt32(media["MediaID"]),
                FileFormat = media["FileFormat"] as string,
                StreamURLs = new object[0],
                DownloadURLs = new object[0],
                Encoder = LookupOrEmpty(media["MediaEncoderID"] == DBNull.Value ? null : db.MediaEncoder.Rows.Find(media["MediaEncoderID"]), "MediaEncoderID", "MediaEncoderName"),
                Status = Convert.ToByte(media["MediaStatusID"]),
                MtgEvtStart = TimeText(media["Started"]),
            };
        }

        private static object MediaRecordingView(DB_1_0 db, DataRow media)
        {
            if (media == null) return null;
            DataRow meeting = media["MeetingID"] == DBNull.Value ? null : db.Meeting.Rows.Find(media["MeetingID"]);
            DataRow mediaEvent = media["MediaEventID"] == DBNull.Value ? null : db.MediaEvent.Rows.Find(media["MediaEventID"]);
            return new
            {
                ID = Convert.ToInt64(media["MediaID"]),
                Created = (DateTime)(media["Started"] == DBNull.Value ? media["Created"] : media["Started"]),
                Updated = (DateTime)media["Updated"],
                FileFormat = media["FileFormat"] as string,
                Status = Convert.ToByte(media["MediaStatusID"]),
                URLInfo = new { ID = Convert.ToInt32(media["MediaID"]), StreamURLs = MediaUrls(media, MinuteTraqMisc.Enums.MediaURLType.OnDemand), DownloadURLS = MediaUrls(media, MinuteTraqMisc.Enums.MediaURLType.Download), DownloadFiles = new object[0], IsViewable = media["MediaURL"] is string },
                Encoder = LookupOrEmpty(media["MediaEncoderID"] == DBNull.Value ? null : db.MediaEncoder.Rows.Find(media["MediaEncoderID"]), "MediaEncoderID", "MediaEncoderName"),
                Meeting = meeting == null ? null : new
                {
                    ID = Convert.ToInt32(meeting["MeetingID"]),
                    Date = (DateTime)meeting["MeetingDate"],
                    MeetingGroup = LookupOrEmpty(meeting["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(meeting["DepartmentID"]), "DepartmentID", "DepartmentName"),
                    Type = LookupOrEmpty(db.MeetingType.Rows.Find(meeting["MeetingTypeID"]), "MeetingTypeID", "MeetingTypeName"),
                },
                Event = mediaEvent == null ? null : new
                {
                    ID = Convert.ToInt32(mediaEvent["MediaEventID"]),
                    Date = (DateTime)mediaEvent["EventDate"],
                    Title = mediaEvent["Title"] as string,
                    Type = LookupOrEmpty(db.MediaEventType.Rows.Find(mediaEvent["MediaEventTypeID"]), "MediaEventTypeID", "MediaEventTypeName"),
                },
                Published = media["Published"] == DBNull.Value ? (DateTime?)null : (DateTime)media["Published"],
                EncodingPreset = ToIntOrZero(media["MediaEncoderPresetID"]),
                MtgEvtStart = TimeText(media["Started"]),
                ServerTime = TimeText(DateTime.Now),
                Transcript = TranscriptView(db, media),
            };
        }

        /// <summary>The transcript of the media record's meeting or media event; null when it has none.</summary>
        private static DataRow MediaTranscript(DB_1_0 db, DataRow media)
        {
            string column = media["MeetingID"] != DBNull.Value ? "MeetingID" : "MediaEventID";
            return Rows(db.Transcript).FirstOrDefault(t => t[column] != DBNull.Value && media[column] != DBNull.Value && Convert.ToInt32(t[column]) == Convert.ToInt32(media[column]));
        }

        private static bool IsRecordingMedia(DataRow media)
        {
            return Convert.ToByte(media["MediaStatusID"]) == (byte)MediaStatus.Recording || Convert.ToByte(media["MediaStatusID"]) == (byte)MediaStatus.Paused;
        }

        /// <summary>The device's sync point at the time: a Time line of the seconds recorded since the start; the start's begins the transcript afresh.</summary>
        private static void AddSyncPoint(Caller c, DB_1_0 db, DataRow media, DateTime time)
        {
            DataRow transcript = MediaTranscript(db, media) ?? c.Store.AddRow("Transcript", t => { t["MeetingID"] = media["MeetingID"]; t["MediaEventID"] = media["MediaEventID"]; });
            decimal position = (decimal)(time - (DateTime)media["Started"]).TotalSeconds;
            if (position == 0) foreach (DataRow old in Rows(db.TranscriptLine).Where(l => Equals(l["TranscriptID"], transcript["TranscriptID"])).ToList()) old.Delete();
            transcript["Updated"] = time;
            transcript["UpdatedUserID"] = c.UserID;
            c.Store.AddRow("TranscriptLine", l =>
            {
                l["TranscriptID"] = transcript["TranscriptID"];
                l["TranscriptLineTypeID"] = (byte)TranscriptLineType.Time;
                l["Time"] = time;
                l["MediaPosition"] = l["OriginalMediaPosition"] = position;
            });
        }

        /// <summary>When the recording's transcript last changed: now while the device records (it reports as it goes); MinValue with none.</summary>
        private static DateTime TranscriptUpdated(DB_1_0 db, DataRow media)
        {
            DataRow transcript = media == null ? null : MediaTranscript(db, media);
            return transcript == null ? DateTime.MinValue : IsRecordingMedia(media) ? DateTime.Now : transcript["Updated"] as DateTime? ?? DateTime.MinValue;
        }

        /// <summary>The recording's transcript (TranscriptView): its lines by time, and while the device records the point it reports now; null with none.</summary>
        private static object TranscriptView(DB_1_0 db, DataRow media)
        {
            DataRow transcript = MediaTranscript(db, media);
            if (transcript == null) return null;
            DateTime now = DateTime.Now;
            var lines = Rows(db.TranscriptLine).Where(l => Equals(l["TranscriptID"], transcript["TranscriptID"])).OrderBy(l => l["Time"] as DateTime? ?? DateTime.MinValue)
                                               .Select(l => new { LineType = Convert.ToByte(l["TranscriptLineTypeID"]), RealTime = l["Time"] as DateTime? ?? DateTime.MinValue, MediaPosition = l["MediaPosition"] as decimal?, OriginalMediaPosition = l["OriginalMediaPosition"] as decimal?, Text = l["Text"] as string }).ToList();
            decimal? reached = IsRecordingMedia(media) ? (decimal)(now - (DateTime)media["Started"]).TotalSeconds : (decimal?)null;
            if (reached != null) lines.Add(new { LineType = (byte)TranscriptLineType.Time, RealTime = now, MediaPosition = reached, OriginalMediaPosition = reached, Text = (string)null });
            return new { ID = Convert.ToInt64(transcript["TranscriptID"]), MeetingOrEvent = MeetingOrEvent(media), Lines = lines, Updated = reached != null ? now : transcript["Updated"] as DateTime? ?? DateTime.MinValue, Published = transcript["Published"] as DateTime? ?? DateTime.MinValue };
        }

        /// <summary>The file the media record keeps (MediaURL), as a URL of the type given; none when it keeps none.</summary>
        private static object[] MediaUrls(DataRow media, MinuteTraqMisc.Enums.MediaURLType type)
        {
            string sUrl = media["MediaURL"] as string;
            if (string.IsNullOrEmpty(sUrl)) return new object[0];
            return new object[] { new { MediaID = Convert.ToInt32(media["MediaID"]), URL = sUrl, Format = media["FileFormat"] as string ?? "", Quality = 1, URLType = (int)type } };
        }

        /// <summary>The media records of the filter (taken in its DateRange, of its MediaStatus, meetings and encoder), newest first.</summary>
        private static object MediaList(DB_1_0 db, JObject filter)
        {
            DateTime? dFrom = (DateTime?)filter["DateRange"]?["StartDate"], dTo = (DateTime?)filter["DateRange"]?["EndDate"];
            int? iStatus = (int?)filter["MediaStatus"], iEncoder = (int?)filter["EncoderID"];
            var meetings = new HashSet<long>((filter["MeetingIDs"] as JArray ?? new JArray()).Select(i => (long)i));
            Func<DataRow, DateTime> taken = m => (DateTime)(m["Started"] == DBNull.Value ? m["Created"] : m["Started"]);
            return Rows(db.Media).Where(m => (dFrom == null || taken(m) >= dFrom) && (dTo == null || taken(m) < dTo) &&
                                             (iStatus == null || Convert.ToInt32(m["MediaStatusID"]) == iStatus) &&
                                             (meetings.Count == 0 || (m["MeetingID"] != DBNull.Value && meetings.Contains(Convert.ToInt64(m["MeetingID"])))) &&
                                             (iEncoder == null || (m["MediaEncoderID"] != DBNull.Value && Convert.ToInt32(m["MediaEncoderID"]) == iEncoder)))
                                 .OrderByDescending(taken).Select(m =>
                                 {
                                     DataRow meeting = m["MeetingID"] == DBNull.Value ? null : db.Meeting.Rows.Find(m["MeetingID"]);
                                     DataRow mediaEvent = m["MediaEventID"] == DBNull.Value ? null : db.MediaEvent.Rows.Find(m["MediaEventID"]);
                                     DataRow eventType = mediaEvent == null ? null : db.MediaEventType.Rows.Find(mediaEvent["MediaEventTypeID"]);
                                     DataRow meetingType = meeting == null ? null : db.MeetingType.Rows.Find(meeting["MeetingTypeID"]);
                                     DataRow group = meeting == null || meeting["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(meeting["DepartmentID"]);
                                     return new
                                     {
                                         ID = Convert.ToInt32(m["MediaID"]),
                                         SourceFormat = m["FileFormat"] as string,
                                         MeetingOrEvent = MeetingOrEvent(m),
                                         Date = taken(m),
                                         DateFormat = eventType == null ? null : eventType["DateFormat"] as string,
                                         Type = (meetingType ?? eventType)?[meetingType != null ? "MeetingTypeName" : "MediaEventTypeName"] as string,
                                         Description = mediaEvent != null ? mediaEvent["Title"] as string : (group == null ? "" : group["DepartmentName"] + " - ") + meetingType?["MeetingTypeName"],
                                         Status = Convert.ToByte(m["MediaStatusID"]),
                                         DurationSeconds = ToIntOrZero(m["Duration"]),
                                         Preset = ToIntOrZero(m["MediaEncoderPresetID"]),
                                         Published = m["Published"] == DBNull.Value ? (DateTime?)null : (DateTime)m["Published"],
                                         StreamURLs = new object[0],
                                         DownloadURLS = new object[0],
                                         Encoder = LookupOrEmpty(m["MediaEncoderID"] == DBNull.Value ? null : db.MediaEncoder.Rows.Find(m["MediaEncoderID"]), "MediaEncoderID", "MediaEncoderName"),
                                     };
                                 }).ToList();
        }
    }
}

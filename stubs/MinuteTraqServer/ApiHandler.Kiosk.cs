// Stand-in for the MinuteTraq server: the REST routes of the speaker sign-up kiosk (020 frmEBKiosk
// through KioskPresentationService and 022's SpeakerSignupPresentationServiceRemote, signed in as the
// kiosk's EBSync account):
//   GET /api/Meeting/SpeakerSignupInfo       the meetings open for sign-up (today and later, by date) -> SpeakerSignupInfoModel[]
//   GET /api/Meeting/{id}/SpeakerSignupInfo  one meeting (404 when there is none) -> SpeakerSignupInfoModel
//   PUT /api/Meeting/SignUpToSpeak           (SpeakerSignupCreateModel) a SpeakerSignup row -> SpeakerSignupResponse
//   PUT /api/Meeting/SpeakerSignupMinutesComments (the file's bytes, x-FileFormat) -> FileToken (Uploads), which the minutes'
//       save hands on with the speaker's item (ApiHandler.StoreSpeakers keeps the file on the item)
//   GET /api/Meeting/SpeakerSignupMinutesComments/{item id}  the clerk's minutes comments on a speaker's item (x-Format)
// Each meeting comes with the items of its agenda that take sign-ups. The items a speaker names (speaker
// items: an agenda or minutes item, position, comment) are kept in a table of this server's own,
// SpeakerSignupItem (the typed DataSet has none), as are those the agenda's and minutes' saves send
// (ApiHandler.StoreSpeakers), which GET /api/Meeting/{id}/Speakers hands back.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Web;
using M2Common;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object RouteKiosk(HttpContext context, Caller c, string verb, List<string> route)
        {
            if (route.Count < 2 || !route[0].Equals("meeting", StringComparison.OrdinalIgnoreCase)) return null;
            DB_1_0 db = c.Store.Db;
            if (verb == "GET" && route.Count == 2 && route[1].Equals("SpeakerSignupInfo", StringComparison.OrdinalIgnoreCase))
            {
                return Rows(db.Meeting).Where(m => (DateTime)m["MeetingDate"] >= DateTime.Today)
                                       .OrderBy(m => (DateTime)m["MeetingDate"])
                                       .Select(m => SpeakerSignupInfo(db, m)).ToList();
            }
            int iMeeting;
            if (verb == "GET" && route.Count == 3 && route[2].Equals("SpeakerSignupInfo", StringComparison.OrdinalIgnoreCase) &&
                int.TryParse(route[1], NumberStyles.Integer, CultureInfo.InvariantCulture, out iMeeting))
            {
                return SpeakerSignupInfo(db, FindMeeting(db, iMeeting));
            }
            if (verb == "PUT" && route.Count == 2 && route[1].Equals("SignUpToSpeak", StringComparison.OrdinalIgnoreCase))
                return SignUpToSpeak(c, db, Body(context));
            if (route[1].Equals("SpeakerSignupMinutesComments", StringComparison.OrdinalIgnoreCase))
            {
                if (verb == "PUT" && route.Count == 2) return UploadFile(context);
                DataRow item = verb == "GET" && route.Count == 3 && long.TryParse(route[2], NumberStyles.Integer, CultureInfo.InvariantCulture, out long iItem) ? c.Store.Table("SpeakerSignupItem").Rows.Find(iItem) : null;
                if (item == null || item.RowState == DataRowState.Deleted || item["ClerkMinutesComments"] == DBNull.Value) throw new ApiException(404, "The speaker's item has no minutes comments.");
                return new ApiFile { Data = (byte[])item["ClerkMinutesComments"], ContentType = "application/octet-stream", Format = item["ClerkMinutesCommentsFormat"] as string };
            }
            return null;
        }

        /// <summary>The stand-in's table of speaker items, added to an agency's data set before it is read.</summary>
        internal static void AddSpeakerItemTable(DataSet db)
        {
            var t = db.Tables.Add("SpeakerSignupItem");
            t.PrimaryKey = new[] { t.Columns.Add("SpeakerSignupItemID", typeof(long)) };
            t.Columns.Add("SpeakerSignupID", typeof(int));
            t.Columns.Add("AgendaItemID", typeof(long));
            t.Columns.Add("MinutesItemID", typeof(long));
            t.Columns.Add("Comments", typeof(string));
            t.Columns.Add("SpeakerApproves", typeof(bool));
            t.Columns.Add("Requested", typeof(DateTime));
            foreach (var f in SpeakerItemPlaces) t.Columns.Add(f.Key, f.Value);
            t.Columns.Add("ClerkMinutesComments", typeof(byte[])); // the clerk's minutes comments file, its format and when it was stored
            t.Columns.Add("ClerkMinutesCommentsFormat", typeof(string));
            t.Columns.Add("ClerkMinutesCommentsUpdated", typeof(DateTime));
            t.Columns["AutofillAgenda"].DefaultValue = t.Columns["AutofillMinutes"].DefaultValue = true; // filled by default (FillItem reads an empty flag as on)
        }

        /// <summary>An item's place and time in the agenda and minutes (022's SpeakerSignupItemOutlineView), as their saves send it.</summary>
        private static readonly Dictionary<string, Type> SpeakerItemPlaces = new Dictionary<string, Type>
        {
            { "AutofillAgenda", typeof(bool) }, { "AutofillMinutes", typeof(bool) }, { "AgendaSort", typeof(short) }, { "MinutesSort", typeof(short) },
            { "StartTime", typeof(DateTime) }, { "Duration", typeof(int) }, { "MediaPosition", typeof(decimal) },
        };

        /// <summary>A new item of the speaker's, requested now.</summary>
        private static DataRow AddSpeakerItem(Caller c, DataRow speaker)
        {
            DataTable items = c.Store.Table("SpeakerSignupItem");
            DataRow r = items.NewRow();
            r["SpeakerSignupItemID"] = c.Store.NextId(items, items.PrimaryKey[0]);
            r["SpeakerSignupID"] = speaker["SpeakerSignupID"];
            r["Requested"] = DateTime.Now;
            items.Rows.Add(r);
            return r;
        }

        /// <summary>A speaker's items as 022's SpeakerSignupItemOutlineView (the item's title with its agenda or minutes item, its place and time there).</summary>
        private static object[] SpeakerItems(DB_1_0 db, DataRow speaker)
        {
            Func<DataTable, object, object> item = (t, id) =>
            {
                if (id == DBNull.Value) return null;
                DataRow r = t.Rows.Find(id);
                return new { ID = Convert.ToInt64(id), Name = r == null ? null : r["Title"] as string, NeedsToBeResolved = false };
            };
            return Rows(db.Tables["SpeakerSignupItem"]).Where(r => Equals(r["SpeakerSignupID"], speaker["SpeakerSignupID"])).Select(r => (object)new
            {
                SpeakerID = Convert.ToInt32(r["SpeakerSignupID"]),
                Details = new
                {
                    ID = Convert.ToInt64(r["SpeakerSignupItemID"]),
                    AgendaItem = item(db.AgendaItem, r["AgendaItemID"]),
                    MinutesItem = item(db.MinutesItem, r["MinutesItemID"]),
                    Comments = r["Comments"] as string,
                    SpeakerApproves = r["SpeakerApproves"] as bool?,
                    Requested = (DateTime)r["Requested"],
                },
                AutofillAgenda = r["AutofillAgenda"] as bool?,
                AutofillMinutes = r["AutofillMinutes"] as bool?,
                AgendaSort = r["AgendaSort"] as short?,
                MinutesSort = r["MinutesSort"] as short?,
                StartTime = r["StartTime"] as DateTime?,
                Duration = r["Duration"] as int?,
                MediaPosition = r["MediaPosition"] as decimal?,
                // the stored file by the item's ID (021 FileToken, File; 022 DownloadClerkMinutesCommentsFile)
                ClerkMinutesCommentsFile = r["ClerkMinutesComments"] == DBNull.Value ? null : new { Value = r["SpeakerSignupItemID"].ToString(), TokenType = (int)MinuteTraqMisc.Enums.FileTokenType.File, Format = r["ClerkMinutesCommentsFormat"] as string, DataFileType = (int)MinuteTraqMisc.Enums.DataFileType.SpeakerSignupItemMinutesComments, Updated = r["ClerkMinutesCommentsUpdated"] as DateTime? },
            }).ToArray();
        }

        private static DataRow FindMeeting(DB_1_0 db, long meetingId)
        {
            DataRow m = db.Meeting.Rows.Find((int)meetingId);
            if (m == null || m.RowState == DataRowState.Deleted) throw new ApiException(404, "The meeting " + meetingId + " was not found.");
            return m;
        }

        /// <summary>A meeting as 022's MeetingSummary (ID, Date, MeetingGroup, Type), with the agenda's items that take sign-ups.</summary>
        private static object SpeakerSignupInfo(DB_1_0 db, DataRow m)
        {
            return new
            {
                Meeting = new
                {
                    ID = Convert.ToInt32(m["MeetingID"]),
                    Date = (DateTime)m["MeetingDate"],
                    // a meeting with no group or type gives the empty lookup (022's MeetingSummary.GetTitle reads both names)
                    MeetingGroup = LookupOf(db, m, "DepartmentID", db.Department, "DepartmentName"),
                    Type = LookupOf(db, m, "MeetingTypeID", db.MeetingType, "MeetingTypeName"),
                },
                Items = SignupItems(db, Convert.ToInt32(m["MeetingID"])),
            };
        }

        /// <summary>
        /// The items of the meeting's agenda that take speaker sign-ups, in outline order, by 021's rule
        /// (IOutlineItemExtensions.CanSelectForSpeakerSignup): a section whose policy is sign-up on the
        /// section only, the default speaker section, and the resolutions, public hearings and
        /// communications whose nearest section with a policy takes sign-ups on its items.
        /// </summary>
        private static object[] SignupItems(DB_1_0 db, int meetingId)
        {
            var agendas = new HashSet<int>(Rows(db.Agenda).Where(a => Equals(a["MeetingID"], meetingId)).Select(a => Convert.ToInt32(a["AgendaID"])));
            var items = Rows(db.AgendaItem).Where(i => i["AgendaID"] != DBNull.Value && i["MinutesItemTypeID"] != DBNull.Value && agendas.Contains(Convert.ToInt32(i["AgendaID"]))).ToDictionary(i => Convert.ToInt64(i["AgendaItemID"]));
            Func<DataRow, DataRow> parent = i => i["ParentItemID"] != DBNull.Value && items.ContainsKey(Convert.ToInt64(i["ParentItemID"])) ? items[Convert.ToInt64(i["ParentItemID"])] : null;
            Func<DataRow, byte?> policy = i => i["SpeakerSignupPolicyID"] == DBNull.Value ? (byte?)null : Convert.ToByte(i["SpeakerSignupPolicyID"]);
            Func<DataRow, bool> takesSignups = i =>
            {
                var type = (MinutesItemType)Convert.ToInt32(i["MinutesItemTypeID"]);
                if ((type == MinutesItemType.Section || type == MinutesItemType.ConsentAgenda) && policy(i) == (byte)MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSignupOnSectionOnly) return true;
                if (true.Equals(i["IsSpeakerSignupDefault"])) return true;
                if (type != MinutesItemType.Resolution && type != MinutesItemType.PublicHearing && type != MinutesItemType.Communication) return false;
                for (DataRow p = parent(i); p != null; p = parent(p))
                    if (policy(p).HasValue) return policy(p) == (byte)MinuteTraqMisc.Enums.SpeakerSignupPolicy.AllowSignupOnItemsInSection;
                return false;
            };
            // outline order: each item's path of sort numbers from the top
            Func<DataRow, string> path = null;
            path = i => (parent(i) == null ? "" : path(parent(i)) + "/") + Convert.ToInt32(i["Sort"] == DBNull.Value ? 0 : i["Sort"]).ToString("D5", CultureInfo.InvariantCulture);
            return items.Values.Where(takesSignups).OrderBy(path, StringComparer.Ordinal).Select(i => (object)new
            {
                Item = new { ID = Convert.ToInt64(i["AgendaItemID"]), TableType = MinuteTraqMisc.Enums.M2Table.AgendaItem },
                ItemType = Convert.ToInt32(i["MinutesItemTypeID"]),
                Title = i["Title"] as string,
            }).ToArray();
        }

        /// <summary>One past the highest place under an agenda or minutes item: its sub-items' ItemNum and its speakers' places.</summary>
        private static short NextPlace(Caller c, DataTable outline, string side, long id)
        {
            var places = Rows(outline).Where(i => i["ParentItemID"] != DBNull.Value && Convert.ToInt64(i["ParentItemID"]) == id && i["ItemNum"] != DBNull.Value).Select(i => Convert.ToInt32(i["ItemNum"]))
                .Concat(Rows(c.Store.Table("SpeakerSignupItem")).Where(i => Equals(i[side + "ItemID"], id) && i[side + "Sort"] != DBNull.Value).Select(i => Convert.ToInt32(i[side + "Sort"])));
            return (short)(places.DefaultIfEmpty(0).Max() + 1);
        }

        /// <summary>A speaker signs up for a meeting: the name is required; the meeting must exist.</summary>
        private static object SignUpToSpeak(Caller c, DB_1_0 db, JObject model)
        {
            long iMeeting = LookupId(model["Meeting"]);
            if (iMeeting <= 0) throw new ApiException(400, "The sign-up names no meeting.");
            DataRow meeting = FindMeeting(db, iMeeting);
            var contact = model["ContactInfo"] as JObject;
            string sName = contact == null ? null : (string)contact["Name"];
            if (string.IsNullOrWhiteSpace(sName)) throw new ApiException(400, "The speaker's name is required.");
            var aItems = model["Items"] as JArray ?? new JArray();
            if (aItems.Any(i => LookupId(i["AgendaItem"]) <= 0 && LookupId(i["MinutesItem"]) <= 0)) throw new ApiException(400, "A speaker item names no agenda or minutes item.");
            long iUser = LookupId(contact["User"]);
            DataRow speaker = c.Store.AddRow("SpeakerSignup", r =>
            {
                r["MeetingID"] = meeting["MeetingID"];
                r["Name"] = sName;
                r["Email"] = (string)contact["Email"] ?? (object)DBNull.Value;
                r["Phone"] = (string)contact["Phone"] ?? "";
                r["Address"] = (string)contact["Address"] ?? "";
                r["UserID"] = iUser > 0 ? (object)(int)iUser : DBNull.Value;
                r["Comment"] = (string)model["Comment"] ?? (object)DBNull.Value;
                r["Created"] = DateTime.Now;
            });
            foreach (JToken item in aItems)
            {
                long iAgendaItem = LookupId(item["AgendaItem"]), iMinutesItem = LookupId(item["MinutesItem"]);
                DataRow r = AddSpeakerItem(c, speaker);
                r["AgendaItemID"] = iAgendaItem > 0 ? (object)iAgendaItem : DBNull.Value;
                r["MinutesItemID"] = iMinutesItem > 0 ? (object)iMinutesItem : DBNull.Value;
                r["Comments"] = (string)item["Comments"] ?? (object)DBNull.Value;
                r["SpeakerApproves"] = (bool?)item["SpeakerApproves"] ?? (object)DBNull.Value;
                // filled by default (AddSpeakerItemTable), an item takes its place under the item it names, as the program's autofill
                // gives an item it fills (020 ItemOrSectionSpeakerAutoFiller.SetAutofill, 021 GetNextItemNum: past the item's sub-items and speakers)
                if (iAgendaItem > 0) r["AgendaSort"] = NextPlace(c, db.AgendaItem, "Agenda", iAgendaItem);
                if (iMinutesItem > 0) r["MinutesSort"] = NextPlace(c, db.MinutesItem, "Minutes", iMinutesItem);
            }
            c.Store.Save();
            return new { Success = true, Message = "Thank you, " + sName + ". You are signed up to speak." };
        }
    }
}

// Stand-in for the MinuteTraq server: the REST routes of the media-platform sync (012 MTGPTransferUtility
// through 014 MTDataClient and 022's TallerioIntegrationPresentationServiceRemote):
//   GET   /api/Internal/TallerioIntegration/Meeting/{id}   the meeting's sync model (date, meeting group,
//         type, location, and the event and clip the sync recorded; null details when none) -> MeetingSyncReadModel
//         (null for a meeting that is not there)
//   PATCH /api/Internal/TallerioIntegration/Meeting/{id}   (MeetingSyncUpdateModel) records the event and/or clip
//         (the clip's UID also while it has no ID, as the media panel's Start sends it)
//   GET   /api/Internal/TallerioIntegration/GetMeetingByRemoteEventId?id=   the sync model of the meeting whose
//         recorded event has that ID, the newest if several have (each program's platform stand-in numbers its events
//         from 1), null when none -> MeetingSyncReadModel
//   GET   /api/Internal/TallerioIntegration/GetAgendaAPI?EventUID=   the agenda items of the meeting whose recorded
//         event has that UID, each with its parent's UID (its own at the top), the meeting group's formal name and
//         the meeting's clip -> List<AgendaSyncApi>
//   GET   /api/Internal/TallerioIntegration/Agenda?AgendaID=|MeetingID=   the agenda's ID, meeting, documents
//         (full and public, when it has them) and outline (its items as a tree, with the metadata IDs that the
//         PATCH stored) -> AgendaSyncReadModel (null when none)
//   PATCH /api/Internal/TallerioIntegration/Agenda/{id}   (AgendaSyncUpdateModel) records each item's metadata ID
//   GET   /api/Internal/TallerioIntegration/Minutes?MinutesID=|MeetingID=  the same for minutes (the items'
//         media positions as their time stamps) -> MinutesSyncReadModel (null when none)
//   PATCH /api/Internal/TallerioIntegration/Minutes/{id}  (MinutesSyncUpdateModel) records each item's metadata ID
//   GET   /api/Internal/TallerioIntegration/Settings/System   the platform host, key and portal views, from the
//         agency's settings of the same names (TallerioPlatformHost, MemaPresharedKey, MemaPresharedKeyType,
//         WebPortalHomePageViewID, WebPortalMeetingListViewID) -> SystemSettingsModel
//   PATCH /api/Internal/TallerioIntegration/Settings/System   ({GPSettingName: value}) sets those agency settings
// The data set has no columns for the sync records, so they are kept beside the agency's data file,
// in <agency>.tallerio.json, by meeting ID (and the items' metadata IDs by "Agenda/{id}" and "Minutes/{id}").
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Web;
using M2Common;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object RouteTallerioIntegration(HttpContext context, Caller c, string verb, List<string> route)
        {
            if (route.Count < 3 || !route[0].Equals("internal", StringComparison.OrdinalIgnoreCase) ||
                !route[1].Equals("TallerioIntegration", StringComparison.OrdinalIgnoreCase)) return null;
            DB_1_0 db = c.Store.Db;
            string sWhat = route[2];
            int iMeeting;
            if (sWhat.Equals("Meeting", StringComparison.OrdinalIgnoreCase) && route.Count == 4 &&
                int.TryParse(route[3], NumberStyles.Integer, CultureInfo.InvariantCulture, out iMeeting))
            {
                if (verb == "GET")
                {
                    DataRow m = db.Meeting.Rows.Find(iMeeting);
                    return m == null || m.RowState == DataRowState.Deleted ? JValue.CreateNull() : MeetingSync(db, SyncRecord(c, iMeeting), m);
                }
                if (verb == "PATCH") return UpdateMeetingSync(c, db, iMeeting, Body(context));
            }
            var q = context.Request.QueryString;
            if (verb == "GET" && route.Count == 3 && sWhat.Equals("GetMeetingByRemoteEventId", StringComparison.OrdinalIgnoreCase))
            {
                JProperty hit = TallerioSyncRecords(c).Properties().LastOrDefault(p => (string)p.Value["Event"]?["GPRemoteID"] == q["id"]);
                DataRow m = hit == null ? null : db.Meeting.Rows.Find(int.Parse(hit.Name, CultureInfo.InvariantCulture));
                return m == null || m.RowState == DataRowState.Deleted ? JValue.CreateNull() : MeetingSync(db, (JObject)hit.Value, m);
            }
            if (verb == "GET" && route.Count == 3 && sWhat.Equals("GetAgendaAPI", StringComparison.OrdinalIgnoreCase))
                return AgendaSyncApi(c, db, q["EventUID"]);
            bool fAgenda = sWhat.Equals("Agenda", StringComparison.OrdinalIgnoreCase);
            if (fAgenda || sWhat.Equals("Minutes", StringComparison.OrdinalIgnoreCase))
            {
                string sTable = fAgenda ? "Agenda" : "Minutes";
                if (verb == "GET" && route.Count == 3) return DocumentSync(context, c, db, sTable);
                int iRecord;
                if (verb == "PATCH" && route.Count == 4 && int.TryParse(route[3], NumberStyles.Integer, CultureInfo.InvariantCulture, out iRecord))
                    return UpdateItemSync(context, c, db, sTable, iRecord);
            }
            if (verb == "GET" && route.Count == 4 && sWhat.Equals("Settings", StringComparison.OrdinalIgnoreCase) &&
                route[3].Equals("System", StringComparison.OrdinalIgnoreCase))
            {
                var s = Settings(db);
                Func<string, string> get = n => { string v; return s.TryGetValue(n, out v) ? v : null; };
                Func<string, long> id = n => { long v; return long.TryParse(get(n), NumberStyles.Integer, CultureInfo.InvariantCulture, out v) ? v : 0; };
                return new
                {
                    TallerioPlatformHost = get("TallerioPlatformHost"),
                    MemaPresharedKey = get("MemaPresharedKey"),
                    MemaPresharedKeyType = get("MemaPresharedKeyType"),
                    WebPortalHomePageViewID = id("WebPortalHomePageViewID"),
                    WebPortalMeetingListViewID = id("WebPortalMeetingListViewID"),
                };
            }
            if (verb == "PATCH" && route.Count == 4 && sWhat.Equals("Settings", StringComparison.OrdinalIgnoreCase) &&
                route[3].Equals("System", StringComparison.OrdinalIgnoreCase))
            {
                foreach (var p in Body(context).Properties())
                {
                    string sName = p.Name;
                    DataRow r = Rows(db.ServiceSetting).FirstOrDefault(x => (string)x["SettingName"] == sName) ??
                                c.Store.AddRow("ServiceSetting", x => x["SettingName"] = sName);
                    r["SettingValue"] = (string)p.Value ?? (object)DBNull.Value;
                }
                c.Store.Save();
                return new object();
            }
            return null;
        }

        private static DataRow FindMeeting(DB_1_0 db, int meetingId)
        {
            DataRow r = db.Meeting.Rows.Find(meetingId);
            if (r == null || r.RowState == DataRowState.Deleted) throw new ApiException(404, "The meeting " + meetingId + " was not found.");
            return r;
        }

        private static object MeetingSync(DB_1_0 db, JObject rec, DataRow m)
        {
            DataRow dept = m["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(m["DepartmentID"]);
            DataRow type = m["MeetingTypeID"] == DBNull.Value ? null : db.MeetingType.Rows.Find(m["MeetingTypeID"]);
            DataRow loc = m["MeetingLocationID"] == DBNull.Value ? null : db.MeetingLocation.Rows.Find(m["MeetingLocationID"]);
            Func<string, object> at = col => loc == null ? null : loc[col] as string;
            Func<string, JObject> details = key => rec[key] as JObject;
            return new
            {
                MeetingID = Convert.ToInt32(m["MeetingID"]),
                MeetingDate = (DateTime)m["MeetingDate"],
                MeetingGroupFormalName = dept == null ? null : dept["DepartmentFormalName"] as string,
                MeetingType = type == null ? null : type["MeetingTypeName"] as string,
                MeetingLocationStreet1 = at("Address1"),
                MeetingLocationStreet2 = at("Address2"),
                MeetingLocationCity = at("AddressCity"),
                MeetingLocationState = at("AddressState"),
                MeetingLocationZip = at("AddressPostal"),
                EventSyncDetails = details("Event"),
                ClipSyncDetails = details("Clip"),
            };
        }

        /// <summary>
        /// Records the event and the clip that the update names (a remote ID of 0 leaves that one as it was, but for
        /// the clip UID the panel's Start sends before the clip has an ID).
        /// </summary>
        private static object UpdateMeetingSync(Caller c, DB_1_0 db, int meetingId, JObject model)
        {
            FindMeeting(db, meetingId);
            JObject all = TallerioSyncRecords(c);
            string sKey = meetingId.ToString(CultureInfo.InvariantCulture);
            JObject rec = all[sKey] as JObject ?? new JObject();
            Action<string, long, string, string> set = (key, remoteId, field, value) =>
            {
                if (remoteId == 0 && value == null) return;
                var d = rec[key] as JObject;
                if (d == null || (remoteId != 0 && (long)d["GPRemoteID"] != remoteId))
                    d = new JObject { ["GPRemoteID"] = remoteId, ["Created"] = DateTime.Now, ["CreatedUserID"] = c.UserID };
                d["Updated"] = DateTime.Now;
                d["UpdatedUserID"] = c.UserID;
                if (value != null) d[field] = value;
                rec[key] = d;
            };
            set("Event", (long?)model["GPEventRemoteID"] ?? 0, "GUID", (string)model["GUID"]);
            set("Clip", (long?)model["GPClipRemoteID"] ?? 0, "RemoteClipUId", (string)model["RemoteClipUId"]);
            all[sKey] = rec;
            File.WriteAllText(TallerioSyncPath(c), all.ToString());
            return new object();
        }

        /// <summary>
        /// The agenda items of the meeting whose event the panel's Start recorded under <paramref name="eventUid"/>
        /// (none when no meeting or agenda), each with its parent's UID (its own at the top) and the meeting's clip.
        /// </summary>
        private static object AgendaSyncApi(Caller c, DB_1_0 db, string eventUid)
        {
            JProperty hit = TallerioSyncRecords(c).Properties().FirstOrDefault(p => eventUid != null && (string)p.Value["Event"]?["GUID"] == eventUid);
            DataRow a = hit == null ? null : Rows(db.Agenda).FirstOrDefault(r => Convert.ToString(r["MeetingID"], CultureInfo.InvariantCulture) == hit.Name);
            if (a == null) return new object[0];
            DataRow m = db.Meeting.Rows.Find(a["MeetingID"]);
            DataRow dept = m["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(m["DepartmentID"]);
            var items = Rows(db.AgendaItem).Where(r => r["AgendaID"].Equals(a["AgendaID"])).ToList();
            return items.Select(r => new
            {
                AgendaItemID = Convert.ToInt32(r["AgendaItemID"]),
                Title = r["Title"] as string,
                Updated = ((DateTime)a["Updated"]).ToString("s", CultureInfo.InvariantCulture),
                AgendaItemUID = r["AgendaItemUID"] as string,
                ParentAgendaItemUID = (items.FirstOrDefault(p => p["AgendaItemID"].Equals(r["ParentItemID"])) ?? r)["AgendaItemUID"] as string,
                MeetingGroupFormalName = dept == null ? null : dept["DepartmentFormalName"] as string,
                ClipSyncDetailsAPI = hit.Value["Clip"],
            }).ToList();
        }

        /// <summary>The agenda's or the minutes' sync model: <paramref name="table"/> is Agenda or Minutes.</summary>
        private static object DocumentSync(HttpContext context, Caller c, DB_1_0 db, string table)
        {
            var q = context.Request.QueryString;
            int iRecord, iMeeting;
            int.TryParse(q[table + "ID"], NumberStyles.Integer, CultureInfo.InvariantCulture, out iRecord);
            int.TryParse(q["MeetingID"], NumberStyles.Integer, CultureInfo.InvariantCulture, out iMeeting);
            DataRow a = Rows(db.Tables[table]).FirstOrDefault(r => iRecord > 0 ? Convert.ToInt32(r[table + "ID"]) == iRecord : Convert.ToInt32(r["MeetingID"]) == iMeeting);
            if (a == null) return JValue.CreateNull(); // as for an agenda or minutes not published: the sync skips it
            string sTerm = table == "Agenda" ? "" : " Minutes";
            Func<string, string, object> doc = (suffix, term) => a["FileData" + suffix] == DBNull.Value ? null : new
            {
                Term = term + sTerm,
                FileFormat = a["FileFormat" + suffix] as string,
                FileUpdated = a["FileUpdated" + suffix] == DBNull.Value ? DateTime.MinValue : (DateTime)a["FileUpdated" + suffix],
            };
            int id = Convert.ToInt32(a[table + "ID"]);
            // the outline numbers are M2Common's, which read the record's format and the items' places from an M2Common.DB
            var copy = new DB { EnforceConstraints = false };
            copy.Merge(new[] { a });
            copy.Merge(Rows(db.Tables[table + "Item"]).Where(r => Convert.ToInt32(r[table + "ID"]) == id).ToArray());
            var items = copy.Tables[table + "Item"].Rows.Cast<DataRow>().ToList();
            JObject metadataIDs = TallerioSyncRecords(c)[table + "/" + id] as JObject ?? new JObject();
            return new JObject
            {
                [table + "ID"] = id,
                ["MeetingID"] = Convert.ToInt32(a["MeetingID"]),
                ["FullDocumentDetails"] = JToken.FromObject(doc("", "Full") ?? (object)JValue.CreateNull()),
                ["PublicDocumentDetails"] = JToken.FromObject(doc("Public", "Public") ?? (object)JValue.CreateNull()),
                ["Outline"] = Outline(table + "Item", items, DBNull.Value, metadataIDs),
            };
        }

        /// <summary>The items under <paramref name="parent"/> (DBNull: the top ones) in their order, each with its children.</summary>
        private static JArray Outline(string itemTable, List<DataRow> items, object parent, JObject metadataIDs)
        {
            string sID = itemTable + "ID";
            var level = new JArray();
            foreach (DataRow r in items.Where(r => r["ParentItemID"].Equals(parent)).OrderBy(r => r["Sort"] == DBNull.Value ? 0 : Convert.ToInt32(r["Sort"])))
            {
                string sKey = Convert.ToString(r[sID], CultureInfo.InvariantCulture);
                var item = new JObject
                {
                    [sID] = Convert.ToInt64(r[sID]),
                    ["MetadataID"] = (long?)metadataIDs[sKey] ?? 0,
                    ["Name"] = r["Title"] as string,
                    ["ItemNumWithSeparator"] = OutlineUtil.GetOutlineNumWithSeparator(r),
                    ["OrderID"] = r["Sort"] == DBNull.Value ? 0 : Convert.ToInt32(r["Sort"]),
                    ["Children"] = Outline(itemTable, items, r[sID], metadataIDs),
                };
                if (itemTable == "AgendaItem") item["AgendaItemUID"] = r["AgendaItemUID"] as string;
                else if (r["MediaPosition"] != DBNull.Value) item["TimeStampSeconds"] = (long)Convert.ToDecimal(r["MediaPosition"]);
                level.Add(item);
            }
            return level;
        }

        /// <summary>Records the metadata ID of each item that the update pairs (the agenda's or the minutes' earlier pairs are replaced).</summary>
        private static object UpdateItemSync(HttpContext context, Caller c, DB_1_0 db, string table, int id)
        {
            DataRow a = db.Tables[table].Rows.Find(id);
            if (a == null || a.RowState == DataRowState.Deleted) throw new ApiException(404, "The " + table.ToLowerInvariant() + " " + id + " was not found.");
            var pairs = new JObject();
            foreach (JToken p in Body(context)[table + "Items"] as JArray ?? new JArray())
                pairs[Convert.ToString((long)p[table + "ItemID"], CultureInfo.InvariantCulture)] = (long)p["RemoteMetadataID"];
            JObject all = TallerioSyncRecords(c);
            all[table + "/" + id] = pairs;
            File.WriteAllText(TallerioSyncPath(c), all.ToString());
            return new object();
        }

        private static JObject SyncRecord(Caller c, int meetingId)
        {
            return TallerioSyncRecords(c)[meetingId.ToString(CultureInfo.InvariantCulture)] as JObject ?? new JObject();
        }

        private static JObject TallerioSyncRecords(Caller c)
        {
            string sPath = TallerioSyncPath(c);
            return File.Exists(sPath) ? JObject.Parse(File.ReadAllText(sPath)) : new JObject();
        }

        private static string TallerioSyncPath(Caller c)
        {
            return Path.Combine(Store.DataFolder, c.Store.Agency.ToLowerInvariant() + ".tallerio.json");
        }
    }
}

// Stand-in for the MinuteTraq server: the REST routes of the media encoder editor (020
// frmMediaEncoder through 022's EncoderPresentationServiceRemote, controller "Encoder"), over the
// MediaEncoder and MediaRouting rows that the SOAP operations (MediaEncoderGet, MediaRoutingGet) read:
//   GET  /api/Encoder/New?IsG1=   a new record (ID 0) with the MediaEncoder columns' defaults -> EncoderDetailModel
//   GET  /api/Encoder/{id}        one encoder with its routing (404 when there is none) -> EncoderDetailModel
//   GET  /api/Encoder             the encoders, with their device's status (ApiHandler.Recording.cs) -> EncoderSummaryView[]
//   POST /api/Encoder/            (EncoderDetailModel) adds (ID 0) or changes an encoder and its routing -> EncoderDetailModel
// The name is required and unique (400). Whether an encoder is of the second generation follows
// its version (from 8.5 on, as DBExtensions.IsOldEncoder reads it); a new record takes the first
// version of its generation. The data set has no columns for the 24x7 channel (CanStream24x7,
// ChannelName) nor the TeamViewer ID, so they are kept beside the agency's data file, in
// <agency>.encoders.json.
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
        /// <summary>
        /// RouteEncoders answers only routes that start with "encoder" and returns null for
        /// anything else. It reads the extras JSON file fresh on each call, and models are built
        /// from MediaEncoder rows plus that file's entry under the encoder ID. SaveEncoder applies
        /// one fill action either through Store.AddRow (ID 0) or to the found row. It then deletes
        /// this encoder's routing rows whose IDs the model omits, and updates or adds the rest. It
        /// writes the extras file before Store.Save and answers with the reread detail.
        /// </summary>
        private static readonly Version G2EncoderVersion = new Version(8, 5, 0, 0);

        private static object RouteEncoders(HttpContext context, Caller c, string verb, List<string> route)
        {
            if (route.Count < 1 || !route[0].Equals("encoder", StringComparison.OrdinalIgnoreCase)) return null;
            DB_1_0 db = c.Store.Db;
            string sAction = route.Count > 1 ? route[1] : "";
            int iEncoder;
            JObject extras = EncoderExtras(c);
            if (verb == "GET" && sAction == "")
                return Rows(db.MediaEncoder).OrderBy(r => (string)r["MediaEncoderName"]).Select(r => EncoderSummary(r, extras[Convert.ToString(r["MediaEncoderID"], CultureInfo.InvariantCulture)])).ToList();
            if (verb == "GET" && route.Count == 2 && sAction.Equals("New", StringComparison.OrdinalIgnoreCase))
                return NewEncoder(db, string.Equals(context.Request.QueryString["IsG1"], "True", StringComparison.OrdinalIgnoreCase));
            if (verb == "GET" && route.Count == 2 && int.TryParse(sAction, NumberStyles.Integer, CultureInfo.InvariantCulture, out iEncoder))
                return EncoderDetail(c, db, FindEncoder(db, iEncoder));
            if (verb == "POST" && sAction == "")
                return SaveEncoder(c, db, Body(context));
            return null;
        }

        private static DataRow FindEncoder(DB_1_0 db, long encoderId)
        {
            DataRow r = encoderId > short.MaxValue || encoderId < short.MinValue ? null : db.MediaEncoder.Rows.Find((short)encoderId);
            if (r == null || r.RowState == DataRowState.Deleted) throw new ApiException(404, "The media encoder " + encoderId + " was not found.");
            return r;
        }

        private static Version EncoderVersion(DataRow r)
        {
            Version v;
            return Version.TryParse(r["Version"] as string ?? "", out v) ? v : new Version(1, 0, 0, 0);
        }

        private static object VersionModel(Version v)
        {
            return new { Major = v.Major, Minor = v.Minor, Build = Math.Max(v.Build, 0), Revision = Math.Max(v.Revision, 0) };
        }

        private static object Abilities(DataRow r, JToken more)
        {
            return new
            {
                LiveStream = (bool)r["LiveStream"],
                IsEncoder = (bool)r["IsEncoder"],
                IsReplicator = (bool)r["IsReplicator"],
                IsVault = (bool)r["IsVault"],
                CanStream24x7 = more != null && ((bool?)more["CanStream24x7"] ?? false),
            };
        }

        private static object EncoderSummary(DataRow r, JToken more)
        {
            return new
            {
                ID = Convert.ToInt32(r["MediaEncoderID"]),
                Name = r["MediaEncoderName"] as string,
                Status = DeviceStatus(r).ToString(),
                Preset = ToIntOrZero(r["MediaEncoderPresetID"]),
                Abilities = Abilities(r, more),
                EncoderEventID = 0L,
                Version = EncoderVersion(r).ToString(),
            };
        }

        private static int ToIntOrZero(object value)
        {
            return value == DBNull.Value ? 0 : Convert.ToInt32(value);
        }

        /// <summary>A new encoder as the MediaEncoder columns' defaults make it, of the generation asked for.</summary>
        private static object NewEncoder(DB_1_0 db, bool isG1)
        {
            DataRow r = db.MediaEncoder.NewRow();
            r["MediaEncoderID"] = 0;
            r["MediaEncoderName"] = "";
            r["Version"] = (isG1 ? new Version(1, 0, 0, 0) : G2EncoderVersion).ToString();
            return EncoderModel(r, new DataRow[0], null);
        }

        private static object EncoderDetail(Caller c, DB_1_0 db, DataRow r)
        {
            int iEncoder = Convert.ToInt32(r["MediaEncoderID"]);
            return EncoderModel(r, Rows(db.MediaRouting).Where(m => ToIntOrZero(m["MediaEncoderID"]) == iEncoder).OrderBy(m => ToIntOrZero(m["PrioritySort"])),
                                EncoderExtras(c)[iEncoder.ToString(CultureInfo.InvariantCulture)]);
        }

        private static object EncoderModel(DataRow r, IEnumerable<DataRow> routing, JToken more)
        {
            Version v = EncoderVersion(r);
            return new
            {
                ID = ToIntOrZero(r["MediaEncoderID"]),
                Name = r["MediaEncoderName"] as string,
                NetworkInfo = new
                {
                    PublicIP = r["PublicIP"] as string,
                    LocalURI = r["LocalURI"] as string,
                    NetworkName = r["NetworkName"] as string,
                    BroadcastPort = ToIntOrZero(r["BroadcastPort"]),
                    BroadcastURL = r["BroadcastURL"] as string,
                    DirectURL = r["DirectURL"] as string,
                },
                Status = ToIntOrZero(r["Status"]),
                StatusUpdated = r["StatusUpdated"] == DBNull.Value ? DateTime.MinValue : (DateTime)r["StatusUpdated"],
                Version = VersionModel(v),
                Preset = ToIntOrZero(r["MediaEncoderPresetID"]),
                DefaultVideoDevice = r["DefaultVideoDevice"] as string,
                DefaultAudioDevice = r["DefaultAudioDevice"] as string,
                NormalizeAudio = r["NormalizeAudio"] is bool && (bool)r["NormalizeAudio"],
                AudioGainLevel = r["AudioGainLevel"] == DBNull.Value ? (decimal?)null : (decimal)r["AudioGainLevel"],
                SupportAlert = r["SupportAlert"] == DBNull.Value ? (int?)null : (int)r["SupportAlert"],
                IsG2Encoder = v >= G2EncoderVersion,
                AutoPublish = (bool)r["AutoPublish"],
                ChannelName = more == null ? null : (string)more["ChannelName"],
                Abilities = Abilities(r, more),
                Routing = routing.Select(m => new
                {
                    ID = Convert.ToInt32(m["MediaRoutingID"]),
                    EncoderID = m["MediaEncoderID"] == DBNull.Value ? (short?)null : Convert.ToInt16(m["MediaEncoderID"]),
                    MediaServerType = ToIntOrZero(m["MediaServerTypeID"]),
                    Priority = ToIntOrZero(m["PrioritySort"]),
                    Subnet = m["Subnet"] as string,
                    Mask = m["Mask"] as string,
                    MediaURL = m["MediaURL"] as string,
                    DestinationEncoder = m["DestinationEncoderID"] == DBNull.Value ? (short?)null : Convert.ToInt16(m["DestinationEncoderID"]),
                    AutoDetected = m["AutoDetected"] is bool && (bool)m["AutoDetected"],
                    Inactive = m["Inactive"] is bool && (bool)m["Inactive"],
                }).ToList(),
                Inactive = (bool)r["Inactive"],
                EncoderEventID = 0L,
                TeamViewerID = more == null ? null : (string)more["TeamViewerID"],
            };
        }

        /// <summary>
        /// Adds (ID 0) or changes an encoder: its columns from the model, its routing replaced by the
        /// model's (rows with an ID of their own are changed, new ones added, the others removed).
        /// </summary>
        private static object SaveEncoder(Caller c, DB_1_0 db, JObject model)
        {
            string sName = ((string)model["Name"] ?? "").Trim();
            if (sName == "") throw new ApiException(400, "The media encoder's name is required.");
            int iEncoder = (int?)model["ID"] ?? 0;
            if (Rows(db.MediaEncoder).Any(r => ToIntOrZero(r["MediaEncoderID"]) != iEncoder && string.Equals((string)r["MediaEncoderName"], sName, StringComparison.OrdinalIgnoreCase)))
                throw new ApiException(400, "A media encoder named '" + sName + "' already exists.");
            var net = model["NetworkInfo"] as JObject ?? new JObject();
            var abilities = model["Abilities"] as JObject ?? new JObject();
            var version = model["Version"] as JObject;
            Action<DataRow> fill = r =>
            {
                r["MediaEncoderName"] = sName;
                r["NetworkName"] = Value((string)net["NetworkName"]);
                r["BroadcastPort"] = (int?)net["BroadcastPort"] ?? 0;
                r["BroadcastURL"] = Value((string)net["BroadcastURL"]);
                r["DirectURL"] = Value((string)net["DirectURL"]);
                r["LocalURI"] = Value((string)net["LocalURI"]);
                r["PublicIP"] = Value((string)net["PublicIP"]);
                if (version != null)
                    r["Version"] = new Version((int?)version["Major"] ?? 0, (int?)version["Minor"] ?? 0, (int?)version["Build"] ?? 0, (int?)version["Revision"] ?? 0).ToString();
                r["MediaEncoderPresetID"] = (short?)model["Preset"] ?? 0;
                r["DefaultVideoDevice"] = Value((string)model["DefaultVideoDevice"]);
                r["DefaultAudioDevice"] = Value((string)model["DefaultAudioDevice"]);
                r["NormalizeAudio"] = (bool?)model["NormalizeAudio"] ?? false;
                r["AudioGainLevel"] = (object)(decimal?)model["AudioGainLevel"] ?? DBNull.Value;
                r["SupportAlert"] = (object)(int?)model["SupportAlert"] ?? DBNull.Value;
                r["AutoPublish"] = (bool?)model["AutoPublish"] ?? false;
                r["LiveStream"] = (bool?)abilities["LiveStream"] ?? false;
                r["IsEncoder"] = (bool?)abilities["IsEncoder"] ?? false;
                r["IsReplicator"] = (bool?)abilities["IsReplicator"] ?? false;
                r["IsVault"] = (bool?)abilities["IsVault"] ?? false;
                r["Inactive"] = (bool?)model["Inactive"] ?? false;
            };
            DataRow encoder;
            if (iEncoder == 0)
            {
                encoder = c.Store.AddRow("MediaEncoder", fill);
                iEncoder = Convert.ToInt32(encoder["MediaEncoderID"]);
            }
            else
            {
                encoder = FindEncoder(db, iEncoder);
                fill(encoder);
            }

            var routing = (model["Routing"] as JArray ?? new JArray()).OfType<JObject>().ToList();
            var kept = new HashSet<int>(routing.Select(m => (int?)m["ID"] ?? 0).Where(i => i > 0));
            foreach (DataRow old in Rows(db.MediaRouting).Where(m => ToIntOrZero(m["MediaEncoderID"]) == iEncoder && !kept.Contains(Convert.ToInt32(m["MediaRoutingID"]))).ToList())
                old.Delete();
            foreach (JObject m in routing)
            {
                Action<DataRow> fillRoute = r =>
                {
                    r["MediaEncoderID"] = (short)iEncoder;
                    r["MediaServerTypeID"] = (byte?)m["MediaServerType"] ?? 0;
                    r["PrioritySort"] = (byte?)m["Priority"] ?? 0;
                    r["Subnet"] = Value((string)m["Subnet"]);
                    r["Mask"] = Value((string)m["Mask"]);
                    r["MediaURL"] = Value((string)m["MediaURL"]);
                    r["DestinationEncoderID"] = (object)(short?)m["DestinationEncoder"] ?? DBNull.Value;
                    r["AutoDetected"] = (bool?)m["AutoDetected"] ?? false;
                    r["Inactive"] = (bool?)m["Inactive"] ?? false;
                };
                int iRoute = (int?)m["ID"] ?? 0;
                DataRow route = iRoute > 0 ? db.MediaRouting.Rows.Find(iRoute) : null;
                if (route != null && route.RowState != DataRowState.Deleted && ToIntOrZero(route["MediaEncoderID"]) == iEncoder) fillRoute(route);
                else c.Store.AddRow("MediaRouting", fillRoute);
            }

            JObject extras = EncoderExtras(c);
            extras[iEncoder.ToString(CultureInfo.InvariantCulture)] = new JObject
            {
                ["CanStream24x7"] = (bool?)abilities["CanStream24x7"] ?? false,
                ["ChannelName"] = (string)model["ChannelName"],
                ["TeamViewerID"] = (string)model["TeamViewerID"],
            };
            File.WriteAllText(EncoderExtrasPath(c), extras.ToString());
            c.Store.Save();
            return EncoderDetail(c, db, encoder);
        }

        private static object Value(string text)
        {
            return string.IsNullOrEmpty(text) ? (object)DBNull.Value : text;
        }

        /// <summary>The encoders' 24x7 channel and TeamViewer ID, by encoder ID.</summary>
        private static JObject EncoderExtras(Caller c)
        {
            string sPath = EncoderExtrasPath(c);
            return File.Exists(sPath) ? JObject.Parse(File.ReadAllText(sPath)) : new JObject();
        }

        private static string EncoderExtrasPath(Caller c)
        {
            return Path.Combine(Store.DataFolder, c.Store.Agency.ToLowerInvariant() + ".encoders.json");
        }
    }
}

// Stand-in for the MinuteTraq server: the REST routes /api/{controller}/{action} that the program
// calls on its start path, the minutes form's speaker list, the kiosk's agency logo and address,
// and the Tallerio sync logs (022 ElteVia remote clients), over the same data as the SOAP service.
// JSON in and out (Newtonsoft, property names as the models write them). Callers are checked with
// the same Authorization header; errors answer {"Model": {"Message": ...}}. Routes not listed
// answer 404.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Web;
using System.Web.Services.Protocols;
using M2Common;
using Newtonsoft.Json;

namespace MinuteTraqServer
{
    /// <summary>Hands the requests under /api/ to the ApiHandler (and a file download, /Citizens/FileOpen.aspx, to Data_1_0.FileOpen).</summary>
    public class ApiModule : IHttpModule
    {
        public void Init(HttpApplication app)
        {
            app.BeginRequest += (sender, e) =>
            {
                var a = (HttpApplication)sender;
                if (a.Context.Request.Path.Equals("/Citizens/FileOpen.aspx", StringComparison.OrdinalIgnoreCase))
                {
                    Data_1_0.FileOpen(a.Context);
                    a.CompleteRequest();
                    return;
                }
                if (ApiHandler.ESignatureService(a.Context)) { a.CompleteRequest(); return; }
                if (CaptionsService.Handle(a.Context)) { a.CompleteRequest(); return; }
                if (!a.Context.Request.Path.StartsWith("/api/", StringComparison.OrdinalIgnoreCase)) return;
                new ApiHandler().ProcessRequest(a.Context);
                a.CompleteRequest();
            };
        }

        public void Dispose() { }
    }

    public partial class ApiHandler : IHttpHandler
    {
        public bool IsReusable { get { return true; } }

        private class ApiException : Exception
        {
            public readonly int Status;
            public ApiException(int status, string message) : base(message) { Status = status; }
        }

        public void ProcessRequest(HttpContext context)
        {
            object result;
            int iStatus = 200;
            try
            {
                Caller c;
                try
                {
                    c = Caller.Authenticate(context);
                    // the kiosk's system accounts (EBSync) call the REST routes without connecting
                    if (c.UserTypeID != (byte)LM.Auth.Models.UserType.EBSync) c.RequireConnection();
                }
                catch (SoapException ex)
                {
                    throw new ApiException(401, ex.Message);
                }
                context.Items[ConnectionHeaderModule.ItemKey] = c.ConnectionID;
                string[] path = context.Request.Path.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries);
                // path[0] is "api"; "v1/{agency}/..." routes name the agency again
                var route = path.Skip(1).ToList();
                if (route.Count >= 2 && route[0].Equals("v1", StringComparison.OrdinalIgnoreCase)) route = route.Skip(2).ToList();
                lock (c.Store.Lock) result = Route(context, c, context.Request.HttpMethod.ToUpperInvariant(), route);
            }
            catch (ApiException ex)
            {
                iStatus = ex.Status;
                result = new { Model = new { Message = ex.Message } };
            }
            catch (Exception ex)
            {
                iStatus = 500;
                result = new { Model = new { Message = ex.Message } };
            }
            context.Response.StatusCode = iStatus;
            var file = result as ApiFile;
            if (file != null)
            {
                context.Response.ContentType = file.ContentType;
                if (file.Format != null) context.Response.AddHeader("x-Format", file.Format); // the extension a download takes (022 DoGetFile)
                context.Response.BinaryWrite(file.Data);
                return;
            }
            context.Response.ContentType = "application/json";
            context.Response.Write(JsonConvert.SerializeObject(result));
        }

        /// <summary>An answer that is a file rather than JSON.</summary>
        private class ApiFile
        {
            public byte[] Data;
            public string ContentType;
            public string Format;
        }

        private static object Route(HttpContext context, Caller c, string verb, List<string> route)
        {
            string sController = route.Count > 0 ? route[0].ToLowerInvariant() : "";
            string sAction = route.Count > 1 ? route[1] : "";
            DB_1_0 db = c.Store.Db;
            if (verb == "GET" && sController == "agency")
            {
                switch (sAction.ToLowerInvariant())
                {
                    case "startupdata": return StartupData(context, db);
                    case "logo": return Logo(db);
                    case "agencyinfo": return AgencyInfo(db);
                    case "globalsettings": return new { AllSettings = WithESignatureService(Settings(db), context) };
                    case "":
                        string sText = context.Request.QueryString["Text"] ?? "";
                        return Rows(db.Agency).Where(a => ((a["AgencyName"] as string) ?? "").IndexOf(sText, StringComparison.OrdinalIgnoreCase) >= 0 ||
                                                          ((a["FormalName"] as string) ?? "").IndexOf(sText, StringComparison.OrdinalIgnoreCase) >= 0)
                                              .Select(a => AgencyView(context, a)).ToArray();
                }
            }
            if (verb == "GET" && sController == "department")
            {
                switch (sAction.ToLowerInvariant())
                {
                    case "lookups":
                        return Rows(db.Department).Where(d => !(bool)d["Inactive"]).Select(d => DepartmentLookup(d)).ToList();
                    case "lookupswithmeetings":
                        var withMeetings = new HashSet<int>(Rows(db.Meeting).Where(m => m["DepartmentID"] != DBNull.Value).Select(m => Convert.ToInt32(m["DepartmentID"])));
                        return Rows(db.Department).Where(d => withMeetings.Contains(Convert.ToInt32(d["DepartmentID"])))
                                                  .Select(d => new { ID = Convert.ToInt64(d["DepartmentID"]), Name = (string)d["DepartmentName"], NeedsToBeResolved = false }).ToList();
                }
            }
            if (sController == "meetingdoctype") return MeetingDocType(context, c, db, verb, sAction);
            if (verb == "POST" && sController == "meetingdoc" && sAction.Equals("ReformatNumbers", StringComparison.OrdinalIgnoreCase)) return ReformatNumbers(context, c, db);
            if (verb == "GET" && sController == "internal" && sAction.Equals("TallerioIntegration", StringComparison.OrdinalIgnoreCase) &&
                route.Count == 3 && route[2].Equals("SyncHistory", StringComparison.OrdinalIgnoreCase))
                return SyncHistory(context, db);
            if (verb == "GET" && sController == "meeting" && sAction == "")
                return MeetingList(context, db);
            if (verb == "GET" && sController == "meeting" && route.Count == 3 && route[2].Equals("Speakers", StringComparison.OrdinalIgnoreCase))
                return Speakers(db, int.Parse(sAction, CultureInfo.InvariantCulture));
            if (verb == "POST" && sController == "meeting" && sAction.Equals("Speakers", StringComparison.OrdinalIgnoreCase))
                return SaveSpeakers(context, c, db);
            object more = RouteImports(context, c, verb, route) ?? RouteKiosk(context, c, verb, route) ?? RouteLegislativeFile(context, c, verb, route) ?? RouteAttachmentESignature(context, c, verb, route) ?? RouteEncoders(context, c, verb, route) ?? RouteRecording(context, c, verb, route) ?? RouteTallerioIntegration(context, c, verb, route) ?? RouteMedia(context, c, verb, route);
            if (more != null) return more;
            throw new ApiException(404, verb + " " + context.Request.Path + " is not supported by the stand-in MinuteTraq server.");
        }

        private static IEnumerable<DataRow> Rows(DataTable t)
        {
            return t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted);
        }

        /// <summary>
        /// The e-signature service the program signs with: unless the service settings name one,
        /// this server's own /esignature routes (version 1).
        /// </summary>
        private static Dictionary<string, string> WithESignatureService(Dictionary<string, string> settings, HttpContext context)
        {
            if (!settings.ContainsKey("eSignatureServiceUri")) settings["eSignatureServiceUri"] = context.Request.Url.Scheme + "://" + context.Request.Url.Authority + "/esignature";
            if (!settings.ContainsKey("eSignatureServiceVersion")) settings["eSignatureServiceVersion"] = "1";
            return settings;
        }

        private static Dictionary<string, string> Settings(DB_1_0 db)
        {
            return Rows(db.ServiceSetting).ToDictionary(r => (string)r["SettingName"], r => r["SettingValue"] as string);
        }

        private static object AgencyView(HttpContext context, DataRow a)
        {
            return new
            {
                ID = Convert.ToInt32(a["AgencyID"]),
                Name = a["AgencyName"] as string,
                FormalName = a["FormalName"] as string,
                ServerURL = context.Request.Url.Authority,
                Logo = (object)null,
                TimeZone = a["TimeZoneName"] as string,
                UseTallerioStreamingEngine = false,
            };
        }

        private static object DepartmentLookup(DataRow d)
        {
            return new { ID = Convert.ToInt64(d["DepartmentID"]), Name = (string)d["DepartmentName"], NeedsToBeResolved = false, IsMeetingGroup = (bool)d["MeetingGroup"] };
        }

        private static string Setting(DB_1_0 db, string name)
        {
            DataRow r = db.AgencySetting.Rows.Find(name);
            return r == null || r.RowState == DataRowState.Deleted ? null : r["SettingValue"] as string;
        }

        /// <summary>
        /// The agency's logo: the content file of the agency logo (ContentFile.AgencyLogo, 10), else the
        /// first active content file of type Logo; 404 when there is none.
        /// </summary>
        private static object Logo(DB_1_0 db)
        {
            DataRow cf = db.ContentFile.Rows.Find((int)ContentFile.AgencyLogo);
            if (cf == null || cf.RowState == DataRowState.Deleted || cf["FileData"] == DBNull.Value)
                cf = Rows(db.ContentFile).FirstOrDefault(r => r["ContentFileTypeID"] != DBNull.Value && Convert.ToInt32(r["ContentFileTypeID"]) == (int)ContentFileType.Logo &&
                                                              !(r["Inactive"] is bool && (bool)r["Inactive"]) && r["FileData"] != DBNull.Value);
            if (cf == null) throw new ApiException(404, "The agency has no logo.");
            string sFormat = ((cf["FileFormat"] as string) ?? "").Trim().TrimStart('.').ToLowerInvariant();
            return new ApiFile { Data = (byte[])cf["FileData"], ContentType = sFormat == "jpg" || sFormat == "jpeg" ? "image/jpeg" : sFormat.Length > 0 ? "image/" + sFormat : "application/octet-stream" };
        }

        /// <summary>The agency's address and sign-up setting (the agency settings of the same names; 020's AgencySettingInfoModel).</summary>
        private static object AgencyInfo(DB_1_0 db)
        {
            DataRow agency = Rows(db.Agency).FirstOrDefault();
            bool fCommentRequired;
            bool.TryParse(Setting(db, "DefaultSpeakerSignupCommentRequired"), out fCommentRequired);
            return new
            {
                AgencyName = Setting(db, "AgencyName") ?? (agency == null ? null : (agency["FormalName"] as string) ?? (agency["AgencyName"] as string)),
                AddressLine1 = Setting(db, "AgencyAddress1"),
                AddressLine2 = Setting(db, "AgencyAddress2"),
                City = Setting(db, "AgencyAddressCity"),
                State = Setting(db, "AgencyAddressState"),
                Zip = Setting(db, "AgencyAddressPostal"),
                Phone = Setting(db, "AgencyPhone"),
                WebSite = Setting(db, "AgencyWebsite") ?? (agency == null ? null : agency["WebURL"] as string),
                DefaultSpeakerSignupCommentRequired = fCommentRequired,
            };
        }

        /// <summary>
        /// The Tallerio sync log (History rows of the record types GPEvent and GPClip, or of RecordType),
        /// newest first, created between DateFrom and DateTo, from StartingHistoryID down, 500 at a time;
        /// NextHistoryID names the next page.
        /// </summary>
        private static object SyncHistory(HttpContext context, DB_1_0 db)
        {
            var q = context.Request.QueryString;
            DateTime dFrom = string.IsNullOrEmpty(q["DateFrom"]) ? DateTime.MinValue : ParseQueryDate(q["DateFrom"]);
            DateTime dTo = string.IsNullOrEmpty(q["DateTo"]) ? DateTime.MaxValue : ParseQueryDate(q["DateTo"]);
            if (!string.IsNullOrEmpty(q["DateTo"]) && q["DateTo"].Count(ch => ch == '-') <= 2) dTo = dTo.AddDays(1).AddTicks(-1);
            long iStart = string.IsNullOrEmpty(q["StartingHistoryID"]) ? long.MaxValue : long.Parse(q["StartingHistoryID"], CultureInfo.InvariantCulture);
            int iLimit = string.IsNullOrEmpty(q["Limit"]) ? 500 : int.Parse(q["Limit"], CultureInfo.InvariantCulture);
            var types = new HashSet<int>();
            if (string.IsNullOrEmpty(q["RecordType"]))
            {
                types.Add((int)MinuteTraqMisc.Enums.RecordType.GPEvent);
                types.Add((int)MinuteTraqMisc.Enums.RecordType.GPClip);
            }
            else
            {
                MinuteTraqMisc.Enums.RecordType type;
                if (!Enum.TryParse(q["RecordType"], true, out type)) throw new ApiException(400, "RecordType '" + q["RecordType"] + "' is not understood.");
                types.Add((int)type);
            }
            var rows = Rows(db.History).Where(h => h["RecordTypeID"] != DBNull.Value && types.Contains(Convert.ToInt32(h["RecordTypeID"])) &&
                                                   Convert.ToInt64(h["HistoryID"]) <= iStart && h["Created"] != DBNull.Value &&
                                                   (DateTime)h["Created"] >= dFrom && (DateTime)h["Created"] <= dTo)
                                       .OrderByDescending(h => Convert.ToInt64(h["HistoryID"])).Take(iLimit + 1).ToList();
            return new
            {
                Logs = rows.Take(iLimit).Select(h =>
                {
                    DataRow u = h["CreatedUserID"] == DBNull.Value ? null : db.UserAccount.Rows.Find(h["CreatedUserID"]);
                    object entity = new[] { "AgendaID", "MinutesID", "TemplateID", "MediaEncoderID" }.Select(c => h[c]).FirstOrDefault(v => v != DBNull.Value);
                    return new
                    {
                        HistoryID = Convert.ToInt64(h["HistoryID"]),
                        EntityID = entity == null ? 0L : Convert.ToInt64(entity),
                        Description = ((MinuteTraqMisc.Enums.RecordType)Convert.ToByte(h["RecordTypeID"])).ToString(),
                        Log = h["Comment"] as string,
                        Created = (DateTime)h["Created"],
                        User = u == null ? null : new { ID = Convert.ToInt64(u["UserID"]), Name = (string)u["UserName"], NeedsToBeResolved = false },
                    };
                }).ToList(),
                NextHistoryID = rows.Count > iLimit ? (long?)Convert.ToInt64(rows[iLimit]["HistoryID"]) : null,
            };
        }

        /// <summary>The agency, its meeting groups and ranges, and the licence: nothing is licensed.</summary>
        private static object StartupData(HttpContext context, DB_1_0 db)
        {
            DataRow agency = Rows(db.Agency).FirstOrDefault();
            Dictionary<string, string> settings = Settings(db);
            string sMinimum;
            settings.TryGetValue("ClientMinimumVersionNum", out sMinimum);
            return new
            {
                CurrentAgency = agency == null ? null : AgencyView(context, agency),
                MeetingRanges = new[] { "All", "Recent", "Upcoming", "Past", "Specific" }.Select((n, i) => new { ID = (long)i, Name = n, NeedsToBeResolved = false }).ToList(),
                MeetingGroups = Rows(db.Department).Where(d => (bool)d["MeetingGroup"] && !(bool)d["Inactive"])
                                                   .Select(d => new { ID = Convert.ToInt64(d["DepartmentID"]), Name = (string)d["DepartmentName"], NeedsToBeResolved = false }).ToList(),
                APIVersion = new { Major = 1, Minor = 0, Build = 0, Revision = 0 },
                MinimumClientVersion = string.IsNullOrEmpty(sMinimum) ? null : sMinimum,
                Terminology = (object)null,
                LicenseInfo = new
                {
                    HasAgendasAndMinutes = false,
                    HasCivicStreaming = false,
                    HasCivicStreamingHD = false,
                    HasDigitalBoardroom = false,
                    HasESignatures = false,
                    HasBoardsAndCommissions = false,
                    EncryptedESignatureAccessToken = (string)null,
                    MeetingGroupLimit = (int?)null,
                    TallerioPlatformIntegrationEnabled = false,
                    UseTallerioStreamingEngine = false,
                },
                ProxyURL = (string)null,
            };
        }

        /// <summary>
        /// Meetings by Range (All, Recent = last 30 days, Upcoming, Past, or a range
        /// "yyyy-M-d[-H-m-s]~yyyy-M-d[-H-m-s]"; None, as the media panel asks: all) and Group (All or a
        /// department ID); each as the view given makes it, else as 022's MeetingListItemModel.
        /// </summary>
        private static object MeetingList(HttpContext context, DB_1_0 db, Func<DataRow, object> view = null)
        {
            string sRange = context.Request.QueryString["Range"] ?? "All";
            string sGroup = context.Request.QueryString["Group"] ?? "All";
            int iGroup;
            int.TryParse(sGroup, NumberStyles.Integer, CultureInfo.InvariantCulture, out iGroup);
            DateTime dFrom = DateTime.MinValue, dTo = DateTime.MaxValue;
            bool fDescending = false;
            DateTime today = DateTime.Today;
            switch (sRange.ToLowerInvariant())
            {
                case "all": case "none": break;
                case "recent": dFrom = today.AddDays(-30); dTo = today.AddDays(1); fDescending = true; break;
                case "upcoming": dFrom = today; break;
                case "past": dTo = today; fDescending = true; break;
                default:
                    string[] ends = sRange.Split('~');
                    if (ends.Length != 2) throw new ApiException(400, "Range '" + sRange + "' is not understood.");
                    dFrom = ParseQueryDate(ends[0]);
                    dTo = ParseQueryDate(ends[1]);
                    if (ends[1].Count(ch => ch == '-') <= 2) dTo = dTo.AddDays(1);
                    break;
            }
            var meetings = Rows(db.Meeting).Where(m =>
            {
                var d = (DateTime)m["MeetingDate"];
                return d >= dFrom && d < dTo && (iGroup == 0 || (m["DepartmentID"] != DBNull.Value && Convert.ToInt32(m["DepartmentID"]) == iGroup));
            });
            meetings = fDescending ? meetings.OrderByDescending(m => (DateTime)m["MeetingDate"]) : meetings.OrderBy(m => (DateTime)m["MeetingDate"]);
            if (view != null) return meetings.Take(500).Select(view).ToList();
            return meetings.Take(500).Select(m =>
            {
                DataRow dept = m["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(m["DepartmentID"]);
                DataRow type = db.MeetingType.Rows.Find(m["MeetingTypeID"]);
                DataRow loc = db.MeetingLocation.Rows.Find(m["MeetingLocationID"]);
                return new
                {
                    ID = Convert.ToInt32(m["MeetingID"]),
                    Meeting = new
                    {
                        ID = Convert.ToInt32(m["MeetingID"]),
                        Department = dept == null ? null : DepartmentLookup(dept),
                        Date = (DateTime)m["MeetingDate"],
                        Type = type == null ? null : new { ID = Convert.ToInt64(type["MeetingTypeID"]), Name = type["MeetingTypeName"] as string, NeedsToBeResolved = false },
                        Location = loc == null ? null : new { ID = Convert.ToInt64(loc["MeetingLocationID"]), Name = loc["MeetingLocationName"] as string, Address = (object)null },
                        Status = Convert.ToInt32(m["MeetingStatusID"]),
                    },
                    Agenda = (object)null,
                    Minutes = (object)null,
                    Media = (object)null,
                };
            }).ToList();
        }

        private static object MeetingLookup(DB_1_0 db, object meetingId)
        {
            DataRow m = meetingId == DBNull.Value ? null : db.Meeting.Rows.Find(meetingId);
            if (m == null) return null;
            DataRow type = db.MeetingType.Rows.Find(m["MeetingTypeID"]);
            string sName = (type == null ? "" : type["MeetingTypeName"] + " ") + ((DateTime)m["MeetingDate"]).ToString("d", CultureInfo.InvariantCulture);
            return new { ID = Convert.ToInt64(m["MeetingID"]), Name = sName, NeedsToBeResolved = false };
        }

        /// <summary>The speakers signed up for a meeting (SpeakerSignup rows, with the items they signed up for at the kiosk).</summary>
        private static object Speakers(DB_1_0 db, int meetingId)
        {
            return Rows(db.SpeakerSignup).Where(r => r["MeetingID"] != DBNull.Value && Convert.ToInt32(r["MeetingID"]) == meetingId)
                                         .Select(r => SpeakerView(db, r)).ToArray();
        }

        private static object SpeakerView(DB_1_0 db, DataRow r)
        {
            DataRow u = r["UserID"] == DBNull.Value ? null : db.UserAccount.Rows.Find(r["UserID"]);
            return new
            {
                ID = Convert.ToInt32(r["SpeakerSignupID"]),
                Meeting = MeetingLookup(db, r["MeetingID"]),
                ContactInfo = new
                {
                    Name = r["Name"] as string,
                    Email = r["Email"] as string ?? (u == null ? null : u["Email"] as string),
                    Phone = r["Phone"] as string,
                    Address = r["Address"] as string,
                    User = u == null ? null : new { ID = Convert.ToInt64(u["UserID"]), Name = (string)u["UserName"], NeedsToBeResolved = false },
                },
                Date = r["Created"] == DBNull.Value ? DateTime.MinValue : (DateTime)r["Created"],
                Comment = r["Comment"] as string,
                Items = SpeakerItems(db, r),
                Deleted = false,
                WasDeleted = false,
            };
        }

        /// <summary>
        /// Saves speakers (new when ID is 0 or less, removed when Deleted). Speaker items (agenda
        /// positions, comment files) are refused: the stand-in keeps only those of a kiosk's sign-up.
        /// </summary>
        private static object SaveSpeakers(HttpContext context, Caller c, DB_1_0 db)
        {
            string sBody;
            using (var reader = new System.IO.StreamReader(context.Request.InputStream)) sBody = reader.ReadToEnd();
            var views = Newtonsoft.Json.Linq.JArray.Parse(sBody);
            if (views.Any(v => v["Items"] is Newtonsoft.Json.Linq.JArray items && items.Count > 0))
                throw new ApiException(400, "Speaker items (agenda positions, comment files) are not kept by the stand-in MinuteTraq server.");
            var saved = StoreSpeakers(c, views, null).Select(p => p.Value).ToList();
            c.Store.Save();
            return saved.Select(r => SpeakerView(db, r)).ToList();
        }

        /// <summary>
        /// Stores speakers as 022's SpeakerSignupOutlineView has them: new when ID is 0 or less, removed with their items when
        /// Deleted, else changed; and their items (SpeakerSignupItem, by Details.ID): new when 0 or less, removed when WasDeleted.
        /// savedKey gives the key a save gave an agenda or minutes item the caller had numbered (negative). Gives each speaker's ID as sent with its row.
        /// </summary>
        internal static List<KeyValuePair<long, DataRow>> StoreSpeakers(Caller c, Newtonsoft.Json.Linq.JArray views, Func<string, long, long> savedKey)
        {
            DB_1_0 db = c.Store.Db;
            DataTable items = c.Store.Table("SpeakerSignupItem");
            var saved = new List<KeyValuePair<long, DataRow>>();
            foreach (var v in views)
            {
                int iId = (int?)v["ID"] ?? 0;
                DataRow r = iId > 0 ? db.SpeakerSignup.Rows.Find(iId) : null;
                var own = r == null ? new DataRow[0] : Rows(items).Where(i => Equals(i["SpeakerSignupID"], r["SpeakerSignupID"])).ToArray();
                if ((bool?)v["Deleted"] == true)
                {
                    if (r != null) { foreach (DataRow i in own) i.Delete(); r.Delete(); }
                    continue;
                }
                var contact = v["ContactInfo"];
                Action<DataRow> fill = row =>
                {
                    if (v["Meeting"] != null && v["Meeting"].Type == Newtonsoft.Json.Linq.JTokenType.Object) row["MeetingID"] = (int)(long)v["Meeting"]["ID"];
                    row["Name"] = (string)contact?["Name"] ?? (object)DBNull.Value;
                    row["Phone"] = (string)contact?["Phone"] ?? "";
                    row["Address"] = (string)contact?["Address"] ?? "";
                    row["Email"] = (string)contact?["Email"] ?? (object)DBNull.Value;
                    var user = contact?["User"];
                    row["UserID"] = user != null && user.Type == Newtonsoft.Json.Linq.JTokenType.Object ? (object)(int)(long)user["ID"] : DBNull.Value;
                    row["Comment"] = (string)v["Comment"] ?? (object)DBNull.Value;
                    if ((DateTime?)v["Date"] > DateTime.MinValue) row["Created"] = (DateTime)v["Date"]; // the time requested, as the list shows it
                };
                if (r == null) r = c.Store.AddRow("SpeakerSignup", row => { row["Created"] = DateTime.Now; fill(row); });
                else fill(r);
                saved.Add(new KeyValuePair<long, DataRow>(iId, r));
                foreach (var item in v["Items"] as Newtonsoft.Json.Linq.JArray ?? new Newtonsoft.Json.Linq.JArray())
                {
                    var d = item["Details"];
                    DataRow ir = own.FirstOrDefault(i => i.RowState != DataRowState.Deleted && i.RowState != DataRowState.Detached && Convert.ToInt64(i["SpeakerSignupItemID"]) == ((long?)d["ID"] ?? 0));
                    if ((bool?)item["WasDeleted"] == true) { ir?.Delete(); continue; }
                    if (ir == null) ir = AddSpeakerItem(c, r);
                    Func<string, object> outline = table =>
                    {
                        long id = LookupId(d[table]);
                        if (id < 0 && savedKey != null) id = savedKey(table, id);
                        return id > 0 ? (object)id : DBNull.Value;
                    };
                    ir["AgendaItemID"] = outline("AgendaItem");
                    ir["MinutesItemID"] = outline("MinutesItem");
                    ir["Comments"] = (string)d["Comments"] ?? (object)DBNull.Value;
                    ir["SpeakerApproves"] = (bool?)d["SpeakerApproves"] ?? (object)DBNull.Value;
                    foreach (var f in SpeakerItemPlaces) ir[f.Key] = item[f.Key] == null || item[f.Key].Type == Newtonsoft.Json.Linq.JTokenType.Null ? ir.Table.Columns[f.Key].DefaultValue : item[f.Key].ToObject(f.Value);
                    // the clerk's minutes comments: a file uploaded for the save is taken in, none clears them, the stored one (File) stays
                    var comments = item["ClerkMinutesCommentsFile"];
                    if (comments == null || comments.Type == Newtonsoft.Json.Linq.JTokenType.Null) ir["ClerkMinutesComments"] = DBNull.Value;
                    else if ((int?)comments["TokenType"] == (int)MinuteTraqMisc.Enums.FileTokenType.Uploads)
                    {
                        ir["ClerkMinutesComments"] = TakeUpload((string)comments["Value"] ?? "");
                        ir["ClerkMinutesCommentsFormat"] = (string)comments["Format"];
                        ir["ClerkMinutesCommentsUpdated"] = DateTime.Now;
                    }
                }
            }
            return saved;
        }

        private static DateTime ParseQueryDate(string s)
        {
            int[] p = s.Split('-').Select(x => int.Parse(x, CultureInfo.InvariantCulture)).ToArray();
            if (p.Length >= 6) return new DateTime(p[0], p[1], p[2], p[3], p[4], p[5], DateTimeKind.Utc).ToLocalTime();
            return new DateTime(p[0], p[1], p[2]);
        }
    }
}

// Stand-in for the MinuteTraq server: the REST routes of the legislative file types (022's
// MeetingDocTypePresentationServiceRemote, which frmLegiFileType calls): GET /api/MeetingDocType/New (a blank
// type), GET /api/MeetingDocType/{id} and POST /api/MeetingDocType (adds the type without an ID, else changes
// it), over the LegiFileType rows (the custom fields are the row's labels, a lookup field's values its
// LegiLookup rows; multi-select ones have no column and stay blank); and POST /api/MeetingDoc/ReformatNumbers
// (022's MeetingDocPresentationServiceRemote, which the editor calls after a changed format or reset policy):
// the type's numbered files numbered anew.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Web;
using M2Common;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object MeetingDocType(HttpContext context, Caller c, DB_1_0 db, string verb, string action)
        {
            if (verb == "GET" && action.Equals("New", StringComparison.OrdinalIgnoreCase))
                return MeetingDocTypeView(db, null);
            int iId;
            if (verb == "GET" && int.TryParse(action, out iId))
            {
                DataRow r = db.LegiFileType.Rows.Find(iId);
                if (r == null || r.RowState == DataRowState.Deleted) throw new ApiException(404, "There is no legislative file type " + iId + ".");
                return MeetingDocTypeView(db, r);
            }
            if (verb == "POST" && action == "")
                return SaveMeetingDocType(context, c, db);
            throw new ApiException(404, verb + " " + context.Request.Path + " is not supported by the stand-in MinuteTraq server.");
        }

        /// <summary>
        /// The files of the type (DocType) with a number: each number is packed again by the type's reset policy and
        /// written in its format and prefix (019 FormalNumber, as the program numbers a file: the sequence and the
        /// date it was numbered on are kept), unless PreviewOnly. The answer is the headers of the files whose
        /// number changes.
        /// </summary>
        private static object ReformatNumbers(HttpContext context, Caller c, DB_1_0 db)
        {
            short iType;
            if (!short.TryParse(context.Request.QueryString["DocType"], out iType) || db.LegiFileType.Rows.Find(iType) == null)
                throw new ApiException(404, "There is no legislative file type " + context.Request.QueryString["DocType"] + ".");
            bool fPreview = string.Equals(context.Request.QueryString["PreviewOnly"], "True", StringComparison.OrdinalIgnoreCase);
            int iOperatingYearMonth;
            if (!int.TryParse(Setting(db, "OperatingYearMonth"), out iOperatingYearMonth)) iOperatingYearMonth = 1; // the client's default
            JArray keys = ExternalKeys(c);
            var changed = new List<object>();
            foreach (DB_1_0.ResolutionRow r in Rows(db.Resolution).Cast<DB_1_0.ResolutionRow>().Where(r => !r.IsLegiFileTypeIDNull() && r.LegiFileTypeID == iType && !r.IsResolutionNumNull()).ToList())
            {
                var number = new FormalNumber(iOperatingYearMonth, r, default(DateTimeZ));
                long iNum = number.Value;
                string sFormatted = number.ToString();
                if (iNum == r.ResolutionNum && !r.IsResolutionNumFormattedNull() && sFormatted == r.ResolutionNumFormatted) continue;
                changed.Add(new { ID = r.ResolutionID, ExternalKey = ExternalKey(keys, "Resolution", r.ResolutionID), ShortTitle = r["ShortTitle"] as string });
                if (fPreview) continue;
                r.ResolutionNum = iNum;
                r.ResolutionNumFormatted = sFormatted;
                r["Updated"] = DateTime.Now;
                r["UpdatedUserID"] = c.UserID;
            }
            if (!fPreview && changed.Count > 0) c.Store.Save();
            return changed;
        }

        private static object LookupOf(DB_1_0 db, DataRow r, string column, DataTable table, string nameColumn)
        {
            // an empty lookup is one of ID 0 (the client reads the IDs of all of them)
            if (r == null || r[column] == DBNull.Value) return new { ID = 0L, Name = (string)null, NeedsToBeResolved = false };
            DataRow target = table.Rows.Find(r[column]);
            return new { ID = Convert.ToInt64(r[column]), Name = target == null ? null : target[nameColumn] as string, NeedsToBeResolved = target == null };
        }

        private static object MeetingDocTypeView(DB_1_0 db, DataRow r)
        {
            Func<string, bool> flag = col => r != null && r[col] is bool && (bool)r[col];
            return new
            {
                ID = r == null ? 0 : Convert.ToInt32(r["LegiFileTypeID"]),
                Name = r == null ? null : r["LegiFileTypeName"] as string,
                PluralName = r == null ? null : r["PluralName"] as string,
                MeetingGroup = LookupOf(db, r, "MeetingGroupID", db.Department, "DepartmentName"),
                Inactive = flag("Inactive"),
                DiscussionTemplate = LookupOf(db, r, "DiscussionTemplateID", db.Template, "TemplateName"),
                PrintoutTemplate = LookupOf(db, r, "PrintoutTemplateID", db.Template, "TemplateName"),
                AppendixTemplate = LookupOf(db, r, "AppendixTemplateID", db.Template, "TemplateName"),
                VotePassBasis = LookupOf(db, r, "VotePassBasisID", db.VotePassBasis, "Name"),
                NumberFormatInfo = new
                {
                    Prefix = r == null ? null : r["NumPrefix"] as string,
                    Format = r == null ? null : r["FullNumFormat"] as string,
                    // a new type starts on the first policy of the list
                    ResetPolicy = r == null ? db.FullNumResetPolicy.Rows.Cast<DataRow>().Select(p => Convert.ToInt32(p["FullNumResetPolicyID"])).DefaultIfEmpty(0).Min()
                        : r["FullNumResetPolicyID"] == DBNull.Value ? 0 : Convert.ToInt32(r["FullNumResetPolicyID"]),
                },
                CustomFields = new
                {
                    Text = CustomFields(db, r, "UserText", 2),
                    Lookup = CustomFields(db, r, "UserLookup", 4),
                    MultiSelect = CustomFields(db, r, null, 4),
                    Date = CustomFields(db, r, "UserDate", 2),
                    User = CustomFields(db, r, "UserUser", 2),
                    Department = CustomFields(db, r, "UserDept", 2),
                },
                Requirements = new
                {
                    Body = flag("RequireBody"),
                    Sponsor = flag("RequireSponsor"),
                    Project = flag("RequireProject"),
                    FunctionalCategory = flag("RequireFunctionalCategory"),
                    FinancialImpact = flag("RequireFinancialImpact"),
                },
            };
        }

        /// <summary>The custom fields of one kind (slots as the client's model has them): the row's labels, a lookup field's
        /// values the type's LegiLookup rows of its RefNum (1 to 4); no columns, blank.</summary>
        private static object[] CustomFields(DB_1_0 db, DataRow r, string prefix, int count)
        {
            return Enumerable.Range(1, count).Select(i => (object)new
            {
                ID = 0,
                Label = r == null || prefix == null ? null : r[prefix + i + "Label"] as string,
                Required = r != null && prefix != null && r[prefix + i + "Required"] is bool && (bool)r[prefix + i + "Required"],
                Inactive = false,
                LookupValues = r == null || prefix != "UserLookup" ? new object[0] : LookupRows(db, r, i)
                    .Select(l => (object)new { ID = Convert.ToInt64(l["LegiLookupID"]), Name = l["LegiLookupName"] as string, Inactive = l["Inactive"] is bool && (bool)l["Inactive"] }).ToArray(),
            }).ToArray();
        }

        private static object SaveMeetingDocType(HttpContext context, Caller c, DB_1_0 db)
        {
            string sBody;
            using (var reader = new System.IO.StreamReader(context.Request.InputStream)) sBody = reader.ReadToEnd();
            JObject m = JObject.Parse(sBody);
            string sName = ((string)m["Name"] ?? "").Trim();
            if (sName.Length == 0) throw new ApiException(400, "A legislative file type needs a name.");
            int iId = (int?)m["ID"] ?? 0;
            if (Rows(db.LegiFileType).Any(t => string.Equals(((string)t["LegiFileTypeName"] ?? "").Trim(), sName, StringComparison.OrdinalIgnoreCase) && Convert.ToInt32(t["LegiFileTypeID"]) != iId))
                throw new ApiException(400, "A legislative file type named " + sName + " already exists.");

            var ds = Store.NewSet();
            DataRow r;
            if (iId > 0)
            {
                DataRow old = db.LegiFileType.Rows.Find(iId);
                if (old == null || old.RowState == DataRowState.Deleted) throw new ApiException(404, "There is no legislative file type " + iId + ".");
                ds.LegiFileType.ImportRow(old);
                ds.AcceptChanges();
                r = ds.LegiFileType.Rows[0];
            }
            else
            {
                r = ds.LegiFileType.NewRow();
                foreach (DataColumn col in ds.LegiFileType.Columns) if (col.DataType == typeof(bool)) r[col] = false;
                r["LegiFileTypeID"] = -1; // the server's key replaces it
            }
            Func<JToken, object> id = t => t == null || t.Type == JTokenType.Null || t["ID"] == null || t["ID"].Type == JTokenType.Null || (long)t["ID"] == 0 ? (object)DBNull.Value : (object)(int)t["ID"];
            Func<JToken, object> text = t => t == null || t.Type == JTokenType.Null || ((string)t).Length == 0 ? (object)DBNull.Value : (string)t;
            r["LegiFileTypeName"] = sName;
            r["PluralName"] = text(m["PluralName"]);
            r["MeetingGroupID"] = id(m["MeetingGroup"]);
            r["Inactive"] = (bool?)m["Inactive"] ?? false;
            r["DiscussionTemplateID"] = id(m["DiscussionTemplate"]);
            r["PrintoutTemplateID"] = id(m["PrintoutTemplate"]);
            r["AppendixTemplateID"] = id(m["AppendixTemplate"]);
            r["VotePassBasisID"] = id(m["VotePassBasis"]);
            JToken num = m["NumberFormatInfo"];
            if (num != null && num.Type == JTokenType.Object)
            {
                r["NumPrefix"] = text(num["Prefix"]);
                r["FullNumFormat"] = text(num["Format"]);
                r["FullNumResetPolicyID"] = num["ResetPolicy"] == null || num["ResetPolicy"].Type == JTokenType.Null ? (object)DBNull.Value : (int)num["ResetPolicy"];
            }
            JToken req = m["Requirements"];
            if (req != null && req.Type == JTokenType.Object)
            {
                r["RequireBody"] = (bool?)req["Body"] ?? false;
                r["RequireSponsor"] = (bool?)req["Sponsor"] ?? false;
                r["RequireProject"] = (bool?)req["Project"] ?? false;
                r["RequireFunctionalCategory"] = (bool?)req["FunctionalCategory"] ?? false;
                r["RequireFinancialImpact"] = (bool?)req["FinancialImpact"] ?? false;
            }
            JToken custom = m["CustomFields"];
            if (custom != null && custom.Type == JTokenType.Object)
                foreach (var kind in new[] { new[] { "Text", "UserText" }, new[] { "Lookup", "UserLookup" }, new[] { "Date", "UserDate" }, new[] { "User", "UserUser" }, new[] { "Department", "UserDept" } })
                {
                    var fields = custom[kind[0]] as JArray;
                    for (int i = 1; r.Table.Columns.Contains(kind[1] + i + "Label"); i++)
                    {
                        JToken f = fields != null && fields.Count >= i ? fields[i - 1] : null;
                        r[kind[1] + i + "Label"] = f == null || f.Type == JTokenType.Null ? DBNull.Value : text(f["Label"]);
                        r[kind[1] + i + "Required"] = f != null && f.Type != JTokenType.Null && ((bool?)f["Required"] ?? false);
                        if (kind[0] == "Lookup" && f != null && f.Type == JTokenType.Object && f["LookupValues"] is JArray) SaveLookupValues(db, ds, r, i, (JArray)f["LookupValues"]);
                    }
                }
            if (r.RowState == DataRowState.Detached) ds.LegiFileType.Rows.Add(r);
            DB_1_0 saved = c.Store.Update(ds, c.UserID);
            return MeetingDocTypeView(db, db.LegiFileType.Rows.Find(saved.LegiFileType.Rows[0]["LegiFileTypeID"]));
        }

        /// <summary>The stored values (LegiLookup rows) of the type's lookup field refNum.</summary>
        private static IEnumerable<DataRow> LookupRows(DB_1_0 db, DataRow type, int refNum)
        {
            return Rows(db.LegiLookup).Where(l => Equals(l["LegiFileTypeID"], type["LegiFileTypeID"]) && Convert.ToInt32(l["RefNum"]) == refNum);
        }

        /// <summary>The values of the type's lookup field refNum as LegiLookup rows: one sent without an ID is added (with a
        /// key the server replaces; it follows a new type's key), one with its ID changed, a stored one not sent deleted.</summary>
        private static void SaveLookupValues(DB_1_0 db, DB_1_0 ds, DataRow type, int refNum, JArray values)
        {
            var sent = values.Select(v => (long?)v["ID"] ?? 0).ToList();
            foreach (DataRow old in LookupRows(db, type, refNum).ToList())
            {
                ds.LegiLookup.ImportRow(old);
                if (!sent.Contains(Convert.ToInt64(old["LegiLookupID"]))) ds.LegiLookup.Rows.Find(old["LegiLookupID"]).Delete();
            }
            foreach (JToken v in values)
            {
                DataRow l = ((long?)v["ID"] ?? 0) > 0 ? ds.LegiLookup.Rows.Find((long)v["ID"]) : null;
                if (l == null)
                {
                    l = ds.LegiLookup.NewRow();
                    l["LegiLookupID"] = -(ds.LegiLookup.Rows.Count + 1);
                    l["LegiFileTypeID"] = type["LegiFileTypeID"];
                    l["RefNum"] = refNum;
                    ds.LegiLookup.Rows.Add(l);
                }
                l["LegiLookupName"] = (string)v["Name"];
                l["Inactive"] = (bool?)v["Inactive"] ?? false;
            }
        }
    }
}

// Stand-in for the MinuteTraq server: the REST routes the legislative file editor (020 frmResolution) calls
// beside the SOAP operations: GET /api/CategoryWorkItem (the workflow steps of the categories, 022's
// CategoryWorkItemPresentationServiceRemote), GET /api/MeetingDoc/{id}/CustomFields and POST
// /api/MeetingDoc/CustomFields (a file's custom fields, 022's MeetingDocPresentationServiceRemote). The
// custom fields are the file's UserText/UserDate/UserUser/UserDept/UserLookup columns, defined by its type's
// labels (as GET /api/MeetingDocType gives them); multi-select ones have no column and stay blank.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Web;
using M2Common;
using M2Table = MinuteTraqMisc.Enums.M2Table;
using LegacyStuff = MinuteTraqMisc.Enums.LegacyStuff;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object RouteLegislativeFile(HttpContext context, Caller c, string verb, List<string> route)
        {
            string sController = route.Count > 0 ? route[0].ToLowerInvariant() : "";
            string sAction = route.Count > 1 ? route[1].ToLowerInvariant() : "";
            DB_1_0 db = c.Store.Db;
            if (sController == "categoryworkitem" && verb == "GET" && sAction == "")
                return Rows(db.CategoryWorkItem).Select(r => CategoryWorkItemView(db, r)).ToList();
            long iId;
            if (sController == "meetingdoc" && verb == "GET" && route.Count == 3 && route[2].Equals("CustomFields", StringComparison.OrdinalIgnoreCase) && long.TryParse(sAction, out iId))
                return CustomFieldsView(db, FindResolution(db, iId));
            if (sController == "meetingdoc" && verb == "POST" && sAction == "customfields")
                return SaveCustomFields(c, Body(context));
            return null;
        }

        private static DataRow FindResolution(DB_1_0 db, long iId)
        {
            DataRow r = db.Resolution.Rows.Find(iId);
            if (r == null || r.RowState == DataRowState.Deleted) throw new ApiException(404, "The legislative file " + iId + " was not found.");
            return r;
        }

        private static object CategoryWorkItemView(DB_1_0 db, DataRow r)
        {
            // the first filter column set names the step's filter, as CategoryWorkItemModel reads a row
            var filters = new[] { Tuple.Create("ResolutionCategoryID", M2Table.ResolutionCategory), Tuple.Create("FromDepartmentID", M2Table.Department),
                                  Tuple.Create("ProjectID", M2Table.Project), Tuple.Create("FunctionalCategoryID", M2Table.FunctionalCategory),
                                  Tuple.Create("LegiFileTypeID", M2Table.LegiFileType), Tuple.Create("LegiLookupID", M2Table.LegiLookup) };
            var filter = filters.FirstOrDefault(f => r.Table.Columns.Contains(f.Item1) && r[f.Item1] != DBNull.Value);
            DataRow dept = r["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(r["DepartmentID"]);
            return new
            {
                ID = Convert.ToInt32(r["CategoryWorkItemID"]),
                User = r["UserID"] == DBNull.Value ? null : LookupOf(db, r, "UserID", db.UserAccount, "UserName"),
                Department = dept == null ? null : new { ID = Convert.ToInt64(dept["DepartmentID"]), Name = dept["DepartmentName"] as string, NeedsToBeResolved = false, IsMeetingGroup = dept["MeetingGroup"] is bool && (bool)dept["MeetingGroup"] },
                SpecialDestination = (int)LegacyStuff.SpecialDestinationFromString(r["SpecialDestination"] as string),
                StageNum = r["StageNum"] == DBNull.Value ? 0 : Convert.ToInt32(r["StageNum"]),
                Description = r["Description"] as string,
                Instructions = r["Instructions"] as string,
                WorkItemType = r["WorkItemTypeID"] == DBNull.Value ? 0 : Convert.ToInt32(r["WorkItemTypeID"]),
                Filter = filter == null ? new { ID = 0L, TableType = 0 } : new { ID = Convert.ToInt64(r[filter.Item1]), TableType = (int)filter.Item2 },
                WasDeleted = false,
            };
        }

        // kind of custom field, its column (numbered from 1) and the label's prefix on the file type
        private static readonly string[][] CustomFieldKinds =
        {
            new[] { "Text", "UserText", "UserText" }, new[] { "Lookup", "UserLookup", "UserLookup" }, new[] { "Date", "UserDate", "UserDate" },
            new[] { "User", "UserUser", "UserUser" }, new[] { "Dept", "UserDept", "UserDept" },
        };

        private static object CustomFieldsView(DB_1_0 db, DataRow file)
        {
            DataRow type = file["LegiFileTypeID"] == DBNull.Value ? null : db.LegiFileType.Rows.Find(file["LegiFileTypeID"]);
            var view = new JObject { ["ID"] = Convert.ToInt32(file["ResolutionID"]) };
            foreach (var kind in CustomFieldKinds)
            {
                var fields = new JArray();
                for (int i = 1; file.Table.Columns.Contains(kind[1] + i); i++)
                {
                    object value = file[kind[1] + i];
                    JToken jValue;
                    if (value == DBNull.Value) jValue = JValue.CreateNull();
                    else if (kind[0] == "Text" || kind[0] == "Date") jValue = JToken.FromObject(value);
                    else if (kind[0] == "User") jValue = JObject.FromObject(LookupOf(db, file, kind[1] + i, db.UserAccount, "UserName"));
                    else if (kind[0] == "Dept") jValue = JObject.FromObject(LookupOf(db, file, kind[1] + i, db.Department, "DepartmentName"));
                    else jValue = JObject.FromObject(LookupOf(db, file, kind[1] + i, db.LegiLookup, "LegiLookupName"));
                    fields.Add(new JObject { ["Field"] = CustomFieldOf(type, kind[2] + i), ["Value"] = jValue });
                }
                view[kind[0]] = fields;
            }
            view["MultiSelect"] = new JArray(Enumerable.Range(0, 4).Select(i => new JObject { ["Field"] = CustomFieldOf(null, null), ["Value"] = JValue.CreateNull() }));
            return view;
        }

        private static JObject CustomFieldOf(DataRow type, string prefix)
        {
            bool fDefined = type != null && prefix != null && type.Table.Columns.Contains(prefix + "Label");
            return new JObject
            {
                ["ID"] = 0,
                ["Label"] = fDefined ? type[prefix + "Label"] as string : null,
                ["Required"] = fDefined && type[prefix + "Required"] is bool && (bool)type[prefix + "Required"],
                ["Inactive"] = false,
            };
        }

        private static object SaveCustomFields(Caller c, JObject model)
        {
            DataRow old = FindResolution(c.Store.Db, (long?)model["ID"] ?? 0);
            var ds = Store.NewSet();
            ds.Resolution.ImportRow(old);
            ds.AcceptChanges();
            DataRow r = ds.Resolution.Rows[0];
            foreach (var kind in CustomFieldKinds)
            {
                var fields = model[kind[0]] as JArray;
                for (int i = 1; r.Table.Columns.Contains(kind[1] + i); i++)
                {
                    JToken value = fields != null && fields.Count >= i && fields[i - 1].Type == JTokenType.Object ? fields[i - 1]["Value"] : null;
                    DataColumn col = r.Table.Columns[kind[1] + i];
                    if (value == null || value.Type == JTokenType.Null) r[col] = DBNull.Value;
                    else if (value.Type == JTokenType.Object) r[col] = LookupId(value) == 0 ? (object)DBNull.Value : Convert.ChangeType(LookupId(value), col.DataType);
                    else r[col] = value.ToObject(col.DataType);
                }
            }
            DB_1_0 saved = c.Store.Update(ds, c.UserID);
            return CustomFieldsView(c.Store.Db, FindResolution(c.Store.Db, Convert.ToInt64(saved.Resolution.Rows[0]["ResolutionID"])));
        }
    }
}

// Stand-in for the MinuteTraq server: the REST routes of imports from another system (022 ElteVia's
// MeetingDocPresentationServiceRemote and AttachmentPresentationServiceRemote, as 007
// ConstructSDKIntegration calls them): legislative files (Resolution rows) and their attachments
// made from an outside record, found again by the outside system's key. The data set has no table
// for outside keys, so they are kept beside the agency's data file, in <agency>.externalkeys.json;
// uploaded files wait in <data>/Uploads/ until an attachment takes them.
//   POST /api/MeetingDoc/       (MeetingDocCreateModel) -> MeetingDocGeneralModel
//   POST /api/MeetingDoc/List   (MeetingDocFilter: ResolutionIDs, ExternalFilter) -> MeetingDocHeader[]
//   PUT  /api/Attachment/Upload (the file's bytes, x-FileFormat) -> FileToken
//   POST /api/Attachment/       (AttachmentEditModel) -> AttachmentHeader
//   POST /api/Attachment/List   (AttachmentFilter: ExternalFilter) -> AttachmentHeader[]
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Web;
using M2Common;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object RouteImports(HttpContext context, Caller c, string verb, List<string> route)
        {
            string sController = route.Count > 0 ? route[0].ToLowerInvariant() : "";
            string sAction = route.Count > 1 ? route[1].ToLowerInvariant() : "";
            if (sController == "meetingdoc" && verb == "POST" && sAction == "") return CreateMeetingDoc(c, Body(context));
            if (sController == "meetingdoc" && verb == "POST" && sAction == "list") return MeetingDocList(c, Body(context));
            if (sController == "attachment" && verb == "PUT" && sAction == "upload") return UploadFile(context);
            if (sController == "attachment" && verb == "POST" && sAction == "") return CreateOrUpdateAttachment(c, Body(context));
            if (sController == "attachment" && verb == "POST" && sAction == "list") return AttachmentList(c, Body(context));
            return null;
        }

        private static JObject Body(HttpContext context)
        {
            string sBody;
            using (var reader = new StreamReader(context.Request.InputStream)) sBody = reader.ReadToEnd();
            return string.IsNullOrWhiteSpace(sBody) ? new JObject() : JObject.Parse(sBody);
        }

        private static long LookupId(JToken lookup)
        {
            return lookup != null && lookup.Type == JTokenType.Object ? ((long?)lookup["ID"] ?? 0) : 0;
        }

        private static object Lookup(DataRow r, string idColumn, string nameColumn)
        {
            return r == null ? null : new { ID = Convert.ToInt64(r[idColumn]), Name = r[nameColumn] as string, NeedsToBeResolved = false };
        }

        #region Outside keys

        /// <summary>The outside keys of an agency's rows: table, row, source system, record type, outside ID, title.</summary>
        private static JArray ExternalKeys(Caller c)
        {
            string sPath = ExternalKeysPath(c);
            return File.Exists(sPath) ? JArray.Parse(File.ReadAllText(sPath)) : new JArray();
        }

        private static string ExternalKeysPath(Caller c)
        {
            return Path.Combine(Store.DataFolder, c.Store.Agency.ToLowerInvariant() + ".externalkeys.json");
        }

        private static void SaveExternalKey(Caller c, string table, long rowId, JToken key)
        {
            if (key == null || key.Type != JTokenType.Object) return;
            JArray keys = ExternalKeys(c);
            foreach (JToken old in keys.Where(k => (string)k["Table"] == table && (long)k["RowID"] == rowId).ToList()) old.Remove();
            keys.Add(new JObject
            {
                ["KeyID"] = keys.Select(k => (int)k["KeyID"]).DefaultIfEmpty(0).Max() + 1,
                ["Table"] = table,
                ["RowID"] = rowId,
                ["Source"] = key["Source"],
                ["RecordType"] = key["RecordType"],
                ["ExternalID"] = key["ExternalID"],
                ["Title"] = key["Title"],
            });
            File.WriteAllText(ExternalKeysPath(c), keys.ToString(Formatting.Indented));
        }

        private static JObject ExternalKey(JArray keys, string table, long rowId)
        {
            var key = keys.OfType<JObject>().FirstOrDefault(k => (string)k["Table"] == table && (long)k["RowID"] == rowId);
            if (key == null) return null;
            return new JObject { ["KeyID"] = key["KeyID"], ["Source"] = key["Source"], ["RecordType"] = key["RecordType"], ["ExternalID"] = key["ExternalID"], ["Title"] = key["Title"] };
        }

        /// <summary>Rows of the table whose outside key fits the filter (source, record type, one of the outside IDs or key IDs).</summary>
        private static HashSet<long> RowsByExternalFilter(JArray keys, string table, JToken filter)
        {
            var ids = new HashSet<string>((filter["ExternalKeys"] as JArray ?? new JArray()).Select(k => (string)k), StringComparer.OrdinalIgnoreCase);
            var keyIds = new HashSet<int>((filter["ExternalKeyIDs"] as JArray ?? new JArray()).Select(k => (int)k));
            int iSource = (int?)filter["SourceSystem"] ?? 0;
            string sType = (string)filter["RecordType"];
            return new HashSet<long>(keys.OfType<JObject>().Where(k => (string)k["Table"] == table &&
                                                                     (iSource == 0 || (int?)k["Source"] == iSource) &&
                                                                     (string.IsNullOrEmpty(sType) || string.Equals((string)k["RecordType"], sType, StringComparison.OrdinalIgnoreCase)) &&
                                                                     (ids.Contains((string)k["ExternalID"] ?? "") || keyIds.Contains((int)k["KeyID"])))
                                                         .Select(k => (long)k["RowID"]));
        }

        #endregion

        #region Legislative files

        private static object MeetingDocGeneral(Caller c, DataRow r, JArray keys)
        {
            DB_1_0 db = c.Store.Db;
            DataRow type = r["LegiFileTypeID"] == DBNull.Value ? null : db.LegiFileType.Rows.Find(r["LegiFileTypeID"]);
            DataRow dept = r["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(r["DepartmentID"]);
            DataRow preparer = r["PreparerUserID"] == DBNull.Value ? null : db.UserAccount.Rows.Find(r["PreparerUserID"]);
            return new
            {
                ID = Convert.ToInt32(r["ResolutionID"]),
                ExternalKey = ExternalKey(keys, "Resolution", Convert.ToInt64(r["ResolutionID"])),
                ShortTitle = r["ShortTitle"] as string,
                FullTitle = r["Title"] as string,
                DocType = type == null ? null : new { ID = Convert.ToInt64(type["LegiFileTypeID"]), Name = type.Table.Columns.Contains("LegiFileTypeName") ? type["LegiFileTypeName"] as string : null, NeedsToBeResolved = false },
                Department = Lookup(dept, "DepartmentID", "DepartmentName"),
                Preparer = Lookup(preparer, "UserID", "UserName"),
                Status = Convert.ToInt32(r["ResolutionStatusID"]),
                FormalNumber = r["ResolutionNumFormatted"] as string,
            };
        }

        /// <summary>
        /// A new legislative file (draft) of the model's type, department and preparer; its title is the
        /// model's, else the outside record's title, else its outside ID. A model with an ID changes that file.
        /// </summary>
        private static object CreateMeetingDoc(Caller c, JObject model)
        {
            long iId = (long?)model["ID"] ?? 0;
            JToken key = model["ExternalKey"];
            string sShort = (string)model["ShortTitle"];
            if (string.IsNullOrWhiteSpace(sShort) && key != null && key.Type == JTokenType.Object) sShort = (string)key["Title"] ?? (string)key["ExternalID"];
            if (string.IsNullOrWhiteSpace(sShort)) throw new ApiException(400, "The legislative file needs a title.");
            Action<DataRow> fill = r =>
            {
                r["ShortTitle"] = sShort;
                r["Title"] = (string)model["FullTitle"] ?? sShort;
                if (LookupId(model["DocType"]) > 0) r["LegiFileTypeID"] = (short)LookupId(model["DocType"]);
                if (LookupId(model["Department"]) > 0) r["DepartmentID"] = (int)LookupId(model["Department"]);
                if (LookupId(model["Preparer"]) > 0) r["PreparerUserID"] = (int)LookupId(model["Preparer"]);
                if (LookupId(model["Initiator"]) > 0) r["InitiatorUserID"] = (int)LookupId(model["Initiator"]);
                int iStatus = (int?)model["Status"] ?? 0;
                r["ResolutionStatusID"] = (byte)(iStatus > 0 ? iStatus : (int)ResolutionStatus.Draft);
                r["Updated"] = DateTime.Now;
                r["UpdatedUserID"] = c.UserID;
            };
            DataRow row;
            if (iId > 0)
            {
                row = c.Store.Db.Resolution.Rows.Find(iId);
                if (row == null || row.RowState == DataRowState.Deleted) throw new ApiException(404, "The legislative file " + iId + " was not found.");
                fill(row);
            }
            else
            {
                row = c.Store.AddRow("Resolution", r => { fill(r); r["Created"] = DateTime.Now; });
            }
            c.Store.Save();
            SaveExternalKey(c, "Resolution", Convert.ToInt64(row["ResolutionID"]), key);
            return MeetingDocGeneral(c, row, ExternalKeys(c));
        }

        private static object MeetingDocList(Caller c, JObject filter)
        {
            JArray keys = ExternalKeys(c);
            IEnumerable<DataRow> rows = Rows(c.Store.Db.Resolution);
            if (filter["ResolutionIDs"] is JArray ids)
            {
                var wanted = new HashSet<long>(ids.Select(i => (long)i));
                rows = rows.Where(r => wanted.Contains(Convert.ToInt64(r["ResolutionID"])));
            }
            if (filter["ExternalFilter"] is JObject external)
            {
                HashSet<long> wanted = RowsByExternalFilter(keys, "Resolution", external);
                rows = rows.Where(r => wanted.Contains(Convert.ToInt64(r["ResolutionID"])));
            }
            int iLimit = (int?)filter["Limit"] ?? 0;
            if (iLimit > 0) rows = rows.Take(iLimit);
            return rows.Select(r => new
            {
                ID = Convert.ToInt64(r["ResolutionID"]),
                ExternalKey = ExternalKey(keys, "Resolution", Convert.ToInt64(r["ResolutionID"])),
                ShortTitle = r["ShortTitle"] as string,
            }).ToList();
        }

        #endregion

        #region Attachments

        private static string UploadFolder
        {
            get { return Path.Combine(Store.DataFolder, "Uploads"); }
        }

        /// <summary>Keeps the uploaded bytes until an attachment takes them; the token names the file.</summary>
        private static object UploadFile(HttpContext context)
        {
            string sFormat = (context.Request.Headers["x-FileFormat"] ?? "").Trim().TrimStart('.');
            string sToken = Guid.NewGuid().ToString("N");
            Directory.CreateDirectory(UploadFolder);
            using (var file = File.Create(Path.Combine(UploadFolder, sToken))) context.Request.InputStream.CopyTo(file);
            return new { Value = sToken, TokenType = (int)MinuteTraqMisc.Enums.FileTokenType.Uploads, Format = sFormat, DataFileType = 0, Updated = DateTime.Now };
        }

        /// <summary>The bytes of the uploaded file the token names, taken out of the uploads (400 when there is none).</summary>
        private static byte[] TakeUpload(string sToken)
        {
            string sPath = Path.Combine(UploadFolder, sToken);
            if (sToken.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 || !File.Exists(sPath))
                throw new ApiException(400, "The uploaded file " + sToken + " was not found (upload it again).");
            byte[] data = File.ReadAllBytes(sPath);
            File.Delete(sPath);
            return data;
        }

        /// <summary>
        /// A new attachment (a file, ID 0) of a legislative file, or a change of one: title, department and the
        /// uploaded file the token names.
        /// </summary>
        private static object CreateOrUpdateAttachment(Caller c, JObject model)
        {
            long iId = (long?)model["ID"] ?? 0;
            long iFile = LookupId(model["MeetingDocument"]);
            DB_1_0 db = c.Store.Db;
            if (iId <= 0 && iFile <= 0) throw new ApiException(400, "The attachment needs its legislative file.");
            if (iFile > 0)
            {
                DataRow file = db.Resolution.Rows.Find(iFile);
                if (file == null || file.RowState == DataRowState.Deleted) throw new ApiException(404, "The legislative file " + iFile + " was not found.");
            }
            byte[] data = null;
            string sFormat = null;
            JToken token = model["Token"];
            if (token != null && token.Type == JTokenType.Object && !string.IsNullOrEmpty((string)token["Value"]))
            {
                data = TakeUpload((string)token["Value"]);
                sFormat = (string)token["Format"];
            }
            Action<DataRow> fill = r =>
            {
                if (model["Title"] != null && model["Title"].Type != JTokenType.Null) r["Title"] = (string)model["Title"];
                if (iFile > 0) r["ResolutionID"] = iFile;
                if (LookupId(model["Department"]) > 0) r["DepartmentID"] = (int)LookupId(model["Department"]);
                if (data != null)
                {
                    r["FileData"] = data;
                    r["FileSize"] = (long)data.Length;
                    r["FileFormat"] = sFormat ?? "";
                    r["FileUpdated"] = DateTime.Now;
                }
                r["Updated"] = DateTime.Now;
                r["UpdatedUserID"] = c.UserID;
            };
            DataRow row;
            if (iId > 0)
            {
                row = db.Attachment.Rows.Find(iId);
                if (row == null || row.RowState == DataRowState.Deleted) throw new ApiException(404, "The attachment " + iId + " was not found.");
                fill(row);
            }
            else
            {
                row = c.Store.AddRow("Attachment", r =>
                {
                    r["AttachmentTypeID"] = (byte)AttachmentType.File;
                    r["AttachmentVisibilityID"] = (byte)MinuteTraqMisc.Enums.AttachmentVisibility.Public;
                    r["Sort"] = (short)(Rows(db.Attachment).Count(a => a["ResolutionID"] != DBNull.Value && Convert.ToInt64(a["ResolutionID"]) == iFile) + 1);
                    fill(r);
                    r["Created"] = DateTime.Now;
                    r["CreatedUserID"] = c.UserID;
                });
            }
            c.Store.Save();
            long iSaved = Convert.ToInt64(row["AttachmentID"]);
            SaveExternalKey(c, "Attachment", iSaved, model["ExternalKey"]);
            return new { ID = iSaved, ExternalKey = ExternalKey(ExternalKeys(c), "Attachment", iSaved) };
        }

        private static object AttachmentList(Caller c, JObject filter)
        {
            JArray keys = ExternalKeys(c);
            IEnumerable<DataRow> rows = Rows(c.Store.Db.Attachment);
            if (filter["ExternalFilter"] is JObject external)
            {
                HashSet<long> wanted = RowsByExternalFilter(keys, "Attachment", external);
                rows = rows.Where(r => wanted.Contains(Convert.ToInt64(r["AttachmentID"])));
            }
            return rows.Select(r => new { ID = Convert.ToInt64(r["AttachmentID"]), ExternalKey = ExternalKey(keys, "Attachment", Convert.ToInt64(r["AttachmentID"])) }).ToList();
        }

        #endregion
    }
}

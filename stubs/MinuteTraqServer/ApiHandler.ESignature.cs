// Stand-in for the e-signature service (022 ElteVia's ESignatureServiceRemoteClient) and for the
// MinuteTraq server's e-signature folder records of attachments (022's AttachmentPresentationServiceRemote),
// which 020 frmESignature uses to send a document for signing. The service answers under
// /esignature (the address /api/Agency/GlobalSettings names unless the service settings name another):
//   POST /esignature/api/{version}/Folder          multipart: the folder (JSON: Users, Status, Options), then the files
//                                                  (the document first) -> ESignatureResponseContainer {IsValid, Model}
//   GET  /esignature/api/{version}/Folder/{id}     -> ESignatureServiceFolder
//   PUT  /esignature/api/{version}/Folder          (UpdateStatusModel {Id, Status}) a new status; Purged removes the
//                                                  folder -> ESignatureUpdateStatusResponse
//   GET  /esignature/api/{version}/Folder/{id}/Document/{documentId}/Body   the document as it was sent
// Callers name themselves in the Authorization header ("Basic " + Base64 of "token:email:name"); the
// stand-in grants no access token (the licence holds none), so it asks only for the user's name. Nothing
// is signed: a folder keeps the status it was sent with until a status update. Folders are kept under
// <data>/ESignature/<id>/ (folder.json and the files). On the MinuteTraq routes (an open connection):
//   GET|POST|DELETE /api/Attachment/{id}/ESignatureFolder   the attachment's folder record (ESignatureFolderModel,
//                                                  null when there is none), kept as <data>/ESignature/<agency>-attachment-<id>.json
//   POST /api/Attachment/{id}/SignatureWorkItem   the signing step of a folder sent after the workflow: an eSignature
//                                                  step (ResolutionApproval) after the file's last -> ESignatureWorkItemUpdateModel
// A status update carrying WorkflowCallback/WorkflowSkipCallback headers keeps them with the folder.
// Errors answer {"Errors": [{"Property", "Message"}], "IsValid": false} (the service) or as the other routes.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Web;
using M2Common;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static readonly object ESignatureLock = new object();

        private static string ESignatureFolder
        {
            get { return Path.Combine(Store.DataFolder, "ESignature"); }
        }

        /// <summary>Serves a request of the e-signature service (a path under /esignature/); false for other paths.</summary>
        public static bool ESignatureService(HttpContext context)
        {
            if (!context.Request.Path.StartsWith("/esignature/", StringComparison.OrdinalIgnoreCase)) return false;
            object result;
            int iStatus = 200;
            try
            {
                string sUser = ESignatureCaller(context);
                // esignature/api/{version}/Folder[/{id}[/Document/{documentId}/Body]]
                string[] path = context.Request.Path.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries);
                var route = path.Skip(3).ToList();
                string verb = context.Request.HttpMethod.ToUpperInvariant();
                if (path.Length < 4 || !path[1].Equals("api", StringComparison.OrdinalIgnoreCase) || !route[0].Equals("Folder", StringComparison.OrdinalIgnoreCase))
                    throw new ApiException(404, verb + " " + context.Request.Path + " is not supported by the stand-in e-signature service.");
                lock (ESignatureLock)
                {
                    if (verb == "POST" && route.Count == 1) result = CreateSigningFolder(context, sUser);
                    else if (verb == "PUT" && route.Count == 1) result = UpdateSigningFolderStatus(Body(context));
                    else if (verb == "GET" && route.Count == 2) result = ReadSigningFolder(route[1]);
                    else if (verb == "GET" && route.Count == 5 && route[2].Equals("Document", StringComparison.OrdinalIgnoreCase) && route[4].Equals("Body", StringComparison.OrdinalIgnoreCase))
                        result = SigningDocument(route[1], route[3]);
                    else throw new ApiException(404, verb + " " + context.Request.Path + " is not supported by the stand-in e-signature service.");
                }
            }
            catch (ApiException ex)
            {
                iStatus = ex.Status;
                result = SigningError("", ex.Message);
            }
            catch (Exception ex)
            {
                iStatus = 500;
                result = SigningError("", ex.Message);
            }
            context.Response.StatusCode = iStatus;
            var file = result as ApiFile;
            if (file != null)
            {
                context.Response.ContentType = file.ContentType;
                context.Response.BinaryWrite(file.Data);
                return true;
            }
            context.Response.ContentType = "application/json";
            context.Response.Write(JsonConvert.SerializeObject(result));
            return true;
        }

        private static object SigningError(string property, string message)
        {
            return new { Errors = new[] { new { Property = property, Message = message } }, IsValid = false };
        }

        /// <summary>The caller's name from "Basic " + Base64("token:email:name"); 401 when it names nobody.</summary>
        private static string ESignatureCaller(HttpContext context)
        {
            string sHeader = context.Request.Headers["Authorization"] ?? "";
            string[] f = new string[0];
            if (sHeader.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase))
            {
                try { f = Encoding.UTF8.GetString(Convert.FromBase64String(sHeader.Substring(6).Trim())).Split(':'); }
                catch (FormatException) { }
            }
            if (f.Length < 3 || string.IsNullOrWhiteSpace(f[2])) throw new ApiException(401, "The request names no user of the e-signature service.");
            return f[2];
        }

        private static string SigningFolderPath(string id)
        {
            Guid g;
            if (!Guid.TryParse(id, out g)) throw new ApiException(404, "The folder " + id + " was not found.");
            string sPath = Path.Combine(ESignatureFolder, g.ToString("N"));
            if (!File.Exists(Path.Combine(sPath, "folder.json"))) throw new ApiException(404, "The folder " + id + " was not found.");
            return sPath;
        }

        private static JObject ReadSigningFolder(string id)
        {
            return JObject.Parse(File.ReadAllText(Path.Combine(SigningFolderPath(id), "folder.json")));
        }

        /// <summary>
        /// A new folder from the multipart request: its first part the folder (JSON), the others the
        /// files, the document first. It needs a document and recipients with a name and an e-mail address.
        /// </summary>
        private static object CreateSigningFolder(HttpContext context, string sender)
        {
            string sType = context.Request.ContentType ?? "";
            int iBoundary = sType.IndexOf("boundary=", StringComparison.OrdinalIgnoreCase);
            if (iBoundary < 0) throw new ApiException(400, "The folder must be sent as multipart/form-data.");
            string sBoundary = sType.Substring(iBoundary + "boundary=".Length).Trim().Trim('"');
            byte[] body;
            using (var ms = new MemoryStream())
            {
                context.Request.InputStream.CopyTo(ms);
                body = ms.ToArray();
            }
            var parts = MultipartParts(body, sBoundary);
            if (parts.Count == 0) throw new ApiException(400, "The request holds no folder.");
            JObject folder;
            try { folder = JObject.Parse(Encoding.UTF8.GetString(parts[0].Value)); }
            catch (JsonException ex) { throw new ApiException(400, "The folder is not understood: " + ex.Message); }
            var files = parts.Skip(1).Where(p => p.Key != null).ToList();
            if (files.Count == 0) throw new ApiException(400, "The folder holds no document to sign.");
            var users = folder["Users"] as JArray;
            if (users == null || users.Count == 0) throw new ApiException(400, "The folder has no recipients.");
            if (users.Any(u => string.IsNullOrWhiteSpace((string)u["Name"]) || string.IsNullOrWhiteSpace((string)u["Email"])))
                throw new ApiException(400, "Every recipient needs a name and an e-mail address.");

            string sId = Guid.NewGuid().ToString();
            string sPath = Path.Combine(ESignatureFolder, Guid.Parse(sId).ToString("N"));
            Directory.CreateDirectory(sPath);
            var documents = new JArray();
            for (int i = 0; i < files.Count; i++)
            {
                // the client's file name, which may be written with Windows' separators
                string sName = files[i].Key.Substring(files[i].Key.LastIndexOfAny(new[] { '/', '\\' }) + 1);
                File.WriteAllBytes(Path.Combine(sPath, (i + 1).ToString(CultureInfo.InvariantCulture) + "-" + sName), files[i].Value);
                documents.Add(new JObject { ["PropertyId"] = i + 1, ["PropertyName"] = sName, ["PropertyOrderNumber"] = i + 1 });
            }
            folder["Id"] = sId;
            folder["Documents"] = documents;
            folder["Sender"] = sender;
            folder["Created"] = DateTime.Now;
            File.WriteAllText(Path.Combine(sPath, "folder.json"), folder.ToString());
            return new { IsValid = true, Model = folder };
        }

        /// <summary>The parts of a multipart body: the file name (null for a part that is no file) and the content.</summary>
        private static List<KeyValuePair<string, byte[]>> MultipartParts(byte[] body, string boundary)
        {
            // Latin-1 keeps one character per byte, so positions in the text are positions in the body.
            Encoding latin1 = Encoding.GetEncoding(28591);
            string sBody = latin1.GetString(body);
            string sDelimiter = "--" + boundary;
            var result = new List<KeyValuePair<string, byte[]>>();
            int iStart = sBody.IndexOf(sDelimiter, StringComparison.Ordinal);
            while (iStart >= 0)
            {
                int iPart = iStart + sDelimiter.Length;
                if (string.CompareOrdinal(sBody, iPart, "--", 0, 2) == 0) break;
                int iNext = sBody.IndexOf(sDelimiter, iPart, StringComparison.Ordinal);
                if (iNext < 0) break;
                string sPart = sBody.Substring(iPart, iNext - iPart);
                // the part: a line break, its headers, an empty line, its content and the line break before the next delimiter
                sPart = sPart.StartsWith("\r\n") ? sPart.Substring(2) : sPart.TrimStart('\n');
                int iHeadersEnd = sPart.IndexOf("\r\n\r\n", StringComparison.Ordinal);
                int iSkip = 4;
                int iLf = sPart.IndexOf("\n\n", StringComparison.Ordinal);
                if (iHeadersEnd < 0 || (iLf >= 0 && iLf < iHeadersEnd)) { iHeadersEnd = iLf; iSkip = 2; }
                if (iHeadersEnd >= 0)
                {
                    string sHeaders = sPart.Substring(0, iHeadersEnd);
                    string sContent = sPart.Substring(iHeadersEnd + iSkip);
                    if (sContent.EndsWith("\r\n")) sContent = sContent.Substring(0, sContent.Length - 2);
                    else if (sContent.EndsWith("\n")) sContent = sContent.Substring(0, sContent.Length - 1);
                    string sFile = null;
                    int iFile = sHeaders.IndexOf("filename=\"", StringComparison.OrdinalIgnoreCase);
                    if (iFile >= 0)
                    {
                        int iEnd = sHeaders.IndexOf('"', iFile + 10);
                        sFile = iEnd < 0 ? sHeaders.Substring(iFile + 10) : sHeaders.Substring(iFile + 10, iEnd - iFile - 10);
                    }
                    result.Add(new KeyValuePair<string, byte[]>(sFile, latin1.GetBytes(sContent)));
                }
                iStart = iNext;
            }
            return result;
        }

        /// <summary>A folder's new status; Purged removes the folder and its files.</summary>
        private static object UpdateSigningFolderStatus(JObject model)
        {
            string sId = (string)model["Id"];
            string sPath = SigningFolderPath(sId);
            int iStatus = (int?)model["Status"] ?? 0;
            if (iStatus == (int)MinuteTraqMisc.Enums.FolderStatus.Purged)
            {
                Directory.Delete(sPath, true);
            }
            else
            {
                JObject folder = ReadSigningFolder(sId);
                folder["Status"] = iStatus;
                // a folder that waits for the workflow names the routes to report back to once signed or skipped
                if (HttpContext.Current.Request.Headers["WorkflowCallback"] != null)
                {
                    folder["WorkflowCallback"] = HttpContext.Current.Request.Headers["WorkflowCallback"];
                    folder["WorkflowSkipCallback"] = HttpContext.Current.Request.Headers["WorkflowSkipCallback"];
                }
                File.WriteAllText(Path.Combine(sPath, "folder.json"), folder.ToString());
            }
            return new { Errors = (string)null, IsValid = true, Model = new { Id = sId, Status = iStatus }, Status = ((MinuteTraqMisc.Enums.FolderStatus)iStatus).ToString() };
        }

        private static object SigningDocument(string id, string documentId)
        {
            string sPath = SigningFolderPath(id);
            string sFile = Directory.GetFiles(sPath, documentId + "-*").FirstOrDefault();
            if (sFile == null) throw new ApiException(404, "The folder has no document " + documentId + ".");
            return new ApiFile { Data = File.ReadAllBytes(sFile), ContentType = MimeMapping.GetMimeMapping(sFile) };
        }

        /// <summary>The e-signature folder record of an attachment (GET, POST, DELETE /api/Attachment/{id}/ESignatureFolder).</summary>
        private static object RouteAttachmentESignature(HttpContext context, Caller c, string verb, List<string> route)
        {
            long iAttachment;
            if (route.Count != 3 || !route[0].Equals("attachment", StringComparison.OrdinalIgnoreCase) ||
                !(route[2].Equals("ESignatureFolder", StringComparison.OrdinalIgnoreCase) || (verb == "POST" && route[2].Equals("SignatureWorkItem", StringComparison.OrdinalIgnoreCase))) ||
                !long.TryParse(route[1], NumberStyles.Integer, CultureInfo.InvariantCulture, out iAttachment)) return null;
            DataRow a = c.Store.Db.Attachment.Rows.Find((int)iAttachment);
            if (a == null || a.RowState == DataRowState.Deleted) throw new ApiException(404, "The attachment " + iAttachment + " was not found.");
            if (route[2].Equals("SignatureWorkItem", StringComparison.OrdinalIgnoreCase)) return CreateSignatureStep(c, a);
            string sPath = Path.Combine(ESignatureFolder, c.Store.Agency.ToLowerInvariant() + "-attachment-" + iAttachment.ToString(CultureInfo.InvariantCulture) + ".json");
            switch (verb)
            {
                case "GET":
                    return File.Exists(sPath) ? JToken.Parse(File.ReadAllText(sPath)) : JValue.CreateNull();
                case "POST":
                    JObject folder = Body(context);
                    folder["Attachment"] = new JObject { ["ID"] = iAttachment, ["Name"] = a["Title"] as string, ["NeedsToBeResolved"] = false };
                    Directory.CreateDirectory(ESignatureFolder);
                    File.WriteAllText(sPath, folder.ToString());
                    return folder;
                case "DELETE":
                    if (File.Exists(sPath)) File.Delete(sPath);
                    return JValue.CreateNull();
            }
            return null;
        }

        /// <summary>
        /// The signing step of an attachment sent for signing after the workflow (POST
        /// /api/Attachment/{id}/SignatureWorkItem): an eSignature step of the attachment's file after its
        /// last step, waiting (Pending). Returns the step and the stages of the file's steps by their IDs.
        /// </summary>
        private static object CreateSignatureStep(Caller c, DataRow attachment)
        {
            if (attachment["ResolutionID"] == DBNull.Value) throw new ApiException(400, "The attachment belongs to no legislative file, so it has no workflow.");
            DB_1_0 db = c.Store.Db;
            object resolutionId = attachment["ResolutionID"];
            var steps = Rows(db.ResolutionApproval).Where(r => r["ResolutionID"].Equals(resolutionId)).ToList();
            byte iStage = (byte)(steps.Count == 0 ? 1 : steps.Max(r => Convert.ToInt32(r["StageNum"])) + 1);
            DateTime now = DateTime.Now;
            DataRow step = c.Store.AddRow("ResolutionApproval", r =>
            {
                r["ResolutionID"] = resolutionId;
                r["AttachmentID"] = attachment["AttachmentID"];
                r["StageNum"] = iStage;
                r["WorkItemTypeID"] = (byte)WorkItemType.eSignature;
                r["Description"] = "eSignature";
                r["ResolutionApprovalStatusID"] = (byte)ResolutionApprovalStatus.Pending;
                r["Updated"] = now;
                r["UpdatedUserID"] = c.UserID;
            });
            c.Store.Save();
            steps.Add(step);
            return new
            {
                WorkItem = new
                {
                    ID = Convert.ToInt64(step["ResolutionApprovalID"]),
                    StageNum = iStage,
                    WorkItemType = (byte)WorkItemType.eSignature,
                    Attachment = new { ID = Convert.ToInt64(attachment["AttachmentID"]), Name = attachment["Title"] as string, NeedsToBeResolved = false },
                    Status = (int)ResolutionApprovalStatus.Pending,
                    StatusUpdated = now,
                    Description = "eSignature",
                },
                StageMappings = steps.ToDictionary(r => Convert.ToInt64(r["ResolutionApprovalID"]).ToString(CultureInfo.InvariantCulture), r => Convert.ToByte(r["StageNum"])),
            };
        }
    }
}

// Stand-in for the MinuteTraq server: uploads and downloads of big files (017 BigFileTransfer). The client
// asks how much of a record's file the server holds (BigFileGetUploadInfo), sends the rest in chunks
// (BigFileAppend, a BigFile row with the record's ID and the chunk), or drops what was sent
// (BigFileDelete). The chunks are kept in memory per agency and record; after each chunk the record's
// file (FileData, FileUpdated, FileSize where the table has them) holds all received so far. A download
// asks for the files' sizes (BigFileGetDownloadInfo[FromIDList]) and fetches each file over http
// (/Citizens/FileOpen.aspx?Type=&ID=, with the caller's Authorization header).
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Web;
using System.IO;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        private class BigFileUpload
        {
            public int FileType;
            public MemoryStream Data = new MemoryStream();
            public DateTime Updated;
        }

        private static readonly Dictionary<System.Tuple<Store, long>, BigFileUpload> mBigFileUploads = new Dictionary<System.Tuple<Store, long>, BigFileUpload>();

        /// <summary>The table of the records whose files are of the type (DataFileType), with a FileData column.</summary>
        private static string BigFileTable(int FileType)
        {
            switch ((DataFileType)FileType)
            {
                case DataFileType.Agenda: return "Agenda";
                case DataFileType.Attachment: return "Attachment";
                case DataFileType.Communication: return "Communication";
                case DataFileType.Minutes: return "Minutes";
                default: throw Caller.Fault("Files of type " + FileType + " are not uploaded to the stand-in MinuteTraq server.", true);
            }
        }

        private static DataRow BigFileRecord(Caller s, int FileType, long ID)
        {
            DataTable t = s.Store.Table(BigFileTable(FileType));
            DataRow r = t.Rows.Find(Store.ToColumnType(t.PrimaryKey[0], ID));
            if (r == null) throw Caller.Fault("No " + t.TableName + " " + ID + ".", true);
            return r;
        }

        /// <summary>The record's BigFile row: how many bytes of its upload the server holds, and since when.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/BigFileGetUploadInfo", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BigFileGetUploadInfo(int FileType, long ID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                BigFileRecord(s, FileType, ID);
                var key = System.Tuple.Create(s.Store, ID);
                BigFileUpload upload;
                if (!mBigFileUploads.TryGetValue(key, out upload) || upload.FileType != FileType)
                    mBigFileUploads[key] = upload = new BigFileUpload { FileType = FileType };
                var result = Store.NewSet();
                var row = result.BigFile.NewBigFileRow();
                row.ID = ID;
                row.FileSize = upload.Data.Length;
                if (upload.Data.Length > 0) row.FileUpdated = upload.Updated;
                result.BigFile.AddBigFileRow(row);
                result.AcceptChanges();
                return result;
            }
        }

        /// <summary>Appends each BigFile row's chunk to its record's upload, which the record's file then holds.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/BigFileAppend", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BigFileAppend(DB_1_0 ds)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                var result = Store.NewSet();
                foreach (DB_1_0.BigFileRow chunk in ds.BigFile.Rows)
                {
                    BigFileUpload upload;
                    if (!mBigFileUploads.TryGetValue(System.Tuple.Create(s.Store, chunk.ID), out upload))
                        throw Caller.Fault("No upload of " + chunk.ID + " was begun (BigFileGetUploadInfo).", true);
                    DataRow record = BigFileRecord(s, upload.FileType, chunk.ID);
                    if (!chunk.IsFileDataNull()) upload.Data.Write(chunk.FileData, 0, chunk.FileData.Length);
                    upload.Updated = DateTime.Now;
                    record["FileData"] = upload.Data.ToArray();
                    if (record.Table.Columns.Contains("FileUpdated")) record["FileUpdated"] = upload.Updated;
                    if (record.Table.Columns.Contains("FileSize")) record["FileSize"] = upload.Data.Length;
                    var row = result.BigFile.NewBigFileRow();
                    row.ID = chunk.ID;
                    row.FileSize = upload.Data.Length;
                    row.FileUpdated = upload.Updated;
                    result.BigFile.AddBigFileRow(row);
                }
                s.Store.Save();
                result.AcceptChanges();
                return result;
            }
        }

        /// <summary>Drops what was uploaded of the record's file, so the next upload starts from the beginning.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/BigFileDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void BigFileDelete(int FileType, long ID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                BigFileRecord(s, FileType, ID);
                mBigFileUploads[System.Tuple.Create(s.Store, ID)] = new BigFileUpload { FileType = FileType };
            }
        }

        /// <summary>The BigFile rows (size and date) of the records' files; a record without a file has none.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/BigFileGetDownloadInfoFromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BigFileGetDownloadInfoFromIDList(int FileType, string IDs)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                var result = Store.NewSet();
                DataTable t = s.Store.Table(BigFileTable(FileType));
                foreach (string sID in (IDs ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    long ID = long.Parse(sID.Trim(), System.Globalization.CultureInfo.InvariantCulture);
                    DataRow record = t.Rows.Find(Store.ToColumnType(t.PrimaryKey[0], ID));
                    if (record == null || record["FileData"] == DBNull.Value) continue;
                    var row = result.BigFile.NewBigFileRow();
                    row.ID = ID;
                    row.FileSize = ((byte[])record["FileData"]).LongLength;
                    if (t.Columns.Contains("FileUpdated") && record["FileUpdated"] != DBNull.Value) row.FileUpdated = (DateTime)record["FileUpdated"];
                    result.BigFile.AddBigFileRow(row);
                }
                result.AcceptChanges();
                return result;
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/BigFileGetDownloadInfo", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BigFileGetDownloadInfo(int FileType, long ID)
        {
            return BigFileGetDownloadInfoFromIDList(FileType, ID.ToString(System.Globalization.CultureInfo.InvariantCulture));
        }

        /// <summary>/Citizens/FileOpen.aspx?Type=&amp;ID=: the record's file, for a connected caller.</summary>
        public static void FileOpen(HttpContext context)
        {
            try
            {
                Caller c = Caller.Authenticate(context);
                c.RequireConnection();
                context.Items[ConnectionHeaderModule.ItemKey] = c.ConnectionID;
                int iType = int.Parse(context.Request.QueryString["Type"] ?? "", System.Globalization.CultureInfo.InvariantCulture);
                long ID = long.Parse(context.Request.QueryString["ID"] ?? "", System.Globalization.CultureInfo.InvariantCulture);
                byte[] data;
                lock (c.Store.Lock)
                {
                    DataRow record = BigFileRecord(c, iType, ID);
                    data = record["FileData"] as byte[];
                }
                if (data == null)
                {
                    context.Response.StatusCode = 404;
                    return;
                }
                context.Response.ContentType = "application/octet-stream";
                context.Response.BinaryWrite(data);
            }
            catch (Exception ex)
            {
                context.Response.StatusCode = ex is SoapException ? 403 : 400;
                context.Response.ContentType = "text/plain";
                context.Response.Write(ex.Message);
            }
        }
    }
}

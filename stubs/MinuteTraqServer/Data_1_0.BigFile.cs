// Stand-in for the MinuteTraq server: uploads and downloads of big files (017 BigFileTransfer). The client
// asks how much of a record's file the server holds (BigFileGetUploadInfo), sends the rest in chunks
// (BigFileAppend, a BigFile row with the record's ID and the chunk), or drops what was sent
// (BigFileDelete). The chunks are kept in memory per agency, file type and record; after each chunk a stored
// record's file (its FileData column of the type, with FileUpdated, FileSize where the table has them) holds
// all received so far. A record not yet saved (a new one, under the client's temporary key) gets its upload
// when the client saves it: its file column then holds the big-file pointer (~~BIGFILE~~ and the client's
// path), which takes the upload of the record's key (TakeBigFileUploads); a pointer with no upload is no new
// file. A download asks for the files' sizes (BigFileGetDownloadInfo[FromIDList]) and fetches each file over
// http (/Citizens/FileOpen.aspx?Type=&ID=, with the caller's Authorization header).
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
            public MemoryStream Data = new MemoryStream();
            public DateTime Updated;
        }

        private static readonly Dictionary<System.Tuple<Store, int, long>, BigFileUpload> mBigFileUploads = new Dictionary<System.Tuple<Store, int, long>, BigFileUpload>();
        /// <summary>The file type of each record's upload begun last, which BigFileAppend's chunks go to.</summary>
        private static readonly Dictionary<System.Tuple<Store, long>, int> mBigFileUploading = new Dictionary<System.Tuple<Store, long>, int>();

        /// <summary>The table and file column (FileData and the suffix given; FileUpdated, FileSize with it) of each type of file 017 moves as a big file.</summary>
        private static readonly Dictionary<DataFileType, string[]> mBigFileColumns = new Dictionary<DataFileType, string[]>
        {
            { DataFileType.Agenda, new[] { "Agenda", "" } }, { DataFileType.AgendaPublic, new[] { "Agenda", "Public" } },
            { DataFileType.AgendaBoard, new[] { "Agenda", "Board" } }, { DataFileType.AgendaStaff, new[] { "Agenda", "Staff" } },
            { DataFileType.Minutes, new[] { "Minutes", "" } }, { DataFileType.MinutesPublic, new[] { "Minutes", "Public" } },
            { DataFileType.MinutesBoard, new[] { "Minutes", "Board" } }, { DataFileType.MinutesStaff, new[] { "Minutes", "Staff" } },
            { DataFileType.ResolutionFile, new[] { "Resolution", "" } }, { DataFileType.ResolutionDiscussion, new[] { "Resolution", "Discussion" } },
            { DataFileType.ResolutionComments, new[] { "Resolution", "Comments" } }, { DataFileType.Attachment, new[] { "Attachment", "" } },
            { DataFileType.Communication, new[] { "Communication", "" } }, { DataFileType.Document, new[] { "Document", "" } },
            { DataFileType.DocRevision, new[] { "DocRevision", "" } }, { DataFileType.Media, new[] { "Media", "" } },
            { DataFileType.MediaEventDoc, new[] { "MediaEvent", "" } }, { DataFileType.Snapshot, new[] { "Snapshot", "" } },
            { DataFileType.TempVersionFile, new[] { "TempFile", "" } }
        };

        private static string[] BigFileColumns(int FileType)
        {
            string[] columns;
            if (!mBigFileColumns.TryGetValue((DataFileType)FileType, out columns))
                throw Caller.Fault("Files of type " + FileType + " are not moved as big files by the stand-in MinuteTraq server.", true);
            return columns;
        }

        /// <summary>The stored record of the file, or null (a record not saved yet).</summary>
        private static DataRow BigFileRecord(Caller s, int FileType, long ID)
        {
            DataTable t = s.Store.Table(BigFileColumns(FileType)[0]);
            return t.Rows.Find(Store.ToColumnType(t.PrimaryKey[0], ID));
        }

        /// <summary>
        /// The saved rows' big-file pointers (in any FileData column) take the file uploaded for the row's key and
        /// column, which the upload then leaves; a pointer with no upload is no new file (null: the stored file stays).
        /// </summary>
        private static void TakeBigFileUploads(Store store, DataSet ds)
        {
            lock (store.Lock)
            {
                foreach (DataTable t in ds.Tables)
                {
                    foreach (DataColumn c in t.Columns.Cast<DataColumn>().Where(x => x.DataType == typeof(byte[]) && x.ColumnName.StartsWith("FileData")).ToList())
                    {
                        var type = mBigFileColumns.Where(m => m.Value[0] == t.TableName && "FileData" + m.Value[1] == c.ColumnName).Select(m => (int?)m.Key).FirstOrDefault();
                        foreach (DataRow r in t.Rows)
                        {
                            byte[] data = r.RowState == DataRowState.Deleted ? null : r[c] as byte[];
                            if (data == null || data.Length <= BigFileFlag.Length || System.Text.Encoding.ASCII.GetString(data, 0, BigFileFlag.Length) != BigFileFlag) continue;
                            BigFileUpload upload = null;
                            var key = type == null || t.PrimaryKey.Length != 1 ? null : System.Tuple.Create(store, type.Value, Convert.ToInt64(r[t.PrimaryKey[0]]));
                            if (key != null && mBigFileUploads.TryGetValue(key, out upload)) mBigFileUploads.Remove(key);
                            r[c] = upload != null && upload.Data.Length > 0 ? upload.Data.ToArray() : (object)DBNull.Value;
                        }
                    }
                }
            }
        }

        private const string BigFileFlag = "~~BIGFILE~~";

        /// <summary>The record's BigFile row: how many bytes of its upload the server holds, and since when.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/BigFileGetUploadInfo", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BigFileGetUploadInfo(int FileType, long ID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                // a new record's upload comes under the client's temporary (negative) key; another key names a stored record
                if (ID > 0 && BigFileRecord(s, FileType, ID) == null) throw Caller.Fault("No " + BigFileColumns(FileType)[0] + " " + ID + ".", true);
                var key = System.Tuple.Create(s.Store, FileType, ID);
                BigFileUpload upload;
                if (!mBigFileUploads.TryGetValue(key, out upload)) mBigFileUploads[key] = upload = new BigFileUpload();
                mBigFileUploading[System.Tuple.Create(s.Store, ID)] = FileType;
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
                    BigFileUpload upload = null;
                    int iType;
                    if (!mBigFileUploading.TryGetValue(System.Tuple.Create(s.Store, chunk.ID), out iType) || !mBigFileUploads.TryGetValue(System.Tuple.Create(s.Store, iType, chunk.ID), out upload))
                        throw Caller.Fault("No upload of " + chunk.ID + " was begun (BigFileGetUploadInfo).", true);
                    if (!chunk.IsFileDataNull()) upload.Data.Write(chunk.FileData, 0, chunk.FileData.Length);
                    upload.Updated = DateTime.Now;
                    DataRow record = BigFileRecord(s, iType, chunk.ID);
                    string sSuffix = BigFileColumns(iType)[1];
                    if (record != null)
                    {
                        record["FileData" + sSuffix] = upload.Data.ToArray();
                        if (record.Table.Columns.Contains("FileUpdated" + sSuffix)) record["FileUpdated" + sSuffix] = upload.Updated;
                        if (record.Table.Columns.Contains("FileSize" + sSuffix)) record["FileSize" + sSuffix] = upload.Data.Length;
                    }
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
                BigFileColumns(FileType);
                mBigFileUploads[System.Tuple.Create(s.Store, FileType, ID)] = new BigFileUpload();
                mBigFileUploading[System.Tuple.Create(s.Store, ID)] = FileType;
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
                string[] columns = BigFileColumns(FileType);
                DataTable t = s.Store.Table(columns[0]);
                foreach (string sID in (IDs ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    long ID = long.Parse(sID.Trim(), System.Globalization.CultureInfo.InvariantCulture);
                    DataRow record = t.Rows.Find(Store.ToColumnType(t.PrimaryKey[0], ID));
                    if (record == null || record["FileData" + columns[1]] == DBNull.Value) continue;
                    var row = result.BigFile.NewBigFileRow();
                    row.ID = ID;
                    row.FileSize = ((byte[])record["FileData" + columns[1]]).LongLength;
                    if (t.Columns.Contains("FileUpdated" + columns[1]) && record["FileUpdated" + columns[1]] != DBNull.Value) row.FileUpdated = (DateTime)record["FileUpdated" + columns[1]];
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
                    data = record == null ? null : record["FileData" + BigFileColumns(iType)[1]] as byte[];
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

// Stand-in for the MinuteTraq server: what comes with an agenda or minutes besides their own rows,
// the minutes' meeting, the agenda's and the minutes' history (History, for the History window) and the
// numbers of the legislative files in use (ResolutionNumbers, for numbering the files of the agenda or
// minutes); publishing them.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        /// <summary>
        /// Adds to the result the history rows of the agendas in it, and the file numbers in use when it holds an agenda
        /// or a meeting (the wizard's new agenda, which numbers its files before it is saved).
        /// </summary>
        private static void AddAgendaData(Caller s, DB_1_0 result)
        {
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var ids = new HashSet<int>(result.Agenda.Rows.Cast<DataRow>().Select(r => Convert.ToInt32(r["AgendaID"])));
                Store.CopyRows(result, Live(db.History).Where(h => h["AgendaID"] != DBNull.Value && ids.Contains(Convert.ToInt32(h["AgendaID"]))));
                if (ids.Count > 0 || result.Meeting.Rows.Count > 0) result.Tables.Add(ResolutionNumbers(db));
            }
            result.AcceptChanges();
        }

        /// <summary>Adds to the result the meetings and history rows of the minutes in it and the file numbers in use, when it holds minutes.</summary>
        private static void AddMinutesData(Caller s, DB_1_0 result)
        {
            if (result.Minutes.Rows.Count == 0) return;
            lock (s.Store.Lock)
            {
                var ids = new HashSet<int>(result.Minutes.Rows.Cast<DataRow>().Select(r => Convert.ToInt32(r["MinutesID"])));
                Store.CopyRows(result, result.Minutes.Rows.Cast<DataRow>().Select(r => s.Store.Db.Meeting.Rows.Find(r["MeetingID"])).Where(m => m != null).ToList());
                Store.CopyRows(result, Live(s.Store.Db.History).Where(h => h["MinutesID"] != DBNull.Value && ids.Contains(Convert.ToInt32(h["MinutesID"]))));
                result.Tables.Add(ResolutionNumbers(s.Store.Db));
            }
            result.AcceptChanges();
        }

        /// <summary>
        /// AgendaPublish and MinutesPublish: the record's publish date and versions (no publish date:
        /// not published) and, when given, the date it was finalized; the record as saved, without its
        /// documents. Distribution to lists is refused (no mail is sent from here).
        /// </summary>
        private DB_1_0 Publish(string table, int id, DateTime FinalizeDate, DateTime PublishDate, byte WebUploadVersions, params int[] lists)
        {
            if (lists.Any(i => i != 0)) throw NotSupported("Distributing on publishing");
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DataRow r = s.Store.Db.Tables[table].Rows.Find(id);
                if (r == null) throw Caller.Fault("No " + table + " " + id + ".", true);
                r["WebUpload"] = PublishDate == DateTime.MinValue ? DBNull.Value : (object)PublishDate;
                if (PublishDate != DateTime.MinValue) r["WebUploadVersions"] = WebUploadVersions;
                if (FinalizeDate != DateTime.MinValue) r["Finalized"] = FinalizeDate;
                r["Updated"] = DateTime.Now;
                r["UpdatedUserID"] = s.UserID;
                s.Store.Save();
                Store.CopyRows(result, new[] { r });
                foreach (DataColumn c in result.Tables[table].Columns)
                    if (c.DataType == typeof(byte[])) result.Tables[table].Rows[0][c] = DBNull.Value;
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// Each legislative file with its number (null when it has none), its type, and the number of
        /// meetings whose agenda or minutes hold it.
        /// </summary>
        private static DataTable ResolutionNumbers(DB_1_0 db)
        {
            var meetings = new Dictionary<long, HashSet<int>>();
            Action<object, object> add = (resolutionID, meetingID) =>
            {
                if (resolutionID == DBNull.Value || meetingID == null || meetingID == DBNull.Value) return;
                long id = Convert.ToInt64(resolutionID);
                if (!meetings.ContainsKey(id)) meetings[id] = new HashSet<int>();
                meetings[id].Add(Convert.ToInt32(meetingID));
            };
            foreach (DataRow item in Live(db.AgendaItem))
            {
                DataRow agenda = item["AgendaID"] == DBNull.Value ? null : db.Agenda.Rows.Find(item["AgendaID"]);
                add(item["ResolutionID"], agenda == null ? null : agenda["MeetingID"]);
            }
            foreach (DataRow item in Live(db.MinutesItem))
            {
                DataRow minutes = item["MinutesID"] == DBNull.Value ? null : db.Minutes.Rows.Find(item["MinutesID"]);
                add(item["ResolutionID"], minutes == null ? null : minutes["MeetingID"]);
            }
            var t = new DataTable("ResolutionNumbers");
            t.Columns.Add("ResolutionID", typeof(long));
            t.Columns.Add("ResolutionNum", typeof(long));
            t.Columns.Add("LegiFileTypeID", typeof(int));
            t.Columns.Add("MeetingCount", typeof(int));
            foreach (DataRow r in Live(db.Resolution))
            {
                long id = Convert.ToInt64(r["ResolutionID"]);
                t.Rows.Add(id, r["ResolutionNum"], r["LegiFileTypeID"] == DBNull.Value ? (object)DBNull.Value : Convert.ToInt32(r["LegiFileTypeID"]), meetings.ContainsKey(id) ? meetings[id].Count : 0);
            }
            return t;
        }
    }
}

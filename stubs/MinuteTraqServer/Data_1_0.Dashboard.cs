// Stand-in for the MinuteTraq server: the dashboard's data (DashboardGet). The legislative files that
// have a work item still open (pending, or skipped when asked), updated or created since the start
// date, with all their work items; the open tasks with their assignments; the attachments with an
// open review, with their reviews. The client narrows these down to the caller's own items.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        private DB_1_0 Dashboard(DateTime StartDate, bool IncludeSkippedSteps)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var open = new HashSet<int> { (int)ResolutionApprovalStatus.Pending };
                if (IncludeSkippedSteps) open.Add((int)ResolutionApprovalStatus.Skipped);
                Func<DataRow, bool> since = r =>
                    (r["Updated"] != DBNull.Value && Convert.ToDateTime(r["Updated"]) >= StartDate) ||
                    (r["Created"] != DBNull.Value && Convert.ToDateTime(r["Created"]) >= StartDate) ||
                    (r["Updated"] == DBNull.Value && r["Created"] == DBNull.Value);

                HashSet<long> ids = new HashSet<long>(Live(db.ResolutionApproval)
                    .Where(a => open.Contains(ToInt(a["ResolutionApprovalStatusID"])))
                    .Select(a => Convert.ToInt64(a["ResolutionID"])));
                List<DataRow> files = Live(db.Resolution).Where(r => ids.Contains(Convert.ToInt64(r["ResolutionID"])) && since(r)).ToList();
                HashSet<long> kept = new HashSet<long>(files.Select(r => Convert.ToInt64(r["ResolutionID"])));
                CopyResolutionHeaders(result, files);
                Store.CopyRows(result, Live(db.ResolutionApproval).Where(a => kept.Contains(Convert.ToInt64(a["ResolutionID"]))));

                List<DataRow> tasks = Live(db.Task).Where(t => ToInt(t["TaskStatusID"]) != (int)TaskStatus.Completed).ToList();
                HashSet<long> taskIds = new HashSet<long>(tasks.Select(t => Convert.ToInt64(t["TaskID"])));
                Store.CopyRows(result, tasks);
                Store.CopyRows(result, Live(db.TaskAssignment).Where(a => a["TaskID"] != DBNull.Value && taskIds.Contains(Convert.ToInt64(a["TaskID"]))));

                List<DataRow> reviews = Live(db.AttachmentReview).Where(v => ToInt(v["AttachmentReviewStatusID"]) < (int)AttachmentReviewStatus.Final).ToList();
                HashSet<long> attachments = new HashSet<long>(reviews.Select(v => Convert.ToInt64(v["AttachmentID"])));
                List<DataRow> attachmentRows = Live(db.Attachment).Where(a => attachments.Contains(Convert.ToInt64(a["AttachmentID"]))).ToList();
                Store.CopyRows(result, attachmentRows);
                foreach (DataRow a in result.Attachment.Rows)
                    foreach (DataColumn c in result.Attachment.Columns)
                        if (c.DataType == typeof(byte[])) a[c] = DBNull.Value;
                Store.CopyRows(result, Live(db.AttachmentReview).Where(v => attachments.Contains(Convert.ToInt64(v["AttachmentID"]))));
            }
            result.AcceptChanges();
            return result;
        }
    }
}

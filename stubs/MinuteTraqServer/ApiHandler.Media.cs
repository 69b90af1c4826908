// Stand-in for the MinuteTraq server: the media record routes that the media control panel's platform popup (020
// frmGPMediaEncoderPopup, through 022's MediaPresentationServiceRemote) calls as it starts and stops a meeting's
// recording on the media platform, over the agency's Media rows:
//   POST /api/Media/                                  (MediaCreateView) a media record of the meeting or media event,
//        started now -> OperationResult (its ID)
//   PUT  /api/Media//UpdateStatus?id=&status=         the record's status (021's MediaStatus, by name) -> OperationResult
//   PUT  /api/Media//SetMediaArchiveURL?id=&url=      the record's URL (the platform's live stream, then its archive)
//        -> OperationResult
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Web;
using M2Common;
using Newtonsoft.Json.Linq;
using Table = MinuteTraqMisc.Enums.M2Table;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object RouteMedia(HttpContext context, Caller c, string verb, List<string> route)
        {
            if (route.Count == 0 || !route[0].Equals("Media", StringComparison.OrdinalIgnoreCase)) return null;
            DB_1_0 db = c.Store.Db;
            DateTime now = DateTime.Now;
            if (verb == "POST" && route.Count == 1)
            {
                var target = Body(context)["MeetingOrEvent"] as JObject;
                Table table = target?["TableType"]?.ToObject<Table>() ?? Table.Default;
                int iTarget = (int?)target?["ID"] ?? 0;
                if ((table == Table.Meeting ? db.Meeting : table == Table.MediaEvent ? (DataTable)db.MediaEvent : null)?.Rows.Find(iTarget) == null)
                    throw new ApiException(400, "No meeting or media event " + iTarget + " to make a media record of.");
                DataRow media = c.Store.AddRow("Media", m =>
                {
                    m[table == Table.Meeting ? "MeetingID" : "MediaEventID"] = iTarget;
                    m["Started"] = m["Created"] = m["Updated"] = now;
                    m["CreatedUserID"] = m["UpdatedUserID"] = c.UserID;
                });
                c.Store.Save();
                return new { ID = Convert.ToInt64(media["MediaID"]), Status = "A new Media was created with ID #" + media["MediaID"] };
            }
            if (verb != "PUT" || route.Count != 2) return null;
            var q = context.Request.QueryString;
            bool fStatus = route[1].Equals("UpdateStatus", StringComparison.OrdinalIgnoreCase);
            if (!fStatus && !route[1].Equals("SetMediaArchiveURL", StringComparison.OrdinalIgnoreCase)) return null;
            DataRow row = db.Media.Rows.Find(int.Parse(q["id"], CultureInfo.InvariantCulture));
            if (row == null) throw new ApiException(404, "The media record " + q["id"] + " was not found.");
            if (fStatus) row["MediaStatusID"] = (byte)(MinuteTraqMisc.Enums.MediaStatus)Enum.Parse(typeof(MinuteTraqMisc.Enums.MediaStatus), q["status"], true);
            else row["MediaURL"] = q["url"];
            row["Updated"] = now;
            row["UpdatedUserID"] = c.UserID;
            c.Store.Save();
            return new { ID = Convert.ToInt64(row["MediaID"]), Status = "Media #" + row["MediaID"] + " was updated" };
        }
    }
}

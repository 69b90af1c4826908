// Stand-in for the MinuteTraq server: the REST routes of the speaker sign-up kiosk (020 frmEBKiosk
// through KioskPresentationService and 022's SpeakerSignupPresentationServiceRemote, signed in as the
// kiosk's EBSync account):
//   GET /api/Meeting/SpeakerSignupInfo       the meetings open for sign-up (today and later, by date) -> SpeakerSignupInfoModel[]
//   GET /api/Meeting/{id}/SpeakerSignupInfo  one meeting (404 when there is none) -> SpeakerSignupInfoModel
//   PUT /api/Meeting/SignUpToSpeak           (SpeakerSignupCreateModel) a SpeakerSignup row -> SpeakerSignupResponse
// The data set has no table for speaker items (positions and comments on agenda items), so the
// meetings are offered without items and a sign-up naming items is refused (400), as POST
// /api/Meeting/Speakers does.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Web;
using M2Common;
using Newtonsoft.Json.Linq;

namespace MinuteTraqServer
{
    public partial class ApiHandler
    {
        private static object RouteKiosk(HttpContext context, Caller c, string verb, List<string> route)
        {
            if (route.Count < 2 || !route[0].Equals("meeting", StringComparison.OrdinalIgnoreCase)) return null;
            DB_1_0 db = c.Store.Db;
            if (verb == "GET" && route.Count == 2 && route[1].Equals("SpeakerSignupInfo", StringComparison.OrdinalIgnoreCase))
            {
                return Rows(db.Meeting).Where(m => (DateTime)m["MeetingDate"] >= DateTime.Today)
                                       .OrderBy(m => (DateTime)m["MeetingDate"])
                                       .Select(m => SpeakerSignupInfo(db, m)).ToList();
            }
            int iMeeting;
            if (verb == "GET" && route.Count == 3 && route[2].Equals("SpeakerSignupInfo", StringComparison.OrdinalIgnoreCase) &&
                int.TryParse(route[1], NumberStyles.Integer, CultureInfo.InvariantCulture, out iMeeting))
            {
                return SpeakerSignupInfo(db, FindMeeting(db, iMeeting));
            }
            if (verb == "PUT" && route.Count == 2 && route[1].Equals("SignUpToSpeak", StringComparison.OrdinalIgnoreCase))
                return SignUpToSpeak(c, db, Body(context));
            return null;
        }

        private static DataRow FindMeeting(DB_1_0 db, long meetingId)
        {
            DataRow m = db.Meeting.Rows.Find((int)meetingId);
            if (m == null || m.RowState == DataRowState.Deleted) throw new ApiException(404, "The meeting " + meetingId + " was not found.");
            return m;
        }

        /// <summary>A meeting as 022's MeetingSummary (ID, Date, MeetingGroup, Type), with no speaker items.</summary>
        private static object SpeakerSignupInfo(DB_1_0 db, DataRow m)
        {
            DataRow dept = m["DepartmentID"] == DBNull.Value ? null : db.Department.Rows.Find(m["DepartmentID"]);
            DataRow type = db.MeetingType.Rows.Find(m["MeetingTypeID"]);
            return new
            {
                Meeting = new
                {
                    ID = Convert.ToInt32(m["MeetingID"]),
                    Date = (DateTime)m["MeetingDate"],
                    MeetingGroup = Lookup(dept, "DepartmentID", "DepartmentName"),
                    Type = Lookup(type, "MeetingTypeID", "MeetingTypeName"),
                },
                Items = new object[0],
            };
        }

        /// <summary>A speaker signs up for a meeting: the name is required; the meeting must exist.</summary>
        private static object SignUpToSpeak(Caller c, DB_1_0 db, JObject model)
        {
            long iMeeting = LookupId(model["Meeting"]);
            if (iMeeting <= 0) throw new ApiException(400, "The sign-up names no meeting.");
            DataRow meeting = FindMeeting(db, iMeeting);
            var contact = model["ContactInfo"] as JObject;
            string sName = contact == null ? null : (string)contact["Name"];
            if (string.IsNullOrWhiteSpace(sName)) throw new ApiException(400, "The speaker's name is required.");
            if (model["Items"] is JArray items && items.Count > 0)
                throw new ApiException(400, "Speaker items (agenda positions, comment files) are not kept by the stand-in MinuteTraq server.");
            long iUser = LookupId(contact["User"]);
            c.Store.AddRow("SpeakerSignup", r =>
            {
                r["MeetingID"] = meeting["MeetingID"];
                r["Name"] = sName;
                r["Phone"] = (string)contact["Phone"] ?? (object)DBNull.Value;
                r["Address"] = (string)contact["Address"] ?? (object)DBNull.Value;
                r["UserID"] = iUser > 0 ? (object)(int)iUser : DBNull.Value;
                r["Comment"] = (string)model["Comment"] ?? (object)DBNull.Value;
                r["Created"] = DateTime.Now;
            });
            c.Store.Save();
            return new { Success = true, Message = "Thank you, " + sName + ". You are signed up to speak." };
        }
    }
}

// Stand-in for the MinuteTraq server: the searches over legislative files, legal notices, tasks,
// minutes and documents, the minutes index and the minutes archive. Lists are comma-separated IDs (or names) and ID ranges
// ("1-99"); a file's status "MyApproval" asks for the files waiting for the caller's approval. Text is matched as a part of the fields, without
// the full-text index the real server has (documents' contents are not searched).
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        private static bool Contains(DataRow r, string text, params string[] columns)
        {
            return columns.Any(c => r.Table.Columns.Contains(c) && (r[c] as string ?? "").IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0);
        }

        private static bool IdIn(HashSet<string> list, object id)
        {
            return list.Count == 0 || (id != DBNull.Value && list.Contains(Convert.ToString(id, CultureInfo.InvariantCulture)));
        }

        private static bool AnyDateIn(DataRow r, DateTime from, DateTime to, IEnumerable<object> dates)
        {
            return dates.Any(d => d != DBNull.Value && d != null && InRange(d, from, to));
        }

        /// <summary>
        /// True when an open work item (not a packet approval) of the file's current stage (the first
        /// with a step not completed) is the user's or one of the departments the user approves for.
        /// </summary>
        private static bool WaitsForApproval(List<DataRow> steps, int userId, HashSet<int> departments)
        {
            Func<DataRow, int> stage = a => ToInt(a["StageNum"]), status = a => ToInt(a["ResolutionApprovalStatusID"]);
            var notDone = steps.Where(a => status(a) < (int)ResolutionApprovalStatus.Completed).ToList();
            if (notDone.Count == 0) return false;
            int current = notDone.Min(stage);
            return notDone.Any(a => status(a) < (int)ResolutionApprovalStatus.Final && stage(a) <= current &&
                ToInt(a["WorkItemTypeID"]) != (int)WorkItemType.PackageApproval &&
                ((a["UserID"] != DBNull.Value && ToInt(a["UserID"]) == userId) || (a["DepartmentID"] != DBNull.Value && departments.Contains(ToInt(a["DepartmentID"])))));
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionFind(ResolutionFindTextFields TextFields, string Text, string Status, ResolutionFindDateFields DateFields, DateTime DateFrom, DateTime DateTo, string Department, ResolutionFindUserFields UserFields, string User, string Category, string Project, string FunctionalCategory, string Meetings, string MeetingStatus, int Limit, string DocType, string MeetingGroup, string Tags, string VoteResult)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                string sText = (Text ?? "").Trim();
                HashSet<string> statuses = Csv(Status), departments = Csv(Department), users = Csv(User), categories = Csv(Category),
                    projects = Csv(Project), functions = Csv(FunctionalCategory), meetings = Csv(Meetings), meetingStatuses = Csv(MeetingStatus),
                    docTypes = Csv(DocType), groups = Csv(MeetingGroup), tags = Csv(Tags), voteResults = Csv(VoteResult);
                // The work planner sends 0 for a project, function or type not chosen (none has ID 0).
                projects.Remove("0"); functions.Remove("0"); docTypes.Remove("0");
                bool fMyApproval = statuses.Remove("MyApproval");
                var approving = new HashSet<int>(Live(db.UserDepartment).Where(u => ToInt(u["UserID"]) == s.UserID && true.Equals(u["Approver"])).Select(u => ToInt(u["DepartmentID"])));
                Func<DataTable, string, long, IEnumerable<DataRow>> linked = (t, col, id) =>
                    Live(t).Where(x => x[col] != DBNull.Value && Convert.ToInt64(x[col]) == id);
                bool fDates = DateFrom != DateTime.MinValue || DateTo != DateTime.MinValue;

                IEnumerable<DataRow> rows = Live(db.Resolution).Where(r =>
                {
                    long id = Convert.ToInt64(r["ResolutionID"]);
                    if (sText.Length > 0)
                    {
                        bool fFound;
                        switch (TextFields)
                        {
                            case ResolutionFindTextFields.rftTitle: fFound = Contains(r, sText, "Title", "ShortTitle"); break;
                            case ResolutionFindTextFields.rftDescription: fFound = Contains(r, sText, "ShortTitle", "FinImpDescription"); break;
                            case ResolutionFindTextFields.rftKeywords:
                            case ResolutionFindTextFields.rftMemo: fFound = Contains(r, sText, "UserText1", "UserText2", "DataColumn1"); break;
                            case ResolutionFindTextFields.rftDocNumFull: fFound = Contains(r, sText, "ResolutionNumFormatted"); break;
                            case ResolutionFindTextFields.rftAttachments: fFound = linked(db.Attachment, "ResolutionID", id).Any(a => Contains(a, sText, "Title", "FormalNumber")); break;
                            case ResolutionFindTextFields.rftDoc: fFound = false; break;
                            default:
                                fFound = Contains(r, sText, "Title", "ShortTitle", "ResolutionNumFormatted", "UserText1", "UserText2", "FinImpDescription", "DataColumn1") ||
                                         Convert.ToString(id, CultureInfo.InvariantCulture) == sText;
                                break;
                        }
                        if (!fFound) return false;
                    }
                    if (!InList(statuses, r, "ResolutionStatusID", "ResolutionStatus", "ResolutionStatusName")) return false;
                    if (fMyApproval && !WaitsForApproval(linked(db.ResolutionApproval, "ResolutionID", id).ToList(), s.UserID, approving)) return false;
                    if (!InList(departments, r, "DepartmentID", "Department", "DepartmentName")) return false;
                    if (!InList(categories, r, "ResolutionCategoryID", "ResolutionCategory", "ResolutionCategoryName")) return false;
                    if (!IdIn(docTypes, r["LegiFileTypeID"]) || !IdIn(groups, r["MeetingGroupID"]) || !IdIn(meetings, r["MeetingID"])) return false;
                    if (projects.Count > 0 && !linked(db.ResolutionProject, "ResolutionID", id).Any(x => IdIn(projects, x["ProjectID"]))) return false;
                    if (functions.Count > 0 && !linked(db.ResolutionFunction, "ResolutionID", id).Any(x => IdIn(functions, x["FunctionID"]))) return false;
                    if (tags.Count > 0 && !linked(db.AgendaItem, "ResolutionID", id).Concat(linked(db.MinutesItem, "ResolutionID", id)).Any(x => x["TagID"] != DBNull.Value && IdIn(tags, x["TagID"]))) return false;
                    if (voteResults.Count > 0 && !linked(db.MinutesItem, "ResolutionID", id).Any(x => x["VoteResultID"] != DBNull.Value && IdIn(voteResults, x["VoteResultID"]))) return false;
                    DataRow meeting = r["MeetingID"] == DBNull.Value ? null : db.Meeting.Rows.Find(r["MeetingID"]);
                    if (meetingStatuses.Count > 0 && (meeting == null || !InList(meetingStatuses, meeting, "MeetingStatusID", "MeetingStatus", "MeetingStatusName"))) return false;
                    if (users.Count > 0)
                    {
                        // users by ID or by name (the work planner's user list holds names)
                        bool fInitiator = InList(users, r, "InitiatorUserID", "UserAccount", "UserName"), fPreparer = InList(users, r, "PreparerUserID", "UserAccount", "UserName");
                        bool fSponsor = linked(db.ResolutionSponsor, "ResolutionID", id).Any(x => InList(users, x, "UserID", "UserAccount", "UserName"));
                        bool fUser = UserFields == ResolutionFindUserFields.rfuInitiator ? fInitiator
                                   : UserFields == ResolutionFindUserFields.rfuPreparer ? fPreparer
                                   : UserFields == ResolutionFindUserFields.rfuSponsor ? fSponsor
                                   : fInitiator || fPreparer || fSponsor;
                        if (!fUser) return false;
                    }
                    if (fDates)
                    {
                        object meetingDate = meeting == null ? (object)DBNull.Value : meeting["MeetingDate"];
                        IEnumerable<object> dates;
                        switch (DateFields)
                        {
                            case ResolutionFindDateFields.rfdtCreated: dates = new[] { r["Created"] }; break;
                            case ResolutionFindDateFields.rfdtSubmitted: dates = new[] { r["Submitted"] }; break;
                            case ResolutionFindDateFields.rfdtUpdated: dates = new[] { r["Updated"] }; break;
                            case ResolutionFindDateFields.rfdtAdopted: dates = new[] { r["Adopted"] }; break;
                            case ResolutionFindDateFields.rfdtMeeting: dates = new[] { meetingDate }; break;
                            case ResolutionFindDateFields.rfdtAnyMeeting:
                                dates = linked(db.AgendaItem, "ResolutionID", id).Select(x => db.Agenda.Rows.Find(x["AgendaID"]))
                                    .Where(a => a != null && a["MeetingID"] != DBNull.Value).Select(a => db.Meeting.Rows.Find(a["MeetingID"]))
                                    .Where(m => m != null).Select(m => m["MeetingDate"]).Concat(new[] { meetingDate });
                                break;
                            case ResolutionFindDateFields.rfdtApprovals: dates = linked(db.ResolutionApproval, "ResolutionID", id).SelectMany(x => x.Table.Columns.Cast<DataColumn>().Where(c => c.DataType == typeof(DateTime)).Select(c => x[c])); break;
                            case ResolutionFindDateFields.rfdtLog: dates = linked(db.ResLog, "ResolutionID", id).Select(x => x["Created"]); break;
                            case ResolutionFindDateFields.rfdtUser: dates = new[] { r["UserDate1"], r["UserDate2"] }; break;
                            case ResolutionFindDateFields.rfdtAllWithUserDates: dates = new[] { r["Created"], r["Submitted"], r["Updated"], r["Adopted"], meetingDate, r["UserDate1"], r["UserDate2"] }; break;
                            default: dates = new[] { r["Created"], r["Submitted"], r["Updated"], r["Adopted"], meetingDate }; break;
                        }
                        if (!AnyDateIn(r, DateFrom, DateTo, dates)) return false;
                    }
                    return true;
                });
                if (Limit > 0) rows = rows.Take(Limit);
                CopyResolutionHeaders(result, rows);
                // with the found files' rows the callers read from their cache: the work items (the planner's meeting cells,
                // routing status), sponsors, projects and functions (the lists' columns), and from the search's data set: the
                // attachments (the lists' attachments icon and tooltip), without their files
                foreach (string sTable in new[] { "ResolutionApproval", "ResolutionSponsor", "ResolutionProject", "ResolutionFunction", "Attachment" })
                    Store.CopyRows(result, result.Resolution.Rows.Cast<DataRow>().SelectMany(r => linked(db.Tables[sTable], "ResolutionID", Convert.ToInt64(r["ResolutionID"]))));
                foreach (DataRow r in result.Attachment.Rows) r["FileData"] = DBNull.Value;
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/LegalNoticeFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegalNoticeFind(string Text, string Status, DateTime DateFrom, DateTime DateTo, string Meetings, int Limit, string Types)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                string sText = (Text ?? "").Trim();
                HashSet<string> statuses = Csv(Status), meetings = Csv(Meetings), types = Csv(Types);
                IEnumerable<DataRow> rows = Live(db.LegalNotice).Where(r =>
                    (sText.Length == 0 || Contains(r, sText, "ShortTitle", "Description")) &&
                    InList(statuses, r, "LegalNoticeStatusID", "LegalNoticeStatus", "LegalNoticeStatusName") &&
                    InList(types, r, "LegalNoticeTypeID", "LegalNoticeType", "LegalNoticeTypeName") &&
                    ((DateFrom == DateTime.MinValue && DateTo == DateTime.MinValue) || InRange(r["Publish"], DateFrom, DateTo)) &&
                    (meetings.Count == 0 || (r["OriginResolutionID"] != DBNull.Value && db.Resolution.Rows.Find(r["OriginResolutionID"]) is DataRow res && IdIn(meetings, res["MeetingID"]))));
                if (Limit > 0) rows = rows.Take(Limit);
                Store.CopyRows(result, rows);
                foreach (DataRow r in result.LegalNotice.Rows) r["FileData"] = DBNull.Value;
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>Tasks by text, due date range, status, assigned and creating users (IDs or names) and department of the assignees.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/TaskFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TaskFind(string SearchText, DateTime DateFrom, DateTime DateTo, string TaskStatus, string AssignedUser, string CreatedUser, int UserDepartmentID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                string sText = (SearchText ?? "").Trim();
                HashSet<string> statuses = Csv(TaskStatus), assigned = Csv(AssignedUser), created = Csv(CreatedUser);
                var deptUsers = new HashSet<int>(Live(db.UserDepartment).Where(u => UserDepartmentID != 0 && ToInt(u["DepartmentID"]) == UserDepartmentID).Select(u => ToInt(u["UserID"])));
                var rows = Live(db.Task).Where(r =>
                {
                    int id = ToInt(r["TaskID"]);
                    var assignees = Live(db.TaskAssignment).Where(a => ToInt(a["TaskID"]) == id).ToList();
                    return (sText.Length == 0 || Contains(r, sText, "Subject", "Summary")) &&
                        ((DateFrom == DateTime.MinValue && DateTo == DateTime.MinValue) || InRange(r["DueDate"], DateFrom, DateTo)) &&
                        InList(statuses, r, "TaskStatusID", "TaskStatus", "TaskStatusName") &&
                        (assigned.Count == 0 || assignees.Any(a => InList(assigned, a, "UserID", "UserAccount", "UserName"))) &&
                        (created.Count == 0 || InList(created, r, "CreatedUserID", "UserAccount", "UserName")) &&
                        (UserDepartmentID == 0 || assignees.Any(a => deptUsers.Contains(ToInt(a["UserID"]))));
                }).ToList();
                Store.CopyRows(result, rows);
                Store.CopyRows(result, rows.SelectMany(r => Live(db.TaskAssignment).Where(a => ToInt(a["TaskID"]) == ToInt(r["TaskID"]))));
                foreach (DataRow r in result.Task.Rows) r["FileData"] = DBNull.Value;
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>True when the caller limits a search by date (Date.MinValue and Date.MaxValue are open ends).</summary>
        private static bool Dated(DateTime from, DateTime to)
        {
            return from > DateTime.MinValue || (to > DateTime.MinValue && to < DateTime.MaxValue.AddDays(-1));
        }

        /// <summary>Copies rows for lists: their documents (file columns) left out.</summary>
        private static void CopyWithoutFiles(DB_1_0 result, IEnumerable<DataRow> rows)
        {
            var list = rows.ToList();
            Store.CopyRows(result, list);
            if (list.Count == 0) return;
            DataTable t = result.Tables[list[0].Table.TableName];
            foreach (DataRow r in t.Rows)
                foreach (DataColumn c in t.Columns)
                    if (c.DataType == typeof(byte[]) && c.AllowDBNull) r[c] = DBNull.Value;
        }

        /// <summary>
        /// Minutes (without their documents, with their meetings) by text (the titles of their items or
        /// the meeting type), status, date (meeting, finalized, updated), user (opened or updated by),
        /// meetings and meeting status; IDs or names, comma-separated.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/MinutesFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesFind(MinutesFindTextFields TextFields, string Text, string Status, MinutesFindDateFields DateFields, DateTime DateFrom, DateTime DateTo, MinutesFindUserFields UserFields, string User, MinutesFindOtherFields OtherFields, string Other, string Meetings, string MeetingStatus, int Limit)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var texts = new[] { (Text ?? "").Trim(), (Other ?? "").Trim() }.Where(x => x.Length > 0).ToList();
                HashSet<string> statuses = Csv(Status), users = Csv(User), meetings = Csv(Meetings), meetingStatuses = Csv(MeetingStatus);
                bool fDates = Dated(DateFrom, DateTo);
                IEnumerable<DataRow> rows = Live(db.Minutes).Where(r =>
                {
                    int id = ToInt(r["MinutesID"]);
                    DataRow meeting = db.Meeting.Rows.Find(r["MeetingID"]);
                    if (!InList(statuses, r, "MinutesStatusID", "MinutesStatus", "MinutesStatusName") || !IdIn(meetings, r["MeetingID"])) return false;
                    if (meetingStatuses.Count > 0 && (meeting == null || !InList(meetingStatuses, meeting, "MeetingStatusID", "MeetingStatus", "MeetingStatusName"))) return false;
                    if (users.Count > 0 && !InList(users, r, "OpenedUserID", "UserAccount", "UserName") && !InList(users, r, "UpdatedUserID", "UserAccount", "UserName")) return false;
                    if (fDates && !AnyDateIn(r, DateFrom, DateTo, new[] { meeting == null ? (object)DBNull.Value : meeting["MeetingDate"], r["Finalized"], r["Updated"] })) return false;
                    DataRow type = meeting == null ? null : db.MeetingType.Rows.Find(meeting["MeetingTypeID"]);
                    return texts.All(t => (type != null && Contains(type, t, "MeetingTypeName")) ||
                                          Live(db.MinutesItem).Any(i => ToInt(i["MinutesID"]) == id && Contains(i, t, "Title")));
                });
                if (Limit > 0) rows = rows.Take(Limit);
                var found = rows.ToList();
                CopyWithoutFiles(result, found);
                Store.CopyRows(result, found.Select(r => db.Meeting.Rows.Find(r["MeetingID"])).Where(m => m != null));
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// Documents (without their files) of a type by text (title, reference texts and memos), date
        /// (reference dates, created, updated), lookup (IDs or names) and number range.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/DocumentFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DocumentFind(int DocumentType, DocumentFindTextFields TextFields, string Text, DocumentFindDateFields DateFields, DateTime DateFrom, DateTime DateTo, DocumentFindLookupFields LookupFields, string Lookup, DocumentFindNumberFields NumberFields, long NumberFrom, long NumberTo, int Limit)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                string sText = (Text ?? "").Trim();
                HashSet<string> lookups = Csv(Lookup);
                bool fDates = Dated(DateFrom, DateTo), fNumbers = NumberFrom != 0 || NumberTo != 0;
                IEnumerable<DataRow> rows = Live(db.Document).Where(r =>
                    (DocumentType == 0 || ToInt(r["DocumentTypeID"]) == DocumentType) &&
                    (sText.Length == 0 || Contains(r, sText, "Title", "RefText1", "RefText2", "RefText3", "RefMemo1", "RefMemo2")) &&
                    (!fDates || AnyDateIn(r, DateFrom, DateTo, new[] { r["RefDate1"], r["RefDate2"], r["Created"], r["Updated"] })) &&
                    (lookups.Count == 0 || InList(lookups, r, "RefLookup1", "DocumentLookup", "DocumentLookupName") || InList(lookups, r, "RefLookup2", "DocumentLookup", "DocumentLookupName")) &&
                    (!fNumbers || new[] { r["RefNum1"], r["RefNum2"] }.Any(n => n != DBNull.Value &&
                        (NumberFrom == 0 || Convert.ToDecimal(n) >= NumberFrom) && (NumberTo == 0 || Convert.ToDecimal(n) <= NumberTo))));
                if (Limit > 0) rows = rows.Take(Limit);
                CopyWithoutFiles(result, rows);
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// What the minutes index is built from: the minutes of the meetings between two dates (of a
        /// meeting group, 0 for all), with their items and meetings, without documents.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/MinutesIndexArchive", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesIndexArchive(DateTime StartDate, DateTime EndDate, long MeetingGroupID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var meetings = Live(db.Meeting).Where(m => InRange(m["MeetingDate"], StartDate, EndDate) &&
                    (MeetingGroupID == 0 || MeetingGroupOf(db, ToInt(m["MeetingID"])) == MeetingGroupID)).ToList();
                var ids = new HashSet<int>(meetings.Select(m => ToInt(m["MeetingID"])));
                var minutes = Live(db.Minutes).Where(r => ids.Contains(ToInt(r["MeetingID"]))).ToList();
                var minutesIds = new HashSet<int>(minutes.Select(r => ToInt(r["MinutesID"])));
                Store.CopyRows(result, meetings.Where(m => minutes.Any(r => ToInt(r["MeetingID"]) == ToInt(m["MeetingID"]))));
                CopyWithoutFiles(result, minutes);
                CopyWithoutFiles(result, Live(db.MinutesItem).Where(i => minutesIds.Contains(ToInt(i["MinutesID"]))));
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// The archive of a date range (of a meeting group, or all): the meetings with final minutes (or any,
        /// IncludeUnfinalized), their minutes and items (with the items' files), agendas, legislative files,
        /// public hearings, communications and media, the files' legal notices and attachments; other files left out.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/MinutesArchive", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesArchive(DateTime StartDate, DateTime EndDate, bool IncludeUnfinalized, long MeetingGroupID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var minutes = Live(db.Minutes).Where(r => IncludeUnfinalized || r["Finalized"] != DBNull.Value).ToList();
                var meetings = Live(db.Meeting).Where(m => InRange(m["MeetingDate"], StartDate, EndDate) &&
                    (MeetingGroupID == 0 || MeetingGroupOf(db, ToInt(m["MeetingID"])) == MeetingGroupID) &&
                    minutes.Any(r => ToInt(r["MeetingID"]) == ToInt(m["MeetingID"]))).ToList();
                var ids = new HashSet<int>(meetings.Select(m => ToInt(m["MeetingID"])));
                Func<DataRow, bool> ofMeeting = r => ids.Contains(ToInt(r["MeetingID"]));
                minutes = minutes.Where(ofMeeting).ToList();
                var minutesIds = new HashSet<int>(minutes.Select(r => ToInt(r["MinutesID"])));
                var items = Live(db.MinutesItem).Where(i => minutesIds.Contains(ToInt(i["MinutesID"]))).ToList();
                var itemFiles = new HashSet<int>(items.Select(i => ToInt(i["ResolutionID"])));
                var files = Live(db.Resolution).Where(r => ofMeeting(r) || itemFiles.Contains(ToInt(r["ResolutionID"]))).ToList();
                var fileIds = new HashSet<int>(files.Select(r => ToInt(r["ResolutionID"])));
                Store.CopyRows(result, meetings);
                CopyWithoutFiles(result, minutes);
                Store.CopyRows(result, items);
                CopyWithoutFiles(result, Live(db.Agenda).Where(ofMeeting));
                CopyWithoutFiles(result, files);
                Store.CopyRows(result, Live(db.PublicHearing).Where(ofMeeting));
                CopyWithoutFiles(result, Live(db.Communication).Where(ofMeeting));
                CopyWithoutFiles(result, Live(db.LegalNotice).Where(r => fileIds.Contains(ToInt(r["OriginResolutionID"]))));
                CopyWithoutFiles(result, Live(db.Attachment).Where(r => fileIds.Contains(ToInt(r["ResolutionID"]))));
                CopyWithoutFiles(result, Live(db.Media).Where(ofMeeting));
            }
            result.AcceptChanges();
            return result;
        }
    }
}

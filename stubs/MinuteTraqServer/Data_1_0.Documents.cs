// Stand-in for the MinuteTraq server: the operations on legislative files (resolutions), their
// attachments and approval steps, the agenda and minutes wizards, the searches the forms use,
// templates, and e-mail (written as .eml files under <data folder>/Mail, never sent).
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        private static readonly string[] ResolutionFileColumns = { "FileData", "FileDataDiscussion", "FileDataComments" };

        private static int ToInt(object value)
        {
            return value == DBNull.Value || value == null ? 0 : Convert.ToInt32(value);
        }

        private static IEnumerable<DataRow> Live(DataTable t)
        {
            return t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted);
        }

        /// <summary>Resolutions for lists: the rows without their documents.</summary>
        private static void CopyResolutionHeaders(DB_1_0 result, IEnumerable<DataRow> rows)
        {
            Store.CopyRows(result, rows);
            foreach (DataRow r in result.Resolution.Rows)
                foreach (string c in ResolutionFileColumns) r[c] = DBNull.Value;
        }

        private DataRow FindResolution(Caller s, long id)
        {
            DataRow r = s.Store.Db.Resolution.Rows.Find(id);
            if (r == null) throw Caller.Fault("No legislative file " + id + ".", true);
            return r;
        }

        private DB_1_0 ResolutionResult(Caller s, params DataRow[] rows)
        {
            s.Store.Save();
            var result = Store.NewSet();
            Store.CopyRows(result, rows);
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionGet(long ResolutionID, DateTime GetFileDataIfNewerThan)
        {
            Caller s = Begin();
            DB_1_0 result = s.Store.Get("Resolution", "ResolutionID", ResolutionID);
            lock (s.Store.Lock)
            {
                foreach (string sTable in new[] { "Attachment", "ResLink", "ResLog", "DocRevision", "AttachmentReview" })
                {
                    DataTable t = s.Store.Db.Tables[sTable];
                    if (t.Columns.Contains("ResolutionID"))
                        Store.CopyRows(result, Live(t).Where(r => ResolutionID == 0 || (r["ResolutionID"] != DBNull.Value && Convert.ToInt64(r["ResolutionID"]) == ResolutionID)
                            || (t.Columns.Contains("ToResolutionID") && r["ToResolutionID"] != DBNull.Value && Convert.ToInt64(r["ToResolutionID"]) == ResolutionID)));
                }
                CopyRecipients(result, s.Store.Db, Live(result.ResolutionRecipient));
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionLock", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionLock(long ResolutionID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataRow r = FindResolution(s, ResolutionID);
                int iHolder = ToInt(r["LockedUserID"]);
                if (r["Locked"] != DBNull.Value && iHolder != 0 && iHolder != s.UserID)
                    throw Caller.Fault("The legislative file is locked by " + UserName(s, iHolder) + " since " + r["Locked"] + ".", true);
                r["Locked"] = DateTime.Now;
                r["LockedUserID"] = s.UserID;
                return ResolutionResult(s, r);
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionUnlock", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionUnlock(long ResolutionID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataRow r = FindResolution(s, ResolutionID);
                int iHolder = ToInt(r["LockedUserID"]);
                if (iHolder != 0 && iHolder != s.UserID && !(bool)s.User["Admin"])
                    throw Caller.Fault("The legislative file is locked by " + UserName(s, iHolder) + ".", true);
                r["Locked"] = DBNull.Value;
                r["LockedUserID"] = DBNull.Value;
                return ResolutionResult(s, r);
            }
        }

        private static string UserName(Caller s, int userId)
        {
            DataRow u = s.Store.Db.UserAccount.Rows.Find(userId);
            return u == null ? "user " + userId : (string)u["UserName"];
        }

        private IEnumerable<DataRow> ResolutionsOf(Caller s, string ids)
        {
            HashSet<string> wanted = Csv(ids);
            return Live(s.Store.Db.Resolution).Where(r => wanted.Contains(Convert.ToString(r["ResolutionID"], CultureInfo.InvariantCulture))).ToList();
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionClerkLock", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionClerkLock(string ResolutionIDs, int MeetingID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                var rows = ResolutionsOf(s, ResolutionIDs).ToArray();
                foreach (DataRow r in rows)
                {
                    r["ClerkLocked"] = DateTime.Now;
                    r["ClerkLockedUserID"] = s.UserID;
                    r["ClerkLockedMeetingID"] = MeetingID == 0 ? (object)DBNull.Value : MeetingID;
                }
                return ResolutionResult(s, rows);
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionClerkUnLock", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionClerkUnLock(string ResolutionIDs, bool fKeepMeetingID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                var rows = ResolutionsOf(s, ResolutionIDs).ToArray();
                foreach (DataRow r in rows)
                {
                    r["ClerkLocked"] = DBNull.Value;
                    r["ClerkLockedUserID"] = DBNull.Value;
                    if (!fKeepMeetingID) r["ClerkLockedMeetingID"] = DBNull.Value;
                }
                return ResolutionResult(s, rows);
            }
        }

        private DB_1_0 SetResolutionStatus(long id, ResolutionStatus status, string dateColumn)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataRow r = FindResolution(s, id);
                r["ResolutionStatusID"] = (byte)status;
                if (dateColumn != null) r[dateColumn] = DateTime.Now;
                if (status == ResolutionStatus.Draft)
                {
                    r["Submitted"] = DBNull.Value;
                    r["Abandoned"] = DBNull.Value;
                }
                r["Updated"] = DateTime.Now;
                r["UpdatedUserID"] = s.UserID;
                return ResolutionResult(s, r);
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionSubmit", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionSubmit(long ResolutionID)
        {
            return SetResolutionStatus(ResolutionID, ResolutionStatus.Submitted, "Submitted");
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionAbandon", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionAbandon(long ResolutionID)
        {
            return SetResolutionStatus(ResolutionID, ResolutionStatus.Abandoned, "Abandoned");
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionReset", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionReset(long ResolutionID)
        {
            return SetResolutionStatus(ResolutionID, ResolutionStatus.Draft, null);
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionChangePreparer", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionChangePreparer(long ResolutionID, long PreparerID, long InitiatorID, long DepartmentID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataRow r = FindResolution(s, ResolutionID);
                if (PreparerID != 0) r["PreparerUserID"] = (int)PreparerID;
                if (InitiatorID != 0) r["InitiatorUserID"] = (int)InitiatorID;
                if (DepartmentID != 0) r["DepartmentID"] = (int)DepartmentID;
                r["Updated"] = DateTime.Now;
                r["UpdatedUserID"] = s.UserID;
                return ResolutionResult(s, r);
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionRequiresClerkSecurityPassword", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool ResolutionRequiresClerkSecurityPassword(int ResolutionID)
        {
            Caller s = Begin();
            lock (s.Store.Lock) return (bool)FindResolution(s, ResolutionID)["SuperLocked"];
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/GetHighestResYear", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string GetHighestResYear()
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                var years = Live(s.Store.Db.Resolution).Where(r => r["ResolutionNumDate"] != DBNull.Value).Select(r => ((DateTime)r["ResolutionNumDate"]).Year).ToList();
                return (years.Count == 0 ? DateTime.Today.Year : years.Max()).ToString(CultureInfo.InvariantCulture);
            }
        }

        /// <summary>Resolutions of a meeting (or all), by file status, meeting status and meeting group (comma-separated IDs), with their attachments without their files (the Agenda Wizard's and the Minutes Maker's lists clear theirs and take these).</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionMeetingFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionMeetingFind(int MeetingID, string Status, string MeetingStatus, string MeetingGroup)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                HashSet<string> statuses = Csv(Status), meetingStatuses = Csv(MeetingStatus), groups = Csv(MeetingGroup);
                var rows = Live(db.Resolution).Where(r =>
                {
                    int iMeeting = ToInt(r["MeetingID"]);
                    if (MeetingID != 0 && iMeeting != MeetingID && ToInt(r["ClerkLockedMeetingID"]) != MeetingID) return false;
                    if (!InList(statuses, r, "ResolutionStatusID", "ResolutionStatus", "ResolutionStatusName")) return false;
                    if (groups.Count > 0 && !groups.Contains(Convert.ToString(r["MeetingGroupID"], CultureInfo.InvariantCulture))) return false;
                    if (meetingStatuses.Count > 0)
                    {
                        DataRow m = iMeeting == 0 ? null : db.Meeting.Rows.Find(iMeeting);
                        if (m == null || !InList(meetingStatuses, m, "MeetingStatusID", "MeetingStatus", "MeetingStatusName")) return false;
                    }
                    return true;
                });
                CopyResolutionHeaders(result, rows);
                var ids = new HashSet<int>(result.Resolution.Rows.Cast<DataRow>().Select(r => ToInt(r["ResolutionID"])));
                CopyWithoutFiles(result, Live(db.Attachment).Where(r => ids.Contains(ToInt(r["ResolutionID"]))));
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// What the agenda or minutes wizard works on: the document with its items, the meeting, and
        /// (as the filter asks) the meeting's legislative files of the given statuses, its public
        /// hearings and communications; for an agenda, also what AgendaGet adds, for minutes the file numbers in use
        /// and the legal notices, attachments and work items of the minutes' files.
        /// </summary>
        private DB_1_0 Wizard(string table, int id, int MeetingID, string ResStatus, MeetingFilter filter)
        {
            Caller s = Begin();
            DB_1_0 result = id != 0 || MeetingID != 0 ? s.Store.Get(table, table + "ID", id, "MeetingID", MeetingID) : Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                int iMeeting = MeetingID;
                if (iMeeting == 0 && result.Tables[table].Rows.Count > 0) iMeeting = ToInt(result.Tables[table].Rows[0]["MeetingID"]);
                if (iMeeting != 0)
                {
                    DataRow m = db.Meeting.Rows.Find(iMeeting);
                    if (m != null) Store.CopyRows(result, new[] { m });
                    // the Minutes Maker's roll call: the meeting's attendance; the file numbers in use, as MinutesGet
                    // gives them (the Minutes Maker numbers its files, those of new minutes too); and the meeting's agenda
                    // with its items (without its documents), which the Minutes Maker matches its items to
                    // (frmMinutes.AgendaOutlineItems: the speakers' agenda items, UpdatedAgendaItemFromMinutesItem)
                    if (table == "Minutes")
                    {
                        Store.CopyRows(result, Live(db.Attendance).Where(r => ToInt(r["MeetingID"]) == iMeeting));
                        result.Tables.Add(ResolutionNumbers(db));
                        var agendas = Live(db.Agenda).Where(r => ToInt(r["MeetingID"]) == iMeeting).ToList();
                        Store.CopyRows(result, agendas);
                        foreach (DataRow r in result.Agenda.Rows)
                            foreach (DataColumn c in result.Agenda.Columns)
                                if (c.DataType == typeof(byte[])) r[c] = DBNull.Value;
                        Store.CopyRows(result, Live(db.AgendaItem).Where(r => agendas.Any(a => Equals(a["AgendaID"], r["AgendaID"]))));
                    }
                    if (filter == MeetingFilter.All || filter == MeetingFilter.ItemsWithResolutions)
                    {
                        HashSet<string> statuses = Csv(ResStatus);
                        CopyResolutionHeaders(result, Live(db.Resolution).Where(r =>
                            (ToInt(r["MeetingID"]) == iMeeting || ToInt(r["ClerkLockedMeetingID"]) == iMeeting) &&
                            InList(statuses, r, "ResolutionStatusID", "ResolutionStatus", "ResolutionStatusName")));
                    }
                    if (filter == MeetingFilter.All || filter == MeetingFilter.ItemsWithPublicHearings)
                        Store.CopyRows(result, Live(db.PublicHearing).Where(r => ToInt(r["MeetingID"]) == iMeeting));
                    if (filter == MeetingFilter.All)
                        Store.CopyRows(result, Live(db.Communication).Where(r => ToInt(r["MeetingID"]) == iMeeting));
                    // the legal notices made for the minutes' files (the Minutes Maker shows each item's notice), the
                    // files' attachments without their files (its attachment items show them, AutoFill From Agenda finds them),
                    // and the files' work items (an item's Edit Work Items link finds those it added, and numbers a new one's stage)
                    if (table == "Minutes")
                    {
                        var fileIds = new HashSet<int>(result.Resolution.Rows.Cast<DataRow>().Concat(result.MinutesItem.Rows.Cast<DataRow>()).Select(r => ToInt(r["ResolutionID"])));
                        CopyWithoutFiles(result, Live(db.LegalNotice).Where(r => fileIds.Contains(ToInt(r["OriginResolutionID"]))));
                        CopyWithoutFiles(result, Live(db.Attachment).Where(r => fileIds.Contains(ToInt(r["ResolutionID"]))));
                        Store.CopyRows(result, Live(db.ResolutionApproval).Where(r => fileIds.Contains(ToInt(r["ResolutionID"]))));
                    }
                }
            }
            // the agenda's history and the file numbers in use, as AgendaGet gives them (the wizard numbers its files)
            if (table == "Agenda") AddAgendaData(s, result);
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/AgendaGet_Wizard", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaGet_Wizard(int AgendaID, int MeetingID, string ResStatus, MeetingFilter MeetingFilter)
        {
            return Wizard("Agenda", AgendaID, MeetingID, ResStatus, MeetingFilter);
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/MinutesGet_Wizard", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesGet_Wizard(int MinutesID, int MeetingID, string ResStatus, MeetingFilter MeetingFilter)
        {
            return Wizard("Minutes", MinutesID, MeetingID, ResStatus, MeetingFilter);
        }

        /// <summary>Minutes no later meeting has accepted yet, with their meetings.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/MinutesGetUnaccepted", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesGetUnaccepted()
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var minutes = Live(db.Minutes).Where(r => r["AcceptMeetingID"] == DBNull.Value).ToList();
                Store.CopyRows(result, minutes);
                foreach (DataRow r in result.Minutes.Rows)
                    foreach (DataColumn c in result.Minutes.Columns)
                        if (c.DataType == typeof(byte[])) r[c] = DBNull.Value;
                Store.CopyRows(result, minutes.Select(r => db.Meeting.Rows.Find(r["MeetingID"])).Where(m => m != null));
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/AttachmentLock", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AttachmentLock(long AttachmentID)
        {
            return SetAttachmentLock(AttachmentID, true);
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/AttachmentUnlock", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AttachmentUnlock(long AttachmentID)
        {
            return SetAttachmentLock(AttachmentID, false);
        }

        private DB_1_0 SetAttachmentLock(long id, bool locking)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataRow r = s.Store.Db.Attachment.Rows.Find(id);
                if (r == null) throw Caller.Fault("No attachment " + id + ".", true);
                int iHolder = ToInt(r["LockedUserID"]);
                if (iHolder != 0 && iHolder != s.UserID && (locking || !(bool)s.User["Admin"]))
                    throw Caller.Fault("The attachment is locked by " + UserName(s, iHolder) + ".", true);
                r["Locked"] = locking ? (object)DateTime.Now : DBNull.Value;
                r["LockedUserID"] = locking ? (object)s.UserID : DBNull.Value;
                return ResolutionResult(s, r);
            }
        }

        /// <summary>Recipients whose name, company or e-mail contains Text, in the departments and distribution lists given (IDs or names).</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/RecipientFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 RecipientFind(string Text, string Department, string DistributionList, bool ShowInactive)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                string sText = (Text ?? "").Trim();
                HashSet<string> departments = Csv(Department), lists = Csv(DistributionList);
                var members = new HashSet<int>(Live(db.DistributionListRecipient)
                    .Where(r => InList(lists, r, "DistributionListID", "DistributionList", "DistributionListName"))
                    .Select(r => ToInt(r["RecipientID"])));
                var rows = Live(db.Recipient).Where(r =>
                    (ShowInactive || !(r["Inactive"] is bool) || !(bool)r["Inactive"]) &&
                    (sText.Length == 0 || new[] { "RecipientName", "FirstName", "LastName", "Company", "Email" }.Any(c => (r[c] as string ?? "").IndexOf(sText, StringComparison.OrdinalIgnoreCase) >= 0)) &&
                    InList(departments, r, "DepartmentID", "Department", "DepartmentName") &&
                    (lists.Count == 0 || members.Contains(ToInt(r["RecipientID"]))));
                Store.CopyRows(result, rows);
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>Communications received in a date range, of a type, containing a text, of a meeting or meeting group.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/CommunicationFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CommunicationFind(DateTime DateFrom, DateTime DateTo, int CommunicationTypeID, string Text, bool ActiveOnly, int MeetingID, int Limit, int MeetingGroupID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                string sText = (Text ?? "").Trim();
                IEnumerable<DataRow> rows = Live(db.Communication).Where(r =>
                    ((DateFrom == DateTime.MinValue && DateTo == DateTime.MinValue) || InRange(r["Received"], DateFrom, DateTo)) &&
                    (CommunicationTypeID == 0 || ToInt(r["CommunicationTypeID"]) == CommunicationTypeID) &&
                    (!ActiveOnly || r["CommunicationTypeID"] == DBNull.Value || db.CommunicationType.Rows.Find(r["CommunicationTypeID"]) is DataRow t && !(t["Inactive"] is bool b && b)) &&
                    (sText.Length == 0 || new[] { "Subject", "Details" }.Any(c => (r[c] as string ?? "").IndexOf(sText, StringComparison.OrdinalIgnoreCase) >= 0)) &&
                    (MeetingID == 0 || ToInt(r["MeetingID"]) == MeetingID) &&
                    (MeetingGroupID == 0 || MeetingGroupOf(db, ToInt(r["MeetingID"])) == MeetingGroupID));
                if (Limit > 0) rows = rows.Take(Limit);
                Store.CopyRows(result, rows);
                foreach (DataRow r in result.Communication.Rows) r["FileData"] = DBNull.Value;
            }
            result.AcceptChanges();
            return result;
        }

        private static int MeetingGroupOf(DB_1_0 db, int meetingId)
        {
            DataRow m = meetingId == 0 ? null : db.Meeting.Rows.Find(meetingId);
            DataRow t = m == null ? null : db.MeetingType.Rows.Find(m["MeetingTypeID"]);
            return t == null ? 0 : ToInt(t["MeetingGroupID"]);
        }

        /// <summary>Writes the message as an .eml file under the data folder's Mail folder (nothing is sent).</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/EmailSend", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void EmailSend(string From, string ReplyTo, string Recipients, string RecipientsCC, string RecipientsBCC, string Subject, string Body, string AttachmentName, [XmlElement(DataType = "base64Binary")] byte[] Attachment, bool ReadReceipt)
        {
            Caller s = Begin();
            if (string.IsNullOrWhiteSpace(Recipients) && string.IsNullOrWhiteSpace(RecipientsCC) && string.IsNullOrWhiteSpace(RecipientsBCC))
                throw Caller.Fault("The message has no recipients.", true);
            string sFolder = Path.Combine(Store.DataFolder, "Mail");
            Directory.CreateDirectory(sFolder);
            const string sBoundary = "----=_MinuteTraqServer";
            var m = new StringBuilder();
            m.Append("From: ").Append(string.IsNullOrEmpty(From) ? (string)s.User["Email"] : From).Append("\r\n");
            if (!string.IsNullOrEmpty(ReplyTo)) m.Append("Reply-To: ").Append(ReplyTo).Append("\r\n");
            if (!string.IsNullOrEmpty(Recipients)) m.Append("To: ").Append(Recipients).Append("\r\n");
            if (!string.IsNullOrEmpty(RecipientsCC)) m.Append("Cc: ").Append(RecipientsCC).Append("\r\n");
            if (!string.IsNullOrEmpty(RecipientsBCC)) m.Append("Bcc: ").Append(RecipientsBCC).Append("\r\n");
            if (ReadReceipt) m.Append("Disposition-Notification-To: ").Append(string.IsNullOrEmpty(From) ? (string)s.User["Email"] : From).Append("\r\n");
            m.Append("Subject: ").Append(Subject ?? "").Append("\r\n");
            m.Append("Date: ").Append(DateTime.Now.ToString("r", CultureInfo.InvariantCulture)).Append("\r\n");
            m.Append("MIME-Version: 1.0\r\n");
            m.Append("Content-Type: multipart/mixed; boundary=\"").Append(sBoundary).Append("\"\r\n\r\n");
            m.Append("--").Append(sBoundary).Append("\r\nContent-Type: ")
             .Append((Body ?? "").TrimStart().StartsWith("<") ? "text/html" : "text/plain").Append("; charset=utf-8\r\n\r\n")
             .Append(Body ?? "").Append("\r\n");
            if (Attachment != null && Attachment.Length > 0)
            {
                m.Append("--").Append(sBoundary).Append("\r\nContent-Type: application/octet-stream; name=\"").Append(AttachmentName).Append("\"\r\n")
                 .Append("Content-Transfer-Encoding: base64\r\nContent-Disposition: attachment; filename=\"").Append(AttachmentName).Append("\"\r\n\r\n")
                 .Append(Convert.ToBase64String(Attachment, Base64FormattingOptions.InsertLineBreaks)).Append("\r\n");
            }
            m.Append("--").Append(sBoundary).Append("--\r\n");
            File.WriteAllText(Path.Combine(sFolder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff", CultureInfo.InvariantCulture) + "-" + Guid.NewGuid().ToString("N").Substring(0, 8) + ".eml"), m.ToString());
        }

        /// <summary>A copy of a template under a new name.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/TemplateDuplicate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TemplateDuplicate(int TemplateID, string NewName)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataRow t = s.Store.Db.Template.Rows.Find(TemplateID);
                if (t == null) throw Caller.Fault("No template " + TemplateID + ".", true);
                DataRow copy = s.Store.AddRow("Template", r =>
                {
                    foreach (DataColumn c in t.Table.Columns) if (!c.AutoIncrement) r[c.ColumnName] = t[c];
                    r["TemplateName"] = NewName;
                });
                return ResolutionResult(s, copy);
            }
        }

        private static void ResetApproval(DataRow step, DateTime now)
        {
            step["ResolutionApprovalStatusID"] = (byte)ResolutionApprovalStatus.Pending;
            step["StatusUpdated"] = DBNull.Value;
            step["StatusUpdatedUserID"] = DBNull.Value;
            step["StatusUpdatedConnectionID"] = DBNull.Value;
            step["Updated"] = now;
        }

        /// <summary>
        /// Records a decision on an approval step (refused when the step changed since OriginalUpdated).
        /// A rejection sends the file back to the step ToApprovalID (it and the later steps wait again; the file, in routing, is Submitted)
        /// or, without one, marks the file rejected, the other steps starting over when ClearApprovals
        /// asks it (ClearApprovals then comes back True). When no step is left waiting, a file in
        /// routing becomes approved. Returns the file (without documents) and its approval steps.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/ResolutionApprovalUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionApprovalUpdate(long ResolutionApprovalID, int ResolutionApprovalStatusID, string Comment, DateTime OriginalUpdated, long ToApprovalID, ref bool ClearApprovals)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                DataRow a = db.ResolutionApproval.Rows.Find(ResolutionApprovalID);
                if (a == null) throw Caller.Fault("No approval step " + ResolutionApprovalID + ".", true);
                if (!Enum.IsDefined(typeof(ResolutionApprovalStatus), ResolutionApprovalStatusID)) throw Caller.Fault("Unknown approval status " + ResolutionApprovalStatusID + ".", true);
                if (OriginalUpdated != DateTime.MinValue && a["Updated"] != DBNull.Value && Math.Abs(((DateTime)a["Updated"] - OriginalUpdated).TotalSeconds) >= 1)
                    throw Caller.Fault("The approval step was changed by someone else since it was read.", true);
                long iResolution = Convert.ToInt64(a["ResolutionID"]);
                DataRow res = FindResolution(s, iResolution);
                var steps = Live(db.ResolutionApproval).Where(x => Convert.ToInt64(x["ResolutionID"]) == iResolution).ToList();
                DataRow to = ToApprovalID == 0 ? null : steps.FirstOrDefault(x => Convert.ToInt64(x["ResolutionApprovalID"]) == ToApprovalID);
                if (ToApprovalID != 0 && to == null) throw Caller.Fault("Approval step " + ToApprovalID + " is not a step of this legislative file.", true);

                DateTime dNow = DateTime.Now;
                var status = (ResolutionApprovalStatus)ResolutionApprovalStatusID;
                a["ResolutionApprovalStatusID"] = (byte)status;
                a["Comment"] = string.IsNullOrEmpty(Comment) ? (object)DBNull.Value : Comment;
                a["StatusUpdated"] = dNow;
                a["StatusUpdatedUserID"] = s.UserID;
                a["StatusUpdatedConnectionID"] = s.ConnectionID;
                a["Updated"] = dNow;
                a["UpdatedUserID"] = s.UserID;
                bool fCleared = false;
                if (status == ResolutionApprovalStatus.Rejected && to != null)
                {
                    foreach (DataRow x in steps.Where(x => ToInt(x["StageNum"]) >= ToInt(to["StageNum"]))) ResetApproval(x, dNow);
                    res["ResolutionStatusID"] = (byte)ResolutionStatus.Submitted; // back in routing
                }
                else if (status == ResolutionApprovalStatus.Rejected)
                {
                    res["ResolutionStatusID"] = (byte)ResolutionStatus.Rejected;
                    if (ClearApprovals)
                    {
                        foreach (DataRow x in steps.Where(x => x != a)) ResetApproval(x, dNow);
                        fCleared = true;
                    }
                }
                else if (!steps.Any(x => Convert.ToInt32(x["ResolutionApprovalStatusID"]) == (int)ResolutionApprovalStatus.Pending))
                {
                    var current = (ResolutionStatus)Convert.ToByte(res["ResolutionStatusID"]);
                    if (current == ResolutionStatus.Submitted) res["ResolutionStatusID"] = (byte)ResolutionStatus.Approved;
                }
                res["Updated"] = dNow;
                res["UpdatedUserID"] = s.UserID;
                ClearApprovals = fCleared;
                s.Store.Save();
                CopyResolutionHeaders(result, new[] { res });
                Store.CopyRows(result, steps);
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>Templates by key and by type (TemplateTypes: IDs or names, comma-separated; empty: all).</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/TemplateGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TemplateGet(int TemplateID, string TemplateTypes, DateTime GetFileDataIfNewerThan)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                HashSet<string> types = Csv(TemplateTypes);
                s.Store.CopyWithOwnChildren(result, "Template", Live(s.Store.Db.Template).Where(r =>
                    (TemplateID == 0 || ToInt(r["TemplateID"]) == TemplateID) && InList(types, r, "TemplateTypeID", "TemplateType", "TemplateTypeName")).ToList());
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>Template sets by key (0: all) with their items and settings; the items' documents only when GetFileData.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/TemplateSetGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TemplateSetGet(int TemplateSetID, bool GetFileData)
        {
            DB_1_0 result = Begin().Store.Get("TemplateSet", "TemplateSetID", TemplateSetID);
            if (!GetFileData)
                foreach (DataRow r in result.TemplateSetItem.Rows) r["FileData"] = DBNull.Value;
            result.AcceptChanges();
            return result;
        }
    }
}

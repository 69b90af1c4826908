// Stand-in for the MinuteTraq server: the SOAP web service MinuteTraqService/Data_1_0.asmx
// (namespace http://tempuri.org/MinuteTraqService/Data_1_0, document/literal wrapped), with the
// operations the client's proxy (017 MinuteTraqService.Data_1_0) calls. Every call is checked
// against the Authorization header and answered with a ConnectionID header. This file holds the
// connection, start-up, user, licence and look-up operations; Data_1_0.Operations.cs the rest.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml;
using M2Common;

namespace MinuteTraqServer
{
    [WebService(Namespace = Ns)]
    [WebServiceBinding(Name = "Data_1_0Soap", Namespace = Ns)]
    public partial class Data_1_0 : WebService
    {
        /// <summary>
        /// The service's operations mostly follow one pattern. Begin authenticates the request
        /// once, caching the result in mCaller, and requires an open connection, except in Connect
        /// and the update-info calls. It also puts the connection ID in Context.Items for
        /// ConnectionHeaderModule. Reads lock the shared Store.Lock, copy rows from Store.Db into a
        /// new set from Store.NewSet, and call AcceptChanges so the reply carries unchanged rows;
        /// Connect and StartupDataGet also blank FileData on Template and Media rows. Writes change
        /// rows under the lock and call Store.Save, or go through Store.Update; SaveOwn stamps the
        /// caller's UserID on added and modified rows and refuses to delete another user's rows.
        /// Once the caller check passes, LicenseGet, LicenseGetSerial and DepartmentLimitValidation
        /// answer with a fault whose detail holds LicenseStatus Invalid.
        /// </summary>
        public const string Ns = "http://tempuri.org/MinuteTraqService/Data_1_0";

        /// <summary>Tables the client loads at start-up (StartupDataGet) besides the look-up tables.</summary>
        private static readonly string[] StartupTables =
        {
            "Agency", "AgencySetting", "BudgetSource", "CommunicationType", "Department", "DistributionList",
            "DocumentType", "DocumentLookup", "FunctionalCategory", "LegalNoticeType", "LegiFileType", "LegiLookup",
            "MeetingLocation", "MeetingType", "MeetingSegment", "Meeting", "Project", "Recipient", "ResolutionCategory",
            "ResolutionSaveReason", "Template", "TemplateUsage", "TemplateSet", "TemplateSetItem", "TemplateSetSetting", "Terminology",
            "UserAccount", "UserDepartment", "UserDelegate", "VoteResult", "VotePassBasis", "Tag", "OrgGroupType",
            "MediaEventType", "ContentFileType", "AttachmentCategory", "FullNumResetPolicy", "CategoryVisibility",
            "FunctionVisibility", "CategoryWorkItem", "SecurityLockOut", "SavedView", "MediaEncoder", "Media"
        };

        private Caller mCaller;

        /// <summary>Checks the caller; all operations but Connect need an open connection.</summary>
        private Caller Begin(bool needConnection = true)
        {
            if (mCaller != null) return mCaller;
            var s = Caller.Authenticate(Context);
            if (needConnection) s.RequireConnection();
            mCaller = s;
            if (mCaller.Connection != null) Context.Items[ConnectionHeaderModule.ItemKey] = mCaller.ConnectionID;
            return mCaller;
        }

        private DB_1_0 Save(DataSet ds)
        {
            Caller s = Begin();
            if (ds != null) TakeBigFileUploads(s.Store, ds);
            return s.Store.Update(ds, s.UserID);
        }

        private void Remove(string table, object id)
        {
            Begin().Store.Delete(table, id);
        }

        /// <summary>The refusal of an operation the stand-in does not carry out (after checking the caller).</summary>
        private SoapException NotSupported(string operation)
        {
            Begin();
            return new SoapException(operation + " is not supported by the stand-in MinuteTraq server.", SoapException.ServerFaultCode);
        }

        private static bool IsLookupTable(DataTable t)
        {
            DataColumn[] pk = t.PrimaryKey;
            return pk.Length == 1 && !pk[0].AutoIncrement && pk[0].DataType == typeof(byte);
        }

        private static DataRow[] Own(DataTable t, Caller s)
        {
            return t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted && Convert.ToInt32(r["UserID"]) == s.UserID).ToArray();
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/Connect", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 Connect()
        {
            Caller s = Begin(false);
            s.Open(Context);
            Context.Items[ConnectionHeaderModule.ItemKey] = s.ConnectionID;
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                Store.CopyRows(result, new[] { s.User });
                Store.CopyRows(result, Own(db.UserSetting, s));
                Store.CopyRows(result, Own(db.UserDepartment, s));
                Store.CopyRows(result, new[] { s.Connection });
                Store.CopyTable(result, db.Agency);
                Store.CopyTable(result, db.AgencySetting);
                foreach (DataTable t in db.Tables) if (IsLookupTable(t)) Store.CopyTable(result, t);
                // the start-up data comes with the connection (the client's Connect reads it, and the
                // program asks for StartupDataGet only on Lists > Refresh)
                foreach (string sTable in StartupTables) Store.CopyTable(result, db.Tables[sTable]);
            }
            foreach (DataRow r in result.Template.Rows.Cast<DataRow>().Concat(result.Media.Rows.Cast<DataRow>())) r["FileData"] = DBNull.Value;
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/Disconnect", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void Disconnect()
        {
            Begin().Close();
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/KeepAlive", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void KeepAlive()
        {
            Caller s = Begin();
            lock (s.Store.Lock) s.Store.Save();
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserAccountDisconnect", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void UserAccountDisconnect(long UserID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                foreach (DataRow c in s.Store.Rows("UserConnection", "UserID", UserID, "UserConnectionStatusID", Seed.ConnectionOpen))
                {
                    c["UserConnectionStatusID"] = Seed.ConnectionClosed;
                    c["Closed"] = DateTime.Now;
                }
                s.Store.Save();
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/StartupDataGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 StartupDataGet()
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                foreach (string sTable in StartupTables) Store.CopyTable(result, db.Tables[sTable]);
                foreach (DataTable t in db.Tables) if (IsLookupTable(t)) Store.CopyTable(result, t);
                Store.CopyRows(result, Own(db.UserMRU, s));
                Store.CopyRows(result, Own(db.UserSetting, s));
            }
            // template documents come with TemplateGet, recordings with MediaGet
            foreach (DataRow r in result.Template.Rows.Cast<DataRow>().Concat(result.Media.Rows.Cast<DataRow>())) r["FileData"] = DBNull.Value;
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// The client version the server offers: the service settings ClientVersionNum,
        /// ClientMinimumVersionNum, ClientVersionDate, ClientDownloadURL and ClientDownloadSize;
        /// without them the caller's own version (no update).
        /// </summary>
        private XmlNode UpdateInfo(string prefix)
        {
            Caller s = Begin(false);
            var settings = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            lock (s.Store.Lock)
            {
                foreach (DataRow r in s.Store.Db.ServiceSetting.Rows)
                    if (r.RowState != DataRowState.Deleted) settings[(string)r["SettingName"]] = r["SettingValue"] as string;
            }
            string sCaller = Context.Request.Headers["MinuteTraqVersion"];
            Version v;
            if (!Version.TryParse(sCaller ?? "", out v)) v = new Version(1, 0, 0, 0);
            Func<string, string, string> get = (name, dflt) =>
            {
                string sValue;
                return settings.TryGetValue(prefix + name, out sValue) && !string.IsNullOrEmpty(sValue) ? sValue : dflt;
            };
            var doc = new XmlDocument();
            XmlElement e = doc.CreateElement(prefix + "Update");
            string sVersion = get("VersionNum", v.ToString());
            e.SetAttribute("VersionNum", sVersion);
            e.SetAttribute("MinimumVersionNum", get("MinimumVersionNum", sVersion));
            e.SetAttribute("VersionDate", get("VersionDate", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)));
            e.SetAttribute("DownloadURL", get("DownloadURL", "/MinuteTraqService/Updates/" + prefix + "Setup.msi"));
            e.SetAttribute("DownloadSize", get("DownloadSize", "0"));
            doc.AppendChild(e);
            return e;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/GetClientUpdateInfo", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public XmlNode GetClientUpdateInfo()
        {
            return UpdateInfo("Client");
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/GetEncoderUpdateInfo", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public XmlNode GetEncoderUpdateInfo()
        {
            return UpdateInfo("Encoder");
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/GetEncoderG2UpdateInfo", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public XmlNode GetEncoderG2UpdateInfo()
        {
            return UpdateInfo("EncoderG2");
        }

        /// <summary>No licence is granted: the answer is always a fault carrying LicenseStatus Invalid (0).</summary>
        private SoapException Unlicensed()
        {
            var doc = new XmlDocument();
            XmlElement detail = doc.CreateElement(SoapException.DetailElementName.Name, SoapException.DetailElementName.Namespace);
            XmlElement status = doc.CreateElement("LicenseStatus", Ns);
            status.InnerText = "Invalid";
            detail.AppendChild(status);
            return new SoapException("No licence is installed on this server (LicenseStatus Invalid).", SoapException.ServerFaultCode, Context.Request.Url.AbsoluteUri, detail);
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/LicenseGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LicenseGet()
        {
            Begin();
            throw Unlicensed();
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/LicenseGetSerial", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string LicenseGetSerial()
        {
            Begin();
            throw Unlicensed();
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserMRUGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserMRUGet()
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock) Store.CopyRows(result, Own(s.Store.Db.UserMRU, s));
            result.AcceptChanges();
            return result;
        }

        /// <summary>Saves rows of a per-user table (UserMRU, UserSetting) as rows of the caller.</summary>
        private DB_1_0 SaveOwn(DB_1_0 ds, string table)
        {
            Caller s = Begin();
            if (ds == null) return Store.NewSet();
            DataTable t = ds.Tables[table];
            foreach (DataRow r in t.Rows)
                if (r.RowState == DataRowState.Added || r.RowState == DataRowState.Modified) r["UserID"] = s.UserID;
                else if (r.RowState == DataRowState.Deleted && Convert.ToInt32(r["UserID", DataRowVersion.Original]) != s.UserID)
                    throw Caller.Fault("A user may only change his own " + table + " rows.", true);
            var own = Store.NewSet();
            own.Merge(t);
            return s.Store.Update(own, s.UserID);
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserMRUUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserMRUUpdate(DB_1_0 ds)
        {
            return SaveOwn(ds, "UserMRU");
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserSettingGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserSettingGet()
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock) Store.CopyRows(result, Own(s.Store.Db.UserSetting, s));
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserSettingUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserSettingUpdate(DB_1_0 ds)
        {
            return SaveOwn(ds, "UserSetting");
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserAccountSetMeetingGroup", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserAccountSetMeetingGroup(int MeetingGroupID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                s.User["MeetingGroupID"] = MeetingGroupID;
                s.User["Updated"] = DateTime.Now;
                s.Store.Save();
                Store.CopyRows(result, new[] { s.User });
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>User accounts by key (0: all) with their departments and delegates (passwords left blank).</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserAccountGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserAccountGet(int UserID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                Func<DataRow, bool> of = r => UserID == 0 || (r["UserID"] != DBNull.Value && Convert.ToInt32(r["UserID"]) == UserID);
                var users = db.UserAccount.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted && of(r)).ToList();
                Store.CopyRows(result, users);
                if (users.Count > 0)
                {
                    Store.CopyRows(result, db.UserDepartment.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted && of(r)));
                    Store.CopyRows(result, db.UserDelegate.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted && of(r)));
                }
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/UserAccountSetPassword", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserAccountSetPassword(long UserID, string OldPassword, string NewPassword)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DataRow u = s.Store.Db.UserAccount.Rows.Find((int)UserID);
                if (u == null) throw Caller.Fault("No user account " + UserID + ".", true);
                bool fOwn = Convert.ToInt32(u["UserID"]) == s.UserID;
                if (!fOwn && !(bool)s.User["Admin"]) throw Caller.Fault("Only an administrator may set another user's password.", true);
                if (fOwn && !Caller.PasswordMatches((string)u["Password"], OldPassword))
                    throw Caller.Fault("The old password is wrong.", true);
                if (string.IsNullOrEmpty(NewPassword)) throw Caller.Fault("The new password is empty.", true);
                u["Password"] = NewPassword;
                u["LastPWChange"] = DateTime.Now;
                u["ChangePW"] = false;
                u["Updated"] = DateTime.Now;
                u["UpdatedUserID"] = s.UserID;
                s.Store.Save();
                Store.CopyRows(result, new[] { u });
            }
            result.AcceptChanges();
            return result;
        }

        private static bool InRange(object value, DateTime from, DateTime to)
        {
            if (value == DBNull.Value) return from == DateTime.MinValue && to == DateTime.MinValue;
            var d = (DateTime)value;
            if (from > DateTime.MinValue && d < from) return false;
            if (to > DateTime.MinValue && to < DateTime.MaxValue.AddDays(-1) && d >= (to.TimeOfDay == TimeSpan.Zero ? to.AddDays(1) : to.AddTicks(1))) return false;
            return true;
        }

        private static HashSet<string> Csv(string list)
        {
            return new HashSet<string>((list ?? "").Split(new[] { ',', ';' }, StringSplitOptions.RemoveEmptyEntries).Select(x => x.Trim()), StringComparer.OrdinalIgnoreCase);
        }

        private static bool InList(HashSet<string> list, DataRow r, string idColumn, string nameTable, string nameColumn)
        {
            if (list.Count == 0) return true;
            object id = r[idColumn];
            if (id == DBNull.Value) return false;
            if (list.Contains(Convert.ToString(id, CultureInfo.InvariantCulture))) return true;
            // a range of IDs, "1-99"
            if (decimal.TryParse(Convert.ToString(id, CultureInfo.InvariantCulture), NumberStyles.Number, CultureInfo.InvariantCulture, out decimal value))
                foreach (string[] range in list.Select(x => x.Split('-')).Where(x => x.Length == 2))
                    if (decimal.TryParse(range[0], NumberStyles.Number, CultureInfo.InvariantCulture, out decimal low) && decimal.TryParse(range[1], NumberStyles.Number, CultureInfo.InvariantCulture, out decimal high) && value >= low && value <= high) return true;
            DataRow named = r.Table.DataSet.Tables[nameTable].Rows.Find(id);
            return named != null && list.Contains(Convert.ToString(named[nameColumn]));
        }

        /// <summary>
        /// Meetings by key, or by date range, status (IDs or names, comma-separated) and department.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/MeetingGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MeetingGet(int MeetingID, DateTime DateFrom, DateTime DateTo, string MeetingStatus, int DepartmentID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                HashSet<string> statuses = Csv(MeetingStatus);
                var rows = s.Store.Db.Meeting.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted &&
                    (MeetingID == 0 || Convert.ToInt32(r["MeetingID"]) == MeetingID) &&
                    (MeetingID != 0 || InRange(r["MeetingDate"], DateFrom, DateTo)) &&
                    InList(statuses, r, "MeetingStatusID", "MeetingStatus", "MeetingStatusName") &&
                    (DepartmentID == 0 || (r["DepartmentID"] != DBNull.Value && Convert.ToInt32(r["DepartmentID"]) == DepartmentID)));
                Store.CopyRows(result, rows);
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/PublicHearingGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 PublicHearingGet(int PublicHearingID, DateTime DateFrom, DateTime DateTo, string PublicHearingStatus, int MeetingID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                HashSet<string> statuses = Csv(PublicHearingStatus);
                var rows = db.PublicHearing.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted &&
                    (PublicHearingID == 0 || Convert.ToInt32(r["PublicHearingID"]) == PublicHearingID) &&
                    (MeetingID == 0 || (r["MeetingID"] != DBNull.Value && Convert.ToInt32(r["MeetingID"]) == MeetingID)) &&
                    InList(statuses, r, "PublicHearingStatusID", "PublicHearingStatus", "PublicHearingStatusName") &&
                    (PublicHearingID != 0 || ((DateFrom == DateTime.MinValue && DateTo == DateTime.MinValue) ||
                        (r["MeetingID"] != DBNull.Value && db.Meeting.Rows.Find(r["MeetingID"]) is DataRow m && InRange(m["MeetingDate"], DateFrom, DateTo)))));
                Store.CopyRows(result, rows);
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>Rows of a list (table) whose key is Find, or whose text columns contain it (at most 100).</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/QuickFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 QuickFind(string ListName, string Find)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DataTable t = s.Store.Table(ListName);
                string sFind = (Find ?? "").Trim();
                DataColumn key = t.PrimaryKey.Length == 1 ? t.PrimaryKey[0] : null;
                var textColumns = t.Columns.Cast<DataColumn>().Where(c => c.DataType == typeof(string) && c.ColumnName != "Password").ToList();
                var rows = t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted &&
                    ((key != null && Convert.ToString(r[key], CultureInfo.InvariantCulture) == sFind) ||
                     (sFind.Length > 0 && textColumns.Any(c => (r[c] as string ?? "").IndexOf(sFind, StringComparison.OrdinalIgnoreCase) >= 0))))
                    .Take(100);
                Store.CopyRows(result, rows);
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// The row of a list whose name (column ListName + "Name") is Name, as it stands (an inactive row stays
        /// inactive: the client asks whether to use it once or make it active, MakeActive); Nothing when the
        /// list has no such row.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/VerifyMissing", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 VerifyMissing(string ListName, string Name)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataTable t = s.Store.Table(ListName);
                DataColumn name = t.Columns[ListName + "Name"];
                if (name == null) throw Caller.Fault("The list " + ListName + " has no name column.", true);
                string sName = (Name ?? "").Trim();
                DataRow r = t.Rows.Cast<DataRow>().FirstOrDefault(x => x.RowState != DataRowState.Deleted &&
                    string.Equals(((x[name] as string) ?? "").Trim(), sName, StringComparison.OrdinalIgnoreCase));
                if (r == null) return null;
                var result = Store.NewSet();
                Store.CopyRows(result, new[] { r });
                result.AcceptChanges();
                return result;
            }
        }

        /// <summary>The number of meeting groups is bounded by the licence; no licence is granted, so this always refuses.</summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/DepartmentLimitValidation", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void DepartmentLimitValidation()
        {
            Begin();
            throw Unlicensed();
        }

        private void SetInactive(string ListName, long ID, bool inactive)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DataTable t = s.Store.Table(ListName);
                if (!t.Columns.Contains("Inactive")) throw Caller.Fault("The list " + ListName + " cannot be made active or inactive.", true);
                DataRow r = t.Rows.Find(Store.ToColumnType(t.PrimaryKey[0], ID));
                if (r == null) throw Caller.Fault("No " + ListName + " " + ID + ".", true);
                r["Inactive"] = inactive;
                s.Store.Save();
            }
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/MakeActive", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MakeActive(string ListName, long ID)
        {
            SetInactive(ListName, ID, false);
        }

        [WebMethod]
        [SoapDocumentMethod(Ns + "/MakeInactive", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MakeInactive(string ListName, long ID)
        {
            SetInactive(ListName, ID, true);
        }
    }
}

using System.Collections.Generic;
// Stand-in for the MinuteTraq server: the first data of the agency "master" (the agency itself,
// the user admin/admin, the accounts the boardroom kiosk and voter sign in with, lookup tables
// from M2Common's (else MinuteTraqMisc's, else DB_1_0's enumX) enums, a few departments, a meeting location, meeting
// types and meetings), and the supplied default templates and template set.
using System;
using System.IO;
using DocumentFormat.OpenXml.Packaging;
using W = DocumentFormat.OpenXml.Wordprocessing;
using System.Data;
using M2Common;

namespace MinuteTraqServer
{
    public static class Seed
    {
        public const byte ConnectionOpen = 1;
        public const byte ConnectionClosed = 2;

        /// <summary>
        /// Lookup tables named like an enum of M2Common (MeetingStatus, UserType, ResolutionStatus...)
        /// or, where M2Common has none, of MinuteTraqMisc (Vote, MediaServerType...): the enum's
        /// members that the table lacks. Tables keyed by the server (ContentFileType) count when they
        /// are a plain list of names. Run on every start, so older data files get new lookups too.
        /// </summary>
        public static void Lookups(Store s)
        {
            foreach (DataTable t in s.Db.Tables)
            {
                if (t.PrimaryKey.Length != 1) continue;
                Type e = typeof(DB_1_0).Assembly.GetType("M2Common." + t.TableName);
                if (e == null || !e.IsEnum) e = typeof(MinuteTraqMisc.Enums.Vote).Assembly.GetType("MinuteTraqMisc.Enums." + t.TableName);
                if (e == null || !e.IsEnum) e = typeof(DB_1_0).GetNestedType("enum" + t.TableName); // FullNumResetPolicy
                if (e == null || !e.IsEnum) continue;
                if (!t.PrimaryKey[0].AutoIncrement || (t.Columns.Count > 1 && t.Columns[1].ColumnName == t.TableName + "Name")) s.FillLookup(t.TableName, e);
            }
            // Letter types: the members of 017's LetterType (in MinuteTraq.Data, which the server does not
            // reference), under which the letter factory files its letters.
            DataTable letterTypes = s.Db.Tables["LetterType"];
            foreach (var kv in new Dictionary<byte, string> { { 10, "Resolution Letter" }, { 20, "Legal Notice Letter" } })
                if (letterTypes.Rows.Find(kv.Key) == null) letterTypes.Rows.Add(kv.Key, kv.Value);
            // The distribution list of 017's DistributionLists.AllResolutions, whose recipients the letter factory
            // gives a letter for every file (frmLetters CreateAllMissingLetters, RefreshMissing).
            if (s.Db.DistributionList.Rows.Find(10) == null) s.Db.DistributionList.Rows.Add(10, "All Resolutions");
            // Outline formats show an example of their numbering in the editors' format lists.
            var examples = new Dictionary<int, string> { { 0, "(none)" }, { 1, "Default" }, { 2, "Not Specified" }, { 10, "Automatic" }, { 20, "I." }, { 25, "i." }, { 40, "A." }, { 45, "a." }, { 60, "1." } };
            foreach (DataRow r in s.Db.Tables["OutlineFormat"].Rows)
                if (r["Example"] == DBNull.Value && examples.ContainsKey(Convert.ToInt32(r["OutlineFormatID"]))) r["Example"] = examples[Convert.ToInt32(r["OutlineFormatID"])];
            DefaultTemplates(s);
        }

        /// <summary>
        /// The templates the server supplies, which 017 GetTemplateSetItemTemplatePath falls back to when the
        /// template set has no item of a type (DefaultTemplateFromType: the template whose ID is the type, or the
        /// named default for the printout, the legislative file insert and the public hearing), under 017's
        /// DefaultTemplates numbers that 011 and the Word generation ask for: the headers (agenda 30, minutes 40,
        /// letter 50), the sign-off sheet 55, the legal notice 75, the item inserts (DBUtil.MinutesItemTypeToInsertTemplateType,
        /// frmMinutes.WordMinutes.vb: 90-130, 011's legislative file insert 23, the public hearing's 95) and the legislative file printout 17
        /// (type LegiFile, offered by the file type editor; the Minutes Maker's Word generation inserts it for a file, frmMinutes.WordMinutes.vb
        /// GenerateResolution, so its first line is the item's {OutlineNum}, which a printout of no item drops with its line).
        /// Each is a small .docx of the merge fields ({Field}) that 011 and WordUtil fill. Also the default template sets
        /// (DefaultTemplateSets.Default, and .Letters for the letters), which a meeting whose type and group name none
        /// generates with. Added where missing, on every start.
        /// </summary>
        public static void DefaultTemplates(Store s)
        {
            string[] header = { "{AgencyName}", "{MeetName}", "{MeetDate}" }, item = { "{OutlineNum} {ItemTitle}" };
            AddTemplate(s, 17, TemplateType.LegiFile, "Legislative File Printout", "{OutlineNum}", "{DocTypeName} {ResNumFull}", "{ResTitle}");
            AddTemplate(s, 23, TemplateType.InsertLegislativeFile, "Legislative File Insert", "{OutlineNum} {ResNumFull} {ItemTitle}");
            AddTemplate(s, 30, TemplateType.HeaderAgenda, "Agenda", header);
            AddTemplate(s, 40, TemplateType.HeaderMinutes, "Minutes Header", header);
            AddTemplate(s, 50, TemplateType.HeaderLetter, "Letter Header", "{AgencyName}", "{MeetDate}", "{RecipName}");
            AddTemplate(s, 55, TemplateType.InsertSignOffSheet, "Sign-Off Sheet Insert", "{RecipName}", "{MeetDate}");
            AddTemplate(s, 75, TemplateType.InsertLegalNotice, "Legal Notice Insert", "{ResNumFull} {ResTitle}");
            AddTemplate(s, 90, TemplateType.InsertCommunication, "Communication Insert", "{OutlineNum} {CommTitle}");
            AddTemplate(s, 95, TemplateType.InsertPublicHearing, "Public Hearing Insert", "{OutlineNum} {PubTitle}");
            AddTemplate(s, 100, TemplateType.InsertSection, "Section Insert", item);
            AddTemplate(s, 105, TemplateType.InsertMinutesAcceptance, "Minutes Acceptance Insert", item);
            AddTemplate(s, 110, TemplateType.InsertStatement, "Statement Insert", item);
            AddTemplate(s, 115, TemplateType.InsertMotion, "Motion Insert", "{OutlineNum} {ItemTitle}", "{MotionBlockText}");
            AddTemplate(s, 120, TemplateType.InsertRollCall, "Roll Call Insert", item);
            AddTemplate(s, 130, TemplateType.InsertConsentAgenda, "Consent Agenda Insert", item);
            foreach (var id in new[] { DefaultTemplateSets.Default, DefaultTemplateSets.Letters })
            {
                if (s.Db.TemplateSet.Rows.Find((int)id) != null) continue;
                DataRow set = s.Db.TemplateSet.NewRow();
                set["TemplateSetID"] = (int)id; set["TemplateSetName"] = id.ToString(); set["Predefined"] = true;
                Store.FillRequired(set);
                s.Db.TemplateSet.Rows.Add(set);
            }
        }

        private static void AddTemplate(Store s, int id, TemplateType type, string name, params string[] paragraphs)
        {
            if (s.Db.Template.Rows.Find(id) != null) return;
            var doc = new MemoryStream();
            using (var w = WordprocessingDocument.Create(doc, DocumentFormat.OpenXml.WordprocessingDocumentType.Document))
                w.AddMainDocumentPart().Document = new W.Document(new W.Body(Array.ConvertAll(paragraphs, p => new W.Paragraph(new W.Run(new W.Text(p))))));
            DataRow r = s.Db.Template.NewRow();
            r["TemplateID"] = id; r["TemplateTypeID"] = (byte)type; r["TemplateName"] = name; r["FileFormat"] = "docx";
            r["Description"] = "Supplied default"; r["PredefinedTemplate"] = true; r["FileData"] = doc.ToArray();
            r["Created"] = r["Updated"] = r["FileUpdated"] = new DateTime(2000, 1, 1);
            Store.FillRequired(r);
            s.Db.Template.Rows.Add(r);
        }

        public static void Fill(Store s)
        {
            Lookups(s);
            // a motion is voted on: 017 MinutesItemVoteRequired reads its type's RequireVote (the clerk's vote tasks)
            s.Db.Tables["MinutesItemType"].Select("MinutesItemTypeID=" + (int)M2Common.MinutesItemType.Motion)[0]["RequireVote"] = true;
            s.AddRow("UserConnectionStatus", r => { r["UserConnectionStatusID"] = ConnectionOpen; r["UserConnectionStatusName"] = "Connected"; r["Sort"] = 1; r["Final"] = false; });
            s.AddRow("UserConnectionStatus", r => { r["UserConnectionStatusID"] = ConnectionClosed; r["UserConnectionStatusName"] = "Disconnected"; r["Sort"] = 2; r["Final"] = true; });

            s.AddRow("Agency", r =>
            {
                r["AgencyName"] = "master"; r["FormalName"] = "Master Agency"; r["AccountName"] = "master";
                r["Offline"] = false; r["ConcurrentUsers"] = (short)10; r["AllowWebUserAccess"] = true;
                r["TimeZoneName"] = TimeZoneInfo.Local.Id;
                r["HasMinuteTraq"] = true; r["HasMediaTraq"] = true; r["HasEBoardroom"] = true;
            });

            DataRow council = s.AddRow("Department", r => { r["DepartmentName"] = "City Council"; r["DepartmentFormalName"] = "City Council"; r["Initials"] = "CC"; r["MeetingGroup"] = true; });
            DataRow planning = s.AddRow("Department", r => { r["DepartmentName"] = "Planning Commission"; r["DepartmentFormalName"] = "Planning Commission"; r["Initials"] = "PC"; r["MeetingGroup"] = true; });
            DataRow clerk = s.AddRow("Department", r => { r["DepartmentName"] = "City Clerk"; r["DepartmentFormalName"] = "Office of the City Clerk"; r["Initials"] = "CLK"; });
            s.AddRow("Department", r => { r["DepartmentName"] = "Public Works"; r["DepartmentFormalName"] = "Department of Public Works"; r["Initials"] = "PW"; });

            DataRow admin = s.AddRow("UserAccount", r =>
            {
                r["UserTypeID"] = (byte)LM.Auth.Models.UserType.Basic;
                r["UserName"] = "admin"; r["UserLogin"] = "admin"; r["Password"] = "admin";
                r["Salutation"] = ""; r["FirstName"] = "System"; r["LastName"] = "Administrator"; r["Email"] = "admin@localhost";
                r["MeetingGroupID"] = council["DepartmentID"];
                r["Clerk"] = true; r["Admin"] = true; r["Manager"] = true; r["MediaManager"] = true; r["Sponsor"] = false;
                r["ClerkPermissions"] = (byte)255; r["Updated"] = DateTime.Now;
            });
            // the boardroom kiosk's accounts (020 EBoardRoomMeetingPresentationService, KioskPresentationService:
            // type EBSync, sent as "Unknown") and the voter's anonymous viewer (frmEBVoter: type Viewer, no password)
            AddSystemUser(s, "display_station", "<password>", "Display", "Station");
            AddSystemUser(s, "MIBEVEL_EBKiosk", "<kiosk-password>", "e-Boardroom", "Kiosk");
            s.AddRow("UserAccount", r =>
            {
                r["UserTypeID"] = (byte)LM.Auth.Models.UserType.Viewer;
                r["UserName"] = "Anonymous"; r["UserLogin"] = "Anonymous"; r["Password"] = ""; r["Salutation"] = "";
                r["FirstName"] = "Anonymous"; r["LastName"] = "Viewer"; r["Updated"] = DateTime.Now;
            });
            s.AddRow("UserDepartment", r => { r["UserID"] = admin["UserID"]; r["DepartmentID"] = clerk["DepartmentID"]; r["Prime"] = true; r["Initiator"] = true; r["Preparer"] = true; r["Approver"] = true; });
            council["OrganizerUserID"] = admin["UserID"];

            DataRow chambers = s.AddRow("MeetingLocation", r => { r["MeetingLocationName"] = "Council Chambers"; r["Address1"] = "1 City Hall Plaza"; r["AddressCity"] = r["AddressState"] = r["AddressPostal"] = ""; });
            DataRow regular = s.AddRow("MeetingType", r => { r["MeetingGroupID"] = council["DepartmentID"]; r["MeetingTypeName"] = "Regular Council Meeting"; r["PublicMeeting"] = true; r["RecordedMeeting"] = true; r["Inactive"] = false; });
            DataRow special = s.AddRow("MeetingType", r => { r["MeetingGroupID"] = council["DepartmentID"]; r["MeetingTypeName"] = "Special Council Meeting"; r["PublicMeeting"] = true; r["Inactive"] = false; });
            DataRow pc = s.AddRow("MeetingType", r => { r["MeetingGroupID"] = planning["DepartmentID"]; r["MeetingTypeName"] = "Planning Commission Meeting"; r["PublicMeeting"] = true; r["Inactive"] = false; });

            DateTime today = DateTime.Today;
            AddMeeting(s, today.AddDays(-14).AddHours(18), regular, chambers, council, MeetingStatus.Closed);
            AddMeeting(s, today.AddDays(7).AddHours(18), regular, chambers, council, MeetingStatus.Scheduled);
            AddMeeting(s, today.AddDays(10).AddHours(17), special, chambers, council, MeetingStatus.Scheduled);
            AddMeeting(s, today.AddDays(14).AddHours(19), pc, chambers, planning, MeetingStatus.Scheduled);
        }

        private static void AddSystemUser(Store s, string login, string password, string firstName, string lastName)
        {
            s.AddRow("UserAccount", r =>
            {
                r["UserTypeID"] = (byte)LM.Auth.Models.UserType.EBSync;
                r["UserName"] = login; r["UserLogin"] = login; r["Password"] = password; r["Salutation"] = "";
                r["FirstName"] = firstName; r["LastName"] = lastName; r["Updated"] = DateTime.Now;
            });
        }

        private static void AddMeeting(Store s, DateTime when, DataRow type, DataRow location, DataRow department, MeetingStatus status)
        {
            s.AddRow("Meeting", r =>
            {
                r["MeetingDate"] = when; r["ResolutionDueDate"] = when.Date.AddDays(-7);
                r["MeetingTypeID"] = type["MeetingTypeID"]; r["MeetingLocationID"] = location["MeetingLocationID"];
                r["MeetingStatusID"] = (byte)status; r["DepartmentID"] = department["DepartmentID"];
            });
        }
    }
}

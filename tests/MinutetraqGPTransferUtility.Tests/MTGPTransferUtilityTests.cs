/*
 * Tests MTGPTransferUtility, which pushes MinuteTraq meetings, agendas and minutes one way onto
 * the media platform through GPDataClient. One fixture-wide FakeMinuteTraqHost serves the platform
 * client's URL and the MinuteTraq calls, and only its request log is cleared before each test. The
 * plain tests prime host answers and make platform folders or events directly, then run one sync
 * step. The "OnTheServer" tests connect a separate MinuteTraqData to the MinuteTraq server that
 * the MINUTETRAQ_SERVER variable names, or a local default. They add a new meeting there, run a
 * whole sync and read back what the platform and the server recorded. OnTheServer swaps the global
 * master and puts the fixture's master back afterwards.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using ElteVia.Models.PresentationModels.TallerioModels;
using M2Common;
using Abstraction = M2Common.Model.Abstraction;
using MinutetraqDataClient;
using MinutetraqDataClient.Tests;
using NUnit.Framework;
using TallerioPlatformClient;

namespace MinutetraqGPTransferUtility.Tests
{
    // The one-way sync into the media platform: the platform is the MediaManager SDK's stand-in
    // (in memory, one store per server name), the MinuteTraq side a local stand-in of its REST routes.
    [TestFixture]
    public class MTGPTransferUtilityTests
    {
        /// <summary>
        /// All fields live for the whole fixture, so platform folders and events made by one test
        /// remain for the next.
        /// </summary>
        private FakeMinuteTraqHost _host;
        private GPDataClient _gp;
        /// <summary>
        /// Kept so OnTheServer can restore it as the global master after installing its own.
        /// </summary>
        private ClientMasterData _master;
        private MTGPTransferUtility _sync;
        /// <summary>
        /// Working directory handed to every MTGPTransferUtility here; it has a random name under
        /// the system temp path and is removed recursively at teardown.
        /// </summary>
        private string _tempDir;

        // One platform client, made before any SOAP proxy: under Mono a test host's own .config
        // (which names the caption service's endpoint) is no longer read once System.Web.Services
        // has set up its configuration. The names each test uses are its own.
        [OneTimeSetUp]
        public void OneTimeSetUp()
        {
            _host = new FakeMinuteTraqHost();
            // The platform client is made with the fake host's URL, a secret and the "Bearer"
            // scheme.
            _gp = GPDataClient.CreateAndConnect("http://" + _host.Host + "/", "secret", "Bearer");
            var data = new MinuteTraq.MinuteTraqData();
            var master = new ClientMasterData("MinuteTraq", new Version(1, 0), () => data.Cache, (t, id, f) => data.GetCachedFilePath(t, id, f));
            _master = master;
            // The global master must be set before the client is built; OnTheServer replaces it
            // for a while and then restores this one.
            M2Common.Main.Initialize(() => master);
            data.ConnectSetup(false, _host.Host, "master", 5000, LM.Auth.Models.UserType.Basic, "admin", "admin");
            data.Connected = true;
            _tempDir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(_tempDir);
            _sync = new MTGPTransferUtility(new MTDataClient(master, data), _gp, _tempDir);
        }

        [SetUp]
        public void SetUp()
        {
            // The clear is taken under the list's own lock so it cannot interleave with the host
            // adding a request.
            lock (_host.Requests) _host.Requests.Clear();
        }

        [OneTimeTearDown]
        public void OneTimeTearDown()
        {
            _host.Dispose();
            Directory.Delete(_tempDir, true);
        }

        /// <summary>
        /// Primes the system settings route with the two portal view IDs the sync reads for new
        /// folders and events. With (5, 0) a new folder gets views {5}, so a zero view ID is left
        /// out; with (5, 9) a new event gets {5, 9}.
        /// </summary>
        private void AnswerPortalViews(long homePage, long meetingList)
        {
            _host.AnswerRest("GET", "/api/Internal/TallerioIntegration/Settings/System",
                "{\"WebPortalHomePageViewID\":" + homePage + ",\"WebPortalMeetingListViewID\":" + meetingList + "}");
        }

        [Test]
        public void OneWaySyncDepartmentNameToFolder_ReusesTheFolderOfThatName()
        {
            // The folder exists before the sync runs, so the sync must find it by name and return
            // its ID without making a second one of the same name.
            int folderID = _gp.CreateFolder("Planning Board", null);

            Assert.AreEqual(folderID, _sync.OneWaySyncDepartmentNameToFolder("Planning Board"));
            Assert.AreEqual(1, _gp.GetFolders().Count(f => f.Name == "Planning Board"));
        }

        [Test]
        public void OneWaySyncDepartmentNameToFolder_CreatesAMissingFolderOnThePortalViews()
        {
            // The meeting-list view is 0, so the test expects only the home page view on the new
            // folder.
            AnswerPortalViews(5, 0);

            int folderID = _sync.OneWaySyncDepartmentNameToFolder("Zoning Board");

            var folder = _gp.GetFolderByName("Zoning Board");
            Assert.AreEqual(folderID, folder.ID);
            CollectionAssert.AreEqual(new[] { 5 }, folder.Views.ToArray());
        }

        [Test]
        public void OneWaySyncMeetingToEvent_CreatesTheEventOnTheNoVideoEncoderAndRecordsIt()
        {
            AnswerPortalViews(5, 9);
            _host.AnswerRest("PATCH", "/api/Internal/TallerioIntegration/Meeting/12", "null");
            // The GET answer gives GPRemoteID 1, not the new event's ID, so the final check shows
            // the returned model is whatever the server answers after the PATCH.
            _host.AnswerRest("GET", "/api/Internal/TallerioIntegration/Meeting/12", "{\"MeetingID\":12,\"EventSyncDetails\":{\"GPRemoteID\":1}}");
            int folderID = _gp.CreateFolder("City Council", null);
            var date = new DateTime(2021, 3, 4, 18, 30, 0);
            var meeting = new MeetingSyncReadModel { MeetingID = 12, MeetingDate = date, MeetingGroupFormalName = "City Council", MeetingType = "Regular" };

            MeetingSyncReadModel synced = _sync.OneWaySyncMeetingToEvent(meeting, folderID);

            // The event is named from the date in "MMM d, yyyy h:mm tt" form, the group's formal
            // name and the meeting type, joined by " - "; an 18:30 meeting gives a time part of
            // "6:30 PM".
            var ev = _gp.GetEventByDetails(date.ToString("MMM d, yyyy h:mm tt") + " - City Council - Regular", date, folderID);
            Assert.IsNotNull(ev);
            // The event's camera must be the encoder named "No Video", since these meetings have
            // no recording device.
            Assert.AreEqual("No Video", _gp.GetEncoders().Single(c => c.ID == ev.CameraID).Name);
            CollectionAssert.AreEqual(new[] { 5, 9 }, ev.Views.ToArray());
            // Single() also proves the sync sent exactly one update to the meeting.
            var patch = _host.Requests.Single(r => r.Method == "PATCH");
            StringAssert.Contains("\"GPEventRemoteID\":" + ev.ID, patch.Body);
            Assert.AreEqual(1, synced.EventSyncDetails.GPRemoteID);
        }

        [Test]
        public void OneWaySyncMeetingToClip_MakesANoVideoClipForTheEvent()
        {
            _host.AnswerRest("PATCH", "/api/Internal/TallerioIntegration/Meeting/13", "null");
            _host.AnswerRest("GET", "/api/Internal/TallerioIntegration/Meeting/13", "{\"MeetingID\":13}");
            int folderID = _gp.CreateFolder("Parks Commission", null);
            var date = new DateTime(2021, 3, 4, 18, 30, 0);
            // The event is made directly on the platform, and the meeting carries its ID as
            // GPRemoteID, so the clip sync uses that event instead of creating one.
            int eventID = _gp.CreateEvent(new Tallerio.MediaManager.SDK.EventData { Name = "Council", StartTime = date, MeetingTime = date, FolderID = folderID });
            var ev = _gp.GetEventByID(eventID);
            var meeting = new MeetingSyncReadModel { MeetingID = 13, MeetingDate = date, EventSyncDetails = new EventSyncDetailsModel { GPRemoteID = eventID } };

            _sync.OneWaySyncMeetingToClip(meeting, false);

            // The clip is found by the event's folder and UID; its name is "No Video - " followed
            // by the event's name.
            var clip = _gp.SearchForClipByEventUID(folderID, ev.UID);
            Assert.AreEqual("No Video - Council", clip.Name);
            StringAssert.Contains("\"GPClipRemoteID\":" + clip.ID, _host.Requests.Single(r => r.Method == "PATCH").Body);
        }

        [Test]
        public void OneWaySyncAgendaOutlineToEventMetadata_KeepsADocumentChildBesideAnOrdinaryChild()
        {
            // The test expects the document's DocumentDownloadURL "7~pdf" to be fetched as ID 7 of
            // the agenda link type from this route.
            _host.AnswerRest("GET", "/Citizens/FileOpen.aspx?Type=" + (int)DocumentLinkType.Agenda + "&ID=7", "%PDF");
            _host.AnswerRest("PATCH", "/api/Internal/TallerioIntegration/Agenda/3", "null");
            // Only this child carries a payload, a DocumentReference; the plain child has none.
            var doc = new Abstraction.AgendaOutlineItem { AgendaItemID = 2, Name = "Staff report", PayloadDetails = new Abstraction.GPMetadataPayloadCreationDetails { PayloadType = GPPayloadType.DocumentReference, DocumentDownloadURL = "7~pdf" } };
            var plain = new Abstraction.AgendaOutlineItem { AgendaItemID = 4, Name = "Public comment" };
            var item = new Abstraction.AgendaOutlineItem { AgendaItemID = 1, Name = "Zoning", Children = new List<Abstraction.AgendaOutlineItem> { doc, plain } };

            int eventID = _gp.CreateEvent(new Tallerio.MediaManager.SDK.EventData { Name = "Zoning", StartTime = DateTime.Now, MeetingTime = DateTime.Now, FolderID = _gp.CreateFolder("Zoning Appeals", null) });

            // The returned keys record each metadata entry written, in outline order: the item
            // first, then its children.
            var keys = _sync.OneWaySyncAgendaOutlineToEventMetadata(new Abstraction.AgendaSyncReadModel { AgendaID = 3, Outline = new List<Abstraction.AgendaOutlineItem> { item } }, eventID);

            CollectionAssert.AreEqual(new[] { 1, 1, 4 }, keys.Select(k => k.ForeignID).ToArray(), "the item, its document (under the item's ID) and its ordinary child");
        }

        // The agenda's sync as frmAgenda runs it, against the stand-in MinuteTraq server (MINUTETRAQ_SERVER,
        // else 127.0.0.1:8002): its meeting has no event yet, so the meeting group's folder (on the portal
        // views that the agency's settings name) and the event are made, the agenda's outline and document are
        // sent and the event and the items' metadata are recorded.
        [Test]
        public void OneWaySyncMeetingAndAgendaToEvent_OnTheServer_MakesTheFolderAndEventWithTheAgendaAndRecordsTheEvent()
        {
            OnTheServer((data, mt, type, date, meetingID) =>
            {
                // Constraints are off so the agenda and its item can be added with the temporary
                // IDs the rows are given locally.
                var ds = new DB { EnforceConstraints = false };
                var agenda = ds.Agenda.NewAgendaRow();
                agenda.MeetingID = meetingID;
                agenda.Generated = DateTime.Now;
                agenda.FileData = new byte[] { 37, 80, 68, 70 };
                agenda.FileFormat = "pdf";
                agenda.FileUpdated = DateTime.Now;
                ds.Agenda.AddAgendaRow(agenda);
                var item = ds.AgendaItem.NewAgendaItemRow();
                // The item is linked through the agenda row's local ID before AgendaUpdate runs;
                // the server-assigned ID is then read from the returned dataset.
                item.AgendaID = agenda.AgendaID;
                item.Title = "Call to order";
                // A Numbered item type is what makes the outline name read "1. Call to order".
                item.MinutesItemTypeID = (byte)MinutesItemTypeEnum.Numbered;
                ds.AgendaItem.AddAgendaItemRow(item);
                int agendaID = data.AgendaUpdate(ds, false).Agenda[0].AgendaID;

                // A new utility is built from the server-connected client, because _sync is tied
                // to the fake host's data object.
                new MTGPTransferUtility(mt, _gp, _tempDir).OneWaySyncMeetingAndAgendaToEvent(agendaID);

                // The folder is named after the formal name of the meeting type's group. Its views
                // 5 and 9 come from the settings OnTheServer wrote.
                string group = data.Cache.Department.FindByDepartmentID(type.MeetingGroupID).DepartmentFormalName;
                var folder = _gp.GetFolderByName(group);
                CollectionAssert.AreEqual(new[] { 5, 9 }, folder.Views.ToArray());
                var ev = _gp.GetEventByDetails(date.ToString("MMM d, yyyy h:mm tt") + " - " + group + " - " + type.MeetingTypeName, date, folder.ID);
                // The agenda file sent with the event is named after the event followed by "
                // Full.pdf".
                Assert.AreEqual(ev.Name + " Full.pdf", ev.AgendaFile);
                Assert.AreEqual(ev.ID, mt.GetMeetingSyncDetails(meetingID).EventSyncDetails.GPRemoteID);
                var outline = mt.GetAgendaSyncDetails(agendaID, 0).Outline.Single();
                Assert.AreEqual("1. Call to order", outline.ItemNumWithSeparator + outline.Name);
                Assert.AreNotEqual(0, outline.MetadataID, "the item's metadata on the event is recorded");
            });
        }

        // The minutes' sync as frmMinutes runs it: the meeting has neither event nor clip, so both are made, the
        // minutes' outline (an item under a heading) goes onto the clip with the full minutes, and the event,
        // the clip and the items' metadata are recorded.
        [Test]
        public void OneWaySyncMeetingAndMinutesToEventAndClip_OnTheServer_MakesTheEventAndClipWithTheMinutesAndRecordsThem()
        {
            OnTheServer((data, mt, type, date, meetingID) =>
            {
                var ds = new DB { EnforceConstraints = false };
                var minutes = ds.Minutes.NewMinutesRow();
                minutes.MeetingID = meetingID;
                minutes.FileData = new byte[] { 37, 80, 68, 70 };
                minutes.FileFormat = "pdf";
                minutes.FileUpdated = DateTime.Now;
                ds.Minutes.AddMinutesRow(minutes);
                var heading = ds.MinutesItem.NewMinutesItemRow();
                // Both rows link through local IDs: the item's ParentItemID is the heading's,
                // which places it under the heading in the outline.
                heading.MinutesID = minutes.MinutesID;
                heading.Title = "Public hearings";
                ds.MinutesItem.AddMinutesItemRow(heading);
                var item = ds.MinutesItem.NewMinutesItemRow();
                item.MinutesID = minutes.MinutesID;
                item.ParentItemID = heading.MinutesItemID;
                item.Title = "Zoning change";
                // The item's MediaPosition of 95 is expected to come back as the child's
                // TimeStampSeconds.
                item.MediaPosition = 95;
                ds.MinutesItem.AddMinutesItemRow(item);
                int minutesID = data.MinutesUpdate(ds).Minutes[0].MinutesID;

                new MTGPTransferUtility(mt, _gp, _tempDir).OneWaySyncMeetingAndMinutesToEventAndClip(minutesID);

                var synced = mt.GetMeetingSyncDetails(meetingID);
                var ev = _gp.GetEventByID((int)synced.EventSyncDetails.GPRemoteID);
                var clip = _gp.SearchForClipByEventUID(ev.FolderID, ev.UID);
                Assert.AreEqual("No Video - " + ev.Name, clip.Name);
                Assert.AreEqual(clip.ID, synced.ClipSyncDetails.GPRemoteID);
                // The clip carries exactly one minutes document, named "Full Minutes".
                CollectionAssert.AreEqual(new[] { "Full Minutes" }, _gp.GetClipMinutesDocumentsByID(clip.ID).Select(d => d.Name).ToArray());
                // The heading is the outline's only top entry and the item its only child; the
                // child's numbering still starts at "1. ".
                var child = mt.GetMinutesSyncDetails(minutesID, 0).Outline.Single().Children.Single();
                Assert.AreEqual("1. Zoning change", child.ItemNumWithSeparator + child.Name);
                Assert.AreEqual(95, child.TimeStampSeconds);
                Assert.AreNotEqual(0, child.MetadataID, "the item's metadata on the clip is recorded");
            });
        }

        // A meeting whose recorded event is gone from the platform gets a new event, as one with none does.
        [Test]
        public void OneWaySyncMeetingContentsToGP_OnTheServer_MakesTheEventAgainWhenTheRecordedOneIsGone()
        {
            OnTheServer((data, mt, type, date, meetingID) =>
            {
                // The meeting is given a recorded event ID that the test assumes no event on the
                // platform has, so the sync must make a new event.
                mt.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel { MeetingID = meetingID, GPEventRemoteID = 999999 });
                var ds = new DB { EnforceConstraints = false };
                var meeting = FillMeeting(ds.Meeting.NewMeetingRow(), type, date);
                // The meeting row is rebuilt with the server's ID, since this sync takes a meeting
                // dataset and the meeting's ID.
                meeting.MeetingID = meetingID;
                ds.Meeting.AddMeetingRow(meeting);

                new MTGPTransferUtility(mt, _gp, _tempDir).OneWaySyncMeetingContentsToGP(ds, meetingID);

                // The recorded ID is read again from the server and must now name an event that
                // exists.
                Assert.IsNotNull(_gp.GetEventByID((int)mt.GetMeetingSyncDetails(meetingID).EventSyncDetails.GPRemoteID));
            });
        }

        /// <summary>Connects to the stand-in server as 020 does, sets the portal views and adds a meeting of a new date.</summary>
        private void OnTheServer(Action<MinuteTraq.MinuteTraqData, MTDataClient, DB_1_0.MeetingTypeRow, DateTime, int> test)
        {
            // A data object and master separate from the fixture's, installed as the global master
            // so client code uses this server's cache.
            var data = new MinuteTraq.MinuteTraqData();
            var master = new ClientMasterData("MinuteTraq", new Version(1, 0), () => data.Cache, (t, id, f) => data.GetCachedFilePath(t, id, f));
            M2Common.Main.Initialize(() => master);
            try
            {
                // This connects to a real server, unlike ConnectSetup in the fixture, and allows a
                // 30000 timeout against the fixture's 5000.
                data.Connect(false, Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER") ?? "127.0.0.1:8002", "master", 30000, LM.Auth.Models.UserType.Basic, "admin", "admin");
                var mt = new MTDataClient(master, data);
                // Writes portal views 5 and 9 into the server's settings, which the folder and
                // event checks expect.
                mt.UpdateGPSettingsSystem(new Dictionary<MinuteTraqMisc.Enums.GPSettingName, string>
                    { { MinuteTraqMisc.Enums.GPSettingName.HomePageView, "5" }, { MinuteTraqMisc.Enums.GPSettingName.MeetingListView, "9" } });
                // The first active meeting type supplies the meeting's group and type.
                var type = data.Cache.MeetingType.First(t => !t.Inactive);
                // A random offset of up to 500000 minutes past a fixed base gives each run a
                // meeting of a new date. That date finds the meeting among the returned rows and
                // the event by its details.
                var date = new DateTime(2030, 1, 1).AddMinutes(new Random().Next(500000));
                var ds = new DB { EnforceConstraints = false };
                ds.Meeting.AddMeetingRow(FillMeeting(ds.Meeting.NewMeetingRow(), type, date));
                test(data, mt, type, date, data.MeetingUpdate(ds).Meeting.Single(m => m.MeetingDate == date).MeetingID);
            }
            finally
            {
                // The disconnect happens only when Connect succeeded, so a failed connect does not
                // throw again in finally.
                if (data.Connected) data.Disconnect();
                M2Common.Main.Initialize(() => _master);
            }
        }

        /// <summary>
        /// Fills in a scheduled meeting of the given type and date, with the department taken from
        /// the type's meeting group; the caller sets any ID and adds the row.
        /// </summary>
        private static DB_1_0.MeetingRow FillMeeting(DB_1_0.MeetingRow m, DB_1_0.MeetingTypeRow type, DateTime date)
        {
            m.MeetingDate = date;
            m.DepartmentID = type.MeetingGroupID;
            m.MeetingTypeID = type.MeetingTypeID;
            m.MeetingStatusID = (byte)MeetingStatus.Scheduled;
            return m;
        }
    }
}

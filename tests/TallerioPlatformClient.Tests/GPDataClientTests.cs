/*
 * Exercises GPDataClient end to end, mostly by creating folders, events, clips, documents and
 * encoders and then reading them back. Each test gets a new fake host, a client connected to it
 * and a scratch directory in SetUp, and TearDown removes all three. For the REST calls the host
 * does not answer on its own, the tests first register a reply with Answer. They then check both
 * the value the client returns and the last request the host recorded.
 */
using System;
using System.IO;
using System.Linq;
using NUnit.Framework;
using Tallerio.MediaManager.SDK;
using TallerioPlatformClient.DTO.MeetingServer;
using TallerioPlatformClient.Models;

namespace TallerioPlatformClient.Tests
{
    // The MediaManager SDK calls go to its stand-in (one in-memory store per server name, here the
    // fake host's address), the clip download to the SDK stand-in's vault; the REST calls go to the fake host,
    // but for the events and clips that store keeps and every meeting's status, which the SDK stand-in answers.
    [TestFixture]
    public class GPDataClientTests
    {
        private FakePlatformHost _host;
        private GPDataClient _client;
        private string _tempDir;

        [SetUp]
        public void SetUp()
        {
            _host = new FakePlatformHost();
            // The key and scheme come back together in the Authorization header as "Bearer
            // secret", which StartEventAPI_ReadsTheStreamDetails checks.
            _client = GPDataClient.CreateAndConnect("http://" + _host.Host + "/", "secret", "Bearer");
            // A random name under the temp folder, so test runs never share files.
            _tempDir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(_tempDir);
        }

        [TearDown]
        public void TearDown()
        {
            _host.Dispose();
            // Recursive delete also removes the videos written and downloaded by the tests.
            Directory.Delete(_tempDir, true);
        }

        private EventData NewEvent(string name, DateTime start, int folderID)
        {
            // Event creation returns only the new ID. Reading the event back gives the caller
            // server-filled fields such as ID and UID.
            int id = _client.CreateEvent(new EventData { Name = name, StartTime = start, MeetingTime = start, FolderID = folderID });
            return _client.GetEventByID(id);
        }

        [Test]
        public void GetEventByDetails_MatchesNameIgnoringCaseAndExactStart()
        {
            int folderID = _client.CreateFolder("Council", null);
            var start = new DateTime(2021, 3, 4, 18, 30, 0);
            var ev = NewEvent("Council Meeting", start, folderID);
            // Same name, one minute later: a near match that must not be returned, which shows the
            // start time has to match exactly.
            NewEvent("Council Meeting", start.AddMinutes(1), folderID);

            var found = _client.GetEventByDetails("COUNCIL meeting", start, folderID);

            Assert.AreEqual(ev.ID, found.ID);
            // No folder with this ID was created, so the lookup gets null instead of throwing.
            Assert.IsNull(_client.GetEventByDetails("Council Meeting", start, folderID + 1000));
        }

        [Test]
        public void GetFolderByName_IgnoresCase()
        {
            int folderID = _client.CreateFolder("Planning Board", null);

            Assert.AreEqual(folderID, _client.GetFolderByName("planning board").ID);
        }

        [Test]
        public void CreateClip_MakesAnEmptyClipTiedToTheEvent()
        {
            int folderID = _client.CreateFolder("Council", null);
            var date = new DateTime(2021, 5, 6, 19, 0, 0);

            int clipID = _client.CreateClip(folderID, date, "No Video - Council", "event-uid-1");

            var clip = _client.SearchForClipByEventUID(folderID, "event-uid-1");
            Assert.AreEqual(clipID, clip.ID);
            Assert.AreEqual(date, clip.StartTime);
            // Even without a video file, the clip's file name is the given name with ".mp4" added.
            Assert.AreEqual("No Video - Council.mp4", clip.FileName);
        }

        [Test]
        public void CreateClipFromVideoFile_UploadsTheFileUnderItsExtension()
        {
            int folderID = _client.CreateFolder("Council", null);
            var video = new FileInfo(Path.Combine(_tempDir, "meeting.mov"));
            // 2.5 MiB is 2,621,440 zero bytes. The file's ".mov" extension is expected to carry
            // over to the clip's file name.
            File.WriteAllBytes(video.FullName, new byte[(int)(2.5 * 1024 * 1024)]);

            int clipID = _client.CreateClipFromVideoFile(video, folderID, DateTime.Today, "Council", "event-uid-2");

            var clip = _client.GetClipByID(clipID);
            Assert.AreEqual("Council.mov", clip.FileName);
            Assert.AreEqual("event-uid-2", clip.EventUID);
        }

        [Test]
        public void DownloadClipByID_GivesBackTheBytesOfTheVideoFile()
        {
            int folderID = _client.CreateFolder("Council", null);
            var video = new FileInfo(Path.Combine(_tempDir, "meeting.mp4"));
            var bytes = new byte[(int)(1.5 * 1024 * 1024)];
            // A fixed seed gives repeatable, non-zero content, so the byte comparison checks the
            // real data rather than only the length.
            new Random(7).NextBytes(bytes);
            File.WriteAllBytes(video.FullName, bytes);
            int clipID = _client.CreateClipFromVideoFile(video, folderID, DateTime.Today, "Council", "event-uid-3");
            var dest = Path.Combine(_tempDir, "clip.mp4");

            Assert.IsTrue(_client.DownloadClipByID(clipID, dest));

            CollectionAssert.AreEqual(bytes, File.ReadAllBytes(dest));
        }

        // A thread with a synchronization context (a UI thread) is busy inside the call, so what is
        // posted to it does not run until the call returns.
        private class BusyThreadContext : System.Threading.SynchronizationContext
        {
            /// <summary>
            /// Dropping the callback means anything posted back to this context never runs. A
            /// download that waited for such a continuation would hang.
            /// </summary>
            public override void Post(System.Threading.SendOrPostCallback d, object state) { }
        }

        [Test]
        public void DownloadClipByID_ReturnsOnAThreadWithASynchronizationContext()
        {
            int folderID = _client.CreateFolder("Council", null);
            var video = new FileInfo(Path.Combine(_tempDir, "meeting.mp4"));
            File.WriteAllBytes(video.FullName, new byte[1024]);
            int clipID = _client.CreateClipFromVideoFile(video, folderID, DateTime.Today, "Council", "event-uid-5");
            var dest = Path.Combine(_tempDir, "clip.mp4");
            bool downloaded = false;
            var thread = new System.Threading.Thread(() =>
            {
                System.Threading.SynchronizationContext.SetSynchronizationContext(new BusyThreadContext());
                // Written on the worker thread; the test reads it only after Join shows the thread
                // has finished.
                downloaded = _client.DownloadClipByID(clipID, dest);
            }) { IsBackground = true };

            thread.Start();

            // The 30-second bound turns a hang into a failed assertion instead of a stalled run.
            Assert.IsTrue(thread.Join(TimeSpan.FromSeconds(30)), "DownloadClipByID did not return");
            Assert.IsTrue(downloaded);
        }

        // The caption service of a platform host that is the stand-in MinuteTraq server (MINUTETRAQ_SERVER,
        // else localhost:8002: Mono matches the https certificate by the name localhost, not by the address),
        // over https as the program's config binds it.
        [Test]
        public void CreateCaptions_KeepsTheClipsCaptions()
        {
            string server = Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER") ?? "localhost:8002";
            var client = GPDataClient.CreateAndConnect(server, "secret", "Bearer");
            string clipUID = Guid.NewGuid().ToString();

            int count = client.CreateCaptions(clipUID, new[]
            {
                new GPCaptionService.Caption { Time = 0, Caption1 = "Call to order" },
                new GPCaptionService.Caption { Time = 65000, Caption1 = "Roll call" },
            });

            // The call returns how many captions it stored: two here.
            Assert.AreEqual(2, count);
            using (var wc = new System.Net.WebClient())
            {
                // Reads the stored captions straight from the server, without the client, as XML.
                var kept = System.Xml.Linq.XElement.Parse(wc.DownloadString("https://" + server + "/sdk/captions.php?clipUID=" + clipUID));
                CollectionAssert.AreEqual(new[] { "0 Call to order", "65000 Roll call" },
                    kept.Elements().Select(c => (string)c.Elements().First() + " " + (string)c.Elements().Last()));
            }
        }

        [Test]
        public void MinutesDocuments_AreAddedAndDeletedOnTheClip()
        {
            int folderID = _client.CreateFolder("Council", null);
            int clipID = _client.CreateClip(folderID, DateTime.Today, "Council", "event-uid-4");
            var docPath = Path.Combine(_tempDir, "minutes.pdf");
            // A file with a few bytes is enough: only its name and extension matter to the
            // assertions.
            File.WriteAllText(docPath, "%PDF");

            _client.CreateMinutesDocument(clipID, docPath, "Public Minutes");
            var docs = _client.GetClipMinutesDocumentsByID(clipID);
            Assert.AreEqual("Public Minutes", docs.Single().Name);
            // Adding a minutes document also sets the clip's MinutesFile to the document name plus
            // the source file's extension.
            Assert.AreEqual("Public Minutes.pdf", _client.GetClipByID(clipID).MinutesFile);

            // Deletion goes by the document's UID, not the clip ID.
            _client.DeleteMinutesDocument(docs[0].UID);
            Assert.IsEmpty(_client.GetClipMinutesDocumentsByID(clipID));
        }

        [Test]
        public void AgendaDocumentAndMetadata_AreStoredOnTheEvent()
        {
            int folderID = _client.CreateFolder("Council", null);
            var ev = NewEvent("Council", DateTime.Today, folderID);
            // A parent item with one child item: the keys must come back in tree order, parent
            // first.
            var tree = new MetaDataDataCollection
            {
                new MetaDataData { ForeignID = 11, Name = "1. Call to order", Payload = new AgendaItem(),
                    Children = new MetaDataDataCollection { new MetaDataData { ForeignID = 12, Name = "1.a Roll call" } } }
            };

            var keys = _client.CreateAgendaMetaDataTree(ev.ID, tree);
            // Location plus FileExtension is expected to become the event's AgendaFile name
            // "Council Public.pdf".
            _client.CreateAgendaDocument(ev.ID, new Document { Location = "Council Public", FileExtension = "pdf", FileContents = new byte[] { 1 } });

            CollectionAssert.AreEqual(new[] { 11, 12 }, keys.Select(k => k.ForeignID));
            Assert.AreEqual("Council Public.pdf", _client.GetEventByID(ev.ID).AgendaFile);
        }

        [Test]
        public void Encoders_AreCreatedAndUpdated()
        {
            int id = _client.CreateEncoder(new CameraData { Name = "No Video" });
            var cam = _client.GetEncoders().Single(x => x.ID == id);
            // Only the copy fetched from the list is changed. The second GetEncoders call shows
            // whether UpdateEncoder stored it.
            cam.InternalIP = "10.0.0.5";

            _client.UpdateEncoder(cam);

            Assert.AreEqual("10.0.0.5", _client.GetEncoders().Single(x => x.ID == id).InternalIP);
        }

        [Test]
        public void StartEventAPI_ReadsTheStreamDetails()
        {
            // The canned JSON also carries eventStreamUrl, which this test does not check.
            _host.Answer("POST", "/api/events/ev1/start", "{\"streamUrl\":\"http://player/?e=ev1\",\"eventStreamUrl\":\"http://live/ev1\",\"clipUid\":\"clip-9\"}");

            EventStart start = _client.StartEventAPI("ev1");

            Assert.AreEqual("http://player/?e=ev1", start.streamUrl);
            Assert.AreEqual("clip-9", start.clipUid);
            Assert.AreEqual("Bearer secret", _host.Requests.Last().Authorization);
        }

        [Test]
        public void GetEncoderStatusAPI_ReadsTheStateAndGivesNullForAnUnknownMeeting()
        {
            var ev = NewEvent("Council", new DateTime(2021, 3, 4, 18, 30, 0), _client.CreateFolder("Council", null));
            // Starting the meeting is what moves its status to Recording.
            _client.StartEventAPI(ev.UID);

            Assert.AreEqual(GPEncoderStatus.EncoderState.Recording, _client.GetEncoderStatusAPI(ev.UID).EncoderStatus);
            // An unknown meeting gives null rather than an exception.
            Assert.IsNull(_client.GetEncoderStatusAPI("nope"));
        }

        [Test]
        public void StopMeetingAPI_ReturnsTheArchiveUrl()
        {
            // The reply is a JSON string literal; the client must return it without the quotes.
            _host.Answer("POST", "/api/events/ev1/stop", "\"//player.example/archive?clip_id=42\"");

            Assert.AreEqual("//player.example/archive?clip_id=42", _client.StopMeetingAPI("ev1"));
        }

        [Test]
        public void EventTiemStamp_PostsTheTimestampToTheClip()
        {
            _host.Answer("POST", "/api/clips/clip-9/timestamps", "ok");

            // EventTiemStamp is the client's own method name and is used as it stands.
            var result = _client.EventTiemStamp(new TimeStamp { uid = "item-1", entrytime = 750, type = "agenda" }, "clip-9");

            Assert.AreEqual("ok", result);
            // The timestamp goes out as JSON with entrytime as a number, not a string.
            StringAssert.Contains("\"entrytime\":750", _host.Requests.Last().Body);
        }

        [Test]
        public void AgendaSyncAPI_PostsTheAgendaItems()
        {
            _host.Answer("POST", "/api/clips/clip-9/agenda", "synced");
            // entrytime -1 is sent as is; the check covers only the title.
            var root = new Root { items = new System.Collections.Generic.List<item> { new item { id = "a1", title = "Call to order", entrytime = -1 } } };

            Assert.AreEqual("synced", _client.AgendaSyncAPI(root, "clip-9"));
            StringAssert.Contains("\"title\":\"Call to order\"", _host.Requests.Last().Body);
        }
    }
}

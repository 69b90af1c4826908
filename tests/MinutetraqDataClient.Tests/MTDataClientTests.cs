/*
 * Tests MTDataClient against a FakeMinuteTraqHost that answers primed REST and SOAP requests and
 * records each request it receives. SetUp builds a new host, a MinuteTraqData aimed at it, and a
 * ClientMasterData whose cache and file-path callbacks read that data object. It registers the
 * master with M2Common.Main before building the client. Each test primes one answer, makes one
 * client call and checks the returned model and the recorded request.
 */
using System;
using System.Linq;
using ElteVia.Models.PresentationModels.TallerioModels;
using M2Common;
using NUnit.Framework;

namespace MinutetraqDataClient.Tests
{
    // The data client against a local stand-in of the MinuteTraq server: its SOAP calls go through
    // MinuteTraqData (017), its REST calls through ElteVia's remote clients (022).
    [TestFixture]
    public class MTDataClientTests
    {
        /// <summary>
        /// A new host per test keeps Requests to that test's calls, which the Single() checks rely
        /// on.
        /// </summary>
        private FakeMinuteTraqHost _host;
        private MinuteTraq.MinuteTraqData _data;
        private MTDataClient _client;

        [SetUp]
        public void SetUp()
        {
            _host = new FakeMinuteTraqHost();
            _data = new MinuteTraq.MinuteTraqData();
            // The lambdas read _data when called, so the master always sees the cache this data
            // object holds at that moment.
            var master = new ClientMasterData("MinuteTraq", new Version(1, 0), () => _data.Cache, (t, id, f) => _data.GetCachedFilePath(t, id, f));
            M2Common.Main.Initialize(() => master);
            _data.ConnectSetup(false, _host.Host, "master", 5000, LM.Auth.Models.UserType.Basic, "admin", "admin");
            // The flag is set directly instead of through a connect call to the server.
            _data.Connected = true;
            _client = new MTDataClient(master, _data);
        }

        [TearDown]
        public void TearDown()
        {
            _host.Dispose();
        }

        [Test]
        public void GetMeetings_AsksForTheDaysOfTheRange()
        {
            // Only the days reach the route: a range starting in the evening and ending in the
            // morning still asks for the whole first and last days, with Group=0.
            _host.AnswerRest("GET", "/api/Meeting/?Range=2024-03-01~2024-03-03&Group=0", "[{\"Meeting\":{\"ID\":5}},{\"Meeting\":{\"ID\":6}}]");

            var meetings = _client.GetMeetings(new DateTime(2024, 3, 1, 18, 30, 0), new DateTime(2024, 3, 3, 9, 0, 0));

            CollectionAssert.AreEqual(new[] { 5, 6 }, meetings.Select(m => m.ID).ToArray());
        }

        [Test]
        public void GetMeetingSyncDetails_ReadsTheMeetingsSyncState()
        {
            _host.AnswerRest("GET", "/api/Internal/TallerioIntegration/Meeting/12", "{\"MeetingID\":12,\"MeetingGroupFormalName\":\"City Council\",\"EventSyncDetails\":{\"GPRemoteID\":77}}");

            MeetingSyncReadModel sync = _client.GetMeetingSyncDetails(12);

            Assert.AreEqual(12, sync.MeetingID);
            Assert.AreEqual("City Council", sync.MeetingGroupFormalName);
            Assert.AreEqual(77, sync.EventSyncDetails.GPRemoteID);
        }

        [Test]
        public void UpdateMeetingSyncDetails_PatchesTheMeeting()
        {
            // The PATCH answer is the JSON "null", since the update's reply carries no model to
            // check.
            _host.AnswerRest("PATCH", "/api/Internal/TallerioIntegration/Meeting/12", "null");

            _client.UpdateMeetingSyncDetails(new MeetingSyncUpdateModel { MeetingID = 12, GPEventRemoteID = 77 });

            var request = _host.Requests.Single();
            Assert.AreEqual("PATCH", request.Method);
            StringAssert.Contains("\"GPEventRemoteID\":77", request.Body);
        }

        [Test]
        public void GetAgendaDB_FetchesTheAgendaIntoTheCache()
        {
            var ds = new DB_1_0();
            // Constraints are off so an Agenda row can be added without the related rows it would
            // otherwise need.
            ds.EnforceConstraints = false;
            var agenda = ds.Agenda.NewAgendaRow();
            agenda.AgendaID = 3;
            agenda.MeetingID = 12;
            ds.Agenda.AddAgendaRow(agenda);
            _host.AnswerSoap("AgendaGet", ds);

            DB result = _client.GetAgendaDB(3, 12);

            Assert.AreEqual(12, result.Agenda.Single().MeetingID);
            // Besides being returned, the fetched agenda is merged into the data object's Cache
            // under its AgendaID.
            Assert.IsNotNull(_data.Cache.Agenda.FindByAgendaID(3));
            var request = _host.Requests.Single();
            StringAssert.Contains("<AgendaID>3</AgendaID>", request.Body);
            StringAssert.Contains("<MeetingID>12</MeetingID>", request.Body);
        }
    }
}

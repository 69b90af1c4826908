// Stand-in for the media platform's REST API: the routes 003's GPDataServiceClient calls on the platform host
// ({scheme}://{server}/api/events/... and /api/clips/...), answered in this process from the events, encoders and
// clips the server's store keeps (MediaStore), as the SDK's own calls are. The encoder of an event is a plain
// device: it takes the meeting's command and its status follows (start: Recording, and a clip is made on the
// event to hold the recording; pause: Paused; resume: Recording; stop: Stopped, answering the clip's archive URL);
// an event given no command yet reports Stopped, and one the store does not keep no status (null). Any other request
// naming an event or clip the store does not keep goes on to the host itself.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json;

namespace Tallerio.MediaManager.SDK
{
    internal class PlatformApi : IWebRequestCreate
    {
        private readonly string _server;

        private PlatformApi(string server) { _server = server; }

        /// <summary>Answers the platform routes of the server from now on (once per server name).</summary>
        internal static void Register(string server)
        {
            var api = new PlatformApi(server);
            foreach (var scheme in new[] { "http", "https" })
                foreach (var route in new[] { "events/", "clips/" })
                    WebRequest.RegisterPrefix(scheme + "://" + server + "/api/" + route, api);
        }

        public WebRequest Create(Uri uri)
        {
            var route = uri.AbsolutePath.Split('/').Skip(2).Select(Uri.UnescapeDataString).ToArray();
            var store = MediaStore.ForServer(_server);
            lock (store.Sync)
            {
                if (Event(store, route) != null || (route.Length == 3 && route[0] == "clips" && store.Clips.Any(c => c.UID == route[1])) ||
                    (route.Length == 3 && route[0] == "events" && route[2] == "status"))
                    return new Request(uri, this);
            }
            return WebRequest.CreateDefault(uri);
        }

        /// <summary>The event a route names: events/uid/{uid}, events/{id} or events/{uid}/{action}.</summary>
        private static EventData Event(MediaStore store, string[] route)
        {
            if (route.Length < 2 || route[0] != "events") return null;
            int id;
            if (route.Length == 2 && int.TryParse(route[1], out id)) return store.Events.FirstOrDefault(e => e.ID == id);
            string uid = route.Length == 3 && route[1] == "uid" ? route[2] : route.Length == 3 ? route[1] : null;
            return store.Events.FirstOrDefault(e => e.UID == uid);
        }

        private string Answer(string method, Uri uri, string body)
        {
            var route = uri.AbsolutePath.Split('/').Skip(2).Select(Uri.UnescapeDataString).ToArray();
            var store = MediaStore.ForServer(_server);
            string action = route.Length == 3 && route[1] != "uid" ? method + " " + route[0] + "/" + route[2] : method + " " + route[0];
            string player = uri.Scheme + "://" + _server + "/player/?event=";
            lock (store.Sync)
            {
                var ev = Event(store, route);
                MediaStore.Recording rec = null;
                if (ev != null && !store.Recordings.TryGetValue(ev.UID, out rec))
                    store.Recordings[ev.UID] = rec = new MediaStore.Recording { State = "Stopped" };
                switch (action)
                {
                    case "GET events": return JsonConvert.SerializeObject(ev);
                    case "GET events/status": return rec == null ? "null" : JsonConvert.SerializeObject(new { EncoderStatus = rec.State });
                    case "GET events/stream": return JsonConvert.SerializeObject(player + ev.UID);
                    case "POST events/start":
                        if (rec.ClipID == 0)
                        {
                            var clip = new ClipData
                            {
                                ID = store.NextID(), UID = Guid.NewGuid().ToString(), Name = ev.Name, FolderID = ev.FolderID, EventUID = ev.UID,
                                Date = DateTime.Now, StartTime = DateTime.Now, FileName = ev.Name + ".mp4", Status = "Private"
                            };
                            store.Clips.Add(clip);
                            rec.ClipID = clip.ID;
                        }
                        rec.State = "Recording";
                        ev.Status = "Running";
                        store.Save();
                        return JsonConvert.SerializeObject(new
                        {
                            streamUrl = player + ev.UID,
                            eventStreamUrl = uri.Scheme + "://" + _server + "/live/" + ev.UID,
                            clipUid = store.Clips.First(c => c.ID == rec.ClipID).UID
                        });
                    case "POST events/pause": rec.State = "Paused"; store.Save(); return JsonConvert.SerializeObject(rec.State);
                    case "POST events/resume": rec.State = "Recording"; store.Save(); return JsonConvert.SerializeObject(rec.State);
                    case "POST events/stop":
                        rec.State = "Stopped";
                        ev.Status = "Stopped";
                        store.Save();
                        return JsonConvert.SerializeObject("//" + _server + "/player/?clip_id=" + rec.ClipID);
                    case "POST clips/timestamps":
                    case "POST clips/agenda":
                        store.ClipPosts.Add(new MediaStore.ClipPost { ClipUID = route[1], Route = route[2], Body = body });
                        store.Save();
                        return JsonConvert.SerializeObject("ok");
                }
            }
            throw new WebException("The platform does not support " + method + " " + uri.AbsolutePath + ".", WebExceptionStatus.ProtocolError);
        }

        /// <summary>A request answered by this process (WebClient's members).</summary>
        private class Request : WebRequest
        {
            private readonly Uri _uri;
            private readonly PlatformApi _api;
            private readonly MemoryStream _body = new MemoryStream();
            private WebHeaderCollection _headers = new WebHeaderCollection();

            internal Request(Uri uri, PlatformApi api) { _uri = uri; _api = api; }

            public override Uri RequestUri { get { return _uri; } }
            public override string Method { get; set; }
            public override WebHeaderCollection Headers { get { return _headers; } set { _headers = value; } }
            public override string ContentType { get; set; }
            public override long ContentLength { get; set; }
            public override ICredentials Credentials { get; set; }
            public override IWebProxy Proxy { get; set; }
            public override int Timeout { get; set; }
            public override Stream GetRequestStream() { return _body; }

            public override WebResponse GetResponse()
            {
                string method = string.IsNullOrEmpty(Method) ? "GET" : Method.ToUpperInvariant();
                return new Response(Encoding.UTF8.GetBytes(_api.Answer(method, _uri, Encoding.UTF8.GetString(_body.ToArray()))));
            }
        }

        private class Response : WebResponse
        {
            private readonly byte[] _data;
            private readonly WebHeaderCollection _headers = new WebHeaderCollection();

            internal Response(byte[] data) { _data = data; }

            public override Stream GetResponseStream() { return new MemoryStream(_data); }
            public override long ContentLength { get { return _data.Length; } set { } }
            public override string ContentType { get { return "application/json; charset=utf-8"; } set { } }
            public override WebHeaderCollection Headers { get { return _headers; } }
        }
    }
}

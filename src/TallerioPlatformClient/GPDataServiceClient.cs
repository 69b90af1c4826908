/*
 * Each public call builds a route and hands it to Send with an HTTP method and an optional body
 * object. The answer is then read in one of three ways: ReadString for text answers, Get for JSON
 * objects, where a 404 means the thing is absent, or a direct JSON deserialization in
 * StartMeeting. Send makes a fresh WebClient for every request through NewWebClient, so the only
 * state shared between calls is the read-only host, key and key type that ConnectMemaAPI sets.
 * Most calls take the host as an argument; only the clip calls use the host given at connection.
 * Any failure other than a 404 inside Get reaches the caller as the WebClient's exception.
 */
using System;
using System.Net;
using System.Text;
using Newtonsoft.Json;
using Tallerio.MediaManager.SDK;
using TallerioPlatformClient.DTO.MeetingServer;
using TallerioPlatformClient.Models;

namespace TallerioPlatformClient
{
    /// <summary>
    /// Client of the platform's REST API ("MemaAPI"): events, meeting start/pause/resume/stop,
    /// encoder status, stream URL, clip timestamps and agenda sync. Requests go to
    /// {scheme}://{host}/api/... with JSON bodies and the preshared key in the Authorization
    /// header as "{keyType} {key}".
    /// </summary>
    public class GPDataServiceClient
    {
        /// <summary>
        /// Used only by EventTiemStamp and AgendaSync; the event and meeting calls send to the host
        /// they are given, which may differ from this one.
        /// </summary>
        private readonly string _host;
        private readonly string _key;
        private readonly string _keyType;

        /// <summary>
        /// Nothing is checked here, so a bad host shows up only when the first request's URL is
        /// built.
        /// </summary>
        private GPDataServiceClient(string host, string key, string keyType)
        {
            _host = host;
            _key = key;
            _keyType = keyType;
        }

        /// <summary>
        /// Makes no request, so the platform first checks the key on the first call.
        /// </summary>
        public static GPDataServiceClient ConnectMemaAPI(string host, string key, string keyType)
        {
            return new GPDataServiceClient(host, key, keyType);
        }

        #region Events

        public string CreateEventAPI(synEvent newEvent, string host)
        {
            return ReadString(Send(host, "events", "POST", newEvent));
        }

        /// <summary>
        /// The id goes into the path as a decimal number (id 42 gives the route events/42), and the
        /// whole event is sent with PUT.
        /// </summary>
        public string UpdateEventAPI(synEvent newEvent, string host, int id)
        {
            return ReadString(Send(host, "events/" + id, "PUT", newEvent));
        }

        public EventData GetEventByGUIDAPI(string guid, string host)
        {
            // The GUID is escaped so it stays one path segment; a null GUID becomes empty, which
            // gives the route events/uid/.
            return Get<EventData>(host, "events/uid/" + Uri.EscapeDataString(guid ?? ""));
        }

        public EventData GetEventByIDAPI(int id, string host)
        {
            return Get<EventData>(host, "events/" + id);
        }

        #endregion

        #region Meetings

        public EventStart StartMeeting(string host, string uidEvent)
        {
            // This does not go through Get, so a 404 arrives as a WebException rather than null;
            // the POST carries an empty body because Send turns a null body into an empty string.
            return JsonConvert.DeserializeObject<EventStart>(Send(host, MeetingRoute(uidEvent, "start"), "POST", null));
        }

        public string PauseMeeting(string host, string uidEvent)
        {
            return ReadString(Send(host, MeetingRoute(uidEvent, "pause"), "POST", null));
        }

        public string ResumeMeeting(string host, string uidEvent)
        {
            return ReadString(Send(host, MeetingRoute(uidEvent, "resume"), "POST", null));
        }

        /// <summary>Stops the meeting and returns the archive URL of its recording.</summary>
        public string StopMeeting(string host, string uidEvent)
        {
            return ReadString(Send(host, MeetingRoute(uidEvent, "stop"), "POST", null));
        }

        /// <summary>Returns null when the platform knows no such meeting.</summary>
        public GPEncoderStatus GetMeetingStatus(string host, string uidEvent)
        {
            return Get<GPEncoderStatus>(host, MeetingRoute(uidEvent, "status"));
        }

        public string GetMeetingStreamURL(string host, string uidEvent)
        {
            return ReadString(Send(host, MeetingRoute(uidEvent, "stream"), "GET", null));
        }

        #endregion

        #region Clips

        /// <summary>
        /// A null clip UID becomes empty and gives the route clips//timestamps.
        /// </summary>
        public string EventTiemStamp(TimeStamp timeStamp, string clipUID)
        {
            return ReadString(Send(_host, "clips/" + Uri.EscapeDataString(clipUID ?? "") + "/timestamps", "POST", timeStamp));
        }

        public string AgendaSync(Root root, string clipID)
        {
            return ReadString(Send(_host, "clips/" + Uri.EscapeDataString(clipID ?? "") + "/agenda", "POST", root));
        }

        #endregion

        #region HTTP

        /// <summary>
        /// Example: uidEvent "a b" with action "stop" gives events/a%20b/stop.
        /// </summary>
        private static string MeetingRoute(string uidEvent, string action)
        {
            return "events/" + Uri.EscapeDataString(uidEvent ?? "") + "/" + action;
        }

        private string Url(string host, string route)
        {
            return string.Format("{0}://{1}/api/{2}", TallerioPlatformClientConfiguration.ApiScheme, host, route);
        }

        private WebClient NewWebClient()
        {
            // Send disposes this client after one request, so headers never carry over between
            // calls; UTF-8 applies both to the uploaded JSON and to decoding the answer.
            var wc = new WebClient { Encoding = Encoding.UTF8 };
            // With key type Bearer and key abc the header reads "Bearer abc"; a null key type
            // leaves a leading space.
            wc.Headers.Add(HttpRequestHeader.Authorization, _keyType + " " + _key);
            wc.Headers.Add(HttpRequestHeader.Accept, "application/json");
            return wc;
        }

        private string Send(string host, string route, string method, object body)
        {
            using (var wc = NewWebClient())
            {
                // A GET sends no body and no Content-Type header.
                if (method == "GET")
                    return wc.DownloadString(Url(host, route));

                wc.Headers.Add(HttpRequestHeader.ContentType, "application/json");
                // The method string goes to UploadString as given; a null body is sent as an empty
                // string, not as JSON null.
                return wc.UploadString(Url(host, route), method, body == null ? "" : JsonConvert.SerializeObject(body));
            }
        }

        /// <summary>GET of a JSON object; a 404 answer gives null.</summary>
        private T Get<T>(string host, string route) where T : class
        {
            try
            {
                return JsonConvert.DeserializeObject<T>(Send(host, route, "GET", null));
            }
            catch (WebException ex)
            {
                // A WebException without a response, such as a failed connection, has a null
                // Response and is rethrown, like every status other than 404.
                var response = ex.Response as HttpWebResponse;
                if (response != null && response.StatusCode == HttpStatusCode.NotFound)
                    return null;
                // Rethrows with the original stack trace.
                throw;
            }
        }

        /// <summary>Answers are plain text or a JSON string; both give the text.</summary>
        private static string ReadString(string body)
        {
            // Null becomes empty and surrounding whitespace is dropped, so "  done\n" gives done.
            var text = (body ?? "").Trim();
            // A quoted answer is parsed as a JSON string, so its quotes go and its escapes are
            // resolved; text that starts with a quote but is not a valid JSON string makes the
            // parse throw.
            if (text.StartsWith("\""))
                return JsonConvert.DeserializeObject<string>(text);
            return text;
        }

        #endregion
    }
}

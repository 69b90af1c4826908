/*
 * Runs a small HTTP server on a free loopback port so tests can give canned answers to REST calls
 * and then inspect what was sent. The constructor picks the port, starts the HttpListener and
 * starts a background thread that handles one request at a time. Tests register replies with
 * Answer before making a call, then read Requests afterwards. Dispose closes the listener, which
 * also ends the serving thread.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace TallerioPlatformClient.Tests
{
    /// <summary>
    /// Plays the platform host on 127.0.0.1 for the tests: it answers the REST routes with what a
    /// test put in Responses, and keeps the requests it got.
    /// </summary>
    public sealed class FakePlatformHost : IDisposable
    {
        public class Request
        {
            public string Method;
            public string PathAndQuery;
            /// <summary>
            /// The raw Authorization header value, or null when the request carried none.
            /// </summary>
            public string Authorization;
            public string Body;
        }

        private readonly HttpListener _listener = new HttpListener();
        private readonly Thread _thread;

        /// <summary>
        /// Keyed by method, a space and the path without the query, as Answer builds it; the value
        /// is the exact body sent with a 200.
        /// </summary>
        public readonly Dictionary<string, byte[]> Responses = new Dictionary<string, byte[]>();
        /// <summary>
        /// Written from the serving thread under a lock on the list itself.
        /// </summary>
        public readonly List<Request> Requests = new List<Request>();

        public FakePlatformHost()
        {
            // Binding port 0 makes the OS choose a free port. The probe only reads that number and
            // then releases the port so the HttpListener can bind it.
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();

            Host = "127.0.0.1:" + port;
            _listener.Prefixes.Add("http://" + Host + "/");
            _listener.Start();
            _thread = new Thread(Serve) { IsBackground = true };
            _thread.Start();
        }

        public string Host { get; private set; }

        public void Answer(string method, string path, string body)
        {
            // Registering the same method and path again replaces the earlier body.
            Responses[method + " " + path] = Encoding.UTF8.GetBytes(body);
        }

        private void Serve()
        {
            while (_listener.IsListening)
            {
                HttpListenerContext context;
                // Once Dispose closes the listener, GetContext throws, and returning here ends the
                // thread.
                try { context = _listener.GetContext(); }
                catch (Exception) { return; }

                string body;
                // The whole body is read before the request is recorded, so a test sees complete
                // bodies.
                using (var reader = new StreamReader(context.Request.InputStream, Encoding.UTF8))
                    body = reader.ReadToEnd();

                var url = context.Request.Url;
                lock (Requests)
                {
                    Requests.Add(new Request
                    {
                        Method = context.Request.HttpMethod,
                        PathAndQuery = url.PathAndQuery,
                        Authorization = context.Request.Headers["Authorization"],
                        Body = body
                    });
                }

                byte[] answer;
                // Only the path is matched, so "/a?x=1" finds the reply for "/a", while the
                // recorded request keeps the full path and query.
                if (Responses.TryGetValue(context.Request.HttpMethod + " " + url.AbsolutePath, out answer))
                {
                    context.Response.StatusCode = 200;
                    context.Response.ContentLength64 = answer.Length;
                    context.Response.OutputStream.Write(answer, 0, answer.Length);
                }
                else
                {
                    // An unregistered route gets a 404 with no body.
                    context.Response.StatusCode = 404;
                }
                // Closing the response sends it; the loop then waits for the next request.
                context.Response.Close();
            }
        }

        public void Dispose()
        {
            _listener.Close();
        }
    }
}

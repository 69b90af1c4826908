/*
 * Stands in for the MinuteTraq server over HTTP on a free loopback port, so that client tests can
 * run without the real service. The constructor starts a background thread that serves one request
 * at a time, records each request in Requests, and answers from canned replies that tests register
 * through AnswerSoap and AnswerRest. A request that carries a SOAPAction header is handled as SOAP
 * and gets an XML envelope or a fault; any other request is looked up by method and path and gets
 * JSON or a 404. Dispose closes the listener, which ends the serving thread.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Xml;
using System.Xml.Serialization;

namespace MinutetraqDataClient.Tests
{
    /// <summary>
    /// Plays the MinuteTraq server on 127.0.0.1 for the tests: SOAP calls of Data_1_0 (answered
    /// with the DB_1_0 a test gave for the operation) and REST routes under /api (answered with the
    /// JSON a test gave for "METHOD path"); it keeps every request.
    /// </summary>
    public sealed class FakeMinuteTraqHost : IDisposable
    {
        public const string Ns = "http://tempuri.org/MinuteTraqService/Data_1_0";

        /// <summary>
        /// One received request; SoapOperation stays null unless a SOAPAction header was present.
        /// </summary>
        public class Request
        {
            public string Method;
            public string PathAndQuery;
            public string SoapOperation;
            public string Body;
        }

        private readonly HttpListener _listener = new HttpListener();
        private readonly Thread _thread;
        private readonly Dictionary<string, M2Common.DB_1_0> _soap = new Dictionary<string, M2Common.DB_1_0>();
        private readonly Dictionary<string, string> _rest = new Dictionary<string, string>();
        /// <summary>
        /// Filled on the serving thread under a lock on this list, so a test should lock it too
        /// while reading.
        /// </summary>
        public readonly List<Request> Requests = new List<Request>();

        public FakeMinuteTraqHost()
        {
            // Binding port 0 makes the system choose a free port; the probe is stopped so that
            // HttpListener can take that port.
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

        /// <summary>
        /// Registering the same operation again replaces the earlier answer.
        /// </summary>
        public void AnswerSoap(string operation, M2Common.DB_1_0 ds) { lock (_soap) _soap[operation] = ds; }

        /// <summary>
        /// The key must match the unescaped path and query that Serve records, for example "GET
        /// /api/x?a=b c" rather than "a=b%20c".
        /// </summary>
        public void AnswerRest(string method, string pathAndQuery, string json) { lock (_rest) _rest[method + " " + pathAndQuery] = json; }

        private void Serve()
        {
            // GetContext throws once Dispose has closed the listener, and the catch below then
            // ends the thread.
            while (_listener.IsListening)
            {
                HttpListenerContext context;
                try { context = _listener.GetContext(); }
                catch (Exception) { return; }

                var request = new Request { Method = context.Request.HttpMethod, PathAndQuery = Uri.UnescapeDataString(context.Request.Url.PathAndQuery) };
                using (var reader = new StreamReader(context.Request.InputStream, Encoding.UTF8))
                    request.Body = reader.ReadToEnd();
                // The operation is the text after the last slash of the unquoted header, so
                // "\"ns/Op\"" gives "Op".
                string action = context.Request.Headers["SOAPAction"];
                if (action != null)
                {
                    action = action.Trim('"');
                    request.SoapOperation = action.Substring(action.LastIndexOf('/') + 1);
                }
                lock (Requests) Requests.Add(request);

                int status = 200;
                string body;
                string contentType = "application/json; charset=utf-8";
                if (request.SoapOperation != null)
                {
                    contentType = "text/xml; charset=utf-8";
                    M2Common.DB_1_0 ds;
                    bool known;
                    lock (_soap) known = _soap.TryGetValue(request.SoapOperation, out ds);
                    // An operation with no registered answer gets status 500 and a SOAP fault.
                    if (known) body = SoapResponse(request.SoapOperation, ds);
                    else { status = 500; body = SoapFault("No answer for " + request.SoapOperation); }
                }
                else
                {
                    string json;
                    bool known;
                    lock (_rest) known = _rest.TryGetValue(request.Method + " " + request.PathAndQuery, out json);
                    // A route with no registered answer gets status 404 and a JSON body that names
                    // the method and path.
                    if (known) body = json;
                    else { status = 404; body = "{\"Model\":{\"Message\":\"No answer for " + request.Method + " " + request.PathAndQuery + "\"}}"; }
                }

                byte[] bytes = Encoding.UTF8.GetBytes(body);
                context.Response.StatusCode = status;
                context.Response.ContentType = contentType;
                context.Response.AddHeader("ConnectionID", "1");
                context.Response.ContentLength64 = bytes.Length;
                context.Response.OutputStream.Write(bytes, 0, bytes.Length);
                context.Response.Close();
            }
        }

        /// <summary>
        /// Wraps the data set in "&lt;op&gt;Response" and serializes it as "&lt;op&gt;Result", both
        /// in Ns; a null data set leaves the response element empty.
        /// </summary>
        private static string SoapResponse(string operation, M2Common.DB_1_0 ds)
        {
            var sb = new StringBuilder();
            sb.Append("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>");
            sb.Append("<" + operation + "Response xmlns=\"" + Ns + "\">");
            if (ds != null)
            {
                // The declaration is omitted because this XML goes inside the envelope, which
                // already has one.
                using (var writer = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true }))
                    new XmlSerializer(typeof(M2Common.DB_1_0), new XmlRootAttribute(operation + "Result") { Namespace = Ns }).Serialize(writer, ds);
            }
            sb.Append("</" + operation + "Response></soap:Body></soap:Envelope>");
            return sb.ToString();
        }

        private static string SoapFault(string message)
        {
            // The message is escaped because it holds the operation name taken from the request
            // header.
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body><soap:Fault>" +
                "<faultcode>soap:Server</faultcode><faultstring>" + System.Security.SecurityElement.Escape(message) + "</faultstring></soap:Fault></soap:Body></soap:Envelope>";
        }

        public void Dispose()
        {
            // Closing the listener also makes the blocked GetContext call throw, so Serve returns.
            _listener.Close();
        }
    }
}

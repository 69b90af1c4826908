// Stand-in for the MinuteTraq server: the host program. Listens on an address and port of this
// machine (HttpListener), reads each request whole, hands it to the ASP.NET application domain
// (MinuteTraqServer.Hosting.AppHost) and writes the answer back. Usage:
//   mono MinuteTraqServer.Host.exe --address 127.0.0.1 --port 8002 --root <application folder>
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading;
using System.Web.Hosting;
using MinuteTraqServer.Hosting;

namespace MinuteTraqServer.Host
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            string sAddress = "127.0.0.1", sRoot = Directory.GetCurrentDirectory();
            int iPort = 8002;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                switch (args[i])
                {
                    case "--address": sAddress = args[i + 1]; break;
                    case "--port": iPort = int.Parse(args[i + 1]); break;
                    case "--root": sRoot = Path.GetFullPath(args[i + 1]); break;
                }
            }
            var host = (AppHost)ApplicationHost.CreateApplicationHost(typeof(AppHost), "/", sRoot);
            var listener = new HttpListener();
            listener.Prefixes.Add("http://" + sAddress + ":" + iPort + "/");
            listener.Start();
            Console.WriteLine("Listening on http://" + sAddress + ":" + iPort + "/ with root " + sRoot);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                ThreadPool.QueueUserWorkItem(_ => Serve(host, ctx, iPort));
            }
        }

        private static void Serve(AppHost host, HttpListenerContext ctx, int port)
        {
            try
            {
                HttpListenerRequest q = ctx.Request;
                var data = new RequestData
                {
                    Verb = q.HttpMethod,
                    Path = q.Url.AbsolutePath,
                    Query = q.Url.Query.TrimStart('?'),
                    HttpVersion = "HTTP/" + q.ProtocolVersion,
                    RemoteAddress = q.RemoteEndPoint.Address.ToString(),
                    RemotePort = q.RemoteEndPoint.Port,
                    LocalAddress = q.LocalEndPoint.Address.ToString(),
                    LocalPort = port,
                };
                foreach (string sName in q.Headers.AllKeys)
                    data.Headers.Add(new KeyValuePair<string, string>(sName, q.Headers[sName]));
                using (var body = new MemoryStream())
                {
                    q.InputStream.CopyTo(body);
                    data.Body = body.ToArray();
                }
                ResponseData r = host.Process(data);
                HttpListenerResponse a = ctx.Response;
                a.StatusCode = r.Status;
                a.StatusDescription = r.StatusText ?? "";
                foreach (var h in r.Headers)
                {
                    if (string.Equals(h.Key, "Content-Length", StringComparison.OrdinalIgnoreCase)) continue;
                    if (string.Equals(h.Key, "Content-Type", StringComparison.OrdinalIgnoreCase)) { a.ContentType = h.Value; continue; }
                    if (string.Equals(h.Key, "Transfer-Encoding", StringComparison.OrdinalIgnoreCase)) continue;
                    if (string.Equals(h.Key, "Connection", StringComparison.OrdinalIgnoreCase)) continue;
                    if (string.Equals(h.Key, "Server", StringComparison.OrdinalIgnoreCase)) continue;
                    a.AppendHeader(h.Key, h.Value);
                }
                a.ContentLength64 = r.Body.Length;
                a.OutputStream.Write(r.Body, 0, r.Body.Length);
                a.OutputStream.Close();
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex);
                try { ctx.Response.StatusCode = 500; ctx.Response.Close(); } catch (Exception) { }
            }
        }
    }
}

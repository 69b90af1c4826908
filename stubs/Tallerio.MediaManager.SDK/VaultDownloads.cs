// Stand-in for the Tallerio MediaManager SDK: the media vault's download page. The vault's address is
// this process's own listener on 127.0.0.1 (a free port, started on first use), which serves
// MediaVault/Download.aspx?server={server}&clip_id={id}: the bytes uploaded for that clip on that server.
using System;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace Tallerio.MediaManager.SDK
{
    internal static class VaultDownloads
    {
        private static HttpListener s_listener;
        private static string s_authority;

        /// <summary>host:port of the listener, started on first use.</summary>
        internal static string Authority
        {
            get
            {
                lock (typeof(VaultDownloads))
                {
                    if (s_listener != null) return s_authority;
                    var probe = new TcpListener(IPAddress.Loopback, 0);
                    probe.Start();
                    int port = ((IPEndPoint)probe.LocalEndpoint).Port;
                    probe.Stop();
                    s_authority = "127.0.0.1:" + port;
                    var listener = new HttpListener();
                    listener.Prefixes.Add("http://" + s_authority + "/MediaVault/");
                    listener.Start();
                    s_listener = listener;
                    new Thread(Serve) { IsBackground = true, Name = "MediaVault downloads" }.Start();
                    return s_authority;
                }
            }
        }

        private static void Serve()
        {
            while (true)
            {
                HttpListenerContext ctx;
                try { ctx = s_listener.GetContext(); }
                catch (HttpListenerException) { return; }
                ThreadPool.QueueUserWorkItem(_ => Answer(ctx));
            }
        }

        private static void Answer(HttpListenerContext ctx)
        {
            try
            {
                byte[] data = null;
                int clipID;
                if (ctx.Request.Url.AbsolutePath.Equals("/MediaVault/Download.aspx", StringComparison.OrdinalIgnoreCase) &&
                    int.TryParse(ctx.Request.QueryString["clip_id"], out clipID))
                {
                    var store = MediaStore.ForServer(ctx.Request.QueryString["server"]);
                    lock (store.Sync) store.ClipMedia.TryGetValue(clipID, out data);
                }
                if (data == null)
                {
                    ctx.Response.StatusCode = 404;
                }
                else
                {
                    ctx.Response.ContentType = "application/octet-stream";
                    ctx.Response.ContentLength64 = data.Length;
                    ctx.Response.OutputStream.Write(data, 0, data.Length);
                }
            }
            finally
            {
                ctx.Response.Close();
            }
        }
    }
}

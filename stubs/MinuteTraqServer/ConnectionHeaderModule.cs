// Stand-in for the MinuteTraq server: gives every answer of the web service and of the REST routes
// (faults included) the ConnectionID header the client reads: the caller's connection in hex, 0
// when it has none.
using System;
using System.Web;

namespace MinuteTraqServer
{
    public class ConnectionHeaderModule : IHttpModule
    {
        public const string ItemKey = "MinuteTraq.ConnectionID";

        public void Init(HttpApplication app)
        {
            app.PreSendRequestHeaders += (sender, e) =>
            {
                HttpContext ctx = ((HttpApplication)sender).Context;
                if (!ctx.Request.Path.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) &&
                    !ctx.Request.Path.StartsWith("/api/", StringComparison.OrdinalIgnoreCase)) return;
                object id = ctx.Items[ItemKey];
                ctx.Response.AppendHeader("ConnectionID", id == null ? "0" : ((long)id).ToString("X"));
            };
        }

        public void Dispose() { }
    }
}

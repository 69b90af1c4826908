// Stand-in for the MinuteTraq server: the part of the web host that runs inside the ASP.NET
// application domain. It hands a request read by the host program (Host/Program.cs) to Mono's
// ASP.NET runtime (System.Web) and collects the answer. Used where xsp4 cannot run.
using System;
using System.Collections.Generic;
using System.IO;
using System.Threading;
using System.Web;
using System.Web.Hosting;

namespace MinuteTraqServer.Hosting
{
    [Serializable]
    public class RequestData
    {
        public string Verb;
        public string Path;
        public string Query;
        public string HttpVersion;
        public string RemoteAddress;
        public int RemotePort;
        public string LocalAddress;
        public int LocalPort;
        public List<KeyValuePair<string, string>> Headers = new List<KeyValuePair<string, string>>();
        public byte[] Body = new byte[0];
    }

    [Serializable]
    public class ResponseData
    {
        public int Status = 200;
        public string StatusText = "OK";
        public List<KeyValuePair<string, string>> Headers = new List<KeyValuePair<string, string>>();
        public byte[] Body = new byte[0];
    }

    /// <summary>Lives in the application's domain (made by ApplicationHost.CreateApplicationHost).</summary>
    public class AppHost : MarshalByRefObject
    {
        public override object InitializeLifetimeService()
        {
            return null;
        }

        public ResponseData Process(RequestData request)
        {
            var wr = new WorkerRequest(request);
            HttpRuntime.ProcessRequest(wr);
            wr.Done.WaitOne(TimeSpan.FromMinutes(10));
            wr.Response.Body = wr.Output.ToArray();
            return wr.Response;
        }
    }

    internal class WorkerRequest : SimpleWorkerRequest
    {
        private readonly RequestData mRequest;
        public readonly ResponseData Response = new ResponseData();
        public readonly MemoryStream Output = new MemoryStream();
        public readonly ManualResetEvent Done = new ManualResetEvent(false);

        public WorkerRequest(RequestData request)
            : base(request.Path.TrimStart('/'), request.Query ?? "", TextWriter.Null)
        {
            mRequest = request;
        }

        private string Header(string name)
        {
            foreach (var h in mRequest.Headers)
                if (string.Equals(h.Key, name, StringComparison.OrdinalIgnoreCase)) return h.Value;
            return null;
        }

        public override string GetHttpVerbName() { return mRequest.Verb; }
        public override string GetHttpVersion() { return mRequest.HttpVersion ?? "HTTP/1.1"; }
        public override string GetRemoteAddress() { return mRequest.RemoteAddress; }
        public override int GetRemotePort() { return mRequest.RemotePort; }
        public override string GetLocalAddress() { return mRequest.LocalAddress; }
        public override int GetLocalPort() { return mRequest.LocalPort; }
        public override string GetServerName() { return mRequest.LocalAddress; }
        /// <summary>The file part of the path: up to the end of an .asmx/.aspx/.ashx name, else all of it.</summary>
        private string FilePart
        {
            get
            {
                string p = mRequest.Path;
                foreach (string ext in new[] { ".asmx", ".aspx", ".ashx", ".axd" })
                {
                    int i = p.IndexOf(ext + "/", StringComparison.OrdinalIgnoreCase);
                    if (i >= 0) return p.Substring(0, i + ext.Length);
                }
                return p;
            }
        }

        public override string GetUriPath() { return mRequest.Path; }
        public override string GetFilePath() { return FilePart; }
        public override string GetPathInfo() { return mRequest.Path.Substring(FilePart.Length); }
        public override string GetFilePathTranslated() { return MapPath(FilePart); }
        public override string GetRawUrl() { return string.IsNullOrEmpty(mRequest.Query) ? mRequest.Path : mRequest.Path + "?" + mRequest.Query; }

        public override string GetKnownRequestHeader(int index)
        {
            return Header(GetKnownRequestHeaderName(index));
        }

        public override string GetUnknownRequestHeader(string name)
        {
            return Header(name);
        }

        public override string[][] GetUnknownRequestHeaders()
        {
            var list = new List<string[]>();
            foreach (var h in mRequest.Headers)
                if (GetKnownRequestHeaderIndex(h.Key) < 0) list.Add(new[] { h.Key, h.Value });
            return list.ToArray();
        }

        public override byte[] GetPreloadedEntityBody() { return mRequest.Body; }
        public override int GetPreloadedEntityBodyLength() { return mRequest.Body.Length; }
        public override int GetTotalEntityBodyLength() { return mRequest.Body.Length; }
        public override bool IsEntireEntityBodyIsPreloaded() { return true; }
        public override int ReadEntityBody(byte[] buffer, int size) { return 0; }

        public override void SendStatus(int statusCode, string statusDescription)
        {
            Response.Status = statusCode;
            Response.StatusText = statusDescription;
        }

        public override void SendKnownResponseHeader(int index, string value)
        {
            Response.Headers.Add(new KeyValuePair<string, string>(GetKnownResponseHeaderName(index), value));
        }

        public override void SendUnknownResponseHeader(string name, string value)
        {
            Response.Headers.Add(new KeyValuePair<string, string>(name, value));
        }

        public override void SendResponseFromMemory(byte[] data, int length)
        {
            Output.Write(data, 0, length);
        }

        public override void SendResponseFromFile(string filename, long offset, long length)
        {
            using (var f = File.OpenRead(filename))
            {
                f.Seek(offset, SeekOrigin.Begin);
                var buffer = new byte[length < 0 ? f.Length - offset : length];
                int n = f.Read(buffer, 0, buffer.Length);
                Output.Write(buffer, 0, n);
            }
        }

        public override void FlushResponse(bool finalFlush) { }

        public override void EndOfRequest()
        {
            Done.Set();
        }
    }
}

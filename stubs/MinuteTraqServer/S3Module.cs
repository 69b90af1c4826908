// Stand-in for the storage service the program's media uploads go to (AWSSDK.S3, path-style, with the
// service address the setting MediaUploadServiceURL names): /s3/{bucket}/{key}. PUT keeps the object
// under <data>/S3/{bucket}/{key}, GET and HEAD give it back, DELETE removes it. A body sent in
// aws-chunked encoding (the SDK's trailing checksums) is decoded. Anonymous: no signatures are checked.
using System;
using System.IO;
using System.Text;
using System.Web;

namespace MinuteTraqServer
{
    public class S3Module : IHttpModule
    {
        public const string Prefix = "/s3/";

        public void Init(HttpApplication app)
        {
            app.BeginRequest += (sender, e) =>
            {
                var a = (HttpApplication)sender;
                if (!a.Context.Request.Path.StartsWith(Prefix, StringComparison.OrdinalIgnoreCase)) return;
                Handle(a.Context);
                a.CompleteRequest();
            };
        }

        public void Dispose() { }

        private static void Handle(HttpContext context)
        {
            HttpRequest req = context.Request;
            HttpResponse res = context.Response;
            string sKey = req.Path.Substring(Prefix.Length).Trim('/');
            string sRoot = Path.Combine(Store.DataFolder, "S3");
            string sPath = Path.GetFullPath(Path.Combine(sRoot, sKey.Replace('/', Path.DirectorySeparatorChar)));
            // A path naming only a bucket gets 400 here, whereas S3 treats /{bucket} as a request
            // on the bucket itself (listing, creating or deleting it). A PUT also needs no bucket
            // made beforehand, because the folder is created on write.
            if (sKey.IndexOf('/') < 0 || !sPath.StartsWith(Path.GetFullPath(sRoot) + Path.DirectorySeparatorChar))
            {
                res.StatusCode = 400;
                return;
            }
            switch (req.HttpMethod.ToUpperInvariant())
            {
                case "PUT":
                    byte[] body;
                    using (var ms = new MemoryStream())
                    {
                        req.InputStream.CopyTo(ms);
                        body = ms.ToArray();
                    }
                    if ((req.Headers["Content-Encoding"] ?? "").Contains("aws-chunked") || req.Headers["x-amz-decoded-content-length"] != null)
                        body = Unchunk(body);
                    Directory.CreateDirectory(Path.GetDirectoryName(sPath));
                    File.WriteAllBytes(sPath, body);
                    res.AppendHeader("ETag", "\"" + BitConverter.ToString(System.Security.Cryptography.MD5.Create().ComputeHash(body)).Replace("-", "").ToLowerInvariant() + "\"");
                    res.StatusCode = 200;
                    break;
                case "GET":
                case "HEAD":
                    if (!File.Exists(sPath)) { res.StatusCode = 404; return; }
                    // Every object is sent back as application/octet-stream and any Range header
                    // is ignored. S3, by contrast, returns the Content-Type stored with the object
                    // and honours ranges.
                    res.ContentType = "application/octet-stream";
                    res.AppendHeader("Content-Length", new FileInfo(sPath).Length.ToString());
                    if (req.HttpMethod.ToUpperInvariant() == "GET") res.BinaryWrite(File.ReadAllBytes(sPath));
                    break;
                case "DELETE":
                    if (File.Exists(sPath)) File.Delete(sPath);
                    res.StatusCode = 204;
                    break;
                default:
                    res.StatusCode = 405;
                    break;
            }
        }

        /// <summary>The data of an aws-chunked body: "size-hex[;...]\r\ndata\r\n" chunks up to size 0, then trailers.</summary>
        private static byte[] Unchunk(byte[] body)
        {
            var result = new MemoryStream();
            int i = 0;
            while (i < body.Length)
            {
                int eol = IndexOfCrLf(body, i);
                if (eol < 0) break;
                string sHeader = Encoding.ASCII.GetString(body, i, eol - i);
                int iSize = Convert.ToInt32(sHeader.Split(';')[0].Trim(), 16);
                i = eol + 2;
                if (iSize == 0) break;
                result.Write(body, i, iSize);
                i += iSize + 2;
            }
            return result.ToArray();
        }

        private static int IndexOfCrLf(byte[] data, int start)
        {
            for (int i = start; i < data.Length - 1; i++)
                if (data[i] == '\r' && data[i + 1] == '\n') return i;
            return -1;
        }
    }
}

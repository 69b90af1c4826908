// Stand-in for the media platform's caption web service (SOAP 1.1, namespace urn:CaptionsWebService), which
// 003's GPDataClient.CreateCaptions calls at https://{platform host}/sdk/captions.php (the endpoint
// CaptionsWebServicePort of the program's config, its address made from the platform host that the agency's
// settings name; this server when that host is this server):
//   POST /sdk/captions.php   LogCaptions(clipUID, captions[time, caption]) keeps the clip's captions -> how many
//   GET  /sdk/captions.php?clipUID=   the captions kept for the clip, as the same <captions> XML
// The captions are kept under the data folder, in captions/<clipUID>.xml, one file per clip.
using System;
using System.IO;
using System.Linq;
using System.Web;
using System.Xml.Linq;

namespace MinuteTraqServer
{
    public static class CaptionsService
    {
        private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        private static readonly XNamespace Ns = "urn:CaptionsWebService";

        /// <summary>Answers the request when it is one for the caption service.</summary>
        public static bool Handle(HttpContext context)
        {
            if (!context.Request.Path.Equals("/sdk/captions.php", StringComparison.OrdinalIgnoreCase)) return false;
            context.Response.ContentType = "text/xml; charset=utf-8";
            try
            {
                if (context.Request.HttpMethod == "GET")
                {
                    string sFile = CaptionsFile(context.Request.QueryString["clipUID"]);
                    if (!File.Exists(sFile)) { context.Response.StatusCode = 404; return true; }
                    context.Response.Write(File.ReadAllText(sFile));
                    return true;
                }
                XElement call = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First();
                if (call.Name.LocalName != "LogCaptions") throw new InvalidOperationException("The operation " + call.Name.LocalName + " is not supported.");
                string sClip = (string)call.Elements().FirstOrDefault(e => e.Name.LocalName == "clipUID");
                XElement list = call.Elements().FirstOrDefault(e => e.Name.LocalName == "captions");
                var captions = new XElement(Ns + "captions",
                    (list == null ? Enumerable.Empty<XElement>() : list.Elements()).Select(c => new XElement(Ns + "Caption",
                        new XElement(Ns + "time", (int)c.Elements().First(e => e.Name.LocalName == "time")),
                        new XElement(Ns + "caption", (string)c.Elements().FirstOrDefault(e => e.Name.LocalName == "caption") ?? ""))));
                string sPath = CaptionsFile(sClip);
                Directory.CreateDirectory(Path.GetDirectoryName(sPath));
                captions.Save(sPath);
                Reply(context, new XElement(Ns + "LogCaptionsResponse", new XElement(Ns + "return", captions.Elements().Count())));
            }
            catch (Exception ex)
            {
                context.Response.StatusCode = 500;
                Reply(context, new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"), new XElement("faultstring", ex.Message)));
            }
            return true;
        }

        private static void Reply(HttpContext context, XElement body)
        {
            context.Response.Write(new XDocument(new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                new XElement(Soap + "Body", body))).ToString());
        }

        private static string CaptionsFile(string clipUID)
        {
            if (string.IsNullOrEmpty(clipUID) || clipUID.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 || clipUID.StartsWith("."))
                throw new ArgumentException("The clip UID '" + clipUID + "' is not understood.");
            return Path.Combine(Store.DataFolder, "captions", clipUID + ".xml");
        }
    }
}

// Stand-in for Aspose.Network (License, Ftp.FtpClient): the members 020 calls (AsposeUtil.InitLicenses,
// StandardUtil.DeleteFTPMediaFile). The FTP client does its work through the framework's FtpWebRequest on the
// server the agency's settings name.
using System;
using System.Net;

namespace Aspose.Network
{
    public class License
    {
        public string LicenseName { get; private set; }
        /// <summary>
        /// This only records the name. Aspose loads the licence file and throws when the file is
        /// missing or invalid, but here nothing is read or checked.
        /// </summary>
        public void SetLicense(string licenseName) { LicenseName = licenseName; }
    }
}

namespace Aspose.Network.Ftp
{
    public class FtpClient
    {
        private readonly string server;
        private readonly NetworkCredential credential;
        private bool connected;

        public FtpClient(string server, string userName, string password)
        {
            this.server = server;
            credential = new NetworkCredential(userName, password);
        }

        /// <summary>Checks that the server answers the login (passive mode when asked).</summary>
        public void Connect(bool passive)
        {
            Passive = passive;
            using (var r = Send("/", WebRequestMethods.Ftp.PrintWorkingDirectory)) { }
            connected = true;
        }

        public bool Passive { get; private set; }

        public bool Exists(string remotePath)
        {
            try
            {
                using (var r = Send(remotePath, WebRequestMethods.Ftp.GetFileSize)) return true;
            }
            catch (WebException ex) when (ex.Response is FtpWebResponse fr && fr.StatusCode == FtpStatusCode.ActionNotTakenFileUnavailable)
            {
                return false;
            }
        }

        public void Delete(string remotePath)
        {
            using (var r = Send(remotePath, WebRequestMethods.Ftp.DeleteFile)) { }
        }

        public void Disconnect() { connected = false; }

        public bool IsConnected => connected;

        private FtpWebResponse Send(string path, string method)
        {
            var uri = new Uri("ftp://" + server.TrimEnd('/') + "/" + path.TrimStart('/'));
            var req = (FtpWebRequest)WebRequest.Create(uri);
            req.Method = method;
            req.Credentials = credential;
            req.UsePassive = Passive;
            return (FtpWebResponse)req.GetResponse();
        }
    }
}

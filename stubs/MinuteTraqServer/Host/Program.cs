// Stand-in for the MinuteTraq server: the host program. Listens on an address and port of this
// machine and answers HTTP and HTTPS on the same port (a connection that opens with a TLS
// handshake is served over TLS with the certificate given by --cert, a PKCS#12 file). It reads each
// request whole, hands it to the ASP.NET application domain (MinuteTraqServer.Hosting.AppHost)
// and writes the answer back. Usage:
//   mono MinuteTraqServer.Host.exe --address 127.0.0.1 --port 8002 --root <application folder> [--cert <file.pfx>]
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Authentication;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;
using System.Web.Hosting;
using MinuteTraqServer.Hosting;

namespace MinuteTraqServer.Host
{
    public static class Program
    {
        private static AppHost mHost;
        private static X509Certificate2 mCert;
        private static int mPort;

        public static int Main(string[] args)
        {
            string sAddress = "127.0.0.1", sRoot = Directory.GetCurrentDirectory(), sCert = null;
            mPort = 8002;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                switch (args[i])
                {
                    case "--address": sAddress = args[i + 1]; break;
                    case "--port": mPort = int.Parse(args[i + 1]); break;
                    case "--root": sRoot = Path.GetFullPath(args[i + 1]); break;
                    case "--cert": sCert = args[i + 1]; break;
                }
            }
            if (!string.IsNullOrEmpty(sCert) && File.Exists(sCert)) mCert = new X509Certificate2(sCert, "", X509KeyStorageFlags.Exportable);
            mHost = (AppHost)ApplicationHost.CreateApplicationHost(typeof(AppHost), "/", sRoot);
            var listener = new TcpListener(IPAddress.Parse(sAddress), mPort);
            listener.Start();
            Console.WriteLine("Listening on " + sAddress + ":" + mPort + (mCert != null ? " (http and https)" : " (http)") + " with root " + sRoot);
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => Serve(client)) { IsBackground = true }.Start();
            }
        }

        private static void Serve(TcpClient client)
        {
            try
            {
                using (client)
                {
                    client.NoDelay = true;
                    Stream stream = client.GetStream();
                    var peek = new byte[1];
                    int n = client.Client.Receive(peek, SocketFlags.Peek);
                    if (n == 0) return;
                    if (peek[0] == 0x16)
                    {
                        if (mCert == null) return;
                        var ssl = new SslStream(stream, false);
                        ssl.AuthenticateAsServer(mCert, false, SslProtocols.Tls | SslProtocols.Tls11 | SslProtocols.Tls12, false);
                        stream = ssl;
                    }
                    var remote = (IPEndPoint)client.Client.RemoteEndPoint;
                    var local = (IPEndPoint)client.Client.LocalEndPoint;
                    while (ServeOne(stream, remote, local)) { }
                }
            }
            catch (IOException) { }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex);
            }
        }

        private static string ReadLine(Stream s)
        {
            var b = new List<byte>();
            while (true)
            {
                int c = s.ReadByte();
                if (c < 0) return b.Count == 0 ? null : Encoding.ASCII.GetString(b.ToArray());
                if (c == '\n') break;
                if (c != '\r') b.Add((byte)c);
            }
            return Encoding.ASCII.GetString(b.ToArray());
        }

        /// <summary>Serves one request; false when the connection is to be closed.</summary>
        private static bool ServeOne(Stream s, IPEndPoint remote, IPEndPoint local)
        {
            string sLine = ReadLine(s);
            if (string.IsNullOrEmpty(sLine)) return false;
            string[] parts = sLine.Split(' ');
            if (parts.Length < 3) return false;
            var data = new RequestData
            {
                Verb = parts[0],
                HttpVersion = parts[2],
                RemoteAddress = remote.Address.ToString(),
                RemotePort = remote.Port,
                LocalAddress = local.Address.ToString(),
                LocalPort = mPort,
            };
            string sTarget = parts[1];
            int iQ = sTarget.IndexOf('?');
            data.Path = Uri.UnescapeDataString(iQ < 0 ? sTarget : sTarget.Substring(0, iQ));
            data.Query = iQ < 0 ? "" : sTarget.Substring(iQ + 1);
            string sHeader;
            while (!string.IsNullOrEmpty(sHeader = ReadLine(s)))
            {
                int iColon = sHeader.IndexOf(':');
                if (iColon > 0) data.Headers.Add(new KeyValuePair<string, string>(sHeader.Substring(0, iColon).Trim(), sHeader.Substring(iColon + 1).Trim()));
            }
            string sLength = Header(data, "Content-Length");
            string sExpect = Header(data, "Expect");
            if (sExpect != null && sExpect.Equals("100-continue", StringComparison.OrdinalIgnoreCase))
            {
                byte[] cont = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue\r\n\r\n");
                s.Write(cont, 0, cont.Length);
                s.Flush();
            }
            if (!string.IsNullOrEmpty(sLength))
            {
                int iLength = int.Parse(sLength, CultureInfo.InvariantCulture);
                var body = new byte[iLength];
                int iRead = 0;
                while (iRead < iLength)
                {
                    int k = s.Read(body, iRead, iLength - iRead);
                    if (k <= 0) return false;
                    iRead += k;
                }
                data.Body = body;
            }
            else if (string.Equals(Header(data, "Transfer-Encoding"), "chunked", StringComparison.OrdinalIgnoreCase))
            {
                data.Body = ReadChunked(s);
            }

            ResponseData r = mHost.Process(data);
            string sConnection = Header(data, "Connection");
            bool fKeepAlive = data.HttpVersion == "HTTP/1.1" ? !string.Equals(sConnection, "close", StringComparison.OrdinalIgnoreCase)
                                                             : string.Equals(sConnection, "keep-alive", StringComparison.OrdinalIgnoreCase);
            var head = new StringBuilder();
            head.Append("HTTP/1.1 ").Append(r.Status).Append(' ').Append(string.IsNullOrEmpty(r.StatusText) ? "OK" : r.StatusText).Append("\r\n");
            foreach (var h in r.Headers)
            {
                if (h.Key.Equals("Content-Length", StringComparison.OrdinalIgnoreCase) || h.Key.Equals("Transfer-Encoding", StringComparison.OrdinalIgnoreCase) ||
                    h.Key.Equals("Connection", StringComparison.OrdinalIgnoreCase)) continue;
                head.Append(h.Key).Append(": ").Append(h.Value).Append("\r\n");
            }
            head.Append("Content-Length: ").Append(r.Body.Length).Append("\r\n");
            head.Append("Connection: ").Append(fKeepAlive ? "keep-alive" : "close").Append("\r\n\r\n");
            byte[] bytes = Encoding.ASCII.GetBytes(head.ToString());
            s.Write(bytes, 0, bytes.Length);
            if (!data.Verb.Equals("HEAD", StringComparison.OrdinalIgnoreCase)) s.Write(r.Body, 0, r.Body.Length);
            s.Flush();
            return fKeepAlive;
        }

        private static byte[] ReadChunked(Stream s)
        {
            var body = new MemoryStream();
            while (true)
            {
                string sSize = ReadLine(s);
                if (sSize == null) break;
                int iSize = int.Parse(sSize.Split(';')[0].Trim(), NumberStyles.HexNumber, CultureInfo.InvariantCulture);
                if (iSize == 0)
                {
                    while (!string.IsNullOrEmpty(ReadLine(s))) { }
                    break;
                }
                var chunk = new byte[iSize];
                int iRead = 0;
                while (iRead < iSize)
                {
                    int k = s.Read(chunk, iRead, iSize - iRead);
                    if (k <= 0) throw new IOException("connection closed in a chunk");
                    iRead += k;
                }
                body.Write(chunk, 0, iSize);
                ReadLine(s);
            }
            return body.ToArray();
        }

        private static string Header(RequestData data, string name)
        {
            foreach (var h in data.Headers)
                if (string.Equals(h.Key, name, StringComparison.OrdinalIgnoreCase)) return h.Value;
            return null;
        }
    }
}

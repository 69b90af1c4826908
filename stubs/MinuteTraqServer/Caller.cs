// Stand-in for the MinuteTraq server: who is calling. Reads the Authorization header the client
// sends ("<Basic|Web|Service|Unknown>:<login@agency>:<password>:<connection id hex>:<source address>:
// MinuteTraq:<version>:<.NET info>", ":" inside a field written "|~|"), checks the login against
// the agency's UserAccount rows, and finds the caller's UserConnection row.
using System;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Web;
using System.Web.Services.Protocols;
using System.Xml;

namespace MinuteTraqServer
{
    public class Caller
    {
        public Store Store;
        public DataRow User;
        public DataRow Connection;
        public byte UserTypeID;
        public string Login;
        public string SourceAddress;
        public long RequestedConnectionID;

        public int UserID { get { return Convert.ToInt32(User["UserID"]); } }

        /// <summary>
        /// A password matches the stored one as it is, or as the client's hash of it (MD5, upper-case hex
        /// of its ASCII bytes): the client sends the password itself with each request and hashes of the
        /// old and new ones to UserAccountSetPassword, which stores the new hash.
        /// </summary>
        public static bool PasswordMatches(string stored, string given)
        {
            stored = stored ?? ""; given = given ?? "";
            return string.Equals(stored, given, StringComparison.Ordinal)
                || string.Equals(stored, HashMD5BinHex(given), StringComparison.OrdinalIgnoreCase)
                || string.Equals(HashMD5BinHex(stored), given, StringComparison.OrdinalIgnoreCase);
        }

        static string HashMD5BinHex(string text)
        {
            using (var md5 = System.Security.Cryptography.MD5.Create())
                return string.Concat(md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(text)).Select(b => b.ToString("X2")));
        }

        public static string[] SplitHeader(string header)
        {
            return (header ?? "").Split(':').Select(x => x.Replace("|~|", ":")).ToArray();
        }

        /// <summary>Checks the caller's credentials; throws a SOAP fault when they are missing or wrong.</summary>
        public static Caller Authenticate(HttpContext context)
        {
            string[] f = SplitHeader(context.Request.Headers["Authorization"]);
            if (f.Length < 4) throw Fault("The request carries no MinuteTraq credentials.", true);
            var s = new Caller();
            switch (f[0])
            {
                case "Basic": s.UserTypeID = (byte)LM.Auth.Models.UserType.Basic; break;
                case "Web": s.UserTypeID = (byte)LM.Auth.Models.UserType.Web; break;
                case "Service": s.UserTypeID = (byte)LM.Auth.Models.UserType.Service; break;
                // the boardroom kiosk's system accounts (EBSync), which the client's header names "Unknown"
                case "Unknown": s.UserTypeID = (byte)LM.Auth.Models.UserType.EBSync; break;
                default: throw Fault("Unknown account type '" + f[0] + "'.", true);
            }
            int iAt = f[1].LastIndexOf('@');
            if (iAt <= 0) throw Fault("The login must be written login@agency.", true);
            s.Login = f[1].Substring(0, iAt);
            string sAgency = f[1].Substring(iAt + 1);
            string sPassword = f[2];
            long iConn;
            long.TryParse(f[3], NumberStyles.HexNumber, CultureInfo.InvariantCulture, out iConn);
            s.RequestedConnectionID = iConn;
            s.SourceAddress = f.Length > 4 ? f[4] : "";

            s.Store = Store.Open(sAgency);
            if (s.Store == null) throw Fault("The agency '" + sAgency + "' does not exist on this server.", true);
            lock (s.Store.Lock)
            {
                var users = s.Store.Rows("UserAccount", "UserTypeID", s.UserTypeID, "UserLogin", s.Login).ToList();
                if (users.Count != 1) throw Fault("Invalid login or password.", true);
                DataRow u = users[0];
                if (!PasswordMatches((string)u["Password"], sPassword))
                {
                    u["FailedLogins"] = Convert.ToInt32(u["FailedLogins"]) + 1;
                    s.Store.Save();
                    throw Fault("Invalid login or password.", true);
                }
                if ((bool)u["Inactive"] || (u["Disabled"] != DBNull.Value && (bool)u["Disabled"]))
                    throw Fault("The account '" + s.Login + "' is disabled.", true);
                if (u["Expires"] != DBNull.Value && (DateTime)u["Expires"] < DateTime.Now)
                    throw Fault("The account '" + s.Login + "' has expired.", true);
                s.User = u;
                if (iConn != 0)
                {
                    DataRow c = s.Store.Table("UserConnection").Rows.Find(iConn);
                    if (c != null && c["UserID"] != DBNull.Value && Convert.ToInt32(c["UserID"]) == s.UserID &&
                        Convert.ToByte(c["UserConnectionStatusID"]) == Seed.ConnectionOpen)
                    {
                        s.Connection = c;
                        c["LastActivity"] = DateTime.Now;
                    }
                }
            }
            return s;
        }

        /// <summary>Opens a new connection for the user (Connect).</summary>
        public void Open(HttpContext context)
        {
            lock (Store.Lock)
            {
                if (Convert.ToInt32(User["FailedLogins"]) != 0) User["FailedLogins"] = 0;
                Connection = Store.AddRow("UserConnection", r =>
                {
                    r["UserID"] = User["UserID"];
                    r["UserConnectionStatusID"] = Seed.ConnectionOpen;
                    r["IPAddress"] = context.Request.UserHostAddress;
                    r["SourceAddress"] = SourceAddress;
                    r["Created"] = DateTime.Now;
                    r["LastActivity"] = DateTime.Now;
                    r["UserAgentID"] = UserAgentId(context.Request.Headers["MinuteTraqVersion"] ?? context.Request.UserAgent);
                });
                Store.Save();
            }
        }

        private int UserAgentId(string agent)
        {
            if (string.IsNullOrEmpty(agent)) return 0;
            DataRow r = Store.Rows("UserAgent", "UserAgent", agent).FirstOrDefault() ??
                        Store.AddRow("UserAgent", n => n["UserAgent"] = agent);
            return Convert.ToInt32(r["UserAgentID"]);
        }

        /// <summary>Closes the caller's connection (Disconnect).</summary>
        public void Close()
        {
            if (Connection == null) return;
            lock (Store.Lock)
            {
                Connection["UserConnectionStatusID"] = Seed.ConnectionClosed;
                Connection["Closed"] = DateTime.Now;
                Store.Save();
            }
        }

        public long ConnectionID { get { return Connection == null ? 0 : Convert.ToInt64(Connection["UserConnectionID"]); } }

        public void RequireConnection()
        {
            if (Connection == null) throw Fault("Not connected: call Connect first.", true);
        }

        public static SoapException Fault(string message, bool client)
        {
            return new SoapException(message, client ? SoapException.ClientFaultCode : SoapException.ServerFaultCode);
        }
    }
}

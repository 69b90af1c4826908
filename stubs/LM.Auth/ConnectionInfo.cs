// Stand-in for LM.Auth (third-party, not served by any registry): LM.Auth.Models.ConnectionInfo,
// the session a client holds with the MinuteTraq server (server, agency, login, timeouts, the
// connection id the server hands back). Written from the callers in 019, 017, 020, 022 and 007.
using System;

namespace LM.Auth.Models
{
    public class ConnectionInfo
    {
        /// <summary>Host (and port) of the server, e.g. "localhost:8002".</summary>
        public string ConnectServer { get; set; }

        /// <summary>True for https, false for http.</summary>
        public bool Secure { get; set; }

        public string ConnectAgency { get; set; }
        public string ConnectUserLogin { get; set; }

        /// <summary>Display name of the user the session is for (the kiosk names itself here).</summary>
        public string UserName { get; set; }
        public string ConnectPassword { get; set; }
        public UserType ConnectUserType { get; set; }

        /// <summary>UserID of the account once connected; 0 when not connected.</summary>
        public long ConnectUserID { get; set; }

        /// <summary>Id the server gives the session (read from its ConnectionID header); 0 when none.</summary>
        public long ConnectionID { get; set; }

        /// <summary>Request timeout in milliseconds.</summary>
        public int Timeout { get; set; }

        /// <summary>Address of the client, as sent to the server.</summary>
        public string SourceAddress { get; set; }

        public UserAgent UserAgent { get; set; } = UserAgent.ForCurrentProcess();

        /// <summary>
        /// Value of the Authorization header for the REST calls, in the same colon form the SOAP
        /// client sends: "&lt;Type&gt;:&lt;login@agency&gt;:&lt;password&gt;:&lt;ConnectionID hex&gt;:&lt;SourceAddress&gt;",
        /// each field with ":" written as "|~|". Throws ArgumentNullException while no login or
        /// agency is set (callers then send no header).
        /// </summary>
        public string AuthorizationHeader
        {
            get
            {
                if (ConnectUserLogin == null) throw new ArgumentNullException(nameof(ConnectUserLogin));
                if (ConnectAgency == null) throw new ArgumentNullException(nameof(ConnectAgency));

                string sType;
                switch (ConnectUserType)
                {
                    case UserType.Basic: sType = "Basic"; break;
                    case UserType.Web: sType = "Web"; break;
                    case UserType.Service: sType = "Service"; break;
                    default: sType = "Unknown"; break;
                }
                return sType + ":" + Escape(ConnectUserLogin + "@" + ConnectAgency) + ":" +
                       Escape(ConnectPassword) + ":" +
                       Escape(ConnectionID.ToString("X")) + ":" +
                       Escape(SourceAddress);
            }
        }

        private static string Escape(string sValue)
        {
            return (sValue ?? string.Empty).Replace(":", "|~|");
        }
    }
}

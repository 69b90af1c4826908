// Stand-in for LM.Auth (third-party, not served by any registry): LM.Auth.Models.UserAgent, the
// client program as the server sees it (the User-Agent text). Written from the callers in 019 and 022.
using System;
using System.Reflection;

namespace LM.Auth.Models
{
    public class UserAgent
    {
        public string UserAgentString { get; set; }

        /// <summary>
        /// True for iPad and iPhone clients, which play the HLS (HTML5) form of a stream instead
        /// of the Smooth Streaming manifest.
        /// </summary>
        public bool ShouldUseHtml5Video
        {
            get
            {
                string s = UserAgentString ?? string.Empty;
                return s.IndexOf("iPad", StringComparison.OrdinalIgnoreCase) >= 0 ||
                       s.IndexOf("iPhone", StringComparison.OrdinalIgnoreCase) >= 0;
            }
        }

        /// <summary>"&lt;program&gt;/&lt;version&gt;" of the running program.</summary>
        internal static UserAgent ForCurrentProcess()
        {
            AssemblyName oName = (Assembly.GetEntryAssembly() ?? typeof(UserAgent).Assembly).GetName();
            return new UserAgent { UserAgentString = oName.Name + "/" + oName.Version };
        }
    }
}

// Stand-in for LM.Auth (third-party, not served by any registry): LM.Auth.MinuteTraqService, which
// holds the connection the service-side calls use. Written from the caller in 020 (test set-up).
using LM.Auth.Models;

namespace LM.Auth
{
    public static class MinuteTraqService
    {
        private static readonly object mLock = new object();
        private static ConnectionInfo mConnectionInfo;

        /// <summary>The connection given to InstanceInit; Nothing before.</summary>
        internal static ConnectionInfo ConnectionInfo
        {
            get { lock (mLock) { return mConnectionInfo; } }
        }

        /// <summary>Sets the connection of the service instance; a later call replaces it.</summary>
        public static void InstanceInit(ConnectionInfo connectionInfo)
        {
            lock (mLock) { mConnectionInfo = connectionInfo; }
        }
    }
}

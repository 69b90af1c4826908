using System;

namespace TallerioPlatformClient
{
    /// <summary>
    /// Controls one running meeting (platform event) on the platform's REST API.
    /// </summary>
    public class GPMeetingServiceClient : IDisposable
    {
        private readonly string _host;
        private readonly string _eventUID;
        private GPDataServiceClient _api;

        public GPMeetingServiceClient(string host, string key, string keyType, string eventUID)
        {
            _host = host;
            _eventUID = eventUID;
            _api = GPDataServiceClient.ConnectMemaAPI(host, key, keyType);
        }

        /// <summary>Stops the meeting and returns the archive URL of its recording.</summary>
        public string StopMeeting()
        {
            if (_api == null) throw new ObjectDisposedException(GetType().Name);
            return _api.StopMeeting(_host, _eventUID);
        }

        public void Dispose()
        {
            _api = null;
        }
    }
}

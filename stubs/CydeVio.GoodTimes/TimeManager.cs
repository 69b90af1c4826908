// Stand-in for CydeVio.GoodTimes (TimeManager): keeps a reading from the configured time servers
// fresh in the background. Written from the callers in 013 TimeSync. The servers come from the
// environment variable GOODTIMES_SERVERS or else the app setting "GoodTimes.Servers" (a list
// separated by ',' or ';'), each either ntp://host[:port] (SNTP, port 123 by default) or an
// http(s):// URL whose Date header is read. With no servers set there is no server time.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace CydeVio.GoodTimes
{
    public class TimeManager
    {
        private const int RequestTimeoutMs = 5000;
        private static readonly DateTime NtpEpoch = new DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc);

        private readonly TimeSpan mRefreshInterval;
        private readonly TimeSpan mRetryInterval;
        private readonly string[] mServers;
        private readonly Timer mTimer;
        private readonly object mLock = new object();
        private TimeResult mLastResult;
        private DateTime mLastSyncUtc;
        private string mLastError;

        public static IEnumerable<string> DefaultTimeServers
        {
            get
            {
                string setting = Environment.GetEnvironmentVariable("GOODTIMES_SERVERS");
                if (String.IsNullOrEmpty(setting))
                    setting = ConfigurationManager.AppSettings["GoodTimes.Servers"];
                return (setting ?? String.Empty)
                    .Split(new[] { ',', ';' }, StringSplitOptions.RemoveEmptyEntries)
                    .Select(s => s.Trim())
                    .Where(s => s.Length > 0)
                    .ToArray();
            }
        }

        /// <summary>
        /// Starts asking the servers at once (in order, the first answer wins), again after
        /// refreshInterval once one answered, or after retryInterval when none did.
        /// </summary>
        public static TimeManager FromNistURLS(TimeSpan refreshInterval, TimeSpan retryInterval, IEnumerable<string> servers)
        {
            return new TimeManager(refreshInterval, retryInterval, servers);
        }

        private TimeManager(TimeSpan refreshInterval, TimeSpan retryInterval, IEnumerable<string> servers)
        {
            mRefreshInterval = refreshInterval;
            mRetryInterval = retryInterval;
            mServers = (servers ?? Enumerable.Empty<string>()).ToArray();
            if (mServers.Length == 0)
            {
                mLastError = "no time servers configured";
            }
            else
            {
                mLastError = "no server asked yet";
                mTimer = new Timer(Refresh, null, Timeout.InfiniteTimeSpan, Timeout.InfiniteTimeSpan);
                mTimer.Change(TimeSpan.Zero, Timeout.InfiniteTimeSpan);
            }
        }

        /// <summary>The latest server reading, or null while no server has answered.</summary>
        public TimeResult TryGetTime()
        {
            lock (mLock)
            {
                return mLastResult;
            }
        }

        public string GetDiagnosticString()
        {
            lock (mLock)
            {
                if (mLastResult == null)
                    return "No server time (" + mLastError + ")";
                return String.Format(CultureInfo.InvariantCulture, "Server time from {0}, offset {1:+0.000;-0.000} s, synced {2:HH:mm:ss} UTC{3}",
                    mLastResult.Source, mLastResult.GetSecondsOffsetFromSystemTime(), mLastSyncUtc,
                    mLastError == null ? String.Empty : " (last try failed: " + mLastError + ")");
            }
        }

        private void Refresh(object state)
        {
            var errors = new List<string>();
            TimeResult result = null;
            foreach (string server in mServers)
            {
                try
                {
                    result = Query(server);
                    break;
                }
                catch (Exception ex)
                {
                    errors.Add(server + ": " + ex.Message);
                }
            }

            lock (mLock)
            {
                if (result != null)
                {
                    mLastResult = result;
                    mLastSyncUtc = DateTime.UtcNow;
                    mLastError = null;
                }
                else
                {
                    mLastError = String.Join("; ", errors);
                }
            }
            mTimer.Change(result != null ? mRefreshInterval : mRetryInterval, Timeout.InfiniteTimeSpan);
        }

        private static TimeResult Query(string server)
        {
            var uri = new Uri(server);
            if (uri.Scheme == Uri.UriSchemeHttp || uri.Scheme == Uri.UriSchemeHttps)
                return QueryHttp(uri, server);
            if (uri.Scheme == "ntp" || uri.Scheme == "sntp")
                return QuerySntp(uri.Host, uri.Port > 0 ? uri.Port : 123, server);
            throw new NotSupportedException("unknown scheme " + uri.Scheme);
        }

        private static TimeResult QueryHttp(Uri uri, string source)
        {
            var request = (HttpWebRequest)WebRequest.Create(uri);
            request.Method = "HEAD";
            request.Timeout = RequestTimeoutMs;
            HttpWebResponse response;
            try
            {
                response = (HttpWebResponse)request.GetResponse();
            }
            catch (WebException ex) when (ex.Response != null)
            {
                // An error page still carries the server's Date header.
                response = (HttpWebResponse)ex.Response;
            }
            using (response)
            {
                DateTime received = DateTime.UtcNow;
                string date = response.Headers[HttpResponseHeader.Date];
                if (String.IsNullOrEmpty(date))
                    throw new InvalidOperationException("no Date header");
                DateTime serverUtc = DateTime.ParseExact(date, "r", CultureInfo.InvariantCulture,
                    DateTimeStyles.AdjustToUniversal | DateTimeStyles.AssumeUniversal);
                // The header is cut to whole seconds: take the middle of that second.
                return new TimeResult(serverUtc.AddMilliseconds(500), received, source);
            }
        }

        private static TimeResult QuerySntp(string host, int port, string source)
        {
            var request = new byte[48];
            request[0] = 0x1B; // version 3, mode 3 (client)
            using (var udp = new UdpClient())
            {
                udp.Client.ReceiveTimeout = RequestTimeoutMs;
                udp.Connect(host, port);
                DateTime sent = DateTime.UtcNow;
                udp.Send(request, request.Length);
                IPEndPoint from = null;
                byte[] reply = udp.Receive(ref from);
                DateTime received = DateTime.UtcNow;
                if (reply.Length < 48 || (reply[0] & 0x07) != 4)
                    throw new InvalidOperationException("not an SNTP server reply");
                DateTime serverReceived = ReadNtpTime(reply, 32);
                DateTime serverSent = ReadNtpTime(reply, 40);
                TimeSpan offset = TimeSpan.FromTicks(((serverReceived - sent) + (serverSent - received)).Ticks / 2);
                return new TimeResult(received + offset, received, source);
            }
        }

        private static DateTime ReadNtpTime(byte[] packet, int index)
        {
            ulong seconds = (ulong)packet[index] << 24 | (ulong)packet[index + 1] << 16 | (ulong)packet[index + 2] << 8 | packet[index + 3];
            ulong fraction = (ulong)packet[index + 4] << 24 | (ulong)packet[index + 5] << 16 | (ulong)packet[index + 6] << 8 | packet[index + 7];
            return NtpEpoch.AddTicks((long)seconds * TimeSpan.TicksPerSecond + (long)(fraction * TimeSpan.TicksPerSecond >> 32));
        }
    }
}

/*
 * Tests the static TimeSyncManager against a local SNTP server running on a background thread,
 * whose clock is set an hour ahead of this machine. Each server-backed test passes the server's
 * address through the GOODTIMES_SERVERS environment variable before calling Initialize. The tests
 * then poll for up to ten seconds, because the server time is not expected to be there when
 * Initialize returns. SetUp clears the manager's private static instance by reflection, and
 * TearDown clears the variable and stops the server, so no test sees another test's state.
 */
using System;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using NUnit.Framework;

namespace TimeSync.Tests
{
    [TestFixture]
    public class TimeSyncManagerTests
    {
        /// <summary>
        /// An hour is far beyond the one-second tolerances, so server time can never pass for the
        /// system clock.
        /// </summary>
        private static readonly TimeSpan ServerAhead = TimeSpan.FromHours(1);
        private UdpClient mServer;
        private Thread mServerThread;

        [SetUp]
        public void SetUp()
        {
            // Each test starts as before TimeSyncManager.Initialize.
            typeof(TimeSyncManager).GetField("mTimeManager", BindingFlags.NonPublic | BindingFlags.Static).SetValue(null, null);
        }

        [TearDown]
        public void TearDown()
        {
            // Cleared so a later test does not pick up this test's server.
            Environment.SetEnvironmentVariable("GOODTIMES_SERVERS", null);
            // Null in tests that never started a server.
            if (mServer != null)
            {
                // Closing the socket makes the blocked Receive throw, which the server thread
                // catches before it exits. The Join waits at most two seconds for that.
                mServer.Close();
                mServerThread.Join(2000);
                mServer = null;
            }
        }

        [Test]
        public void ServerTime_IsUsedOnceTheServerAnswers()
        {
            StartSntpServer();
            TimeSyncManager.Initialize();
            WaitForServerTime();

            // One second of tolerance allows for network and scheduling delay.
            Assert.AreEqual(ServerAhead.TotalSeconds, TimeSyncManager.GetOffset().TotalSeconds, 1.0);
            Assert.That(TimeSyncManager.GetCurrentUTCTime(), Is.EqualTo(DateTime.UtcNow + ServerAhead).Within(TimeSpan.FromSeconds(1)));
            Assert.That(TimeSyncManager.GetCurrentLocalTime(), Is.EqualTo((DateTime.UtcNow + ServerAhead).ToLocalTime()).Within(TimeSpan.FromSeconds(1)));
        }

        [Test]
        public void DiagnosticString_EndsWithServerLocalTime()
        {
            StartSntpServer();
            TimeSyncManager.Initialize();
            WaitForServerTime();

            // Times taken before and after the call bracket it, so the check still passes if the
            // second changes during the call; "hh:mm:ss tt" is 12-hour time with AM or PM.
            DateTime before = (DateTime.UtcNow + ServerAhead).ToLocalTime();
            string text = TimeSyncManager.GetDiagnosticString();
            DateTime after = (DateTime.UtcNow + ServerAhead).ToLocalTime();

            StringAssert.StartsWith("Server time from ntp://127.0.0.1", text);
            Assert.That(text.EndsWith(" " + before.ToString("hh:mm:ss tt")) || text.EndsWith(" " + after.ToString("hh:mm:ss tt")), text);
        }

        [Test]
        public void SystemClock_WhenNoServerAnswers()
        {
            // Nothing listens on this port.
            var probe = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0));
            int port = ((IPEndPoint)probe.Client.LocalEndPoint).Port;
            probe.Close();
            Environment.SetEnvironmentVariable("GOODTIMES_SERVERS", "ntp://127.0.0.1:" + port);

            TimeSyncManager.Initialize();
            DateTime deadline = DateTime.UtcNow.AddSeconds(10);
            // The wait ends once the diagnostic text no longer says "no server asked yet", or
            // after ten seconds.
            while (TimeSyncManager.TimeManager.GetDiagnosticString().Contains("no server asked yet") && DateTime.UtcNow < deadline)
                Thread.Sleep(50);

            StringAssert.Contains("127.0.0.1:" + port, TimeSyncManager.TimeManager.GetDiagnosticString());
            // With no reply, no server time is held, and the offset and current time fall back to
            // the system clock.
            Assert.IsNull(TimeSyncManager.TimeManager.TryGetTime());
            Assert.AreEqual(0.0, TimeSyncManager.GetOffset().TotalSeconds, 0.5);
            Assert.That(TimeSyncManager.GetCurrentUTCTime(), Is.EqualTo(DateTime.UtcNow).Within(TimeSpan.FromSeconds(1)));
        }

        [Test]
        public void SystemClock_BeforeInitialize()
        {
            Assert.AreEqual(0.0, TimeSyncManager.GetOffset().TotalSeconds, 0.5);
            Assert.That(TimeSyncManager.GetCurrentLocalTime(), Is.EqualTo(DateTime.Now).Within(TimeSpan.FromSeconds(1)));
            // Before Initialize, the offset and time calls still work, but the diagnostic string
            // throws.
            Assert.Throws<NullReferenceException>(() => TimeSyncManager.GetDiagnosticString());
        }

        private static void WaitForServerTime()
        {
            DateTime deadline = DateTime.UtcNow.AddSeconds(10);
            // Checks every 50 ms until a time arrives or ten seconds pass.
            while (TimeSyncManager.TimeManager.TryGetTime() == null && DateTime.UtcNow < deadline)
                Thread.Sleep(50);
            // On failure, the message shows the manager's diagnostic text.
            Assert.IsNotNull(TimeSyncManager.TimeManager.TryGetTime(), TimeSyncManager.TimeManager.GetDiagnosticString());
        }

        /// <summary>A minimal SNTP server on 127.0.0.1 whose clock runs ServerAhead of this machine's.</summary>
        private void StartSntpServer()
        {
            mServer = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0));
            int port = ((IPEndPoint)mServer.Client.LocalEndPoint).Port;
            // A local copy, so the thread keeps its own socket even after TearDown sets mServer to
            // null.
            UdpClient server = mServer;
            mServerThread = new Thread(() =>
            {
                try
                {
                    while (true)
                    {
                        IPEndPoint client = null;
                        // The request's contents are ignored; only the sender's endpoint is kept
                        // for the reply.
                        server.Receive(ref client);
                        // 48 bytes is the SNTP packet size.
                        var reply = new byte[48];
                        reply[0] = 0x1C; // version 3, mode 4 (server)
                        reply[1] = 1;
                        DateTime now = DateTime.UtcNow + ServerAhead;
                        // Offsets 32 and 40 are the SNTP receive and transmit timestamps, and both
                        // carry the same shifted time.
                        WriteNtpTime(reply, 32, now);
                        WriteNtpTime(reply, 40, now);
                        server.Send(reply, reply.Length, client);
                    }
                }
                catch (SocketException) { }
                catch (ObjectDisposedException) { }
            }) { IsBackground = true };
            mServerThread.Start();
            Environment.SetEnvironmentVariable("GOODTIMES_SERVERS", "ntp://127.0.0.1:" + port);
        }

        private static void WriteNtpTime(byte[] packet, int index, DateTime utc)
        {
            // NTP counts time from 1900-01-01 UTC.
            long ticks = (utc - new DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).Ticks;
            ulong seconds = (ulong)(ticks / TimeSpan.TicksPerSecond);
            // Scales the part of a second below one to a 32-bit binary fraction: half a second is
            // 5,000,000 ticks, and 5,000,000 × 2^32 / 10,000,000 = 2^31 = 0x80000000.
            ulong fraction = (ulong)(ticks % TimeSpan.TicksPerSecond) * 0x100000000UL / TimeSpan.TicksPerSecond;
            for (int i = 0; i < 4; i++)
            {
                // Writes each value big-endian, most significant byte first. Only the low 32 bits
                // of each value are stored.
                packet[index + i] = (byte)(seconds >> (24 - 8 * i));
                packet[index + 4 + i] = (byte)(fraction >> (24 - 8 * i));
            }
        }
    }
}

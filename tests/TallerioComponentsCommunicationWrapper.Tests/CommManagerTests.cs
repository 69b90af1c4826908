/*
 * Tests CommManager's lifecycle with no reachable server and against MeetingServer.exe run under
 * mono as a child process with an agenda file and a site ID. The reconnect test gathers the
 * manager's events in a BlockingCollection and waits for each one in turn as the server is stopped
 * and started again.
 */
using System;
using System.Collections.Concurrent;
using System.Diagnostics;
using System.IO;
using System.Threading;
using NUnit.Framework;

namespace Tallerio.Components.CommunicationWrapper.Tests
{
    // The meeting server's client from its endpoint configuration (App.config): with no server to reach, and against
    // the meeting server's stand-in (stubs/MeetingServer, run as the README runs it) stopped and started again.
    [TestFixture]
    public class CommManagerTests
    {
        [Test]
        public void Dispose_EndsTheClientAfterItsHeartbeatTriedTheServer()
        {
            var manager = new CommManager("127.0.0.1");
            // The pause gives the heartbeat time to try the unreachable server before Dispose
            // runs.
            Thread.Sleep(300);

            Assert.DoesNotThrow(manager.Dispose);
            Assert.IsNull(manager.GetMeetingManagerEndpoint());
        }

        [Test]
        public void Heartbeat_ConnectsAgainOnceTheStoppedServerIsBack()
        {
            string agenda = Path.GetTempFileName();
            File.WriteAllText(agenda, "<Agenda />");
            var events = new BlockingCollection<object>();
            // A timeout yields a message string instead of blocking, so a missing event fails the
            // assertion and shows why.
            Func<object> next = () => { object item; return events.TryTake(out item, TimeSpan.FromSeconds(30)) ? item : "nothing within 30 s"; };
            Process server = StartServer(agenda);
            var manager = new CommManager("127.0.0.1");
            try
            {
                // Events are added as they arrive and taken in order by next().
                manager.EventManagerEvent += (s, e) => events.Add(e.Item);
                Assert.AreEqual("Connected", next());

                StopServer(server);
                // the heartbeat's call times out (App.config: sendTimeout), as Mono's client does not see the session end
                Assert.AreEqual("Disconnected", next());
                server = StartServer(agenda);

                Assert.AreEqual("Connected", next(), "The heartbeat connects to the server that is back.");
                // The site ID is the one passed to the server on its command line.
                Assert.AreEqual("SITE-42", manager.MeetingManagerChannel.GetSiteID());
            }
            finally
            {
                manager.Dispose();
                StopServer(server);
                File.Delete(agenda);
            }
        }

        private static Process StartServer(string agenda)
        {
            string exe = Path.Combine(TestContext.CurrentContext.TestDirectory, "MeetingServer.exe");
            // Input and output are redirected: input to stop the server, output to wait for its
            // ready line.
            Process server = Process.Start(new ProcessStartInfo("mono", "\"" + exe + "\" \"" + agenda + "\" SITE-42")
            { UseShellExecute = false, RedirectStandardInput = true, RedirectStandardOutput = true });
            // The first output line blocks until the server reports it is listening, so the test
            // goes on only once the server is ready.
            StringAssert.StartsWith("MeetingServer listening", server.StandardOutput.ReadLine());
            return server;
        }

        // Enter stops the server
        private static void StopServer(Process server)
        {
            // An exited server is skipped. Otherwise the server gets 10 s to stop after Enter and
            // is then killed, and the last wait makes sure it is gone.
            if (server.HasExited) return;
            server.StandardInput.WriteLine();
            if (!server.WaitForExit(10000)) server.Kill();
            server.WaitForExit();
        }
    }
}

/*
 * Tests that Log.LogMessage reaches a configured listener and hides a listener's failure, and that
 * ProxyFactory.CreateProxy reports a bad host name. FailingListener is the listener whose data
 * traces throw.
 */
using System;
using System.Diagnostics;
using System.IO;
using NUnit.Framework;

namespace Tallerio.Tests
{
    // The listeners come from App.config: "Audit" goes to the DebugTraceListener, "Error" to a
    // listener that throws.
    [TestFixture]
    public class LogTests
    {
        [Test]
        public void LogMessage_ReachesTheDebugListener()
        {
            var console = Console.Out;
            var output = new StringWriter();
            // The listener's output is caught through Console.Out, which finally restores so later
            // tests do not write into this StringWriter.
            Console.SetOut(output);
            try
            {
                Log.LogMessage("Audit", "meeting opened");
            }
            finally
            {
                Console.SetOut(console);
            }

            StringAssert.Contains("meeting opened", output.ToString());
        }

        [Test]
        public void LogMessage_SwallowsListenerFailures()
        {
            Assert.DoesNotThrow(() => Log.LogMessage("Error", "lost"));
        }
    }

    [TestFixture]
    public class ProxyFactoryTests
    {
        [Test]
        public void CreateProxy_ReportsABadServerNameAndKeepsTheDefaultProxy()
        {
            // CreateProxy writes its message into this by ref.
            string error = string.Empty;

            var proxy = Tallerio.Components.ProxyFactory.ProxyFactory.CreateProxy(
                true, "bad host name", 8080, false, false, null, null, ref error);

            StringAssert.Contains("bad host name", error);
            // On a bad host name the returned proxy is the same default proxy instance.
            Assert.AreSame(System.Net.WebRequest.DefaultWebProxy, proxy);
        }
    }

    public class FailingListener : TraceListener
    {
        /// <summary>
        /// Only data traces throw; Write and WriteLine do nothing.
        /// </summary>
        public override void TraceData(TraceEventCache eventCache, string source, TraceEventType eventType, int id, object data)
        {
            throw new InvalidOperationException("listener down");
        }

        public override void Write(string message) { }
        public override void WriteLine(string message) { }
    }
}

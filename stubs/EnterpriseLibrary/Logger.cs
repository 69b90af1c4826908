// Stand-in for Enterprise Library logging (Microsoft.Practices.EnterpriseLibrary.Logging.Logger):
// Write hands the entry to the trace listeners registered with System.Diagnostics.Trace
// (Trace.Listeners, filled in code or from <system.diagnostics><trace><listeners> in the
// application config), once per category, with the category as the trace source name.
using System.Diagnostics;

namespace Microsoft.Practices.EnterpriseLibrary.Logging
{
    public static class Logger
    {
        public static void Write(LogEntry log)
        {
            foreach (string category in log.Categories)
            {
                var eventCache = new TraceEventCache();
                foreach (TraceListener listener in Trace.Listeners)
                {
                    if (listener.Filter != null &&
                        !listener.Filter.ShouldTrace(eventCache, category, log.Severity, log.EventId, null, null, log, null))
                        continue;

                    if (listener.IsThreadSafe || !Trace.UseGlobalLock)
                    {
                        listener.TraceData(eventCache, category, log.Severity, log.EventId, log);
                    }
                    else
                    {
                        lock (listener)
                        {
                            listener.TraceData(eventCache, category, log.Severity, log.EventId, log);
                        }
                    }
                    if (Trace.AutoFlush) listener.Flush();
                }
            }
        }
    }
}

// Stand-in for Enterprise Library logging (Microsoft.Practices.EnterpriseLibrary.Logging.Logger):
// Write hands the entry to System.Diagnostics tracing, once per category, through a TraceSource
// named after the category. Its listeners are the ones the application config registers for that
// source (<system.diagnostics><sources><source name="Error">...<listeners>), as Enterprise
// Library's category sources do; a source with no configured switch passes every severity.
using System.Collections.Generic;
using System.Diagnostics;

namespace Microsoft.Practices.EnterpriseLibrary.Logging
{
    public static class Logger
    {
        private static readonly Dictionary<string, TraceSource> s_sources = new Dictionary<string, TraceSource>();

        public static void Write(LogEntry log)
        {
            foreach (string category in log.Categories)
            {
                TraceSource source;
                lock (s_sources)
                {
                    if (!s_sources.TryGetValue(category, out source))
                    {
                        source = new TraceSource(category, SourceLevels.All);
                        s_sources.Add(category, source);
                    }
                }
                source.TraceData(log.Severity, log.EventId, log);
            }
        }
    }
}

// Stand-in for Enterprise Library logging (Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry):
// the entry that Logger.Write hands to the trace listeners; only the members 018 Tallerio uses.
using System;
using System.Collections.Generic;
using System.Diagnostics;

namespace Microsoft.Practices.EnterpriseLibrary.Logging
{
    public class LogEntry
    {
        public LogEntry()
        {
            Message = string.Empty;
            Title = string.Empty;
            Categories = new List<string>();
            Priority = -1;
            EventId = 0;
            Severity = TraceEventType.Information;
            TimeStamp = DateTime.UtcNow;
            ExtendedProperties = new Dictionary<string, object>();
        }

        public string Message { get; set; }
        public string Title { get; set; }
        public ICollection<string> Categories { get; set; }
        public int Priority { get; set; }
        public int EventId { get; set; }
        public TraceEventType Severity { get; set; }
        public DateTime TimeStamp { get; set; }
        public IDictionary<string, object> ExtendedProperties { get; set; }

        /// <summary>
        /// Text that listeners without a formatter write (for example the DefaultTraceListener).
        /// </summary>
        public override string ToString()
        {
            return string.Format("{0:yyyy-MM-dd HH:mm:ss} [{1}] {2}: {3}",
                TimeStamp, string.Join(", ", Categories ?? new string[0]), Severity, Message);
        }
    }
}

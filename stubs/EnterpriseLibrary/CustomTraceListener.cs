// Stand-in for Enterprise Library logging
// (Microsoft.Practices.EnterpriseLibrary.Logging.TraceListeners.CustomTraceListener): the base of
// project-written listeners; a System.Diagnostics TraceListener with an optional entry formatter.
using System.Diagnostics;
using Microsoft.Practices.EnterpriseLibrary.Logging.Formatters;

namespace Microsoft.Practices.EnterpriseLibrary.Logging.TraceListeners
{
    public abstract class CustomTraceListener : TraceListener
    {
        public ILogFormatter Formatter { get; set; }
    }
}

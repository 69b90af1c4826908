/*
 * Echoes each trace entry from the Enterprise Library logging pipeline to both the debugger output
 * and the console. TraceData turns the entry into text and passes it to WriteLine, which writes
 * the same line to both places.
 */
namespace Tallerio
{
    using System.Diagnostics;
    using Microsoft.Practices.EnterpriseLibrary.Common.Configuration;
    using Microsoft.Practices.EnterpriseLibrary.Logging;
    using Microsoft.Practices.EnterpriseLibrary.Logging.Configuration;
    using Microsoft.Practices.EnterpriseLibrary.Logging.Formatters;
    using Microsoft.Practices.EnterpriseLibrary.Logging.TraceListeners;
    using System;

    [ConfigurationElementType(typeof (CustomTraceListenerData))]
    public class DebugTraceListener : CustomTraceListener
    {
        #region CustomTraceListener Members

        public override void TraceData(
            TraceEventCache eventCache,
            string source,
            TraceEventType eventType,
            int id,
            object data)
        {
            // With a formatter set, a LogEntry is written in the formatter's layout. Other data,
            // or a LogEntry without a formatter, is written as the object's own ToString text.
            if (data is LogEntry && this.Formatter != null)
            {
                this.WriteLine(this.Formatter.Format(data as LogEntry));
            }
            else
            {
                this.WriteLine(data.ToString());
            }
        }

        public override void Write(string message)
        {
            Debug.Write(message);
            Console.Write(message);
        }

        public override void WriteLine(string message)
        {
            Debug.WriteLine(message);
            Console.WriteLine(message);
        }

        #endregion
    }
}

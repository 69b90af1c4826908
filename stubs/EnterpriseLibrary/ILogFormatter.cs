// Stand-in for Enterprise Library logging (Microsoft.Practices.EnterpriseLibrary.Logging.Formatters.ILogFormatter):
// turns a log entry into text for a listener.
namespace Microsoft.Practices.EnterpriseLibrary.Logging.Formatters
{
    public interface ILogFormatter
    {
        string Format(LogEntry log);
    }
}

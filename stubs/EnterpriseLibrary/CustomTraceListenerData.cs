// Stand-in for Enterprise Library logging
// (Microsoft.Practices.EnterpriseLibrary.Logging.Configuration.CustomTraceListenerData): the
// configuration element type that custom listeners name in ConfigurationElementTypeAttribute.
// No configuration section is read by this stand-in, so the class carries nothing.
namespace Microsoft.Practices.EnterpriseLibrary.Logging.Configuration
{
    public class CustomTraceListenerData
    {
    }
}
